''' <summary>
''' Exercises frmMain, the task list window, through its menus and buttons against tasks seeded
''' straight into the database. ShowMain opens the form as alice and loads the list. Each test then
''' clicks a menu item or button and checks the ListView columns, the cell colours or the database
''' rows. Sorted orders a column so that a view check does not depend on row order, and SelectTask
''' picks a row by the task id held in the item's Text. A private handler that no button raises is
''' run by name through RaiseHandler.
''' </summary>
Public Class MainWindowTests
    Inherits FormTests

    Private Shared Function Sorted(ByVal values As IEnumerable(Of String)) As String()
        Return values.OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>
    ''' Single fails when no row, or more than one row, carries the id.
    ''' </summary>
    Private Shared Sub SelectTask(ByVal f As frmMain, ByVal sID As String)
        f.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = sID).Selected = True
    End Sub

    <Fact>
    Public Sub TheFourViewsShowMineOrEveryonesWithOrWithoutClosedTasks()
        ' Two open and two completed tasks, split between alice and bob, give a different set in
        ' each of the four views.
        AddTask("t1", UserA, "Mine open", "Not Started", "High")
        AddTask("t2", UserA, "Mine closed", "Completed", "High")
        AddTask("t3", UserB, "Bob open", "In Progress", "Low")
        AddTask("t4", UserB, "Bob closed", "Completed", "Low")
        Dim f As frmMain = ShowMain()
        f.ShowMineIncludingClosedToolStripMenuItem.PerformClick()
        Assert.Equal({"Mine closed", "Mine open"}, Sorted(Column(f.ListView1, MailListCol_e.Subject)))
        f.ShowAllNoneClosedToolStripMenuItem.PerformClick()
        Assert.Equal({"Bob open", "Mine open"}, Sorted(Column(f.ListView1, MailListCol_e.Subject)))
        ' The User column shows the user name rather than the id.
        Assert.Equal({"alice", "bob"}, Sorted(Column(f.ListView1, MailListCol_e.User)))
        f.ShowAllIncludingClosedToolStripMenuItem.PerformClick()
        Assert.Equal(4, f.ListView1.Items.Count)
        ' This is the startup view that Reset stores, and it leaves only alice's open task.
        f.OnlyShowMyRecordsToolStripMenuItem.PerformClick()
        Assert.Equal({"Mine open"}, Column(f.ListView1, MailListCol_e.Subject))
    End Sub

    <Fact>
    Public Sub OverdueDatesAndPrioritiesAreColoured()
        ' Items(0) is this High task, since the list puts High before Low; its past due date and
        ' High priority are expected in LightPink, the Low task's future date uncoloured and its
        ' priority LightGreen.
        AddTask("t1", UserA, "Late", "Not Started", "High")
        Exec("UPDATE tasks SET date_due = '2020-01-01 10:00:00' WHERE id = 't1'")
        AddTask("t2", UserA, "Later", "Not Started", "Low")
        Exec("UPDATE tasks SET date_due = '2099-01-01 10:00:00' WHERE id = 't2'")
        Dim f As frmMain = ShowMain()
        Assert.Equal(Color.LightPink, f.ListView1.Items(0).SubItems(MailListCol_e.Due_Date).BackColor)
        Assert.Equal(Color.LightPink, f.ListView1.Items(0).SubItems(MailListCol_e.Priority).BackColor)
        Assert.Equal(SystemColors.Window, f.ListView1.Items(1).SubItems(MailListCol_e.Due_Date).BackColor)
        Assert.Equal(Color.LightGreen, f.ListView1.Items(1).SubItems(MailListCol_e.Priority).BackColor)
    End Sub

    <Fact>
    Public Sub TheRefreshButtonAndTheCountdownReloadTheList()
        ' Written before ShowMain so that the new form uses a one-second refresh period.
        writeIni("Settings", "giSecondsToRefreshList", "1")
        Dim f As frmMain = ShowMain()
        ' A task added after the form loaded shows up only once cmdRefresh reloads.
        AddTask("t1", UserA, "Added later", "Not Started", "High")
        f.cmdRefresh.PerformClick()
        Assert.Equal(1, f.ListView1.Items.Count)
        AddTask("t2", UserA, "Added even later", "Not Started", "High")
        ' Pump keeps the message loop running for 2.5 seconds, which covers two one-second
        ' countdowns, so the timed reload brings in the second task.
        Pump(2.5)
        Assert.Equal(2, f.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub TheUserSelectorListsTheTasksOfThePickedUser()
        AddTask("t1", UserA, "Mine", "Not Started", "High")
        AddTask("t2", UserB, "Bob's", "Not Started", "High")
        Dim f As frmMain = ShowMain()
        ' The menu item toggles the employee box; the second click below hides it again.
        f.ShowUserSelectorToolStripMenuItem.PerformClick()
        Assert.True(f.cboEmployee.Visible)
        Assert.Equal({"alice", "bob"}, f.cboEmployee.Items.Cast(Of Object)().Select(Function(i) i.ToString).ToArray())
        ' Setting the text alone is enough to reload the list with bob's tasks.
        f.cboEmployee.Text = "bob"
        Assert.Equal({"Bob's"}, Column(f.ListView1, MailListCol_e.Subject))
        f.ShowUserSelectorToolStripMenuItem.PerformClick()
        Assert.False(f.cboEmployee.Visible)
    End Sub

    <Fact>
    Public Sub MarkAsAndSetPriorityChangeTheSelectedTask()
        AddTask("t1", UserA, "Task", "Not Started", "Low")
        Dim f As frmMain = ShowMain()
        SelectTask(f, "t1")
        ' Each action writes the database row, and the status also shows at once in the list cell.
        f.MarkAsPendingInputToolStripMenuItem.PerformClick()
        Assert.Equal("Pending Input", Exec("SELECT status FROM tasks WHERE id = 't1'"))
        Assert.Equal("Pending Input", f.ListView1.Items(0).SubItems(MailListCol_e.Status).Text)
        f.SetPriorityToHighToolStripMenuItem.PerformClick()
        Assert.Equal("High", Exec("SELECT priority FROM tasks WHERE id = 't1'"))
        ' A completed task drops out of the default view, so the list empties.
        f.MarkAsCompletedToolStripMenuItem.PerformClick()
        Assert.Equal("Completed", Exec("SELECT status FROM tasks WHERE id = 't1'"))
        Assert.Equal(0, f.ListView1.Items.Count)
        ' Updating an id that matches no row returns False.
        Assert.False(ModifyAFieldOnOneRecord("`sugarcrm`.`tasks`", "status", "Completed", "no-such-task"))
    End Sub

    <Fact>
    Public Sub SearchSelectsTheNextMatchWrapsAroundAndSaysWhenNoneMatches()
        AddTask("t1", UserA, "Invoice Acme", "Not Started", "High")
        AddTask("t2", UserA, "Call Bob", "Not Started", "Medium")
        AddTask("t3", UserA, "Invoice Bob", "Not Started", "Low")
        Dim f As frmMain = ShowMain()
        ' Matching ignores case, so 'invoice' finds t1 and t3 but not t2.
        f.txtSearch.Text = "invoice"
        f.cmdSearch.PerformClick()
        Assert.Equal("t1", f.ListView1.SelectedItems(0).Text)
        ' Each click moves on to the next match after the selected row; from t3 the search wraps
        ' back to t1.
        f.cmdSearch.PerformClick()
        Assert.Equal("t3", f.ListView1.SelectedItems(0).Text)
        f.cmdSearch.PerformClick()
        Assert.Equal("t1", f.ListView1.SelectedItems(0).Text)
        ' Registered before the failing search so that the not-found box is answered with OK and
        ' its text captured.
        Dim texts As List(Of String) = AnswerMessageBox("OK")
        f.txtSearch.Text = "nowhere"
        f.cmdSearch.PerformClick()
        Assert.Equal({"'nowhere' was not found"}, texts)
        Assert.Equal(0, f.ListView1.SelectedItems.Count)
    End Sub

    <Fact>
    Public Sub TheToolbarTextBoxesAreAsWideAsTheDesignerSetsThem()
        Dim f As frmMain = ShowMain()
        f.CasesToolStripMenuItem.PerformClick()
        Dim oCases As frmCases = Application.OpenForms.OfType(Of frmCases)().Single()
        ' Pump lets frmCases finish showing before the widths are read.
        Pump(0.5)
        Assert.Equal(100, f.txtSearch.TextBox.Width)
        Assert.Equal(150, oCases.txtAccount.TextBox.Width)
    End Sub

    <Fact>
    Public Sub AClickedColumnSortsTheListAndASecondClickReversesIt()
        AddTask("t1", UserA, "Beta", "Not Started", "High")
        AddTask("t2", UserA, "Alpha", "Not Started", "Medium")
        AddTask("t3", UserA, "Gamma", "Not Started", "Low")
        Dim f As frmMain = ShowMain()
        ' The test raises no header click itself, so the form's handler is called by name with a
        ' Subject column click.
        RaiseHandler(f, "ListView1_ColumnClick", New ColumnClickEventArgs(MailListCol_e.Subject))
        Assert.Equal({"Alpha", "Beta", "Gamma"}, Column(f.ListView1, MailListCol_e.Subject))
        ' A second click on the same column reverses the order.
        RaiseHandler(f, "ListView1_ColumnClick", New ColumnClickEventArgs(MailListCol_e.Subject))
        Assert.Equal({"Gamma", "Beta", "Alpha"}, Column(f.ListView1, MailListCol_e.Subject))
        ' A refresh reloads in the list's SQL order and drops the click sort: Beta (High), Alpha
        ' (Medium), Gamma (Low).
        f.cmdRefresh.PerformClick()
        Assert.Equal({"Beta", "Alpha", "Gamma"}, Column(f.ListView1, MailListCol_e.Subject))
    End Sub

    <Fact>
    Public Sub FormPositionIsSavedLoadedAtTheNextStartAndReset()
        Dim f As frmMain = ShowMain()
        ' The bounds and a column width are changed and saved, then a fresh frmMain must come up
        ' with them.
        f.Bounds = New Rectangle(40, 50, 700, 400)
        f.ListView1.Columns(MailListCol_e.Subject).Width = 300
        f.SaveFormPositionToolStripMenuItem.PerformClick()
        f.Dispose()
        f = ShowMain()
        Assert.Equal(New Rectangle(40, 50, 700, 400), f.Bounds)
        Assert.Equal(300, f.ListView1.Columns(MailListCol_e.Subject).Width)
        f.ResetFormPositionToolStripMenuItem.PerformClick()
        ' Reset puts the Subject column back to 218 without touching what was saved.
        Assert.Equal(218, f.ListView1.Columns(MailListCol_e.Subject).Width)
        ' Loading then brings back the saved 300.
        f.LoadFormPositionToolStripMenuItem.PerformClick()
        Assert.Equal(300, f.ListView1.Columns(MailListCol_e.Subject).Width)
    End Sub

    <Fact>
    Public Sub OnTopTogglesAndExitClosesTheOtherWindowsFirst()
        Dim f As frmMain = ShowMain()
        f.OnTopToolStripMenuItem.PerformClick()
        Assert.True(f.TopMost)
        f.OnTopToolStripMenuItem.PerformClick()
        Assert.False(f.TopMost)
        ' A second open window lets the test see Exit close it.
        Dim oAbout As New frmAbout
        oAbout.Show()
        ' gbOkToCloseApplication is False here, so Exit stops short of ending the test run.
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(oAbout.IsDisposed)
        Assert.False(f.IsDisposed)
    End Sub
End Class
