<?php
// Stand-in for the monitor REST service: runs the INSERT in sSelect and answers its insert id
// (0 for a table without auto-increment), or the error.
require __DIR__ . '/db.php';
echo $db->query($sql) === true ? $db->insert_id : $db->error;
