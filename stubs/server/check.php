<?php
// Stand-in for the monitor REST service: answers "2" while the service is up.
echo '2';
