''' <summary>
''' Drives the login, task editor, settings and about dialogs as a user would, by clicking their
''' buttons, then checks the globals, database rows and INI file they change. Each test starts from
''' the state that the FormTests constructor builds through Reset: an empty database, alice and bob
''' seeded, and alice logged in. A modal dialog is answered by registering a WhenShown callback
''' before the click or call that opens it. The callback runs on a timer tick inside the dialog's
''' message loop, while the test itself is blocked until the dialog ends. Several tests then open
''' frmMain through ShowMain to see what the dialog saved.
''' </summary>
Public Class DialogTests
    Inherits FormTests

    <Fact>
    Public Sub LoginWithTheRightPasswordLogsTheUserIn()
        ' Blanking the user globals that Reset set for alice makes the later asserts prove that
        ' the login itself fills them in.
        gsUserID = ""
        gsUserName = ""
        ' Registered before LoadTheForm, which does not return while the login is up; once
        ' frmLogin is visible the callback enters alice's seeded credentials (Reset stores MD5 of
        ' alice-pw) and clicks OK.
        WhenShown("frmLogin", Sub(f)
                                  Dim oLogin As frmLogin = f
                                  oLogin.txtUserName.Text = "alice"
                                  oLogin.txtPassword.Text = "alice-pw"
                                  oLogin.cmdOk.PerformClick()
                              End Sub)
        ' True is what an accepted login returns, and the user id and name globals now hold
        ' alice's.
        Assert.True(New frmLogin().LoadTheForm(Nothing))
        Assert.Equal(UserA, gsUserID)
        Assert.Equal("alice", gsUserName)
    End Sub

    <Fact>
    Public Sub LoginRefusesABlankUserAndABadPasswordAndCancelReturnsFalse()
        ' The callback runs inside the dialog's loop, so it records what it sees here and the
        ' asserts run only after LoadTheForm returns.
        Dim seen As New List(Of String)
        WhenShown("frmLogin", Sub(f)
                                  Dim oLogin As frmLogin = f
                                  ' OK with a blank user name is expected to colour the name box
                                  ' LightPink and leave the dialog visible, giving the first
                                  ' expected entry.
                                  oLogin.cmdOk.PerformClick()
                                  seen.Add(oLogin.txtUserName.BackColor.Name & " " & oLogin.Visible)
                                  oLogin.txtUserName.Text = "bob"
                                  oLogin.txtPassword.Text = "wrong"
                                  ' bob is a seeded user but this is not his password, so the
                                  ' status label shows the refusal and the dialog stays open.
                                  oLogin.cmdOk.PerformClick()
                                  seen.Add(oLogin.lblStatus.Text & " " & oLogin.Visible)
                                  ' Cancel ends the dialog, and LoadTheForm then returns False.
                                  oLogin.cmdCancel.PerformClick()
                              End Sub)
        Assert.False(New frmLogin().LoadTheForm(Nothing))
        Assert.Equal({"LightPink True", "Bad User or Password True"}, seen)
    End Sub

    <Fact>
    Public Sub ATaskIsCreatedThenEditedThroughTheTaskEditor()
        ' The seeded account and contact are what the editor's Account and Contact boxes match by
        ' the texts Acme and Ann Smith, giving parent_id a1 and contact_id c1 below.
        Exec("INSERT INTO accounts (id, name, deleted) VALUES ('a1', 'Acme', 0)")
        Exec("INSERT INTO contacts (id, first_name, last_name, deleted) VALUES ('c1', 'Ann', 'Smith', 0)")
        Dim f As frmMain = ShowMain()
        f.NewTaskToolStripMenuItem.PerformClick()
        ' Single fails if the menu item opened no editor or more than one.
        Dim oEditor As frmTaskEditor = Application.OpenForms.OfType(Of frmTaskEditor)().Single()
        ' A new task is assigned by default to the logged-in user, alice from Reset.
        Assert.Equal("alice", oEditor.cboAssignedTo.Text)
        oEditor.txtSubject.Text = "Quote for Acme"
        oEditor.cboPriority.SelectedItem = "High"
        oEditor.chkDueDate.Checked = True
        ' The due time is entered as local time; the assert on date_due below expects it stored in
        ' UTC.
        oEditor.dpDueDate.Value = New Date(2030, 5, 6, 14, 30, 0, DateTimeKind.Local)
        oEditor.cboAccount.Text = "Acme"
        oEditor.cboContact.Text = "Ann Smith"
        oEditor.txtOrderNumber.Text = "PO-17"
        oEditor.cmdSave.PerformClick()
        ' A successful save disposes the editor, unlike a save with a blank subject.
        Assert.True(oEditor.IsDisposed)
        Dim sID As String = Exec("SELECT id FROM tasks WHERE name = 'Quote for Acme'")
        ' Status was never set, so Not Started is the default; parent_type is Accounts because the
        ' parent picked is an account.
        Assert.Equal("Not Started|High|a1|c1|" & UserA & "|Accounts", Exec("SELECT CONCAT_WS('|', status, priority, parent_id, contact_id, assigned_user_id, parent_type) FROM tasks WHERE id = @p0", sID))
        Assert.Equal(New Date(2030, 5, 6, 14, 30, 0).ToUniversalTime(), Exec("SELECT date_due FROM tasks WHERE id = @p0", sID))
        ' The order number is kept in tasks_cstm, keyed by the task id in id_c.
        Assert.Equal("PO-17", Exec("SELECT order_number_c FROM tasks_cstm WHERE id_c = @p0", sID))
        Assert.Equal({"Quote for Acme"}, Column(f.ListView1, MailListCol_e.Subject))

        f.ListView1.Items(0).Selected = True
        ' Both the menu item and the toolbar button are clicked for the selected task, yet Single
        ' expects exactly one editor open afterwards.
        f.EditTaskToolStripMenuItem.PerformClick()
        f.cmdEdit.PerformClick()
        oEditor = Application.OpenForms.OfType(Of frmTaskEditor)().Single()
        ' The editor holds the task id it edits in its Tag.
        Assert.Equal(sID, oEditor.Tag)
        ' The UTC time stored on save comes back as the local 14:30 that was entered.
        Assert.Equal("Quote for Acme|High|Acme|Ann Smith|PO-17|2030-05-06 14:30", String.Join("|", oEditor.txtSubject.Text, oEditor.cboPriority.Text, oEditor.cboAccount.Text, oEditor.cboContact.Text, oEditor.txtOrderNumber.Text, Format(oEditor.dpDueDate.Value, "yyyy-MM-dd HH:mm")))
        oEditor.txtSubject.Text = "Quote sent"
        oEditor.cboStatus.SelectedItem = "Pending Input"
        ' Unchecking the due date clears it, so the list's Due Date cell ends up empty.
        oEditor.chkDueDate.Checked = False
        oEditor.cmdSave.PerformClick()
        Assert.Equal("Quote sent|Pending Input", Exec("SELECT CONCAT_WS('|', name, status) FROM tasks WHERE id = @p0", sID))
        Assert.Equal({""}, Column(f.ListView1, MailListCol_e.Due_Date))
    End Sub

    <Fact>
    Public Sub ATaskWithABlankSubjectIsNotSaved()
        Dim oEditor As New frmTaskEditor
        ' An empty id opens the editor for a new task.
        Assert.True(oEditor.LoadTheForm("", Nothing))
        ' Saving with no subject marks the field LightPink, keeps the editor open and writes no
        ' task row.
        oEditor.cmdSave.PerformClick()
        Assert.Equal(Color.LightPink, oEditor.txtSubject.BackColor)
        Assert.False(oEditor.IsDisposed)
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tasks"))
    End Sub

    <Fact>
    Public Sub SettingsAreSavedInTheIniFileAndReadBackAtTheNextStart()
        ' Bob's completed task is listed only by the ShowAllIncludeClosed view chosen below, while
        ' Reset stored OnlyShowMyRecords, so seeing it after the restart proves the startup view
        ' was saved.
        AddTask("t1", UserB, "Bob's closed task", "Completed", "Low")
        Dim f As frmMain = ShowMain()
        WhenShown("frmSettings", Sub(oForm)
                                     Dim oSettings As frmSettings = oForm
                                     ' The process picker opens from inside the settings dialog,
                                     ' so its answer is registered before cmdPickProcessName is
                                     ' clicked.
                                     WhenShown("frmProcessSelector", Sub(oPicker)
                                                                         ' The test's own process name is picked, giving the
                                                                         ' INI check below a known value.
                                                                         CType(oPicker, frmProcessSelector).lstProcesses.SelectedItem = Process.GetCurrentProcess().ProcessName
                                                                         CType(oPicker, frmProcessSelector).cmdOk.PerformClick()
                                                                     End Sub)
                                     oSettings.cmdPickProcessName.PerformClick()
                                     oSettings.txtSecondsToRefreshList.Text = "30"
                                     oSettings.ComboBox1.SelectedIndex = StartupView_e.ShowAllIncludeClosed
                                     oSettings.optSoftPhone.Checked = True
                                     oSettings.txtPhonePassword.Text = "s3cret"
                                     oSettings.txtPhonePrefix.Text = "8"
                                     oSettings.cmdOk.PerformClick()
                                 End Sub)
        f.SettingsToolStripMenuItem.PerformClick()
        ' This is the INI file that Reset placed in the test folder.
        Dim sIni As String = IO.File.ReadAllText(modINI.gsIniFilePath)
        Assert.Contains("gsSoftPhoneProcessName=" & Process.GetCurrentProcess().ProcessName, sIni)
        ' The phone password must not appear as typed in the INI file, yet it comes back after the
        ' restart.
        Assert.DoesNotContain("s3cret", sIni)
        ' Overwriting the globals with other values proves that the restart reloads them rather
        ' than keeping what the dialog set.
        gsPhonePassword = "" : gsPhonePrefix = "" : gbUseFortiNet = True : giSecondsToRefreshList = 60
        f.Dispose()
        f = ShowMain()
        Assert.Equal({"s3cret", "8", "False", "30"}, {gsPhonePassword, gsPhonePrefix, gbUseFortiNet.ToString, giSecondsToRefreshList.ToString})
        Assert.Equal({"Bob's closed task"}, Column(f.ListView1, MailListCol_e.Subject))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameVersionAndDescription()
        Dim shown As String = ""
        WhenShown("frmAbout", Sub(oForm)
                                  Dim oAbout As frmAbout = oForm
                                  shown = oAbout.lblProductName.Text & "|" & oAbout.lblVersion.Text & "|" & oAbout.lblDescription.Text
                                  oAbout.cmdOk.PerformClick()
                              End Sub)
        ' The callback reads the three labels of the about box opened from the menu, then closes
        ' it with OK.
        ShowMain().AboutToolStripMenuItem.PerformClick()
        ' Under the test runner My.Application.Info describes the runner, the program's entry assembly.
        With MyTasks.My.MyProject.Application.Info
            Assert.Equal(.ProductName & "|Version " & .Version.ToString & "|" & .Description, shown)
        End With
    End Sub
End Class
