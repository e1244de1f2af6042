' Edits one labour entry held in a ListViewItem row through a modal dialog. LoadTheForm resets the
' controls, fills the employee combo and copies the row's sub-items into the controls through
' LoadTheRecord. It then shows the form and, only after a validated save, writes the controls back
' into the same sub-items. The save and cancel handlers pass the outcome to LoadTheForm through
' mbOK. The checkbox and picker handlers keep mlSeconds current through AddUpDates so that
' ValidateControls can check the time span.
Imports System.Collections.Specialized

Public Class frmCaseLabour
    ''' <summary>
    ''' Passed to WriteToErrorLog so every logged error names this form.
    ''' </summary>
    Private msModuleName As String = "frmCaseLabour"
    ''' <summary>
    ''' Reset to False by LoadTheForm and set True only by cmdSave_Click after validation passes, so
    ''' closing the window any other way reports no save.
    ''' </summary>
    Private mbOK As Boolean
    ''' <summary>
    ''' Seconds from start to end as last computed by AddUpDates; ValidateControls requires it to be
    ''' positive when both times are on.
    ''' </summary>
    Private mlSeconds As Long = 0

    Private Sub frmCaseLabour_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmCaseLabour_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Resets every input so a reused form instance shows nothing from the previous row; the 1970
    ''' dates fall below the year-2000 check in ValidateControls, so an enabled but untouched picker
    ''' fails validation.
    ''' </summary>
    Private Sub ClearControls()
        chkStartTime.Checked = False
        chkEndTime.Checked = False
        dpStartTime.Value = "1970-01-01"
        dpEndTime.Value = "1970-01-01"
        chkNoCharge.Checked = False
        cboEmployee.SelectedIndex = -1
        txtReference.Text = ""

        lblID.Text = ""
        lblHoursWorked.Text = ""
    End Sub
    ''' <summary>
    ''' Returns True only when the user saved; on an exception the error is logged and False is
    ''' returned without the dialog being shown.
    ''' </summary>
    Public Function LoadTheForm(ByRef MyItem As ListViewItem, ByRef CallingForm As Form) As Boolean
        Dim bReturn As Boolean
        bReturn = False
        Try
            mlSeconds = 0
            mbOK = False
            ClearControls()
            lblID.Text = MyItem.SubItems(0).Text
            ' The combo is filled before LoadTheRecord so that selecting the row's employee by
            ' value has items to match; the global user name is set as text first.
            PopulateEmployeeCombo(cboEmployee)
            cboEmployee.Text = gsUserName
            ' If LoadTheRecord fails, the dialog is never shown and the row stays untouched.
            If LoadTheRecord(MyItem) = True Then
                Me.ShowDialog(CallingForm)
                bReturn = mbOK
                ' Only a saved dialog writes the row; Cancel leaves it as it was.
                If bReturn = False Then Exit Try
                ' Unchecked times are written as empty strings, which LoadTheRecord reads back as
                ' unchecked; checked times are stored as local time text.
                If chkStartTime.Checked = True Then
                    MyItem.SubItems(3).Text = Format(dpStartTime.Value, "yyyy-MM-dd HH:mm:ss")
                Else
                    MyItem.SubItems(3).Text = ""
                End If
                If chkEndTime.Checked = True Then
                    MyItem.SubItems(4).Text = Format(dpEndTime.Value, "yyyy-MM-dd HH:mm:ss")
                Else
                    MyItem.SubItems(4).Text = ""
                End If
                ' Stored as the text "True" or "False", matching the exact comparison in
                ' LoadTheRecord.
                If chkNoCharge.Checked = True Then
                    MyItem.SubItems(6).Text = "True"
                Else
                    MyItem.SubItems(6).Text = "False"
                End If
                ' ValidateControls saves only with an employee selected.
                MyItem.SubItems(1).Text = cboEmployee.SelectedItem.Text
                MyItem.SubItems(2).Text = cboEmployee.SelectedItem.Value
                MyItem.SubItems(5).Text = txtReference.Text
                ' Sub-item 7 is set to "True" on every saved edit, whether or not any value
                ' changed.
                MyItem.SubItems(7).Text = "True"
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
        LoadTheForm = bReturn
    End Function
    ''' <summary>
    ''' Sub-items map as 2 employee value, 3 start, 4 end, 5 reference, 6 no charge; a date string
    ''' that cannot convert raises, is logged, and returns False.
    ''' </summary>
    Public Function LoadTheRecord(ByRef MyItem As ListViewItem) As Boolean
        LoadTheRecord = False
        ' Default to No Data Loaded.
        Try


            ' The checkbox is set before the picker value; each step fires its handler, so
            ' AddUpDates runs again once the stored value is in place.
            chkStartTime.Checked = (MyItem.SubItems(3).Text <> "")
            If chkStartTime.Checked = True Then dpStartTime.Value = MyItem.SubItems(3).Text
            chkEndTime.Checked = (MyItem.SubItems(4).Text <> "")
            ' Checking the end box copies the start time into the end picker, and the stored end
            ' value then overwrites that copy.
            If chkEndTime.Checked = True Then dpEndTime.Value = MyItem.SubItems(4).Text

            chkNoCharge.Checked = (MyItem.SubItems(6).Text = "True")
            SelectItemInComboBoxByValue(Me.cboEmployee, MyItem.SubItems(2).Text)
            txtReference.Text = MyItem.SubItems(5).Text

            LoadTheRecord = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheRecord", ex.Message, Erl)
        End Try


    End Function

    Private Sub chkStartTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartTime.CheckedChanged
        'are we turning the start time on
        dpStartTime.Enabled = chkStartTime.Checked
        Call AddUpDates()
    End Sub

    Private Sub chkEndTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEndTime.CheckedChanged
        'are we turning the end time on
        dpEndTime.Enabled = chkEndTime.Checked
        ' Turning the end time on while start is on starts the span at zero; for example, start
        ' 09:00 gives end 09:00, which is 0 seconds and is rejected until the end is moved later.
        If chkEndTime.Checked = True Then
            If chkStartTime.Checked Then dpEndTime.Value = dpStartTime.Value
        End If
        Call AddUpDates()
    End Sub
    Private Sub SetDateToNow(ByRef MyDatePicker As DateTimePicker, MyDate As Date)
        If Format(Now(), "yyyy-MM-dd HH:mm:ss") = "0000-00-00 00:00:00 Then" Or Format(Now(), "yyyy-MM-dd HH:mm:ss") = "1970-01-01 00:00:00 Then" Then
        End If
    End Sub
