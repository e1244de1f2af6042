<?php
// Stand-in for the company's "monitor" REST service and SugarCRM's login endpoint: the connection
// to the local MariaDB database `sugarcrm` that the scripts beside this file share.
mysqli_report(MYSQLI_REPORT_OFF);
$db = mysqli_init();
// FOUND_ROWS: update.php answers the rows an UPDATE matched, as the callers count on 1.
$db->real_connect('localhost', getenv('DB_USER') ?: 'mytasks', getenv('DB_PASSWORD') ?: 'mytasks', 'sugarcrm', null, null, MYSQLI_CLIENT_FOUND_ROWS) or die(mysqli_connect_error());
$db->set_charset('utf8mb4');
// A permissive server, as SugarCRM's: a blank date is stored as the zero date the readers expect.
$db->query("SET SESSION sql_mode = ''");
$sql = $_POST['sSelect'] ?? '';
