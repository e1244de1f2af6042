''' <summary>
''' Shows a self-refreshing list of cases fetched with RESTBigGet, filtered by employee, account
''' (one account or every account in its corp), checked statuses and a date range. Load fills the
''' employee drop-down and the account search cache, runs LoadTheList, then starts Timer1, which
''' counts iSeconds down and reloads at zero. LoadTheList rebuilds the whole query from the current
''' control values and mbAllInCorp on every call, so the controls are the shared filter state and
''' each filter handler ends by calling it. Double-clicking a row opens that case through frmCase.
''' The timer is paused while the employee drop-down is open and during a timed reload.
''' </summary>
Public Class frmCases

    ''' <summary>
    ''' Passed to WriteToErrorLog by every handler so logged errors name this form.
    ''' </summary>
    Private msModuleName As String = "frmCases"
    ''' <summary>
    ''' Toggled only by cmdAllInCorp_Click; read by LoadTheList to choose between one account ID and
    ''' the corp's account list.
    ''' </summary>
    Private mbAllInCorp As Boolean = False
    ''' <summary>
    ''' Accounts (id, name) loaded once at form load; txtAccount_KeyUp searches this table rather
    ''' than querying on each key.
    ''' </summary>
    Private moAccountDataTable As DataTable

    ''' <summary>
    ''' Countdown shown in lblSeconds; Timer1_Tick reloads when it reaches zero and then sets it
    ''' back to 60.
    ''' </summary>
    Private iSeconds As Integer = 60

    Private Sub frmCases_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'Fill the Employee Combo Box
        cboEmployee_DropDown(Nothing, Nothing)

        'Set the Start Date to the year before and End Date to the end of today, so that the
        'reload every minute lists the cases created while the form is open.
        dpFrom.Value = DateAdd(DateInterval.Day, -365, Now)
        dpTo.Value = Today.AddDays(1).AddSeconds(-1)

        'default to show the current Users Cases.
        cboEmployee.Text = gsUserName

        Call LoadAccountAndReferenceDataTables()

        Call LoadTheList()


        'Make sure we can always see the timer countdown
        Me.Top = 20
        ' Pins the form near the top-right corner, e.g. a 1920-pixel-wide working area and an
        ' 800-pixel form give Left = 1920 - 800 - 20 = 1100.
        Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width - 20

        ' Enabled only after the first load, and again here because cboEmployee_DropDown above
        ' disabled it.
        Me.Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns True once the query has run; on error it logs and returns False, leaving
    ''' moAccountDataTable as it was. The result is not checked in Load.
    ''' </summary>
    Private Function LoadAccountAndReferenceDataTables() As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim sSQL As String = ""

            '------------------------------------------------------------------------------------------
            'The following is used to Load moAccountsDataTable to use as a drop down with the curser
            sSQL = ""
            sSQL &= " SELECT id, name  "
            sSQL &= " FROM accounts  "
            sSQL &= " WHERE name is not null  "
            sSQL &= " ORDER BY name  "
            moAccountDataTable = RESTBigGet(sSQL)
            '------------------------------------------------------------------------------------------

            bReturn = True


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadAccountAndReferenceDataTables", ex.Message, Erl)
        Finally
        End Try
        Return bReturn
    End Function

    'Escapes a value for use inside a quoted SQL string literal.
    Private Function SqlText(sValue As String) As String
        If sValue Is Nothing Then Return ""
        ' Backslashes are doubled before quotes, e.g. O'Brien\X becomes O''Brien\\X; Nothing
        ' becomes an empty string.
        Return sValue.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Clears and refills ListView1 from a query built from the filter controls. Returns True only
    ''' when at least one row came back, so an empty result and a failure both return False.
    ''' </summary>
    Private Function LoadTheList() As Boolean
        Dim bReturn As Boolean = False
        Dim oDataTable As New DataTable
        Try
            ' Created before the list is cleared and handed the refilled list at the end through
            ' ReSetSelectedRows.
            Dim oRemember As RememberSelectListItem = New RememberSelectListItem(Me.ListView1)

            Me.Cursor = Cursors.WaitCursor

            Call SetDateRange()

            ListView1.Items.Clear()

            Dim sSQL As String = ""
            sSQL &= " SELECT `cases`.`id`, `cases_cstm`.`callteckid_c` AS `CallNum`, `accounts`.`name` AS `Account`, `cases`.`date_entered` AS `DateCreated`, `cases_cstm`.`who_called_c` AS `Contact` "
            sSQL &= "      , `cases`.`priority` AS `Priority`, `cases`.`name` AS `CallDescription`, `cases`.`assigned_user_id`, `cases`.`status`, `users`.`user_name`  "
            sSQL &= " FROM `sugarcrm`.`cases` "
            sSQL &= "     INNER JOIN `sugarcrm`.`cases_cstm` ON (`cases`.`id` = `cases_cstm`.`id_c`) "
            sSQL &= "     INNER JOIN `sugarcrm`.`users`  ON (`cases`.`assigned_user_id` = `users`.`id`) "
            sSQL &= "     INNER JOIN `sugarcrm`.`accounts_cases` ON (`cases`.`id` = `accounts_cases`.`case_id`) "
            sSQL &= "     INNER JOIN `sugarcrm`.`accounts` ON (`accounts_cases`.`account_id` = `accounts`.`id`) "
            ' Inner joins drop cases that have no matching users row or no accounts_cases link,
            ' and this filter also drops cases with an empty assigned user.
            sSQL &= " WHERE (`cases`.`assigned_user_id` <> '' ) "

            'First decide if we are selecting a sub account or all accounts in a corp.
            If Me.lblAccountName.Text <> "N/A" Then
                If mbAllInCorp Then '  lblAccountID
                    Dim ArrayListOfAccountsInCorp() As String = {}
                    If GetListOfAccountsInCorp(Me.lblAccountID.Text, ArrayListOfAccountsInCorp) Then
                        ' With two IDs a and b this adds AND ((id = 'a') OR (id = 'b')). An empty
                        ' list, or GetListOfAccountsInCorp returning False, adds no account clause
                        ' at all, so every account is listed.
                        If ArrayListOfAccountsInCorp.Length > 0 Then
                            sSQL &= "    And  ("
                            Dim iC As Integer = 0
                            For Each sAccountID As String In ArrayListOfAccountsInCorp
                                If iC = 0 Then
                                    sSQL &= "      (`accounts`.`id` = '" & SqlText(sAccountID) & "') "
                                Else
                                    sSQL &= "    OR  (`accounts`.`id` = '" & SqlText(sAccountID) & "') "
                                End If
                                iC += 1
                            Next
                            sSQL &= "    ) "
                        End If
                    End If
                Else
                    sSQL &= " AND (`accounts`.`id` = '" & SqlText(Me.lblAccountID.Text) & "' ) "
                End If

            End If


            Me.lblDateRandge.Text = "From: " & Format(dpFrom.Value, "yyyy-MM-dd HH:mm") & "  To: " & Format(dpTo.Value, "yyyy-MM-dd HH:mm")
            ' Both bounds are inclusive and use seconds, so the default range ends at 23:59:59
            ' today as set in Load.
            sSQL &= " AND (`cases`.`date_entered` >= '" & Format(dpFrom.Value, "yyyy-MM-dd HH:mm:ss") & "' AND `cases`.`date_entered` <= '" & Format(dpTo.Value, "yyyy-MM-dd HH:mm:ss") & "'  ) "

            ' "_ALL_" is the last item added on each drop-down. Any other choice filters by the
            ' selected item's value, or by the displayed user name when no item is selected (the
            ' drop-down closed without a pick, or a name typed in).
            If cboEmployee.Text = "_ALL_" Then
            ElseIf cboEmployee.SelectedItem Is Nothing Then
                sSQL &= "     AND (`users`.`user_name` = '" & SqlText(cboEmployee.Text) & "' )"
            Else
                ' A picked user filters on the assigned user id taken from the item's value, not
                ' on the displayed user name.
                sSQL &= "     AND (`cases`.`assigned_user_id` = '" & SqlText(cboEmployee.SelectedItem.value.ToString) & "' )"
            End If

            ' With no status checked, the group matches no case.
            Dim iCount As Integer = 0
            sSQL &= "     AND ( "
            For Each oItem As System.Windows.Forms.ListViewItem In Me.lstStatus.Items
                If oItem.Checked Then
                    If iCount = 0 Then
                        sSQL &= "      (`cases`.`status` = '" & SqlText(oItem.Text) & "') "
                    Else
                        sSQL &= "    OR  (`cases`.`status` = '" & SqlText(oItem.Text) & "') "
                    End If
                    iCount += 1
                End If
            Next
            ' With Open and Closed checked the group reads AND ((status = 'Open') OR (status =
            ' 'Closed')); with none checked it reads AND ( 1 = 0 ).
            If iCount = 0 Then sSQL &= " 1 = 0 "
            sSQL &= "   )  "

            ' Oldest cases first, ties ordered by account name.
            sSQL &= " ORDER BY `DateCreated` ASC, `Account` ASC; "

            oDataTable = RESTBigGet(sSQL)

            ' Suspended while rows are added and resumed after, so the list is not laid out again
            ' for each row.
            Me.ListView1.SuspendLayout()

            If oDataTable.Rows.Count > 0 Then
                For i As Integer = 0 To oDataTable.Rows.Count - 1
                    Dim oItem As System.Windows.Forms.ListViewItem
                    ' The case id must stay in the first column: ListView1_DoubleClick reads
                    ' SubItems(0) to open the case.
                    oItem = ListView1.Items.Add(oDataTable.Rows(i).Item("id").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("user_name").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("Priority").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("Status").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("CallNum").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("DateCreated").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("Account").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("Contact").ToString)
                    oItem.SubItems.Add(oDataTable.Rows(i).Item("CallDescription").ToString)
                Next
                bReturn = True

            End If
            Me.ListView1.ResumeLayout()
            ' Zero decimals with digit grouping, e.g. 1234 rows shows as 1,234 under a culture
            ' that groups with commas.
            lblListCount.Text = FormatNumber(oDataTable.Rows.Count, 0, TriState.UseDefault, TriState.UseDefault, TriState.True)

            oRemember.ReSetSelectedRows(Me.ListView1)
            oRemember = Nothing

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl)
        Finally
            ' Runs on success and on error, including the empty table created at declaration when
            ' the query was never reached.
            oDataTable.Dispose()
            oDataTable = Nothing
            Me.Cursor = Cursors.Default
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' The timer is stopped while the list reloads, and Finally turns it back on even if the reload
    ''' or the countdown throws.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            iSeconds -= 1
            lblSeconds.Text = iSeconds
            ' Starting at 60, the 60th tick brings iSeconds to 0 and triggers the reload.
            If iSeconds <= 0 Then
                Me.Timer1.Enabled = False
                Call LoadTheList()
                iSeconds = 60
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Timer1_Tick", ex.Message, Erl)
        Finally
            Me.Timer1.Enabled = True
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            ' With no row selected, SelectedItems(0) throws and the error is only logged. The
            ' current form is passed along with the case id.
            If frmCase.LoadTheForm(Me.ListView1.SelectedItems(0).SubItems(0).Text, Me) Then
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ListView1_DoubleClick", ex.Message, Erl)
        End Try
    End Sub

#Region "Select Status Menu"

    ''' <summary>
    ''' Showing the status group lets lstStatus be edited; the list is only reloaded when the group
    ''' is closed with cmdStatusSave.
    ''' </summary>
    Private Sub ShowHideStatusSelection(bShow As Boolean)
        Try
            Me.GroupBoxStatus.Visible = bShow
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ShowHideStatusSelection", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdSelectStatus_Click(sender As System.Object, e As System.EventArgs) Handles cmdSelectStatus.Click
        Call ShowHideStatusSelection(True)
    End Sub

    Private Sub cmdStatusSave_Click(sender As Object, e As System.EventArgs) Handles cmdStatusSave.Click
        Try
            Call ShowHideStatusSelection(False)
            ' Hidden first, then reloaded so the newly checked statuses take effect.
            Call LoadTheList()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdStatusSave_Click", ex.Message, Erl)
        End Try
    End Sub

#End Region


#Region "Filter Drop Downs"

    ''' <summary>
    ''' Repopulates the users on every open, then appends "_ALL_" so it is always the last item. The
    ''' timer stops here so no reload runs while the list is open; Load also calls this with Nothing
    ''' to fill the box.
    ''' </summary>
    Private Sub cboEmployee_DropDown(sender As Object, e As System.EventArgs) Handles cboEmployee.DropDown
        Me.Timer1.Enabled = False
        PopulateComboBoxFromREST(cboEmployee, "users", "id", "user_name", "")
        Me.cboEmployee.Items.Add("_ALL_")
    End Sub

    Private Sub cboEmployee_DropDownClosed(sender As Object, e As System.EventArgs) Handles cboEmployee.DropDownClosed
        ' Reloads on every close, even when the choice did not change, then restarts the
        ' countdown.
        Call LoadTheList()
        Me.Timer1.Enabled = True
    End Sub

