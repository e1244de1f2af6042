''' <summary>
''' Edits one task record. LoadTheForm fills the account, contact and employee lists, then either
''' presets defaults for a new task or reads each field of the existing one, and shows the form
''' without waiting. Save checks the subject, writes the task row and then its custom row with the
''' order number. On success it asks the calling form to reload its list and closes. mID stays empty
''' until a new task is first written, and that decides between insert and update.
''' </summary>
Public Class frmTaskEditor
    Private msModuleName As String = "frmTaskEditor"
    Private mbOK As Boolean = False
    Private mID As String = ""
    Private moCallingForm As Object

    ''' <summary>
    ''' Returns False both when the subject is blank and when an exception is logged, because the
    ''' result starts as False.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        ValidateControls = False
        Try
            Dim iErrs As Integer = 0
            If txtSubject.Text.Trim = "" Then
                iErrs += 1
                txtSubject.BackColor = Color.LightPink
            Else
                txtSubject.BackColor = SystemColors.Window
            End If
            ValidateControls = (iErrs = 0)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Shows the task without blocking; sID "" is a new task. True once the task is loaded. Save
    ''' reloads the calling form's list.
    ''' </summary>
    Public Function LoadTheForm(ByVal sID As String, ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        LoadTheForm = False
        Try
            mbOK = False
            mID = sID
            moCallingForm = CallingForm
            ' The lists are filled before any selection below, because SelectItemInComboBoxByValue
            ' can only pick an item that is already there.
            PopulateComboBoxFromREST(cboAccount, "`sugarcrm`.`accounts`", "id", "name")
            ' Contacts are shown as first and last name joined, so a custom query is passed in
            ' place of a table name.
            PopulateComboBoxFromREST(cboContact, "", "id", "name", "SELECT `id`, CONCAT(`first_name`, ' ', `last_name`) AS `name` FROM `sugarcrm`.`contacts` WHERE `deleted` = 0 ORDER BY `name`")
            PopulateEmployeeCombo(cboAssignedTo)
            If mID = "" Then
                Me.Text = "New Task"
                cboStatus.SelectedItem = "Not Started"
                cboPriority.SelectedItem = "Medium"
                SelectItemInComboBoxByValue(cboAssignedTo, gsUserID)
            Else
                ' Each call reads one field of this task from the tasks table by id, so every
                ' field below is a separate lookup.
                Dim TaskField As Func(Of String, String) = Function(sField) GetSomethingFromSugar("tasks", "id", mID, sField)
                txtSubject.Text = TaskField("name")
                Me.Text = "Task: " & txtSubject.Text
                cboStatus.SelectedItem = TaskField("status")
                cboPriority.SelectedItem = TaskField("priority")
                Dim sDueDate As String = DateOrBlankFromDatabase(TaskField("date_due"))
                ' An empty date leaves the picker's value alone; chkDueDate records whether the
                ' task has a due date at all, and the picker's Enabled follows it after both
                ' branches.
                If sDueDate <> "" Then dpDueDate.Value = CDate(sDueDate)
                chkDueDate.Checked = (sDueDate <> "")
                SelectItemInComboBoxByValue(cboAccount, TaskField("parent_id"))
                SelectItemInComboBoxByValue(cboContact, TaskField("contact_id"))
                SelectItemInComboBoxByValue(cboAssignedTo, TaskField("assigned_user_id"))
                txtDescription.Text = TaskField("description")
                txtOrderNumber.Text = GetSomethingFromSugar("tasks_cstm", "id_c", mID, "order_number_c")
            End If
            dpDueDate.Enabled = chkDueDate.Checked
            ' Show, not ShowDialog: the caller gets True as soon as the task is on screen, before
            ' anything is saved.
            Me.Show()
            LoadTheForm = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function

    Private Function ComboValue(ByVal MyComboBox As ComboBox) As String
        ' With no selection an empty id is saved. Value is read late-bound, so the lists must hold
        ' ComboBoxItem objects.
        If MyComboBox.SelectedItem Is Nothing Then Return ""
        Return MyComboBox.SelectedItem.Value
    End Function

    Private Function SaveTheForm() As Boolean
        SaveTheForm = False
        Try
            Dim sNow As String = Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss")
            Dim bIsNew As Boolean = (mID = "")
            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            If bIsNew Then
                ' A new task gets its id before the insert, so the custom row below can be keyed
                ' by the same id.
                mID = GenerateSugarID()
                nvcFields.Add("id", mID)
                nvcFields.Add("created_by", gsUserID)
                nvcFields.Add("date_entered", sNow)
            End If
            nvcFields.Add("name", txtSubject.Text.Trim)
            nvcFields.Add("status", cboStatus.Text)
            nvcFields.Add("priority", cboPriority.Text)
            ' The list reads the due date as UTC; blank is no due date.
            nvcFields.Add("date_due", If(chkDueDate.Checked, Format(dpDueDate.Value.ToUniversalTime, "yyyy-MM-dd HH:mm:ss"), ""))
            nvcFields.Add("parent_type", "Accounts")
            nvcFields.Add("parent_id", ComboValue(cboAccount))
            nvcFields.Add("contact_id", ComboValue(cboContact))
            nvcFields.Add("assigned_user_id", ComboValue(cboAssignedTo))
            nvcFields.Add("description", txtDescription.Text)
            nvcFields.Add("modified_user_id", gsUserID)
            nvcFields.Add("date_modified", sNow)
            nvcFields.Add("deleted", 0)

            Dim nvcCustom As New Specialized.NameValueCollection
            nvcCustom.Add("order_number_c", txtOrderNumber.Text.Trim)
            If bIsNew Then
                ' An insert counts as done only when its answer reads as 0; a missing or
                ' non-numeric answer becomes -1 and fails. Clearing the id makes the next Save try
                ' a fresh insert, not an update of a row that was never written.
                If MakeZeroIfNull(RESTInsert("`sugarcrm`.`tasks`", nvcFields), "-1") <> 0 Then
                    mID = ""
                    Exit Function
                End If
            ElseIf MakeZeroIfNull(RESTUpdate("`sugarcrm`.`tasks`", mID, nvcFields, "id"), "") <> 1 Then
                Exit Function
            End If
            ' The custom row can be absent even for an existing task, so a lookup of id_c decides
            ' between insert and update. If the task row was written but this step fails, mID
            ' stays set and the next Save updates it.
            If GetSomethingFromSugar("tasks_cstm", "id_c", mID, "id_c") = "" Then
                nvcCustom.Add("id_c", mID)
                SaveTheForm = (MakeZeroIfNull(RESTInsert("`sugarcrm`.`tasks_cstm`", nvcCustom), "-1") = 0)
            Else
                SaveTheForm = (MakeZeroIfNull(RESTUpdate("`sugarcrm`.`tasks_cstm`", mID, nvcCustom, "id_c"), "") = 1)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveTheForm", ex.Message, Erl)
        End Try
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If ValidateControls() = False Then Exit Sub
            If SaveTheForm() Then
                mbOK = True
                ' moCallingForm is typed Object, so this call is late-bound and the calling form
                ' needs a LoadTheList method.
                moCallingForm.LoadTheList()
                Me.Close()
            Else
                MsgBox("The task was not saved.")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSave_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        mbOK = False
        Me.Close()
    End Sub

    Private Sub chkDueDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkDueDate.CheckedChanged
        dpDueDate.Enabled = chkDueDate.Checked
    End Sub
End Class
