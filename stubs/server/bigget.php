<?php
// Stand-in for the monitor REST service: runs sSelect and answers the rows as modREST's
// TextToDataTable reads them: the column names first, rows split by ^^%^, columns by ^%^%.
require __DIR__ . '/db.php';
$result = $db->query($sql);
if (!$result instanceof mysqli_result) {
    echo $db->error;
    exit;
}
$rows = [implode('^%^%', array_map(fn($field) => $field->name, $result->fetch_fields()))];
while ($row = $result->fetch_row()) {
    $rows[] = implode('^%^%', array_map(fn($value) => $value ?? '', $row));
}
echo implode('^^%^', $rows);
