Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"d5gf34d6fg4d6f5g4d", "2016-08-01 11:22:33", "Marc-Andre", "This is just a test"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCase))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1f3dg21dg54df56g4d", "Marc-Andre", "2016-08-01 11:56:57", "2016-08-01 11:44:66", "Ref2547", "False"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"54ef65w4f6werf4we65r", "Monitor", "C2100-D", "21"" Monitor", "LG", "1", "9876543210", "0123456789", "50", "75", "this is a test"}, -1)
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboWhoCalled = New System.Windows.Forms.ComboBox()
        Me.cboForWhom = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPhoneNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCreatedBy = New System.Windows.Forms.Label()
        Me.lblCaseNumber = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblQuaraVoNumber = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboPriority = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBoxMainInformation = New System.Windows.Forms.GroupBox()
        Me.cmdWhoCalled = New System.Windows.Forms.Button()
        Me.cmdAccount = New System.Windows.Forms.Button()
        Me.lblAccountName = New System.Windows.Forms.Label()
        Me.GroupBoxStatusAndIdentifiers = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCaseEntries = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.GroupBoxListEntries = New System.Windows.Forms.GroupBox()
        Me.lstEntries = New System.Windows.Forms.ListView()
        Me.ID_e = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Date_e = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Name_e = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Text_e = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rcEntries = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtEntries = New System.Windows.Forms.RichTextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmdEntriesNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdEntriesEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdEntriesRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEntriesDelete = New System.Windows.Forms.ToolStripButton()
        Me.GroupBoxEditEntry = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblEntryID = New System.Windows.Forms.Label()
        Me.chkEntryWrap = New System.Windows.Forms.CheckBox()
        Me.txtEntry = New System.Windows.Forms.TextBox()
        Me.cmdEntryCancel = New System.Windows.Forms.Button()
        Me.cmdEntrySave = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkAutoPunch = New System.Windows.Forms.CheckBox()
        Me.lblLabourTotalTime = New System.Windows.Forms.Label()
        Me.lstLabour = New System.Windows.Forms.ListView()
        Me.ID_c = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AssignedTo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AssignedID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StartDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.EndDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Reference = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NoCharge = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmdLabourNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdLabourOpen = New System.Windows.Forms.ToolStripButton()
        Me.cmdLabourSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLabourPunchIn = New System.Windows.Forms.ToolStripButton()
        Me.cmdLabourPunchOut = New System.Windows.Forms.ToolStripButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblLabourListCount = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lstItemsUsed = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HwType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Model_c = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Description = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Make = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Qty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Serial1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Serial2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Cost = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Price = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Note_c = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cmdItemsUsedNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdItemsUsedOpen = New System.Windows.Forms.ToolStripButton()
        Me.cmdItemsUsedSave = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblCaseID = New System.Windows.Forms.TextBox()
        Me.txtAccountID = New System.Windows.Forms.TextBox()
        Me.lblFsrNumber = New System.Windows.Forms.Label()
        Me.lblClosedBy = New System.Windows.Forms.Label()
        Me.lblPrintedBy = New System.Windows.Forms.Label()
        Me.lblPrinted = New System.Windows.Forms.Label()
        Me.lblPrintedDate = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblCloseDate = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboInvoicing = New System.Windows.Forms.ComboBox()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.cmdMainNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdMainRefresh = New System.Windows.Forms.ToolStripButton()
        Me.cmdMainEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdMainSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblStatusMode = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboEntryAssignedTo = New System.Windows.Forms.ComboBox()
        Me.UserID_e = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Modified = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Modified_e = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBoxMainInformation.SuspendLayout()
        Me.GroupBoxStatusAndIdentifiers.SuspendLayout()
        Me.GroupBoxCaseEntries.SuspendLayout()
        Me.GroupBoxListEntries.SuspendLayout()
        Me.rcEntries.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBoxEditEntry.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Location = New System.Drawing.Point(17, 49)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(47, 13)
        Me.lblAccount.TabIndex = 0
        Me.lblAccount.Text = "&Account"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "&Who Called"
        '
        'cboWhoCalled
        '
        Me.cboWhoCalled.FormattingEnabled = True
        Me.cboWhoCalled.Location = New System.Drawing.Point(104, 72)
        Me.cboWhoCalled.Name = "cboWhoCalled"
        Me.cboWhoCalled.Size = New System.Drawing.Size(174, 21)
        Me.cboWhoCalled.TabIndex = 3
        '
        'cboForWhom
        '
        Me.cboForWhom.FormattingEnabled = True
        Me.cboForWhom.Location = New System.Drawing.Point(104, 99)
        Me.cboForWhom.Name = "cboForWhom"
        Me.cboForWhom.Size = New System.Drawing.Size(174, 21)
        Me.cboForWhom.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "For Whom"
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Location = New System.Drawing.Point(104, 126)
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Size = New System.Drawing.Size(174, 20)
        Me.txtPhoneNumber.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Phone Number"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Created By"
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Location = New System.Drawing.Point(101, 22)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(177, 13)
        Me.lblCreatedBy.TabIndex = 9
        Me.lblCreatedBy.Text = "Marc-Andre on 2016-05-01 20:12:45"
        '
        'lblCaseNumber
        '
        Me.lblCaseNumber.AutoSize = True
        Me.lblCaseNumber.Location = New System.Drawing.Point(97, 22)
        Me.lblCaseNumber.Name = "lblCaseNumber"
        Me.lblCaseNumber.Size = New System.Drawing.Size(27, 13)
        Me.lblCaseNumber.TabIndex = 11
        Me.lblCaseNumber.Text = "N/A"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Case Number"
        '
        'lblQuaraVoNumber
        '
        Me.lblQuaraVoNumber.AutoSize = True
        Me.lblQuaraVoNumber.Location = New System.Drawing.Point(97, 49)
        Me.lblQuaraVoNumber.Name = "lblQuaraVoNumber"
        Me.lblQuaraVoNumber.Size = New System.Drawing.Size(13, 13)
        Me.lblQuaraVoNumber.TabIndex = 13
        Me.lblQuaraVoNumber.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "QuaraVo #"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Assigned", "Closed", "Deferred", "Duplicate", "Invoiced", "New", "Pending Input", "PreInvoice", "Rejected", "ToInvoice", "Waiting"})
        Me.cboStatus.Location = New System.Drawing.Point(100, 72)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(90, 21)
        Me.cboStatus.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Status"
        '
        'cboPriority
        '
        Me.cboPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriority.FormattingEnabled = True
        Me.cboPriority.Items.AddRange(New Object() {"P1", "P2", "P3"})
        Me.cboPriority.Location = New System.Drawing.Point(100, 99)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(90, 21)
        Me.cboPriority.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Priority"
        '
        'cboAssignedTo
        '
        Me.cboAssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssignedTo.FormattingEnabled = True
        Me.cboAssignedTo.Location = New System.Drawing.Point(100, 126)
        Me.cboAssignedTo.Name = "cboAssignedTo"
        Me.cboAssignedTo.Size = New System.Drawing.Size(90, 21)
        Me.cboAssignedTo.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Assigned To"
        '
        'GroupBoxMainInformation
        '
        Me.GroupBoxMainInformation.Controls.Add(Me.cmdWhoCalled)
        Me.GroupBoxMainInformation.Controls.Add(Me.cmdAccount)
        Me.GroupBoxMainInformation.Controls.Add(Me.lblAccountName)
        Me.GroupBoxMainInformation.Controls.Add(Me.txtPhoneNumber)
        Me.GroupBoxMainInformation.Controls.Add(Me.lblAccount)
        Me.GroupBoxMainInformation.Controls.Add(Me.Label1)
        Me.GroupBoxMainInformation.Controls.Add(Me.cboWhoCalled)
        Me.GroupBoxMainInformation.Controls.Add(Me.Label2)
        Me.GroupBoxMainInformation.Controls.Add(Me.cboForWhom)
        Me.GroupBoxMainInformation.Controls.Add(Me.Label3)
        Me.GroupBoxMainInformation.Controls.Add(Me.Label4)
        Me.GroupBoxMainInformation.Controls.Add(Me.lblCreatedBy)
        Me.GroupBoxMainInformation.Location = New System.Drawing.Point(12, 28)
        Me.GroupBoxMainInformation.Name = "GroupBoxMainInformation"
        Me.GroupBoxMainInformation.Size = New System.Drawing.Size(291, 162)
        Me.GroupBoxMainInformation.TabIndex = 26
        Me.GroupBoxMainInformation.TabStop = False
        Me.GroupBoxMainInformation.Text = "Main Information"
        '
        'cmdWhoCalled
        '
        Me.cmdWhoCalled.Location = New System.Drawing.Point(83, 70)
        Me.cmdWhoCalled.Name = "cmdWhoCalled"
        Me.cmdWhoCalled.Size = New System.Drawing.Size(18, 23)
        Me.cmdWhoCalled.TabIndex = 12
        Me.cmdWhoCalled.Text = ">       &W"
        Me.cmdWhoCalled.UseVisualStyleBackColor = True
        Me.cmdWhoCalled.Visible = False
        '
        'cmdAccount
        '
        Me.cmdAccount.Location = New System.Drawing.Point(83, 43)
        Me.cmdAccount.Name = "cmdAccount"
        Me.cmdAccount.Size = New System.Drawing.Size(18, 23)
        Me.cmdAccount.TabIndex = 11
        Me.cmdAccount.Text = ">       &A"
        Me.cmdAccount.UseVisualStyleBackColor = True
        '
        'lblAccountName
        '
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.Location = New System.Drawing.Point(104, 43)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(174, 23)
        Me.lblAccountName.TabIndex = 10
        Me.lblAccountName.Text = "Account"
        Me.lblAccountName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxStatusAndIdentifiers
        '
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.cboStatus)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.Label7)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.lblCaseNumber)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.Label9)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.cboAssignedTo)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.lblQuaraVoNumber)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.Label12)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.Label10)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.cboPriority)
        Me.GroupBoxStatusAndIdentifiers.Controls.Add(Me.Label11)
        Me.GroupBoxStatusAndIdentifiers.Location = New System.Drawing.Point(309, 28)
        Me.GroupBoxStatusAndIdentifiers.Name = "GroupBoxStatusAndIdentifiers"
        Me.GroupBoxStatusAndIdentifiers.Size = New System.Drawing.Size(209, 162)
        Me.GroupBoxStatusAndIdentifiers.TabIndex = 27
        Me.GroupBoxStatusAndIdentifiers.TabStop = False
        Me.GroupBoxStatusAndIdentifiers.Text = "Status and Identifiers"
        '
        'GroupBoxCaseEntries
        '
        Me.GroupBoxCaseEntries.Controls.Add(Me.Label13)
        Me.GroupBoxCaseEntries.Controls.Add(Me.txtSubject)
        Me.GroupBoxCaseEntries.Controls.Add(Me.GroupBoxEditEntry)
        Me.GroupBoxCaseEntries.Controls.Add(Me.GroupBoxListEntries)
        Me.GroupBoxCaseEntries.Location = New System.Drawing.Point(533, 28)
        Me.GroupBoxCaseEntries.Name = "GroupBoxCaseEntries"
        Me.GroupBoxCaseEntries.Size = New System.Drawing.Size(500, 425)
        Me.GroupBoxCaseEntries.TabIndex = 28
        Me.GroupBoxCaseEntries.TabStop = False
        Me.GroupBoxCaseEntries.Text = "Case Entries"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Subject"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(61, 19)
        Me.txtSubject.MaxLength = 50
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(424, 20)
        Me.txtSubject.TabIndex = 0
        '
        'GroupBoxListEntries
        '
        Me.GroupBoxListEntries.Controls.Add(Me.lstEntries)
        Me.GroupBoxListEntries.Controls.Add(Me.txtEntries)
        Me.GroupBoxListEntries.Controls.Add(Me.ToolStrip2)
        Me.GroupBoxListEntries.Location = New System.Drawing.Point(0, 49)
        Me.GroupBoxListEntries.Name = "GroupBoxListEntries"
        Me.GroupBoxListEntries.Size = New System.Drawing.Size(500, 376)
        Me.GroupBoxListEntries.TabIndex = 12
        Me.GroupBoxListEntries.TabStop = False
        '
        'lstEntries
        '
        Me.lstEntries.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID_e, Me.Date_e, Me.Name_e, Me.UserID_e, Me.Text_e, Me.Modified})
        Me.lstEntries.ContextMenuStrip = Me.rcEntries
        Me.lstEntries.FullRowSelect = True
        Me.lstEntries.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lstEntries.Location = New System.Drawing.Point(6, 44)
        Me.lstEntries.Name = "lstEntries"
        Me.lstEntries.Size = New System.Drawing.Size(491, 326)
        Me.lstEntries.TabIndex = 13
        Me.lstEntries.UseCompatibleStateImageBehavior = False
        Me.lstEntries.View = System.Windows.Forms.View.Details
        '
        'ID_e
        '
        Me.ID_e.Text = "ID"
        Me.ID_e.Width = 0
        '
        'Date_e
        '
        Me.Date_e.Text = "Date"
        Me.Date_e.Width = 120
        '
        'Name_e
        '
        Me.Name_e.Text = "Name"
        Me.Name_e.Width = 77
        '
        'Text_e
        '
        Me.Text_e.Text = "Text"
        Me.Text_e.Width = 248
        '
        'rcEntries
        '
        Me.rcEntries.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.EditToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem})
        Me.rcEntries.Name = "rcEntries"
        Me.rcEntries.Size = New System.Drawing.Size(108, 98)
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(104, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'txtEntries
        '
        Me.txtEntries.Location = New System.Drawing.Point(6, 44)
        Me.txtEntries.Name = "txtEntries"
        Me.txtEntries.ReadOnly = True
        Me.txtEntries.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtEntries.Size = New System.Drawing.Size(488, 326)
        Me.txtEntries.TabIndex = 14
        Me.txtEntries.Text = ""
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmdEntriesNew, Me.cmdEntriesEdit, Me.cmdEntriesRefresh, Me.ToolStripSeparator1, Me.cmdEntriesDelete})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(494, 25)
        Me.ToolStrip2.TabIndex = 14
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripLabel1.Text = "Case Entries: "
        '
        'cmdEntriesNew
        '
        Me.cmdEntriesNew.Image = CType(resources.GetObject("cmdEntriesNew.Image"), System.Drawing.Image)
        Me.cmdEntriesNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEntriesNew.Name = "cmdEntriesNew"
        Me.cmdEntriesNew.Size = New System.Drawing.Size(51, 22)
        Me.cmdEntriesNew.Text = "New"
        '
        'cmdEntriesEdit
        '
        Me.cmdEntriesEdit.Image = CType(resources.GetObject("cmdEntriesEdit.Image"), System.Drawing.Image)
        Me.cmdEntriesEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEntriesEdit.Name = "cmdEntriesEdit"
        Me.cmdEntriesEdit.Size = New System.Drawing.Size(47, 22)
        Me.cmdEntriesEdit.Text = "Edit"
        '
        'cmdEntriesRefresh
        '
        Me.cmdEntriesRefresh.Image = CType(resources.GetObject("cmdEntriesRefresh.Image"), System.Drawing.Image)
        Me.cmdEntriesRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEntriesRefresh.Name = "cmdEntriesRefresh"
        Me.cmdEntriesRefresh.Size = New System.Drawing.Size(66, 22)
        Me.cmdEntriesRefresh.Text = "Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdEntriesDelete
        '
        Me.cmdEntriesDelete.Image = CType(resources.GetObject("cmdEntriesDelete.Image"), System.Drawing.Image)
        Me.cmdEntriesDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEntriesDelete.Name = "cmdEntriesDelete"
        Me.cmdEntriesDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdEntriesDelete.Text = "Delete"
        Me.cmdEntriesDelete.Visible = False
        '
        'GroupBoxEditEntry
        '
        Me.GroupBoxEditEntry.Controls.Add(Me.lblEntryID)
        Me.GroupBoxEditEntry.Controls.Add(Me.Label6)
        Me.GroupBoxEditEntry.Controls.Add(Me.cboEntryAssignedTo)
        Me.GroupBoxEditEntry.Controls.Add(Me.Label5)
        Me.GroupBoxEditEntry.Controls.Add(Me.chkEntryWrap)
        Me.GroupBoxEditEntry.Controls.Add(Me.txtEntry)
        Me.GroupBoxEditEntry.Controls.Add(Me.cmdEntryCancel)
        Me.GroupBoxEditEntry.Controls.Add(Me.cmdEntrySave)
        Me.GroupBoxEditEntry.Location = New System.Drawing.Point(0, 49)
        Me.GroupBoxEditEntry.Name = "GroupBoxEditEntry"
        Me.GroupBoxEditEntry.Size = New System.Drawing.Size(500, 376)
        Me.GroupBoxEditEntry.TabIndex = 13
        Me.GroupBoxEditEntry.TabStop = False
        Me.GroupBoxEditEntry.Text = "Enter Entry Information"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 347)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "ID:"
        '
        'lblEntryID
        '
        Me.lblEntryID.AutoSize = True
        Me.lblEntryID.Location = New System.Drawing.Point(33, 347)
        Me.lblEntryID.Name = "lblEntryID"
        Me.lblEntryID.Size = New System.Drawing.Size(27, 13)
        Me.lblEntryID.TabIndex = 36
        Me.lblEntryID.Text = "N/A"
        '
        'chkEntryWrap
        '
        Me.chkEntryWrap.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkEntryWrap.Location = New System.Drawing.Point(225, 13)
        Me.chkEntryWrap.Name = "chkEntryWrap"
        Me.chkEntryWrap.Size = New System.Drawing.Size(87, 23)
        Me.chkEntryWrap.TabIndex = 4
        Me.chkEntryWrap.Text = "Wrap Text"
        Me.chkEntryWrap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkEntryWrap.UseVisualStyleBackColor = True
        '
        'txtEntry
        '
        Me.txtEntry.Location = New System.Drawing.Point(15, 44)
        Me.txtEntry.Multiline = True
        Me.txtEntry.Name = "txtEntry"
        Me.txtEntry.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtEntry.Size = New System.Drawing.Size(470, 300)
        Me.txtEntry.TabIndex = 3
        '
        'cmdEntryCancel
        '
        Me.cmdEntryCancel.Location = New System.Drawing.Point(329, 13)
        Me.cmdEntryCancel.Name = "cmdEntryCancel"
        Me.cmdEntryCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdEntryCancel.TabIndex = 1
        Me.cmdEntryCancel.Text = "Cancel"
        Me.cmdEntryCancel.UseVisualStyleBackColor = True
        '
        'cmdEntrySave
        '
        Me.cmdEntrySave.Location = New System.Drawing.Point(410, 13)
        Me.cmdEntrySave.Name = "cmdEntrySave"
        Me.cmdEntrySave.Size = New System.Drawing.Size(75, 23)
        Me.cmdEntrySave.TabIndex = 0
        Me.cmdEntrySave.Text = "Save"
        Me.cmdEntrySave.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 196)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(506, 257)
        Me.TabControl1.TabIndex = 29
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkAutoPunch)
        Me.TabPage1.Controls.Add(Me.lblLabourTotalTime)
        Me.TabPage1.Controls.Add(Me.lstLabour)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.lblLabourListCount)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(498, 231)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Labour Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkAutoPunch
        '
        Me.chkAutoPunch.AutoSize = True
        Me.chkAutoPunch.Location = New System.Drawing.Point(411, 8)
        Me.chkAutoPunch.Name = "chkAutoPunch"
        Me.chkAutoPunch.Size = New System.Drawing.Size(82, 17)
        Me.chkAutoPunch.TabIndex = 7
        Me.chkAutoPunch.Text = "Auto Punch"
        Me.chkAutoPunch.UseVisualStyleBackColor = True
        '
        'lblLabourTotalTime
        '
        Me.lblLabourTotalTime.AutoSize = True
        Me.lblLabourTotalTime.Location = New System.Drawing.Point(248, 206)
        Me.lblLabourTotalTime.Name = "lblLabourTotalTime"
        Me.lblLabourTotalTime.Size = New System.Drawing.Size(13, 13)
        Me.lblLabourTotalTime.TabIndex = 6
        Me.lblLabourTotalTime.Text = "0"
        '
        'lstLabour
        '
        Me.lstLabour.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID_c, Me.AssignedTo, Me.AssignedID, Me.StartDate, Me.EndDate, Me.Reference, Me.NoCharge, Me.Modified_e})
        Me.lstLabour.FullRowSelect = True
        Me.lstLabour.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.lstLabour.Location = New System.Drawing.Point(3, 31)
        Me.lstLabour.Name = "lstLabour"
        Me.lstLabour.Size = New System.Drawing.Size(495, 172)
        Me.lstLabour.TabIndex = 1
        Me.lstLabour.UseCompatibleStateImageBehavior = False
        Me.lstLabour.View = System.Windows.Forms.View.Details
        '
        'ID_c
        '
        Me.ID_c.Text = "ID"
        Me.ID_c.Width = 0
        '
        'AssignedTo
        '
        Me.AssignedTo.Text = "Assigned To"
        Me.AssignedTo.Width = 94
        '
        'AssignedID
        '
        Me.AssignedID.Text = "AssignedID"
        Me.AssignedID.Width = 0
        '
        'StartDate
        '
        Me.StartDate.Text = "Start Date"
        Me.StartDate.Width = 118
        '
        'EndDate
        '
        Me.EndDate.Text = "End Date"
        Me.EndDate.Width = 113
        '
        'Reference
        '
        Me.Reference.Text = "Reference"
        Me.Reference.Width = 73
        '
        'NoCharge
        '
        Me.NoCharge.Text = "No Charge"
        Me.NoCharge.Width = 68
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.cmdLabourNew, Me.cmdLabourOpen, Me.cmdLabourSave, Me.ToolStripSeparator2, Me.ToolStripLabel4, Me.cmdLabourPunchIn, Me.cmdLabourPunchOut})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(492, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel2.Text = "Labour: "
        '
        'cmdLabourNew
        '
        Me.cmdLabourNew.Image = CType(resources.GetObject("cmdLabourNew.Image"), System.Drawing.Image)
        Me.cmdLabourNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLabourNew.Name = "cmdLabourNew"
        Me.cmdLabourNew.Size = New System.Drawing.Size(51, 22)
        Me.cmdLabourNew.Text = "&New"
        '
        'cmdLabourOpen
        '
        Me.cmdLabourOpen.Image = CType(resources.GetObject("cmdLabourOpen.Image"), System.Drawing.Image)
        Me.cmdLabourOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLabourOpen.Name = "cmdLabourOpen"
        Me.cmdLabourOpen.Size = New System.Drawing.Size(56, 22)
        Me.cmdLabourOpen.Text = "&Open"
        '
        'cmdLabourSave
        '
        Me.cmdLabourSave.Image = CType(resources.GetObject("cmdLabourSave.Image"), System.Drawing.Image)
        Me.cmdLabourSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLabourSave.Name = "cmdLabourSave"
        Me.cmdLabourSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdLabourSave.Text = "&Save"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLabourPunchIn
        '
        Me.cmdLabourPunchIn.Image = CType(resources.GetObject("cmdLabourPunchIn.Image"), System.Drawing.Image)
        Me.cmdLabourPunchIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLabourPunchIn.Name = "cmdLabourPunchIn"
        Me.cmdLabourPunchIn.Size = New System.Drawing.Size(37, 22)
        Me.cmdLabourPunchIn.Text = "In"
        '
        'cmdLabourPunchOut
        '
        Me.cmdLabourPunchOut.Image = CType(resources.GetObject("cmdLabourPunchOut.Image"), System.Drawing.Image)
        Me.cmdLabourPunchOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLabourPunchOut.Name = "cmdLabourPunchOut"
        Me.cmdLabourPunchOut.Size = New System.Drawing.Size(47, 22)
        Me.cmdLabourPunchOut.Text = "Out"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(182, 206)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Total Time:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 206)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "List Count:"
        '
        'lblLabourListCount
        '
        Me.lblLabourListCount.AutoSize = True
        Me.lblLabourListCount.Location = New System.Drawing.Point(76, 206)
        Me.lblLabourListCount.Name = "lblLabourListCount"
        Me.lblLabourListCount.Size = New System.Drawing.Size(13, 13)
        Me.lblLabourListCount.TabIndex = 4
        Me.lblLabourListCount.Text = "0"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstItemsUsed)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(498, 231)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Items Used"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lstItemsUsed
        '
        Me.lstItemsUsed.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.HwType, Me.Model_c, Me.Description, Me.Make, Me.Qty, Me.Serial1, Me.Serial2, Me.Cost, Me.Price, Me.Note_c})
        Me.lstItemsUsed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItemsUsed.FullRowSelect = True
        Me.lstItemsUsed.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem3})
        Me.lstItemsUsed.Location = New System.Drawing.Point(3, 28)
        Me.lstItemsUsed.Name = "lstItemsUsed"
        Me.lstItemsUsed.Size = New System.Drawing.Size(492, 200)
        Me.lstItemsUsed.TabIndex = 2
        Me.lstItemsUsed.UseCompatibleStateImageBehavior = False
        Me.lstItemsUsed.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 0
        '
        'HwType
        '
        Me.HwType.Text = "HwType"
        Me.HwType.Width = 75
        '
        'Model_c
        '
        Me.Model_c.Text = "Model"
        Me.Model_c.Width = 76
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 81
        '
        'Make
        '
        Me.Make.Text = "Make"
        Me.Make.Width = 0
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 40
        '
        'Serial1
        '
        Me.Serial1.Text = "Serial1"
        Me.Serial1.Width = 85
        '
        'Serial2
        '
        Me.Serial2.Text = "Serial2"
        Me.Serial2.Width = 0
        '
        'Cost
        '
        Me.Cost.Text = "Cost"
        Me.Cost.Width = 0
        '
        'Price
        '
        Me.Price.Text = "Price"
        Me.Price.Width = 0
        '
        'Note_c
        '
        Me.Note_c.Text = "Note"
        Me.Note_c.Width = 104
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.cmdItemsUsedNew, Me.cmdItemsUsedOpen, Me.cmdItemsUsedSave})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(492, 25)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(74, 22)
        Me.ToolStripLabel3.Text = "Labour Info: "
        '
        'cmdItemsUsedNew
        '
        Me.cmdItemsUsedNew.Image = CType(resources.GetObject("cmdItemsUsedNew.Image"), System.Drawing.Image)
        Me.cmdItemsUsedNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdItemsUsedNew.Name = "cmdItemsUsedNew"
        Me.cmdItemsUsedNew.Size = New System.Drawing.Size(51, 22)
        Me.cmdItemsUsedNew.Text = "&New"
        '
        'cmdItemsUsedOpen
        '
        Me.cmdItemsUsedOpen.Image = CType(resources.GetObject("cmdItemsUsedOpen.Image"), System.Drawing.Image)
        Me.cmdItemsUsedOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdItemsUsedOpen.Name = "cmdItemsUsedOpen"
        Me.cmdItemsUsedOpen.Size = New System.Drawing.Size(56, 22)
        Me.cmdItemsUsedOpen.Text = "&Open"
        '
        'cmdItemsUsedSave
        '
        Me.cmdItemsUsedSave.Image = CType(resources.GetObject("cmdItemsUsedSave.Image"), System.Drawing.Image)
        Me.cmdItemsUsedSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdItemsUsedSave.Name = "cmdItemsUsedSave"
        Me.cmdItemsUsedSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdItemsUsedSave.Text = "&Save"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblCaseID)
        Me.TabPage3.Controls.Add(Me.txtAccountID)
        Me.TabPage3.Controls.Add(Me.lblFsrNumber)
        Me.TabPage3.Controls.Add(Me.lblClosedBy)
        Me.TabPage3.Controls.Add(Me.lblPrintedBy)
        Me.TabPage3.Controls.Add(Me.lblPrinted)
        Me.TabPage3.Controls.Add(Me.lblPrintedDate)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.lblCloseDate)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.cboInvoicing)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(498, 231)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Other Info"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblCaseID
        '
        Me.lblCaseID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCaseID.Location = New System.Drawing.Point(117, 168)
        Me.lblCaseID.Name = "lblCaseID"
        Me.lblCaseID.Size = New System.Drawing.Size(353, 13)
        Me.lblCaseID.TabIndex = 41
        '
        'txtAccountID
        '
        Me.txtAccountID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAccountID.Location = New System.Drawing.Point(113, 193)
        Me.txtAccountID.Name = "txtAccountID"
        Me.txtAccountID.Size = New System.Drawing.Size(357, 13)
        Me.txtAccountID.TabIndex = 40
        '
        'lblFsrNumber
        '
        Me.lblFsrNumber.AutoSize = True
        Me.lblFsrNumber.Location = New System.Drawing.Point(111, 108)
        Me.lblFsrNumber.Name = "lblFsrNumber"
        Me.lblFsrNumber.Size = New System.Drawing.Size(22, 13)
        Me.lblFsrNumber.TabIndex = 39
        Me.lblFsrNumber.Text = "NA"
        '
        'lblClosedBy
        '
        Me.lblClosedBy.AutoSize = True
        Me.lblClosedBy.Location = New System.Drawing.Point(437, 92)
        Me.lblClosedBy.Name = "lblClosedBy"
        Me.lblClosedBy.Size = New System.Drawing.Size(52, 13)
        Me.lblClosedBy.TabIndex = 38
        Me.lblClosedBy.Text = "No Name"
        Me.lblClosedBy.Visible = False
        '
        'lblPrintedBy
        '
        Me.lblPrintedBy.AutoSize = True
        Me.lblPrintedBy.Location = New System.Drawing.Point(437, 64)
        Me.lblPrintedBy.Name = "lblPrintedBy"
        Me.lblPrintedBy.Size = New System.Drawing.Size(52, 13)
        Me.lblPrintedBy.TabIndex = 37
        Me.lblPrintedBy.Text = "No Name"
        Me.lblPrintedBy.Visible = False
        '
        'lblPrinted
        '
        Me.lblPrinted.AutoSize = True
        Me.lblPrinted.Location = New System.Drawing.Point(111, 64)
        Me.lblPrinted.Name = "lblPrinted"
        Me.lblPrinted.Size = New System.Drawing.Size(32, 13)
        Me.lblPrinted.TabIndex = 36
        Me.lblPrinted.Text = "False"
        '
        'lblPrintedDate
        '
        Me.lblPrintedDate.AutoSize = True
        Me.lblPrintedDate.Location = New System.Drawing.Point(111, 86)
        Me.lblPrintedDate.Name = "lblPrintedDate"
        Me.lblPrintedDate.Size = New System.Drawing.Size(106, 13)
        Me.lblPrintedDate.TabIndex = 35
        Me.lblPrintedDate.Text = "2016-05-01 20:12:45"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 171)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 13)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "Case ID"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 193)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 13)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "AccountID"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(14, 142)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "Close Date"
        '
        'lblCloseDate
        '
        Me.lblCloseDate.AutoSize = True
        Me.lblCloseDate.Location = New System.Drawing.Point(111, 142)
        Me.lblCloseDate.Name = "lblCloseDate"
        Me.lblCloseDate.Size = New System.Drawing.Size(106, 13)
        Me.lblCloseDate.TabIndex = 30
        Me.lblCloseDate.Text = "2016-05-01 20:12:45"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(340, 92)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 13)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Closed By"
        Me.Label23.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 108)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 13)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "FSR Number"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 86)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Print Date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(340, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Printed By"
        Me.Label20.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Printed"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Invoicing"
        '
        'cboInvoicing
        '
        Me.cboInvoicing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvoicing.FormattingEnabled = True
        Me.cboInvoicing.Items.AddRange(New Object() {"", "Not_For_Invoicing", "Pre_Invoice", "To_Invoice", "Invoiced"})
        Me.cboInvoicing.Location = New System.Drawing.Point(113, 22)
        Me.cboInvoicing.Name = "cboInvoicing"
        Me.cboInvoicing.Size = New System.Drawing.Size(174, 21)
        Me.cboInvoicing.TabIndex = 5
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdMainNew, Me.cmdMainRefresh, Me.cmdMainEdit, Me.cmdMainSave, Me.ToolStripSeparator3, Me.lblStatusMode})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(1048, 25)
        Me.ToolStrip4.TabIndex = 30
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'cmdMainNew
        '
        Me.cmdMainNew.Image = CType(resources.GetObject("cmdMainNew.Image"), System.Drawing.Image)
        Me.cmdMainNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMainNew.Name = "cmdMainNew"
        Me.cmdMainNew.Size = New System.Drawing.Size(51, 22)
        Me.cmdMainNew.Text = "&New"
        '
        'cmdMainRefresh
        '
        Me.cmdMainRefresh.Image = CType(resources.GetObject("cmdMainRefresh.Image"), System.Drawing.Image)
        Me.cmdMainRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMainRefresh.Name = "cmdMainRefresh"
        Me.cmdMainRefresh.Size = New System.Drawing.Size(66, 22)
        Me.cmdMainRefresh.Text = "&Refresh"
        '
        'cmdMainEdit
        '
        Me.cmdMainEdit.Image = CType(resources.GetObject("cmdMainEdit.Image"), System.Drawing.Image)
        Me.cmdMainEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMainEdit.Name = "cmdMainEdit"
        Me.cmdMainEdit.Size = New System.Drawing.Size(47, 22)
        Me.cmdMainEdit.Text = "&Edit"
        '
        'cmdMainSave
        '
        Me.cmdMainSave.Image = CType(resources.GetObject("cmdMainSave.Image"), System.Drawing.Image)
        Me.cmdMainSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMainSave.Name = "cmdMainSave"
        Me.cmdMainSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdMainSave.Text = "&Save"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'lblStatusMode
        '
        Me.lblStatusMode.ForeColor = System.Drawing.Color.Red
        Me.lblStatusMode.Name = "lblStatusMode"
        Me.lblStatusMode.Size = New System.Drawing.Size(73, 22)
        Me.lblStatusMode.Text = "Status Mode"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 465)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1048, 22)
        Me.StatusStrip1.TabIndex = 31
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel1.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(29, 17)
        Me.lblStatus.Text = "N/A"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(44, 22)
        Me.ToolStripLabel4.Text = "Punch:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "User"
        '
        'cboEntryAssignedTo
        '
        Me.cboEntryAssignedTo.FormattingEnabled = True
        Me.cboEntryAssignedTo.Location = New System.Drawing.Point(50, 17)
        Me.cboEntryAssignedTo.Name = "cboEntryAssignedTo"
        Me.cboEntryAssignedTo.Size = New System.Drawing.Size(144, 21)
        Me.cboEntryAssignedTo.TabIndex = 38
        '
        'UserID_e
        '
        Me.UserID_e.Text = "UserID"
        Me.UserID_e.Width = 0
        '
        'Modified
        '
        Me.Modified.Text = "Modified"
        Me.Modified.Width = 0
        '
        'Modified_e
        '
        Me.Modified_e.Text = "Modified"
        Me.Modified_e.Width = 0
        '
        'frmCase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1048, 487)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBoxCaseEntries)
        Me.Controls.Add(Me.GroupBoxStatusAndIdentifiers)
        Me.Controls.Add(Me.GroupBoxMainInformation)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCase"
        Me.Text = "Case Editor"
        Me.GroupBoxMainInformation.ResumeLayout(False)
        Me.GroupBoxMainInformation.PerformLayout()
        Me.GroupBoxStatusAndIdentifiers.ResumeLayout(False)
        Me.GroupBoxStatusAndIdentifiers.PerformLayout()
        Me.GroupBoxCaseEntries.ResumeLayout(False)
        Me.GroupBoxCaseEntries.PerformLayout()
        Me.GroupBoxListEntries.ResumeLayout(False)
        Me.GroupBoxListEntries.PerformLayout()
        Me.rcEntries.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBoxEditEntry.ResumeLayout(False)
        Me.GroupBoxEditEntry.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboWhoCalled As System.Windows.Forms.ComboBox
    Friend WithEvents cboForWhom As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblCaseNumber As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblQuaraVoNumber As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMainInformation As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxStatusAndIdentifiers As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCaseEntries As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents cmdLabourNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLabourOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLabourSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents lstEntries As System.Windows.Forms.ListView
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdEntriesNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEntriesEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstLabour As System.Windows.Forms.ListView
    Friend WithEvents AssignedTo As System.Windows.Forms.ColumnHeader
    Friend WithEvents StartDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents EndDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Reference As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblLabourTotalTime As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblLabourListCount As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lstItemsUsed As System.Windows.Forms.ListView
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents HwType As System.Windows.Forms.ColumnHeader
    Friend WithEvents Model_c As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Make As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdItemsUsedNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdItemsUsedOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdItemsUsedSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ID_c As System.Windows.Forms.ColumnHeader
    Friend WithEvents NoCharge As System.Windows.Forms.ColumnHeader
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents Serial1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Serial2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Cost As System.Windows.Forms.ColumnHeader
    Friend WithEvents Price As System.Windows.Forms.ColumnHeader
    Friend WithEvents Note_c As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblCloseDate As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboInvoicing As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAccount As System.Windows.Forms.Button
End Class
