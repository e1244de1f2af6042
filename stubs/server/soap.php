<?php
// Stand-in for SugarCRM's login endpoint (not SOAP), as stubs/CandyWrapper calls it: "login"
// checks a user name and the MD5 of the password against users.user_hash and answers a session
// id, or "10"; "get_user_id" answers the user id of a session; "check" answers "ok".
require __DIR__ . '/db.php';
$session_file = fn($session) => sys_get_temp_dir() . '/mytasks-session-' . preg_replace('/[^0-9a-f]/', '', $session);
switch ($_POST['method'] ?? '') {
    case 'check':
        echo 'ok';
        break;
    case 'login':
        $statement = $db->prepare("SELECT `id` FROM `users` WHERE `user_name` = ? AND `user_hash` = ? AND `deleted` = 0 AND `status` = 'Active'");
        $statement->bind_param('ss', $_POST['user_name'], $_POST['password']);
        $statement->execute();
        $user = $statement->get_result()->fetch_row();
        if ($user === null) {
            echo '10';
            break;
        }
        $session = bin2hex(random_bytes(16));
        file_put_contents($session_file($session), $user[0]);
        echo $session;
        break;
    case 'get_user_id':
        $file = $session_file($_POST['session'] ?? '');
        echo is_file($file) ? file_get_contents($file) : '';
        break;
}
