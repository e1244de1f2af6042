''' <summary>
''' A modal picker that lists open cases for every account grouped under the same corporation as a
''' given account, so the caller can decide whether to go on. LoadTheForm fills the list through
''' LoadTheList and shows the dialog only when there is at least one case. The OK and Cancel buttons
''' set mbOK, which becomes LoadTheForm's result once ShowDialog returns. Double-clicking a row
''' copies its columns into the detail labels and loads that case's entries into the text box.
''' </summary>
Public Class frmExistingCases
    Private msModuleName As String = "frmExistingCases"
    Private mbOK As Boolean

    Private Sub frmExistingCases_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Function LoadTheForm(ByRef ID As String, ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        LoadTheForm = False
        Try
            ' Reset first, so closing the dialog with the window's close box also counts as not
            ' confirmed.
            mbOK = False
            ' LoadTheList returns False only when an exception was logged, so a failed query makes
            ' this return False without showing anything.
            If LoadTheList(ID) = False Then Exit Function
            ' No open cases means there is nothing to confirm, so the caller gets True at once.
            If ListView1.Items.Count = 0 Then
                LoadTheForm = True
            Else
                Me.ShowDialog()
                LoadTheForm = mbOK
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Backslashes are doubled before quotes are doubled, so the two replacements do not touch each
    ''' other: O'Brien\ becomes O''Brien\\.
    ''' </summary>
    Private Function EscapeSql(ByVal Value As String) As String
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function

    Private Function LoadTheList(ID As String) As Boolean
        LoadTheList = False
        Dim oTable As New DataTable
        Try
            ListView1.Items.Clear()

            Dim lsSQL As String = ""
            lsSQL = lsSQL & " SELECT `cases`.`id` as CaseID, `cases`.`date_entered`, `accounts`.`name`, `cases`.`name` AS `TheSubject`, `cases`.`status`, `cases`.`case_number`, `cases_cstm`.`callteckid_c`, `users`.`user_name` "
            lsSQL = lsSQL & " FROM `sugarcrm`.`gr_corporations_accounts_c` "
            ' Joining the link table to itself on the corporation id turns one account id into all
            ' accounts sharing that corporation.
            lsSQL = lsSQL & "   INNER JOIN `sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida`) "
            lsSQL = lsSQL & "   INNER JOIN `sugarcrm`.`accounts` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`) "
            lsSQL = lsSQL & "   LEFT JOIN `sugarcrm`.`accounts_cases` ON (`accounts`.`id` = `accounts_cases`.`account_id`) "
            lsSQL = lsSQL & "   LEFT JOIN `sugarcrm`.`cases` ON (`accounts_cases`.`case_id` = `cases`.`id`) "
            lsSQL = lsSQL & "   LEFT JOIN `sugarcrm`.`cases_cstm` ON (`cases`.`id` = `cases_cstm`.`id_c`) "
            lsSQL = lsSQL & "   LEFT JOIN `sugarcrm`.`users` ON (`cases`.`assigned_user_id` = `users`.`id`) "
            lsSQL = lsSQL & " WHERE (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` ='" & EscapeSql(ID) & "' "
            ' These filters on cases columns drop the rows where the left joins found no case, so
            ' accounts without an open, undeleted case do not appear.
            lsSQL = lsSQL & "   AND (`cases`.`status` ='Assigned' OR `cases`.`status` ='New' OR `cases`.`status` ='PreInvoice' OR `cases`.`status` ='Waiting'  ) "
            lsSQL = lsSQL & "   AND `cases`.`deleted` =0) "
            lsSQL = lsSQL & " ORDER BY `accounts`.`name` ASC; "

            oTable = RESTBigGet(lsSQL)


            If oTable.Rows.Count > 0 Then
                For liRowCntr As Integer = 0 To oTable.Rows.Count - 1 Step 1
                    ' Sub-item order is fixed: 0 case id, 1 account, 2 subject, 3 empty body, 4
                    ' user, 5 the callteckid_c value, 6 case number, 7 date entered.
                    ' ListView1_DoubleClick reads these positions by index.
                    Dim lo_item As New ListViewItem
                    lo_item.Text = oTable.Rows(liRowCntr).Item("CaseID").ToString
                    lo_item.SubItems.Add(oTable.Rows(liRowCntr).Item("name").ToString) 'account
                    lo_item.SubItems.Add(oTable.Rows(liRowCntr).Item("TheSubject").ToString)
                    lo_item.SubItems.Add("") 'body
                    lo_item.SubItems.Add(oTable.Rows(liRowCntr).Item("user_name").ToString)
                    lo_item.SubItems.Add(oTable.Rows(liRowCntr).Item("callteckid_c").ToString)
                    lo_item.SubItems.Add(oTable.Rows(liRowCntr).Item("case_number").ToString)
                    lo_item.SubItems.Add(oTable.Rows(liRowCntr).Item("date_entered"))
                    ListView1.Items.Add(lo_item)
                Next liRowCntr
                LoadTheList = True
            Else
                'nothing on file
                LoadTheList = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl)
        Finally
            ' Runs even after a logged exception, so the table is released on every path.
            oTable.Dispose()
            oTable = Nothing
        End Try
    End Function

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' mbOK must be set before Close, because ShowDialog returns on Close and LoadTheForm then
        ' reads it.
        mbOK = False
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        mbOK = True
        Me.Close()
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            If ListView1.SelectedItems.Count > 0 Then
                ' Only the first selected item is used. The indexes match the column order built
                ' in LoadTheList.
                Me.lblAccountName.Text = ListView1.SelectedItems.Item(0).SubItems(1).Text
                Me.lblCallTeckNumber.Text = ListView1.SelectedItems.Item(0).SubItems(5).Text
                Me.lblCaseNumber.Text = ListView1.SelectedItems.Item(0).SubItems(6).Text
                Me.lblCreationDate.Text = ListView1.SelectedItems.Item(0).SubItems(7).Text
                Me.lblUser.Text = ListView1.SelectedItems.Item(0).SubItems(4).Text

                Dim lsSQL As String = ""
                ' Each entry becomes its date, a colon, then its description, and entries are
                ' joined by a blank line. The \r\n escapes are read by the database server, as
                ' EscapeSql's backslash doubling also assumes.
                lsSQL = lsSQL & " SELECT GROUP_CONCAT(`gr_entries`.`date_entered`, ' :  ' , `gr_entries`.`description` SEPARATOR '\r\n\r\n') As TexBody "
                lsSQL = lsSQL & " FROM `sugarcrm`.`gr_case_entries_cases_c`   "
                lsSQL = lsSQL & " LEFT JOIN `sugarcrm`.`gr_entries` ON (`gr_case_entries_cases_c`.`gr_case_entries_casesgr_entries_idb` = `gr_entries`.`id`) "
                lsSQL = lsSQL & " WHERE (`gr_case_entries_cases_c`.`gr_case_entries_casescases_ida` = '" & EscapeSql(ListView1.SelectedItems.Item(0).SubItems(0).Text) & "' AND `gr_entries`.`description` IS NOT NULL) "
                ' The TexBody value fetched for this query replaces the text box contents.
                Me.TextBox1.Text = GetSomething(lsSQL, "TexBody")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ListView1_DoubleClick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

End Class
