<?php
// Stand-in for the monitor REST service: runs the UPDATE or DELETE in sSelect and answers the
// number of rows it matched, or the error.
require __DIR__ . '/db.php';
echo $db->query($sql) === true ? $db->affected_rows : $db->error;
