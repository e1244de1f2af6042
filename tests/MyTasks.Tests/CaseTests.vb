''' <summary>
''' Drives the case list, the case editor, the labour editor, the existing-cases picker and
''' CreateCase against the test database, through helpers of FormTests. The constructor seeds three
''' accounts: two tied to one corporation and one to none. AddCase and AddEntry add cases and
''' entries with their link rows, so each test builds only the rows it needs. WhenShown sets what to
''' do once a named form appears, and each test sets it up before the click that opens that form.
''' </summary>
Public Class CaseTests
    Inherits FormTests

    Public Sub New()
        ' Runs before every test, because xUnit creates a new instance of the class for each test.
        Exec("INSERT INTO accounts (id, name, phone_office, deleted) VALUES ('a1', 'Acme Head Office', '514-555-1000', 0), ('a2', 'Acme West', '450-555-2000', 0), ('a3', 'Other Co', '', 0)")
        ' Accounts a1 and a2 share one corporation; a3 has no link row, which the corporation
        ' filters and the existing-cases test rely on.
        Exec("INSERT INTO gr_corporations_accounts_c (id, gr_corporations_accountsgr_corporations_ida, gr_corporations_accountsaccounts_idb) VALUES ('k1', 'corp-acme', 'a1'), ('k2', 'corp-acme', 'a2')")
    End Sub

    Private Shared Sub AddCase(ByVal sID As String, ByVal sAccount As String, ByVal sUser As String, ByVal sStatus As String, ByVal dEntered As Date)
        ' @p3 fills both created_by and assigned_user_id, so a case's creator is also its
        ' assignee; priority is fixed at P2.
        Exec("INSERT INTO cases (id, name, date_entered, created_by, assigned_user_id, status, priority, account_id, deleted) VALUES (@p0, @p1, @p2, @p3, @p3, @p4, 'P2', @p5, 0)", sID, "Subject of " & sID, dEntered, sUser, sStatus, sAccount)
        ' Every case gets the same custom fields, with 4242 in callteckid_c, which the editor test
        ' reads back.
        Exec("INSERT INTO cases_cstm (id_c, who_called_c, for_whom_c, phone_number_c, callteckid_c) VALUES (@p0, 'Ann Caller', 'Ben Boss', '514-555-0101', 4242)", sID)
        Exec("INSERT INTO accounts_cases (id, case_id, account_id, deleted) VALUES (@p0, @p0, @p1, 0)", sID, sAccount)
    End Sub

    Private Shared Sub AddEntry(ByVal sCase As String, ByVal sID As String, ByVal sText As String, ByVal dEntered As Date)
        ' Every entry is assigned to UserB, and the link row reuses the entry id as its own id.
        Exec("INSERT INTO gr_entries (id, name, date_entered, description, assigned_user_id, deleted) VALUES (@p0, 'Click To View', @p1, @p2, @p3, 0)", sID, dEntered, sText, UserB)
        Exec("INSERT INTO gr_case_entries_cases_c (id, gr_case_entries_casescases_ida, gr_case_entries_casesgr_entries_idb, deleted) VALUES (@p0, @p1, @p0, 0)", sID, sCase)
    End Sub

    Private Shared Function Ids(ByVal oList As ListView) As String()
        ' Sorted so that assertions do not depend on the order the list displays.
        Return Column(oList, 0).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub RecordsCasesListsTheCasesOfEachFilterAndOpensOne()
        ' Of these four cases, only c1 passes the opening filters: c2 is kept out by its user, c3
        ' by its Closed status and c4 by its age, as the later steps show one by one.
        AddCase("c1", "a1", UserA, "Assigned", Now.AddDays(-10))
        AddCase("c2", "a2", UserB, "New", Now.AddDays(-3))
        AddCase("c3", "a3", UserA, "Closed", Now.AddDays(-2))
        AddCase("c4", "a1", UserA, "Waiting", Now.AddDays(-400))
        ShowMain().CasesToolStripMenuItem.PerformClick()
        Dim f As frmCases = Application.OpenForms.OfType(Of frmCases)().Single()
        Assert.Equal({"c1"}, Ids(f.ListView1))
        ' A case created after the form opened shows at the next reload, also after the employee
        ' drop-down is opened and closed without a pick.
        AddCase("c5", "a1", UserA, "Assigned", Now.AddSeconds(2))
        ' The two handlers are raised directly, as a user opening and closing the drop-down would
        ' raise them.
        RaiseHandler(f, "cboEmployee_DropDown", EventArgs.Empty)
        RaiseHandler(f, "cboEmployee_DropDownClosed", EventArgs.Empty)
        Assert.Equal({"c1", "c5"}, Ids(f.ListView1))
        ' c5 is removed so that the counts that follow cover only c1 to c4.
        Exec("DELETE FROM cases WHERE id = 'c5'")
        f.cboEmployee.Text = "_ALL_"
        f.cmdSelectStatus.PerformClick()
        ' Saving the status choice unchanged reloads the list for every employee: c2 appears, and
        ' c3 stays out as Closed.
        f.cmdStatusSave.PerformClick()
        Assert.Equal({"c1", "c2"}, Ids(f.ListView1))
        f.lstStatus.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Closed").Checked = True
        f.cmdSelectStatus.PerformClick()
        f.cmdStatusSave.PerformClick()
        Assert.Equal({"c1", "c2", "c3"}, Ids(f.ListView1))
        f.cmdDateRange.PerformClick()
        f.dpFrom.Value = Now.AddDays(-500)
        ' Moving the start 500 days back brings in c4, entered 400 days ago.
        f.Button1.PerformClick()
        Assert.Equal({"c1", "c2", "c3", "c4"}, Ids(f.ListView1))
        f.txtAccount.Text = "west"
        ' KeyUp with a letter, then KeyDown with Enter, copies typing and confirming. "west"
        ' matches one account name regardless of case, so the list narrows to c2, the case of a2.
        RaiseHandler(f, "txtAccount_KeyUp", New KeyEventArgs(Keys.T))
        RaiseHandler(f, "txtAccount_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("Acme West", f.lblAccountName.Text)
        Assert.Equal({"c2"}, Ids(f.ListView1))
        ' All in corporation widens the filter from a2 to both accounts of its corporation, a1 and
        ' a2. So c3 on a3 drops out, while c1 and c4 come back.
        f.cmdAllInCorp.PerformClick()
        f.cmdSelectStatus.PerformClick()
        f.cmdStatusSave.PerformClick()
        Assert.Equal({"c1", "c2", "c4"}, Ids(f.ListView1))
        ' An account of no corporation: no account condition, every account's cases.
        f.txtAccount.Text = "other"
        RaiseHandler(f, "txtAccount_KeyUp", New KeyEventArgs(Keys.R))
        RaiseHandler(f, "txtAccount_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal({"c1", "c2", "c3", "c4"}, Ids(f.ListView1))
        ' Double-clicking the selected row opens the case editor on that case.
        f.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "c2").Selected = True
        RaiseHandler(f, "ListView1_DoubleClick", EventArgs.Empty)
        Assert.Equal("c2", Application.OpenForms.OfType(Of frmCase)().Single().lblCaseID.Text)
    End Sub

    <Fact>
    Public Sub TheCaseEditorShowsTheCaseItsEntriesAndItsLabour()
        AddCase("c1", "a1", UserA, "Assigned", New Date(2026, 3, 4, 8, 0, 0))
        ' The case is reassigned to UserB so that the assignee shown differs from the creator.
        Exec("UPDATE cases SET assigned_user_id = @p0 WHERE id = 'c1'", UserB)
        AddEntry("c1", "e1", "First call", New Date(2026, 3, 4, 9, 0, 0))
        AddEntry("c1", "e2", "Came back", New Date(2026, 3, 5, 9, 0, 0))
        ' One labour line of 90 minutes with no_charge 1, which the editor shows as 1:30:00 total
        ' and as True in its row.
        Exec("INSERT INTO gr_labour (id, assigned_user_id, datetime_start, datetime_end, reference, no_charge, deleted) VALUES ('l1', @p0, '2026-03-04 09:00:00', '2026-03-04 10:30:00', 'Ref7', 1, 0)", UserA)
        Exec("INSERT INTO gr_labour_cases_c (id, gr_labour_casescases_ida, gr_labour_casesgr_labour_idb, deleted) VALUES ('lc1', 'c1', 'l1', 0)")
        Dim f As New frmCase
        Assert.True(f.LoadTheForm("c1", Nothing))
        ' The database sets the case number, so the test reads it back rather than predicting it.
        Dim sCaseNumber As String = Exec("SELECT case_number FROM cases WHERE id = 'c1'").ToString
        Assert.Equal({"Acme Head Office", "a1", "Ann Caller", "Ben Boss", "514-555-0101", "alice on 2026-03-04 08:00:00", sCaseNumber, "4242", "Assigned", "P2", "bob", "Subject of c1", "c1", "Reading Mode"},
                     {f.lblAccountName.Text, f.txtAccountID.Text, f.cboWhoCalled.Text, f.cboForWhom.Text, f.txtPhoneNumber.Text, f.lblCreatedBy.Text, f.lblCaseNumber.Text, f.lblQuaraVoNumber.Text, f.cboStatus.Text, f.cboPriority.Text, f.cboAssignedTo.Text, f.txtSubject.Text, f.lblCaseID.Text, f.lblStatusMode.Text})
        Assert.Equal({"e1|2026-03-04 09:00:00|bob|" & UserB & "|First call|False", "e2|2026-03-05 09:00:00|bob|" & UserB & "|Came back|False"},
                     f.lstEntries.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray())
        Assert.Equal("l1|alice|" & UserA & "|2026-03-04 09:00:00|2026-03-04 10:30:00|Ref7|True|False", String.Join("|", f.lstLabour.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
        Assert.Equal({"1:30:00", "1", "", "0"}, {f.lblLabourTotalTime.Text, f.lblLabourListCount.Text, f.lblPrintedDate.Text, f.lstItemsUsed.Items.Count.ToString})

        ' Of the two group boxes, the one earlier in the Controls collection is in front, since
        ' index 0 is the top of the z-order.
        Dim InFront As Func(Of Control) = Function() f.GroupBoxCaseEntries.Controls.Cast(Of Control)().First(Function(c) c Is f.GroupBoxListEntries Or c Is f.GroupBoxEditEntry)
        Assert.Same(f.GroupBoxListEntries, InFront())
        f.lstEntries.Items(1).Selected = True
        ' Selecting a row fills the edit fields without bringing the edit box to the front; the
        ' Edit button does that.
        Assert.Equal({"e2", "Came back", "bob"}, {f.lblEntryID.Text, f.txtEntry.Text, f.cboEntryAssignedTo.Text})
        f.cmdEntriesEdit.PerformClick()
        Assert.Same(f.GroupBoxEditEntry, InFront())
        f.cmdEntriesNew.PerformClick()
        ' New clears the edit fields, shows N/A as the entry id and preselects the same user name
        ' that lblCreatedBy showed for the creator.
        Assert.Equal({"N/A", "", "alice"}, {f.lblEntryID.Text, f.txtEntry.Text, f.cboEntryAssignedTo.Text})
    End Sub

    <Fact>
    Public Sub ALabourLineComesBackFromItsEditorAndAnEndBeforeTheStartIsRefused()
        AddCase("c1", "a1", UserA, "Assigned", Now)
        Dim f As New frmCase
        f.LoadTheForm("c1", Nothing)
        ' Cancel on the labour editor must add no row.
        WhenShown("frmCaseLabour", Sub(oForm) CType(oForm, frmCaseLabour).cmdCancel.PerformClick())
        f.cmdLabourNew.PerformClick()
        Assert.Equal(0, f.lstLabour.Items.Count)

        Dim refused As New List(Of String)
        ' Each refused save must leave the end box pink and the editor still visible.
        WhenShown("frmCaseLabour", Sub(oForm)
                                       Dim oLabour As frmCaseLabour = oForm
                                       oLabour.chkStartTime.Checked = True
                                       oLabour.dpStartTime.Value = New Date(2026, 4, 1, 10, 0, 0)
                                       oLabour.chkEndTime.Checked = True
                                       oLabour.dpEndTime.Value = New Date(2026, 4, 1, 9, 0, 0)
                                       oLabour.cmdSave.PerformClick()
                                       refused.Add(oLabour.chkEndTime.BackColor.Name & " " & oLabour.Visible)
                                       ' The same end before the start, reached with the start time off.
                                       oLabour.dpEndTime.Value = New Date(2026, 4, 1, 11, 0, 0)
                                       ' Turning the start off and on again must not get round the
                                       ' check made on Save.
                                       oLabour.chkStartTime.Checked = False
                                       oLabour.dpEndTime.Value = New Date(2026, 4, 1, 9, 0, 0)
                                       oLabour.chkStartTime.Checked = True
                                       oLabour.cmdSave.PerformClick()
                                       refused.Add(oLabour.chkEndTime.BackColor.Name & " " & oLabour.Visible)
                                       ' A valid end of 12:15 after a 10:00 start saves, giving
                                       ' 2:15:00 in the total.
                                       oLabour.dpEndTime.Value = New Date(2026, 4, 1, 12, 15, 0)
                                       oLabour.txtReference.Text = "On site"
                                       oLabour.cmdSave.PerformClick()
                                   End Sub)
        f.cmdLabourNew.PerformClick()
        Assert.Equal({"LightPink True", "LightPink True"}, refused)
        Assert.Equal("N/A|alice|" & UserA & "|2026-04-01 10:00:00|2026-04-01 12:15:00|On site|False|True", String.Join("|", f.lstLabour.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
        Assert.Equal("2:15:00", f.lblLabourTotalTime.Text)

        Dim shown As String = ""
        WhenShown("frmCaseLabour", Sub(oForm)
                                       Dim oLabour As frmCaseLabour = oForm
                                       shown = Format(oLabour.dpStartTime.Value, "HH:mm") & " " & Format(oLabour.dpEndTime.Value, "HH:mm") & " " & oLabour.txtReference.Text & " " & oLabour.cboEmployee.Text
                                       ' Clearing the employee must be refused the same way, with
                                       ' the box pink and the editor still visible.
                                       oLabour.cboEmployee.SelectedIndex = -1
                                       oLabour.cmdSave.PerformClick()
                                       shown &= " " & oLabour.cboEmployee.BackColor.Name & " " & oLabour.Visible
                                       oLabour.cboEmployee.SelectedIndex = 1
                                       oLabour.txtReference.Text = "Discarded"
                                       ' Cancel after edits must leave the row exactly as it was,
                                       ' which the last assertion checks.
                                       oLabour.cmdCancel.PerformClick()
                                   End Sub)
        f.lstLabour.Items(0).Selected = True
        f.cmdLabourOpen.PerformClick()
        Assert.Equal("10:00 12:15 On site alice LightPink True", shown)
        Assert.Equal("N/A|alice|" & UserA & "|2026-04-01 10:00:00|2026-04-01 12:15:00|On site|False|True", String.Join("|", f.lstLabour.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
    End Sub

    <Fact>
    Public Sub ExistingCasesListsTheOpenCasesOfTheAccountsCorporation()
        AddCase("c1", "a1", UserA, "Assigned", Now)
        ' c1 and c2 are open cases on the two accounts of one corporation; c3 is Closed, and c4
        ' belongs to the account with no corporation.
        AddCase("c2", "a2", UserB, "Waiting", Now)
        AddCase("c3", "a2", UserB, "Closed", Now)
        AddCase("c4", "a3", UserA, "New", Now)
        AddEntry("c1", "e1", "Printer jammed", Now)
        Dim listed As String() = Nothing
        Dim entries As String = ""
        WhenShown("frmExistingCases", Sub(oForm)
                                          Dim oExisting As frmExistingCases = oForm
                                          listed = Ids(oExisting.ListView1)
                                          oExisting.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "c1").Selected = True
                                          ' Double-clicking a case puts its entries in TextBox1,
                                          ' and the text ends with the entry after a " :  "
                                          ' separator.
                                          RaiseHandler(oExisting, "ListView1_DoubleClick", EventArgs.Empty)
                                          entries = oExisting.TextBox1.Text
                                          oExisting.cmdOk.PerformClick()
                                      End Sub)
        ' Opened from a2, the picker lists the open cases of a2's whole corporation, so c1 on a1
        ' is included.
        Assert.True(New frmExistingCases().LoadTheForm("a2", Nothing))
        Assert.Equal({"c1", "c2"}, listed)
        Assert.EndsWith(" :  Printer jammed", entries)
        ' An account of no corporation has no open cases to show: the form is not shown.
        Assert.True(New frmExistingCases().LoadTheForm("a3", Nothing))
    End Sub

    <Fact>
    Public Sub CreateCaseWritesTheCaseItsCustomFieldsItsAccountLinkAndItsFirstEntry()
        ' No assignee is set here, yet the first query below expects UserA.
        Dim oCase As New modDataInAndOut.Case_struc With {.ID = GenerateSugarID(), .Name = "No dial tone", .Status = "New", .Priority = "P1", .account_id = "a2",
            .TextEntry = "Customer says the line is dead", .Custom_phone_number_c = "450-555-2000", .Custom_who_called_c = "Ann Caller", .Custom_for_whom_c = "Ben Boss", .Date_Modified = Now}
        Assert.True(CreateCase(oCase))
        ' case_number > 0 confirms that the database assigned a number.
        Assert.Equal("No dial tone|New|P1|a2|" & UserA, Exec("SELECT CONCAT_WS('|', name, status, priority, account_id, assigned_user_id) FROM cases WHERE id = @p0 AND case_number > 0", oCase.ID))
        ' open_case_c is 1, and the corporation id is looked up through a2's corporation link.
        Assert.Equal("Ann Caller|Ben Boss|450-555-2000|1|corp-acme", Exec("SELECT CONCAT_WS('|', who_called_c, for_whom_c, phone_number_c, open_case_c, gr_corporations_id_c) FROM cases_cstm WHERE id_c = @p0", oCase.ID))
        Assert.Equal("a2", Exec("SELECT account_id FROM accounts_cases WHERE case_id = @p0", oCase.ID))
        Assert.Equal("Customer says the line is dead", Exec("SELECT e.description FROM gr_entries e JOIN gr_case_entries_cases_c r ON r.gr_case_entries_casesgr_entries_idb = e.id WHERE r.gr_case_entries_casescases_ida = @p0", oCase.ID))
    End Sub
End Class
