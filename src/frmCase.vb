' Shows one case, found by its id, with its linked entries and labour lines, and lets the user add
' and edit those lines. LoadTheForm is the entry point: it shows the form, which fires the Load
' handler to register the header controls and fill both employee combos. It then runs three
' queries through RESTBigGet to fill the header fields, lstEntries and lstLabour. Entries are
' edited in a group box that takes the list's place, with moSelectedEntryItem tracking which row
' is in it. Labour rows are passed as ListViewItems to frmCaseLabour, and CountTheLabour is rerun
' after each change so the count and total time stay current.
Imports CandyWrapper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally so it still runs if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents txtEntries As System.Windows.Forms.RichTextBox
    Friend WithEvents ID_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Date_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Name_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Text_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdMainNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMainRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMainSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblPrintedDate As System.Windows.Forms.Label
    Friend WithEvents lblPrintedBy As System.Windows.Forms.Label
    Friend WithEvents lblPrinted As System.Windows.Forms.Label
    Friend WithEvents lblClosedBy As System.Windows.Forms.Label
    Friend WithEvents lblFsrNumber As System.Windows.Forms.Label
    Friend WithEvents GroupBoxListEntries As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdEntriesDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLabourPunchIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLabourPunchOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBoxEditEntry As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEntryCancel As System.Windows.Forms.Button
    Friend WithEvents cmdEntrySave As System.Windows.Forms.Button
    Friend WithEvents txtEntry As System.Windows.Forms.TextBox
    Friend WithEvents chkEntryWrap As System.Windows.Forms.CheckBox
    Friend WithEvents rcEntries As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEntryID As System.Windows.Forms.Label
    Friend WithEvents cmdEntriesRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtAccountID As System.Windows.Forms.TextBox
    Friend WithEvents lblCaseID As System.Windows.Forms.TextBox
    Friend WithEvents cmdMainEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkAutoPunch As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStatusMode As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdWhoCalled As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AssignedID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboEntryAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents UserID_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents Modified_e As System.Windows.Forms.ColumnHeader

    Private msModuleName As String = "frmCase"

    Private mbOK As Boolean = False
    ''' <summary>
    ''' Id of the case on show, set by LoadTheForm and placed in the WHERE clause of all three of
    ''' its queries.
    ''' </summary>
    Private mID As String
    ''' <summary>
    ''' Built in the Load handler around the status-mode label and cleared again when the form
    ''' closes.
    ''' </summary>
    Private moFormControls As FormControl_class
    ''' <summary>
    ''' The lstEntries row the edit box holds; Nothing means the box holds a new entry, and
    ''' lblEntryID then reads N/A.
    ''' </summary>
    Private moSelectedEntryItem As ListViewItem
    ''' <summary>
    ''' Shows the case with its entries and labour lines, in Reading mode. True once it is loaded.
    ''' </summary>
    Public Function LoadTheForm(ByVal sID As String, ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        ' Starts False so an early exit, either no case row or a caught exception, reports that
        ' the load failed.
        LoadTheForm = False
        ' Created before Try so the Finally block always has a table to dispose, even if the first
        ' query throws.
        Dim dt As New DataTable
        Try
            mID = sID
            ' Showing the form runs Me.Load, which sets up the controls and fills the user combos.
            Me.Show()
            Me.Cursor = Cursors.WaitCursor
            ' Lists, labels and the entry box are cleared first, so a repeat call shows nothing
            ' left from an earlier case.
            lstEntries.Items.Clear()
            lstLabour.Items.Clear()
            lstItemsUsed.Items.Clear()
            For Each oLabel As Label In New Label() {lblCreatedBy, lblCloseDate, lblClosedBy, lblPrintedBy, lblPrinted, lblPrintedDate, lblFsrNumber}
                oLabel.Text = ""
            Next
            moSelectedEntryItem = Nothing
            lblEntryID.Text = "N/A"
            txtEntry.Text = ""
            ' The entry list and the entry edit box share one place: the list shows first.
            GroupBoxListEntries.BringToFront()

            Dim sSQL As String = ""
            sSQL &= " SELECT `cases`.*, `cases_cstm`.*, `accounts`.`name` AS `AccountName`, `users`.`user_name` AS `CreatedByName` "
            sSQL &= " FROM `sugarcrm`.`cases` "
            sSQL &= "     LEFT JOIN `sugarcrm`.`cases_cstm` ON (`cases`.`id` = `cases_cstm`.`id_c`) "
            sSQL &= "     LEFT JOIN `sugarcrm`.`accounts` ON (`cases`.`account_id` = `accounts`.`id`) "
            sSQL &= "     LEFT JOIN `sugarcrm`.`users` ON (`cases`.`created_by` = `users`.`id`) "
            sSQL &= " WHERE (`cases`.`id` = '" & SqlText(mID) & "') "
            dt = RESTBigGet(sSQL)
            ' With no matching case the function returns False with the form still shown and its
            ' fields blank; Finally still restores the cursor.
            If dt.Rows.Count = 0 Then Exit Function
            With dt.Rows(0)
                lblAccountName.Text = .Item("AccountName").ToString
                txtAccountID.Text = .Item("account_id").ToString
                cboWhoCalled.Text = .Item("who_called_c").ToString
                cboForWhom.Text = .Item("for_whom_c").ToString
                txtPhoneNumber.Text = .Item("phone_number_c").ToString
                ' Gives the creator's user name, then " on ", then the entered date as
                ' DateOrBlankFromDatabase formats it.
                lblCreatedBy.Text = .Item("CreatedByName").ToString & " on " & DateOrBlankFromDatabase(.Item("date_entered"))
                lblCaseNumber.Text = .Item("case_number").ToString
                lblQuaraVoNumber.Text = .Item("callteckid_c").ToString
                cboStatus.Text = .Item("status").ToString
                cboPriority.Text = .Item("priority").ToString
                ' This works only because Show has already run Load, which filled cboAssignedTo
                ' with employees.
                SelectItemInComboBoxByValue(cboAssignedTo, .Item("assigned_user_id").ToString)
                txtSubject.Text = .Item("name").ToString
                lblCaseID.Text = mID
                ' For case number 1042 the title reads "Case 1042: " followed by the account name.
                Me.Text = "Case " & lblCaseNumber.Text & ": " & lblAccountName.Text
            End With

            sSQL = ""
            sSQL &= " SELECT `gr_entries`.`id`, `gr_entries`.`date_entered`, `users`.`user_name`, `gr_entries`.`assigned_user_id`, `gr_entries`.`description` "
            sSQL &= " FROM `sugarcrm`.`gr_case_entries_cases_c` "
            sSQL &= "     INNER JOIN `sugarcrm`.`gr_entries` ON (`gr_case_entries_cases_c`.`gr_case_entries_casesgr_entries_idb` = `gr_entries`.`id`) "
            sSQL &= "     LEFT JOIN `sugarcrm`.`users` ON (`gr_entries`.`assigned_user_id` = `users`.`id`) "
            ' Only entries that are linked to this case and not marked deleted are read, oldest
            ' first, which is the order they get in the list.
            sSQL &= " WHERE (`gr_case_entries_cases_c`.`gr_case_entries_casescases_ida` = '" & SqlText(mID) & "' AND `gr_entries`.`deleted` = 0) "
            sSQL &= " ORDER BY `gr_entries`.`date_entered` ASC "
            dt = RESTBigGet(sSQL)
            ' Every loaded row ends with "False" in its Modified column, so loaded rows start out
            ' unmodified.
            For Each dr As DataRow In dt.Rows
                ' Columns: ID, Date, Name, UserID, Text, Modified.
                lstEntries.Items.Add(New ListViewItem(New String() {dr.Item("id").ToString, DateOrBlankFromDatabase(dr.Item("date_entered")), dr.Item("user_name").ToString, dr.Item("assigned_user_id").ToString, dr.Item("description").ToString, "False"}))
            Next

            sSQL = ""
            sSQL &= " SELECT `gr_labour`.`id`, `users`.`user_name`, `gr_labour`.`assigned_user_id`, `gr_labour`.`datetime_start`, `gr_labour`.`datetime_end`, `gr_labour`.`reference`, `gr_labour`.`no_charge` "
            sSQL &= " FROM `sugarcrm`.`gr_labour_cases_c` "
            sSQL &= "     INNER JOIN `sugarcrm`.`gr_labour` ON (`gr_labour_cases_c`.`gr_labour_casesgr_labour_idb` = `gr_labour`.`id`) "
            sSQL &= "     LEFT JOIN `sugarcrm`.`users` ON (`gr_labour`.`assigned_user_id` = `users`.`id`) "
            sSQL &= " WHERE (`gr_labour_cases_c`.`gr_labour_casescases_ida` = '" & SqlText(mID) & "' AND `gr_labour`.`deleted` = 0) "
            sSQL &= " ORDER BY `gr_labour`.`datetime_start` ASC "
            dt = RESTBigGet(sSQL)
            ' A no_charge value of "1" becomes "True"; any other value, a null included, becomes
            ' "False".
            For Each dr As DataRow In dt.Rows
                ' The row layout of frmCaseLabour: id, employee, employee id, start and end in local
                ' time, reference, no charge, modified.
                lstLabour.Items.Add(New ListViewItem(New String() {dr.Item("id").ToString, dr.Item("user_name").ToString, dr.Item("assigned_user_id").ToString, DateOrBlankFromDatabase(dr.Item("datetime_start")), DateOrBlankFromDatabase(dr.Item("datetime_end")), dr.Item("reference").ToString, (dr.Item("no_charge").ToString = "1").ToString, "False"}))
            Next
            ' Run once the list is full, since it reads every lstLabour row.
            CountTheLabour()
            LoadTheForm = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        Finally
            dt.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Adds up, in seconds, the time from start (column 3) to end (column 4) of each row where both
    ''' parse as dates. Rows missing either still count toward the row total but add no time. For
    ''' example, 09:00 to 10:30 adds 5400 seconds, and an end before its start subtracts time.
    ''' SecondsToTime formats the sum.
    ''' </summary>
    Private Sub CountTheLabour()
        Dim lSeconds As Long = 0
        For Each oItem As ListViewItem In lstLabour.Items
            If IsDate(oItem.SubItems(3).Text) And IsDate(oItem.SubItems(4).Text) Then lSeconds += DateDiff(DateInterval.Second, CDate(oItem.SubItems(3).Text), CDate(oItem.SubItems(4).Text))
        Next
        lblLabourListCount.Text = lstLabour.Items.Count
        lblLabourTotalTime.Text = SecondsToTime(lSeconds)
    End Sub

    Private Sub frmCase_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Each header control is registered with the same flags, and the form is then put in
            ' Reading state before the combos are filled.
            moFormControls = New FormControl_class(Me.lblStatusMode)
            For Each oControl As Object In New Object() {cboWhoCalled, cboForWhom, txtPhoneNumber, cboStatus, cboPriority, cboAssignedTo, txtSubject, cboInvoicing}
                moFormControls.Add_Control(oControl, False, True, False, False)
            Next
            moFormControls.SetStateOfForm(FormControl_class.StateOfForm_e.Reading)
            ' Both combos are filled here so LoadTheForm and the entry handlers can select an
            ' employee by user id.
            PopulateEmployeeCombo(cboAssignedTo)
            PopulateEmployeeCombo(cboEntryAssignedTo)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmCase_Load", ex.Message, Erl)
        End Try
    End Sub

    Private Sub frmCase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Drops the form's references to the selected entry row and to the controls helper.
        moSelectedEntryItem = Nothing
        moFormControls = Nothing
    End Sub

    Private Sub cmdAccount_Click(sender As Object, e As EventArgs) Handles cmdAccount.Click
        Try
            ' The phone number is looked up by account id; an empty result shows a message instead
            ' of dialling.
            Dim sNumber As String = GetAccountPhoneNumber(txtAccountID.Text)
            If sNumber = "" Then
                MsgBox("No phone number on file for " & lblAccountName.Text)
            Else
                DialMyNumberFromAnyWhere(lblAccountName.Text, sNumber, False, txtAccountID.Text)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdAccount_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdEntriesNew_Click(sender As Object, e As EventArgs) Handles cmdEntriesNew.Click
        ' Clearing the selected row marks the edit box as a new entry, with the current user,
        ' gsUserID, as its default assignee.
        moSelectedEntryItem = Nothing
        lblEntryID.Text = "N/A"
        txtEntry.Text = ""
        SelectItemInComboBoxByValue(cboEntryAssignedTo, gsUserID)
        GroupBoxEditEntry.BringToFront()
        txtEntry.Focus()
    End Sub

    Private Sub lstEntries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstEntries.SelectedIndexChanged
        ' The event also fires with nothing selected, when one row is deselected before the next
        ' one is selected, so that case is skipped.
        If lstEntries.SelectedItems.Count = 0 Then Exit Sub
        moSelectedEntryItem = lstEntries.SelectedItems(0)
        ' Reads the id from column 0, the text from column 4 and the assignee's user id from
        ' column 3, as LoadTheForm lays them out.
        lblEntryID.Text = moSelectedEntryItem.SubItems(0).Text
        txtEntry.Text = moSelectedEntryItem.SubItems(4).Text
        SelectItemInComboBoxByValue(cboEntryAssignedTo, moSelectedEntryItem.SubItems(3).Text)
    End Sub

    Private Sub cmdEntriesEdit_Click(sender As Object, e As EventArgs) Handles cmdEntriesEdit.Click, lstEntries.DoubleClick
        If lstEntries.SelectedItems.Count = 0 Then Exit Sub
        ' Reruns the selection handler so the edit box holds the chosen row before it is brought
        ' to the front.
        lstEntries_SelectedIndexChanged(sender, e)
        GroupBoxEditEntry.BringToFront()
    End Sub

    Private Sub cmdLabourNew_Click(sender As Object, e As EventArgs) Handles cmdLabourNew.Click
        ' The new row gets id N/A plus seven subitems, which makes the eight columns of the labour
        ' layout, with no charge and modified both set to False.
        Dim oItem As ListViewItem = lstLabour.Items.Add("N/A")
        oItem.SubItems.AddRange(New String() {"", "", "", "", "", "False", "False"})
        ' A new line that is cancelled is not left in the list.
        If Not EditLabourLine(oItem) Then lstLabour.Items.Remove(oItem)
        CountTheLabour()
    End Sub

    Private Sub cmdLabourOpen_Click(sender As Object, e As EventArgs) Handles cmdLabourOpen.Click, lstLabour.DoubleClick
        ' The dialog's result is not used for an existing row; the totals are recounted in any
        ' case because the dialog is handed the row itself.
        If lstLabour.SelectedItems.Count > 0 Then EditLabourLine(lstLabour.SelectedItems(0))
        CountTheLabour()
    End Sub

    ''' <summary>
    ''' Returns what frmCaseLabour.LoadTheForm returns, and cmdLabourNew treats False as a cancel.
    ''' Using disposes the dialog once that call returns.
    ''' </summary>
    Private Function EditLabourLine(ByVal oItem As ListViewItem) As Boolean
        Using oLabourForm As New frmCaseLabour
            Return oLabourForm.LoadTheForm(oItem, Me)
        End Using
    End Function

    Private Sub lstLabour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstLabour.SelectedIndexChanged
        ' The Open button is enabled only while a row is selected; the double-click path checks
        ' for a selection itself.
        cmdLabourOpen.Enabled = (lstLabour.SelectedItems.Count > 0)
    End Sub
End Class