#Region "Save the record"

    ''' <summary>
    ''' Counts each failed rule and colours the offending control pink; only zero errors gives True,
    ''' and an exception gives False.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        ValidateControls = False
        Try
            Dim iErrs As Integer
            iErrs = 0
            If chkStartTime.Checked Then
                ' Catches the 1970 value left by ClearControls when a time box was ticked but its
                ' picker never set.
                If dpStartTime.Value.Year < 2000 Then
                    iErrs += 1
                    chkStartTime.BackColor = Color.LightPink
                Else
                    chkStartTime.BackColor = SystemColors.Window
                End If
            End If
            If chkEndTime.Checked Then
                If dpEndTime.Value.Year < 2000 Then
                    iErrs += 1
                    chkEndTime.BackColor = Color.LightPink
                Else
                    chkEndTime.BackColor = SystemColors.Window
                End If
            End If
            If cboEmployee.SelectedIndex < 0 Then
                iErrs += 1
                cboEmployee.BackColor = Color.LightPink
            Else
                cboEmployee.BackColor = SystemColors.Window
            End If
            ' With both times on, the end must be later than the start; for example, 10:00 to
            ' 09:00 gives -3600 seconds and counts as an error.
            If chkStartTime.Checked And chkEndTime.Checked = True Then
                If mlSeconds > 0 Then
                    chkStartTime.BackColor = SystemColors.Window
                    chkEndTime.BackColor = SystemColors.Window
                Else
                    iErrs += 1
                    chkStartTime.BackColor = Color.LightPink
                    chkEndTime.BackColor = Color.LightPink
                End If
            End If
            ValidateControls = (iErrs = 0)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl)
        End Try
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' On failure the form stays open with the pink highlights, so the user can correct the
            ' entry and save again.
            If ValidateControls() = True Then
                mbOK = True
                Me.Close()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSave_Click", ex.Message, Erl)
        End Try
    End Sub
    Private Function SaveThisLabourEntry() As Boolean
        SaveThisLabourEntry = False
        Try

            Dim oParams As New System.Collections.Specialized.NameValueCollection
            Dim sID As String = lblID.Text
            Dim bIsNew As Boolean = False
            If lblID.Text.ToUpper = "N/A" Or lblID.Text.ToUpper = "" Then
                sID = GenerateSugarID()
                oParams.Add("id", sID)
                oParams.Add("date_entered", Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss"))
                oParams.Add("created_by", gsUserID)
                bIsNew = True
            End If
            oParams.Add("date_modified", Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss"))
            oParams.Add("deleted", 0)
            oParams.Add("modified_user_id", gsUserID)
            If chkStartTime.Checked = True Then oParams.Add("datetime_start", Format(dpStartTime.Value().ToUniversalTime, "yyyy-MM-dd HH:mm:ss"))
            If chkEndTime.Checked = True Then oParams.Add("datetime_end", Format(dpEndTime.Value().ToUniversalTime, "yyyy-MM-dd HH:mm:ss"))
            oParams.Add("no_charge", IIf(chkNoCharge.Checked, 1, 0))
            oParams.Add("reference", txtReference.Text)
            If bIsNew = True Then
                sID = RESTInsert("gr_labour", oParams)
                If sID.Length > 30 And sID.Length < 40 Then
                    lblID.Text = sID
                    SaveThisLabourEntry = True
                Else
                    SaveThisLabourEntry = False
                End If
            Else
                SaveThisLabourEntry = (MakeZeroIfNull(RESTUpdate("gr_labour", sID, oParams, "id"), "") = 1)
                lblID.Text = sID
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveThisLabourEntry", ex.Message, Erl)
        End Try
    End Function
    ''' <summary>
    ''' Marks the dialog as not saved, so LoadTheForm returns False and leaves the row as it was.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mbOK = False
        Me.Close()
    End Sub
#End Region
#Region "Enter the Dates to add up the Hours"
    ''' <summary>
    ''' Changing either picker recomputes the span immediately, so the hours label and mlSeconds
    ''' follow each edit.
    ''' </summary>
    Private Sub dpStartTime_ValueChanged(sender As Object, e As System.EventArgs) Handles dpStartTime.ValueChanged
        Call AddUpDates()
    End Sub

    Private Sub dpEndTime_ValueChanged(sender As Object, e As System.EventArgs) Handles dpEndTime.ValueChanged
        Call AddUpDates()
    End Sub
    ''' <summary>
    ''' When either time is off, the previous mlSeconds and label text stay as they were.
    ''' </summary>
    Private Sub AddUpDates()
        If chkStartTime.Checked = True And chkEndTime.Checked = True Then
            ' Seconds are recomputed only when both times are on, and again when either is
            ' turned back on, before ValidateControls reads them. Example: 09:00 to 10:30
            ' gives 5400 seconds.
            mlSeconds = DateDiff(DateInterval.Second, dpStartTime.Value, dpEndTime.Value)
            lblHoursWorked.Text = SecondsToTime(mlSeconds)
        End If
    End Sub
#End Region

End Class