#End Region

#Region "Date Range"

    Private Sub cmdDateRange_Click(sender As System.Object, e As System.EventArgs) Handles cmdDateRange.Click
        Me.GroupBoxDates.Visible = True
    End Sub

    ''' <summary>
    ''' Applies the dates picked in dpFrom and dpTo, then hides the date group.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Call LoadTheList()
        GroupBoxDates.Visible = False
    End Sub

    Private Sub SetDateRange()
        Me.lblDateRandge.Text = "From: " & Format(dpFrom.Value, "yyyy-MM-dd HH:mm") & "  To: " & Format(dpTo.Value, "yyyy-MM-dd HH:mm")
    End Sub

#End Region

#Region "Account Filter"

    ''' <summary>
    ''' Escape hides the search results and ends; any other key shows them. Down moves focus into
    ''' the results. Enter on an empty box clears the account filter to "N/A" and reloads. Enter
    ''' with text acts as a click on the selected result, which does nothing when no result is
    ''' selected.
    ''' </summary>
    Private Sub txtAccount_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        'This changes the ENTER key
        Try
            If e.KeyCode = Keys.Escape Then
                e.Handled = True
                e.SuppressKeyPress = True
                Me.lstSearchAccount.Visible = False
                Exit Sub
            Else
                Me.lstSearchAccount.Visible = True
            End If

            If e.KeyCode = Keys.Down Then
                Me.lstSearchAccount.Focus()
            End If

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                If Me.txtAccount.Text = "" Then
                    Me.lstSearchAccount.Visible = False
                    Me.lblAccountName.Text = "N/A"
                    Me.lblAccountID.Text = "N/A"
                    Call LoadTheList()
                    Exit Sub
                Else
                    Call lstSearchAccount_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "txtAccount_KeyDown", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Only flips the flag and the button's look; the change applies at the next LoadTheList call.
    ''' </summary>
    Private Sub cmdAllInCorp_Click(sender As Object, e As System.EventArgs) Handles cmdAllInCorp.Click
        Try
            If mbAllInCorp Then
                mbAllInCorp = False
                Me.cmdAllInCorp.Text = "All In Corp.: No"
                Me.cmdAllInCorp.BackColor = SystemColors.Control
            Else
                mbAllInCorp = True
                Me.cmdAllInCorp.Text = "All In Corp.: Yes"
                Me.cmdAllInCorp.BackColor = Color.LightGreen
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdAllInCorp_Click", ex.Message, Erl)
        End Try
    End Sub

    'If the user moved down to select form the list of account search results.
    Private Sub lstSearchAccount_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstSearchAccount.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Call lstSearchAccount_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.Escape Then
                Me.lstSearchAccount.Visible = False
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "lstSearchAccount_KeyDown", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the account id from the first column and the name from the second, copies the name
    ''' into txtAccount, then reloads with that account as the filter.
    ''' </summary>
    Private Sub lstSearchAccount_Click(sender As Object, e As System.EventArgs) Handles lstSearchAccount.Click
        Try
            If lstSearchAccount.SelectedItems.Count > 0 Then
                Me.lstSearchAccount.Visible = False
                Me.lblAccountName.Text = lstSearchAccount.SelectedItems(0).SubItems(1).Text
                Me.lblAccountID.Text = lstSearchAccount.SelectedItems(0).SubItems(0).Text
                txtAccount.Text = lblAccountName.Text

                Call LoadTheList()
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "lstSearchAccount_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub txtAccount_Click(sender As Object, e As System.EventArgs) Handles txtAccount.Click

    End Sub

    ''' <summary>
    ''' Refilters the search results from the cached accounts on each key release; blank text leaves
    ''' the current results as they are.
    ''' </summary>
    Private Sub txtAccount_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyUp
        If Me.txtAccount.Text.Trim = "" Then
        Else
            DataTableToSeachList(Me.lstSearchAccount, moAccountDataTable, Me.txtAccount.Text.Trim)
        End If
    End Sub

    Private Sub lstSearchAccount_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstSearchAccount.SelectedIndexChanged

    End Sub
#End Region
    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged


    End Sub
End Class
