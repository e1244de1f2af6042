<?php
// Stand-in for the IP phone that frmDialer sends its dials to: checks the user and password
// (PHONE_USER / PHONE_PASSWORD, by default admin / phone), refuses bad ones with 401, and records
// each number it is sent, one a line, in PHONE_LOG (by default MyTasks.dials.log in the temp folder,
// one place whichever checkout started the phone).
$user = getenv('PHONE_USER') ?: 'admin';
$password = getenv('PHONE_PASSWORD') ?: 'phone';
if (($_SERVER['PHP_AUTH_USER'] ?? '') !== $user || ($_SERVER['PHP_AUTH_PW'] ?? '') !== $password) {
    http_response_code(401);
    header('WWW-Authenticate: Basic realm="phone"');
    echo 'refused';
    exit;
}
file_put_contents(getenv('PHONE_LOG') ?: sys_get_temp_dir() . '/MyTasks.dials.log', ($_GET['number'] ?? '') . "\n", FILE_APPEND | LOCK_EX);
echo 'OK';
