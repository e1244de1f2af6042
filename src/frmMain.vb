Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Public Class frmMain
    ''' <summary>
    ''' Module name passed to WriteToErrorLog by each Catch block in this form, so logged errors can
    ''' be traced to this form.
    ''' </summary>
    Dim msModuleName As String = "frmMain"
    'Tracking the main menu selection
    Dim mbShowClosed As Boolean
    ''' <summary>
    ''' When True and the employee selector is hidden, LoadTheList shows only tasks assigned to
    ''' gsUserID. A visible selector takes precedence over this flag.
    ''' </summary>
    Dim mbShowMine As Boolean = True
    ''' <summary>
    ''' Mirrors Me.TopMost so the On Top menu item can toggle it.
    ''' </summary>
    Dim mbOnTop As Boolean
    ''' <summary>
    ''' Countdown decremented by Timer1 on each tick. The list reloads at zero and the count is
    ''' reset from giSecondsToRefreshList; frmMain_Load overwrites the initial 60 with the stored
    ''' setting.
    ''' </summary>
    Dim miSecondsToRefresh As Integer = 60

    ''' <summary>
    ''' Doubles each backslash and single quote so the value can sit inside a single-quoted SQL
    ''' literal, e.g. O'Brien becomes O''Brien. Nothing yields an empty string.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal sValue As String) As String
        If sValue Is Nothing Then Return ""
        Return sValue.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the grid's columns. Their order must match the order in which LoadTheList adds
    ''' subitems and the MailListCol_e indices used by ColorMyList and the view handlers. Zero-width
    ''' columns (ID, Description, User) stay hidden but keep their data; ID is column 0, the item
    ''' Text, and acts as the record key for editing and field updates.
    ''' </summary>
    Private Sub SetLists()
        Try

            With Me.ListView1
                .Items.Clear()
                .Columns.Clear()
                .View = View.Details
                .FullRowSelect = True
                .Columns.Add("ID", 0, HorizontalAlignment.Center).Tag = ""
                .Columns.Add("Status", 78, HorizontalAlignment.Center).Tag = ""
                .Columns.Add("Priority", 71, HorizontalAlignment.Center).Tag = ""
                .Columns.Add("Subject", 218, HorizontalAlignment.Left).Tag = ""
                .Columns.Add("Account", 136, HorizontalAlignment.Left).Tag = ""
                .Columns.Add("Contact", 136, HorizontalAlignment.Left).Tag = ""
                .Columns.Add("Description", 0, HorizontalAlignment.Left).Tag = ""
                .Columns.Add("Due Date", 111, HorizontalAlignment.Center).Tag = ""
                .Columns.Add("User", 0, HorizontalAlignment.Center).Tag = ""
            End With

            ' Default width; LoadFormPosition in frmMain_Load may replace it with the saved size.
            Me.Width = 800

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetLists", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a query from the current filter state (employee selector, mbShowMine, mbShowClosed),
    ''' fetches rows through RESTBigGet, fills the grid, colors it and restores the previous
    ''' selection. Returns True once the fill completes, including when no rows come back, and False
    ''' if an exception is caught.
    ''' </summary>
    Public Function LoadTheList() As Boolean
        Const ROUTINE As String = "LoadTheList"
        Dim bRet As Boolean
        Dim myDT As New DataTable


        bRet = False

        Try

            Dim liTopNode As ListViewItem
            Dim saveItem As ListViewItem = Nothing
            ' The selection is captured before Items.Clear discards it. It is matched again
            ' afterwards by id text.
            If Me.ListView1.SelectedItems.Count > 0 Then
                saveItem = Me.ListView1.SelectedItems.Item(0)
            End If

            Cursor = Windows.Forms.Cursors.WaitCursor

            ' Clean Out the Old List
            Me.ListView1.Items.Clear()

            Dim strSQL As String
            strSQL = ""

            ' tasks_cstm, accounts and contacts are left-joined, so tasks without those rows still
            ' appear with empty values. The users join is inner, so a task whose assigned_user_id
            ' matches no user row is not listed.
            strSQL &= " SELECT `tasks`.*, `tasks_cstm`.`order_number_c`, `AssignedUser`.`user_name`, `accounts`.`name` AS `AccountName`, CONCAT(`contacts`.`first_name`,' ' , `contacts`.`last_name`) AS `ContactName` "
            strSQL &= " FROM `sugarcrm`.`tasks` "
            strSQL &= " LEFT JOIN `sugarcrm`.`tasks_cstm` ON (`tasks`.`id` = `tasks_cstm`.`id_c`) "
            strSQL &= " INNER JOIN `sugarcrm`.`users` AS `AssignedUser`ON (`tasks`.`assigned_user_id` = `AssignedUser`.`id`) "
            strSQL &= " LEFT JOIN `sugarcrm`.`accounts` ON (`tasks`.`parent_id` = `accounts`.`id`) "
            strSQL &= " LEFT JOIN `sugarcrm`.`contacts` ON (`tasks`.`contact_id` = `contacts`.`id`) "


            ' Always-true condition that lets every optional filter below be appended with a
            ' leading AND.
            strSQL &= " WHERE 1=1   "

            ' A visible selector decides the user filter. With no item chosen it adds no filter,
            ' so all users' tasks appear; mbShowMine only applies while the selector is hidden.
            If Me.cboEmployee.Visible = True Then
                If Me.cboEmployee.SelectedIndex >= 0 Then
                    ' Each combo item exposes a value member, read late-bound, that holds the user
                    ' id compared against assigned_user_id.
                    strSQL &= " AND  `tasks`.`assigned_user_id` = '" & EscapeSqlValue(Me.cboEmployee.Items.Item(Me.cboEmployee.SelectedIndex).value.ToString) & "' "
                Else
                End If
            ElseIf Me.mbShowMine Then
                strSQL &= " AND  `tasks`.`assigned_user_id` = '" & EscapeSqlValue(gsUserID) & "' "
            End If

            ' Only the Completed status is excluded; Pending Input and any other status still
            ' show.
            If Me.mbShowClosed = True Then
            Else
                strSQL &= " AND  `tasks`.`status` <> 'Completed'   "
            End If

            ' Sorts by status rank first (Not Started 1, In Progress 2, anything else 3), then by
            ' priority rank (High 1, Medium 2, else 3). A Pending Input/High task therefore lists
            ' after an In Progress/Low one.
            strSQL &= " ORDER BY CASE `tasks`.`status` WHEN 'Not Started' THEN 1 WHEN 'In Progress' THEN 2 ELSE 3 END, "
            strSQL &= "          CASE `tasks`.`priority` WHEN 'High' THEN 1 WHEN 'Medium' THEN 2 ELSE 3 END "

            Dim sDueDate As String

            myDT = RESTBigGet(strSQL)
            If myDT.Rows.Count > 0 Then
                Dim index As Integer = 0
                While index <= myDT.Rows.Count - 1
                    liTopNode = New ListViewItem
                    ' Must be False so the per-cell BackColor set by ColorMyList is drawn;
                    ' otherwise the item's own style covers every cell.
                    liTopNode.UseItemStyleForSubItems = False
                    ' The task id becomes the item Text, which the editor, the field-update menus
                    ' and the selection restore all use as the key.
                    liTopNode.Text = myDT.Rows(index).Item("id").ToString
                    liTopNode.SubItems.Add(myDT.Rows(index).Item("STATUS").ToString)
                    liTopNode.SubItems.Add(myDT.Rows(index).Item("priority").ToString)
                    liTopNode.SubItems.Add(myDT.Rows(index).Item("name").ToString)
                    liTopNode.SubItems.Add(myDT.Rows(index).Item("AccountName").ToString)
                    liTopNode.SubItems.Add(myDT.Rows(index).Item("ContactName").ToString)
                    liTopNode.SubItems.Add(myDT.Rows(index).Item("Description").ToString)

                    ' A missing value or the all-zero date shows as blank. Otherwise the text is
                    ' converted implicitly to DateTime, and years of 1970 or earlier also show
                    ' blank.
                    sDueDate = MakeBlankIfNull(myDT.Rows(index).Item("date_due").ToString, "")
                    If sDueDate = "" Or sDueDate = "0000-00-00 00:00:00" Then
                        liTopNode.SubItems.Add("")
                    Else
                        Dim dDueDate As DateTime = sDueDate
                        If dDueDate.Year > 1970 Then
                            ' ToLocalTime treats an Unspecified-kind value as UTC, so the stored
                            ' time is shown shifted to the local zone and then stored as text.
                            liTopNode.SubItems.Add(dDueDate.ToLocalTime())
                        Else
                            liTopNode.SubItems.Add("")
                        End If
                    End If

                    liTopNode.SubItems.Add(myDT.Rows(index).Item("user_name").ToString)

                    Me.ListView1.Items.Add(liTopNode)
                    index += 1
                End While
                bRet = True
            End If
            ' Set regardless of the row count, so an empty result still reports success.
            bRet = True
            Me.lblListCount.Text = Me.ListView1.Items.Count

            ' Runs after the fill because the coloring reads the cell texts just written.
            ColorMyList()

            ' If the user had something highlighted before the refresh
            ' lets try to re-highlight it
            If saveItem Is Nothing Then

            Else
                ' If the previously selected task was filtered out, for example just marked
                ' Completed while closed tasks are hidden, nothing is reselected.
                For Each l As ListViewItem In Me.ListView1.Items
                    If l.Text = saveItem.Text Then
                        l.Selected = True
                        l.EnsureVisible()
                    End If
                Next
            End If


        Catch ex As Exception
            WriteToErrorLog(msModuleName, ROUTINE, ex.Message, Erl)
        Finally
            ' Runs even after a failure, so the table is released and the wait cursor is always
            ' cleared.
            myDT.Dispose()
            myDT = Nothing
            Cursor = Windows.Forms.Cursors.Default
        End Try

        Return bRet
    End Function
    ''' <summary>
    ''' Colors the due-date cell pink when its date is earlier than Now and uses the window color
    ''' otherwise. The priority cell gets pink, yellow or green for High, Medium or Low; any other
    ''' text keeps its default color.
    ''' </summary>
    Private Sub ColorMyList()
        Try
            For Each lvi As ListViewItem In Me.ListView1.Items
                If lvi.SubItems.Item(MailListCol_e.Due_Date).Text <> "" Then
                    If IsDate(lvi.SubItems.Item(MailListCol_e.Due_Date).Text) Then
                        ' The cell text was written in local time, so comparing it with Now
                        ' compares local against local. A due date one hour in the past turns
                        ' pink.
                        Dim dDateCell As Date = lvi.SubItems.Item(MailListCol_e.Due_Date).Text
                        If dDateCell < Now Then
                            lvi.SubItems.Item(MailListCol_e.Due_Date).BackColor = Color.LightPink
                        Else
                            lvi.SubItems.Item(MailListCol_e.Due_Date).BackColor = SystemColors.Window
                        End If
                    Else
                        lvi.SubItems.Item(MailListCol_e.Due_Date).BackColor = SystemColors.Window
                    End If
                Else
                    lvi.SubItems.Item(MailListCol_e.Due_Date).BackColor = SystemColors.Window
                End If

                If lvi.SubItems.Item(MailListCol_e.Priority).Text = "High" Then
                    lvi.SubItems.Item(MailListCol_e.Priority).BackColor = Color.LightPink
                ElseIf lvi.SubItems.Item(MailListCol_e.Priority).Text = "Medium" Then
                    lvi.SubItems.Item(MailListCol_e.Priority).BackColor = Color.Yellow
                ElseIf lvi.SubItems.Item(MailListCol_e.Priority).Text = "Low" Then
                    lvi.SubItems.Item(MailListCol_e.Priority).BackColor = Color.LightGreen
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ColorMyList", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Closing is cancelled first. If this is the only open form, the exit flag is set; otherwise
    ''' every other form is closed, walking the index downward because each Close removes an entry
    ''' and shifts later indices. With other forms open, this attempt only closes them unless the
    ''' flag was already set; a later close then finds one form.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            e.Cancel = True
            Dim f As Integer

            If My.Application.OpenForms.Count = 1 Then
                gbOkToCloseApplication = True
            Else
                For f = My.Application.OpenForms.Count - 1 To 0 Step -1
                    If My.Application.OpenForms(f).Name = Me.Name Then
                        ' Do not close ourself
                    Else
                        My.Application.OpenForms(f).Close()
                    End If
                Next
            End If

            If gbOkToCloseApplication Then
                e.Cancel = False
                ' End terminates the process immediately after disposing, once closing is allowed.
                Me.Dispose()
                End
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_FormClosing", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Startup order: hide the selector, load settings, then show the form so status messages are
    ''' visible. Next the user id comes from the first command-line argument, as passed by the
    ''' auto-login shortcut, or from the login dialog; a failed login ends the program.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.SeparatorEmployee.Visible = False
            Me.Label_User.Visible = False
            Me.cboEmployee.Visible = False

            LoadProgramSettings()

            Me.Show()

            SetStatus("One moment please...", Color.Yellow)
            Cursor = Windows.Forms.Cursors.WaitCursor
            If My.Application.CommandLineArgs.Count > 0 Then
                gsUserID = My.Application.CommandLineArgs.Item(0).ToString.Trim
            Else
                SetStatus("Login Required...", Color.Yellow)

                If frmLogin.LoadTheForm(Me) Then
                    Me.lblLoggedInAs.Text = gsUserName
                Else
                    End
                End If
            End If

            GetUserName()

            SetStatus("Loading components...", Color.Yellow)
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString
            ' Columns are built before LoadListviewLayout so the saved widths can be applied to
            ' existing columns.
            SetLists()

            LoadFormPosition(Me)
            LoadListviewLayout(Me.ListView1)

            ' A non-numeric stored value makes CType throw. The Catch then logs it and the
            ' remaining steps, including the first list load, are skipped.
            giSecondsToRefreshList = CType(ReadIni("Settings", "giSecondsToRefreshList", "60"), Integer)
            miSecondsToRefresh = giSecondsToRefreshList

            giStartupView = CType(GetSetting(My.Application.Info.AssemblyName, "Settings", "giStartupView", "0"), Integer)

            LoadTheListMyWay()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_Load", ex.Message, Erl)
        Finally
            SetStatus("Ready", Nothing)
            Cursor = Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Applies the stored startup view by invoking the matching menu handler, which sets the filter
    ''' flags and loads the list. Any other value loads nothing.
    ''' </summary>
    Private Sub LoadTheListMyWay()
        Select Case giStartupView
            Case StartupView_e.OnlyShowMyRecords
                Me.OnlyShowMyRecordsToolStripMenuItem_Click(Nothing, Nothing)
            Case StartupView_e.ShowAllExcludeClosed
                ShowAllNoneClosedToolStripMenuItem_Click(Nothing, Nothing)
            Case StartupView_e.ShowAllIncludeClosed
                ShowAllIncludingClosedToolStripMenuItem_Click(Nothing, Nothing)
            Case StartupView_e.ShowMineIncludingClosed
                ShowMineIncludingClosedToolStripMenuItem_Click(Nothing, Nothing)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the user row for gsUserID and sets gsUserName and the label. With no matching row,
    ''' the earlier values stay.
    ''' </summary>
    Private Sub GetUserName()
        Try
            SetStatus("Getting Your User Name...", Color.Yellow)
            Dim myDT As New DataTable
            myDT = RESTBigGet("Select * From `sugarcrm`.`users` WHERE id = '" & EscapeSqlValue(gsUserID) & "'")
            If myDT.Rows.Count > 0 Then
                gsUserName = myDT.Rows(0).Item("user_name").ToString
                Me.lblLoggedInAs.Text = gsUserName
            End If
            myDT.Dispose()
            myDT = Nothing
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetUserName", ex.Message, Erl)
        End Try
    End Sub
    ''' <summary>
    ''' Shows a message in the status label. An omitted color is Nothing, which compares equal to
    ''' Color.Empty and selects ButtonFace. Refresh repaints at once so the message is seen before
    ''' long synchronous work on the UI thread continues. Returns False only if an exception was
    ''' logged.
    ''' </summary>
    Function SetStatus(ByVal sText As String, Optional ByVal cBackColor As Color = Nothing) As Boolean
        Dim bRet As Boolean = False
        Try

            Me.lblStatus.Text = sText
            If cBackColor = Nothing Then
                Me.lblStatus.BackColor = SystemColors.ButtonFace
            Else
                Me.lblStatus.BackColor = cBackColor
            End If
            Me.lblStatus.Invalidate()
            Me.Refresh()
            bRet = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl)
        End Try
        Return bRet
    End Function
    Private Sub TimerTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTime.Tick
        Me.lblTime.Text = Format(Now, "dddd, MMMM dd yyyy @ HH:mm:ss")
    End Sub

    Private Sub LoadFormPositionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadFormPositionToolStripMenuItem.Click
        LoadFormPosition(Me)
        LoadListviewLayout(Me.ListView1)
    End Sub

    Private Sub SaveFormPositionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveFormPositionToolStripMenuItem.Click
        SaveFormPosition(Me)
        SaveListviewLayout(Me.ListView1)
    End Sub

    ''' <summary>
    ''' Rebuilds the columns at their default widths and reloads, discarding the current layout
    ''' without touching the saved one.
    ''' </summary>
    Private Sub ResetFormPositionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetFormPositionToolStripMenuItem.Click
        SetLists()
        LoadTheList()
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        SortMyListViewByColumn(Me.ListView1, e.Column, False)
    End Sub

    ''' <summary>
    ''' Opens the editor for the selected task. Each open editor's Tag holds its task id, so an
    ''' editor already open for the same id is brought to the front instead of a second one being
    ''' created.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Me.Cursor = Cursors.WaitCursor

        If ListView1.SelectedItems.Count > 0 Then
            Dim sKey As String
            sKey = ListView1.SelectedItems.Item(0).Text

            Dim bFound As Boolean = False

            For Each f As Form In My.Application.OpenForms
                If f.Tag = sKey Then
                    f.BringToFront()
                    bFound = True
                End If
            Next
            If bFound Then
            Else
                Dim tf As New frmTaskEditor
                tf.Tag = sKey
                If tf.LoadTheForm(sKey, Me) Then
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        ' Enter acts like a double-click; SuppressKeyPress stops the key from being processed
        ' further by the control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            ListView1_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' An empty id asks the editor for a new task. The list reloads only when LoadTheForm reports
    ''' True.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor

        Dim tf As New frmTaskEditor
        If tf.LoadTheForm("", Me) Then
            Me.LoadTheList()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' Clearing Sorting keeps the rows in the query's ORDER BY order instead of a previously
        ' chosen column sort.
        Me.ListView1.Sorting = SortOrder.None
        LoadTheList()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ListView1_DoubleClick(Nothing, Nothing)
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs)
        If ConfirmDeletion("") Then
            Dim strSQL As String
            strSQL = ""
            strSQL &= "  "
            strSQL &= "  "
            strSQL &= "  "
            strSQL &= "  "
            strSQL &= "  "
            strSQL &= "  "
        End If
    End Sub

    ''' <summary>
    ''' Lists every user's open tasks. The User column is widened to 70 so names show. Clearing the
    ''' combo selection removes any selector filter and, through SelectedIndexChanged, can also
    ''' trigger a load.
    ''' </summary>
    Private Sub ShowAllNoneClosedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowAllNoneClosedToolStripMenuItem.Click
        mbShowClosed = False
        mbShowMine = False
        Me.cboEmployee.SelectedIndex = -1
        Me.ListView1.Columns.Item(MailListCol_e.User).Width = 70
        SetStatus("Showing All Users")
        Me.LoadTheList()
    End Sub

    ''' <summary>
    ''' Shows only this user's tasks, closed ones included, and hides the User column. When the
    ''' selector is visible, its matching entry rather than mbShowMine decides the filter.
    ''' </summary>
    Private Sub ShowMineIncludingClosedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMineIncludingClosedToolStripMenuItem.Click
        mbShowMine = True
        mbShowClosed = True
        Me.cboEmployee.Text = gsUserName
        Me.ListView1.Columns.Item(MailListCol_e.User).Width = 0
        SetStatus("Showing My Tasks")
        Me.LoadTheList()
    End Sub

    Private Sub ShowAllIncludingClosedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowAllIncludingClosedToolStripMenuItem.Click
        mbShowClosed = True
        mbShowMine = False
        Me.cboEmployee.SelectedIndex = -1
        Me.ListView1.Columns.Item(MailListCol_e.User).Width = 70
        SetStatus("Showing All Users")
        Me.LoadTheList()
    End Sub

    Private Sub OnTopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnTopToolStripMenuItem.Click
        If mbOnTop Then
            mbOnTop = False
            Me.TopMost = False
        Else
            mbOnTop = True
            Me.TopMost = True
        End If
    End Sub

    ''' <summary>
    ''' Each tick lowers the countdown and shows it on the Refresh button. At zero the timer stops
    ''' during the reload and restarts after the count is reset. A stored interval of 0 or less
    ''' makes every tick reload.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            miSecondsToRefresh = miSecondsToRefresh - 1

            Me.cmdRefresh.Text = "Refresh List (" & CStr(miSecondsToRefresh) & ")"

            If miSecondsToRefresh <= 0 Then
                Timer1.Enabled = False
                LoadTheList()

                miSecondsToRefresh = giSecondsToRefreshList

                Timer1.Enabled = True
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Timer1_Tick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub NewTaskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewTaskToolStripMenuItem.Click
        cmdNew_Click(Nothing, Nothing)
    End Sub

    Private Sub EditTaskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTaskToolStripMenuItem.Click
        cmdEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub DeleteSelectedToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        cmdDelete_Click(Nothing, Nothing)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the new status to the selected task's record by id and reloads only when the update
    ''' reports success. The other status and priority handlers follow the same pattern.
    ''' </summary>
    Private Sub MarkAsNotStartedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAsNotStartedToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "status", "Not Started", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub

    Private Sub MarkAsInProgressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAsInProgressToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "status", "In Progress", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub

    Private Sub MarkAsCompletedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAsCompletedToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            ' With closed tasks hidden, the task drops out of the list at the reload.
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "status", "Completed", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub
    Private Sub MarkAsPendingInputToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAsPendingInputToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "status", "Pending Input", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts one row past the selection so repeated searches move on to the next match. With a
    ''' single row it starts at that row. The selection is cleared before searching.
    ''' </summary>
    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        Try
            Dim iStartPosition As Integer = 0

            If Me.ListView1.SelectedItems.Count > 0 Then
                If Me.ListView1.Items.Count > 1 Then
                    iStartPosition = Me.ListView1.SelectedItems.Item(0).Index + 1
                Else
                    iStartPosition = Me.ListView1.SelectedItems.Item(0).Index
                End If
            End If

            SelectUnselectAllListViewItems(Me.ListView1, False)

            If SearchInListView(Me.txtSearch.Text, Me.ListView1, iStartPosition) Then
            Else
                MsgBox("'" & Me.txtSearch.Text & "' was not found")
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSearch_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub SetPriorityToHighToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToHighToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            ' After the reload the row moves to its new place in the priority ordering.
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "priority", "High", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub
    Private Sub SetPriorityToMediumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToMediumToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "priority", "Medium", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub
    Private Sub SetPriorityToLowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToLowToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count > 0 Then
            If ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "priority", "Low", Me.ListView1.SelectedItems.Item(0).Text) Then
                LoadTheList()
            End If
        End If
    End Sub

    Private Sub txtSearch_Click(sender As Object, e As EventArgs) Handles txtSearch.Click

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter in the search box runs the search and is not passed on to the text box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            cmdSearch_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub CreateAnAutoLoginIconToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAnAutoLoginIconToolStripMenuItem.Click
        ' Passes gsUserID as the shortcut argument, which frmMain_Load reads as the first
        ' command-line argument to skip the login dialog.
        If CreateDesktopShortcut("ExtractFromRunningEXE", "Desktop", "My Tasks Auto", "Everything you need to do saved in SugarCRM.", gsUserID, "") Then
            MsgBox("Icon Created")
        Else
            MsgBox("Failed to Create Icon")
        End If
    End Sub

    Private Sub CreateRegularIconrequireLoginToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateRegularIconrequireLoginToolStripMenuItem.Click
        ' An empty argument leaves the shortcut without a user id, so startup shows the login
        ' dialog.
        If CreateDesktopShortcut("ExtractFromRunningEXE", "Desktop", "My Tasks", "Everything you need to do saved in SugarCRM.", "", "") Then
            MsgBox("Icon Created")
        Else
            MsgBox("Failed to Create Icon")
        End If
    End Sub

    Private Sub UpdateTheApplicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateTheApplicationToolStripMenuItem.Click
        ' Downloads the installer into the TEMP folder and then ends this program.
        DownloadMyFile("http://updates.example/zips/MyTasks/MyTasks_Install.exe", System.Environment.GetEnvironmentVariable("TEMP") & "\MyTasks_install.exe", True, False)
        End
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        ' When the settings dialog reports True, the countdown restarts with the new interval and
        ' the startup view is reapplied, which reloads the list.
        If frmSettings.LoadTheForm(Me) Then
            miSecondsToRefresh = giSecondsToRefreshList
            LoadTheListMyWay()
        End If
    End Sub

    ''' <summary>
    ''' Shows only this user's tasks, excluding Completed ones, with the User column hidden.
    ''' </summary>
    Private Sub OnlyShowMyRecordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlyShowMyRecordsToolStripMenuItem.Click
        mbShowMine = True
        mbShowClosed = False
        Me.cboEmployee.Text = gsUserName
        Me.ListView1.Columns.Item(MailListCol_e.User).Width = 0
        SetStatus("Showing My Tasks")
        Me.LoadTheList()
    End Sub

    Private Sub AddNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNewToolStripMenuItem.Click
        cmdNew_Click(Nothing, Nothing)
    End Sub

    Private Sub EditSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditSelectedToolStripMenuItem.Click
        cmdEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub CasesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CasesToolStripMenuItem.Click
        frmCases.Show()
    End Sub

    ''' <summary>
    ''' Hiding the selector clears its selection first, so the reload that change triggers runs
    ''' while the selector is still visible and unfiltered. Showing it fills the list and preselects
    ''' the current user's name.
    ''' </summary>
    Private Sub ShowUserSelectorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowUserSelectorToolStripMenuItem.Click
        If Me.cboEmployee.Visible = True Then
            Me.cboEmployee.SelectedIndex = -1

            Me.Label_User.Visible = False
            Me.SeparatorEmployee.Visible = False
            Me.cboEmployee.Visible = False
        Else
            PopulateEmployeeCombo(Me.cboEmployee)
            Me.cboEmployee.Text = gsUserName

            Me.Label_User.Visible = True
            Me.SeparatorEmployee.Visible = True
            Me.cboEmployee.Visible = True
        End If
    End Sub

    Private Sub cboEmployee_Click(sender As Object, e As EventArgs) Handles cboEmployee.Click

    End Sub

    ''' <summary>
    ''' Every selection change reloads the list, including being cleared to -1.
    ''' </summary>
    Private Sub cboEmployee_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEmployee.SelectedIndexChanged
        LoadTheList()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
End Class
