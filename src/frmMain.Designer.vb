<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdSearch = New System.Windows.Forms.ToolStripButton()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.SeparatorEmployee = New System.Windows.Forms.ToolStripSeparator()
        Me.Label_User = New System.Windows.Forms.ToolStripLabel()
        Me.cboEmployee = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRefresh = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label_ListCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblListCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLoggedInAs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFormPositionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFormPositionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetFormPositionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DesktopIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateAnAutoLoginIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateRegularIconrequireLoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CasesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlyShowMyRecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMineIncludingClosedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowAllNoneClosedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAllIncludingClosedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.OnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowUserSelectorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateTheApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.RightClick_List = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewTaskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTaskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarkAsNotStartedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkAsInProgressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkAsPendingInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkAsCompletedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetPriorityToHighToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetPriorityToMediumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetPriorityToLowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.RightClick_List.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNew, Me.cmdEdit, Me.cmdSearch, Me.txtSearch, Me.ToolStripLabel1, Me.SeparatorEmployee, Me.Label_User, Me.cboEmployee, Me.ToolStripSeparator1, Me.cmdRefresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(844, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdNew
        '
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(114, 22)
        Me.cmdNew.Text = "Create New Task"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(120, 22)
        Me.cmdEdit.Text = "Edit Selected Task"
        '
        'cmdSearch
        '
        Me.cmdSearch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
        Me.cmdSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(23, 22)
        Me.cmdSearch.Text = "Search"
        '
        'txtSearch
        '
        Me.txtSearch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 25)
        Me.txtSearch.TextBox.MinimumSize = Me.txtSearch.Size
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Search"
        '
        'SeparatorEmployee
        '
        Me.SeparatorEmployee.Name = "SeparatorEmployee"
        Me.SeparatorEmployee.Size = New System.Drawing.Size(6, 25)
        '
        'Label_User
        '
        Me.Label_User.Name = "Label_User"
        Me.Label_User.Size = New System.Drawing.Size(33, 22)
        Me.Label_User.Text = "User:"
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(121, 25)
        Me.cboEmployee.Sorted = True
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(110, 22)
        Me.cmdRefresh.Text = "Refresh The List"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTime, Me.ToolStripStatusLabel2, Me.Label_ListCount, Me.lblListCount, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel5, Me.lblLoggedInAs, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 403)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(844, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(49, 17)
        Me.lblTime.Text = "00:00:00"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'Label_ListCount
        '
        Me.Label_ListCount.Name = "Label_ListCount"
        Me.Label_ListCount.Size = New System.Drawing.Size(64, 17)
        Me.Label_ListCount.Text = "List Count:"
        '
        'lblListCount
        '
        Me.lblListCount.Name = "lblListCount"
        Me.lblListCount.Size = New System.Drawing.Size(13, 17)
        Me.lblListCount.Text = "0"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(82, 17)
        Me.ToolStripStatusLabel5.Text = "Logged In As: "
        '
        'lblLoggedInAs
        '
        Me.lblLoggedInAs.Name = "lblLoggedInAs"
        Me.lblLoggedInAs.Size = New System.Drawing.Size(29, 17)
        Me.lblLoggedInAs.Text = "N/A"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel7.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(29, 17)
        Me.lblStatus.Text = "N/A"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RecordsToolStripMenuItem, Me.InsertionToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(844, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadFormPositionToolStripMenuItem, Me.SaveFormPositionToolStripMenuItem, Me.ResetFormPositionToolStripMenuItem, Me.ToolStripMenuItem1, Me.DesktopIconToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem4, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'LoadFormPositionToolStripMenuItem
        '
        Me.LoadFormPositionToolStripMenuItem.Name = "LoadFormPositionToolStripMenuItem"
        Me.LoadFormPositionToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LoadFormPositionToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.LoadFormPositionToolStripMenuItem.Text = "&Load Form Position"
        '
        'SaveFormPositionToolStripMenuItem
        '
        Me.SaveFormPositionToolStripMenuItem.Name = "SaveFormPositionToolStripMenuItem"
        Me.SaveFormPositionToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveFormPositionToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SaveFormPositionToolStripMenuItem.Text = "&Save Form Position"
        '
        'ResetFormPositionToolStripMenuItem
        '
        Me.ResetFormPositionToolStripMenuItem.Name = "ResetFormPositionToolStripMenuItem"
        Me.ResetFormPositionToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ResetFormPositionToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.ResetFormPositionToolStripMenuItem.Text = "&Reset Form Position"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(240, 6)
        '
        'DesktopIconToolStripMenuItem
        '
        Me.DesktopIconToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateAnAutoLoginIconToolStripMenuItem, Me.CreateRegularIconrequireLoginToolStripMenuItem})
        Me.DesktopIconToolStripMenuItem.Name = "DesktopIconToolStripMenuItem"
        Me.DesktopIconToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.DesktopIconToolStripMenuItem.Text = "&Desktop Icon"
        '
        'CreateAnAutoLoginIconToolStripMenuItem
        '
        Me.CreateAnAutoLoginIconToolStripMenuItem.Name = "CreateAnAutoLoginIconToolStripMenuItem"
        Me.CreateAnAutoLoginIconToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.CreateAnAutoLoginIconToolStripMenuItem.Text = "Create An &Auto-Login Icon"
        '
        'CreateRegularIconrequireLoginToolStripMenuItem
        '
        Me.CreateRegularIconrequireLoginToolStripMenuItem.Name = "CreateRegularIconrequireLoginToolStripMenuItem"
        Me.CreateRegularIconrequireLoginToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.CreateRegularIconrequireLoginToolStripMenuItem.Text = "Create Re&gular Icon (require Login)"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SettingsToolStripMenuItem.Text = "Se&ttings"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(240, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'RecordsToolStripMenuItem
        '
        Me.RecordsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewToolStripMenuItem, Me.EditSelectedToolStripMenuItem, Me.CasesToolStripMenuItem})
        Me.RecordsToolStripMenuItem.Name = "RecordsToolStripMenuItem"
        Me.RecordsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.RecordsToolStripMenuItem.Text = "&Records"
        '
        'CasesToolStripMenuItem
        '
        Me.CasesToolStripMenuItem.Name = "CasesToolStripMenuItem"
        Me.CasesToolStripMenuItem.Text = "&Cases"
        '
        'AddNewToolStripMenuItem
        '
        Me.AddNewToolStripMenuItem.Image = CType(resources.GetObject("AddNewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddNewToolStripMenuItem.Name = "AddNewToolStripMenuItem"
        Me.AddNewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AddNewToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.AddNewToolStripMenuItem.Text = "Create &New Task"
        '
        'EditSelectedToolStripMenuItem
        '
        Me.EditSelectedToolStripMenuItem.Image = CType(resources.GetObject("EditSelectedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditSelectedToolStripMenuItem.Name = "EditSelectedToolStripMenuItem"
        Me.EditSelectedToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditSelectedToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.EditSelectedToolStripMenuItem.Text = "&Edit Selected Task"
        '
        'InsertionToolStripMenuItem
        '
        Me.InsertionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlyShowMyRecordsToolStripMenuItem, Me.ShowMineIncludingClosedToolStripMenuItem, Me.ToolStripMenuItem5, Me.ShowAllNoneClosedToolStripMenuItem, Me.ShowAllIncludingClosedToolStripMenuItem, Me.ToolStripMenuItem6, Me.OnTopToolStripMenuItem, Me.ToolStripMenuItem2, Me.ShowUserSelectorToolStripMenuItem})
        Me.InsertionToolStripMenuItem.Name = "InsertionToolStripMenuItem"
        Me.InsertionToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.InsertionToolStripMenuItem.Text = "&View"
        '
        'OnlyShowMyRecordsToolStripMenuItem
        '
        Me.OnlyShowMyRecordsToolStripMenuItem.Name = "OnlyShowMyRecordsToolStripMenuItem"
        Me.OnlyShowMyRecordsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.OnlyShowMyRecordsToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.OnlyShowMyRecordsToolStripMenuItem.Text = "Only Show My Records"
        '
        'ShowMineIncludingClosedToolStripMenuItem
        '
        Me.ShowMineIncludingClosedToolStripMenuItem.Name = "ShowMineIncludingClosedToolStripMenuItem"
        Me.ShowMineIncludingClosedToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ShowMineIncludingClosedToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ShowMineIncludingClosedToolStripMenuItem.Text = "Show Mine Including Closed"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(241, 6)
        '
        'ShowAllNoneClosedToolStripMenuItem
        '
        Me.ShowAllNoneClosedToolStripMenuItem.Name = "ShowAllNoneClosedToolStripMenuItem"
        Me.ShowAllNoneClosedToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.ShowAllNoneClosedToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ShowAllNoneClosedToolStripMenuItem.Text = "Show All Exclude Closed"
        '
        'ShowAllIncludingClosedToolStripMenuItem
        '
        Me.ShowAllIncludingClosedToolStripMenuItem.Name = "ShowAllIncludingClosedToolStripMenuItem"
        Me.ShowAllIncludingClosedToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ShowAllIncludingClosedToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ShowAllIncludingClosedToolStripMenuItem.Text = "Show All Including Closed"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(241, 6)
        '
        'OnTopToolStripMenuItem
        '
        Me.OnTopToolStripMenuItem.Name = "OnTopToolStripMenuItem"
        Me.OnTopToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.OnTopToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.OnTopToolStripMenuItem.Text = "On Top"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(241, 6)
        '
        'ShowUserSelectorToolStripMenuItem
        '
        Me.ShowUserSelectorToolStripMenuItem.Name = "ShowUserSelectorToolStripMenuItem"
        Me.ShowUserSelectorToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ShowUserSelectorToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ShowUserSelectorToolStripMenuItem.Text = "Show User Selector"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.UpdateTheApplicationToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'UpdateTheApplicationToolStripMenuItem
        '
        Me.UpdateTheApplicationToolStripMenuItem.Name = "UpdateTheApplicationToolStripMenuItem"
        Me.UpdateTheApplicationToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.UpdateTheApplicationToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.UpdateTheApplicationToolStripMenuItem.Text = "&Update The Application"
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = True
        Me.TimerTime.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(844, 354)
        Me.Panel1.TabIndex = 4
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.ContextMenuStrip = Me.RightClick_List
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(844, 354)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'RightClick_List
        '
        Me.RightClick_List.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTaskToolStripMenuItem, Me.EditTaskToolStripMenuItem, Me.ToolStripMenuItem8, Me.MarkAsNotStartedToolStripMenuItem, Me.MarkAsInProgressToolStripMenuItem, Me.MarkAsPendingInputToolStripMenuItem, Me.MarkAsCompletedToolStripMenuItem, Me.ToolStripMenuItem7, Me.SetPriorityToHighToolStripMenuItem, Me.SetPriorityToMediumToolStripMenuItem, Me.SetPriorityToLowToolStripMenuItem, Me.ToolStripMenuItem9, Me.CancelToolStripMenuItem1})
        Me.RightClick_List.Name = "RightClick_List"
        Me.RightClick_List.Size = New System.Drawing.Size(194, 242)
        '
        'NewTaskToolStripMenuItem
        '
        Me.NewTaskToolStripMenuItem.Image = CType(resources.GetObject("NewTaskToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewTaskToolStripMenuItem.Name = "NewTaskToolStripMenuItem"
        Me.NewTaskToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.NewTaskToolStripMenuItem.Text = "New Task"
        '
        'EditTaskToolStripMenuItem
        '
        Me.EditTaskToolStripMenuItem.Image = CType(resources.GetObject("EditTaskToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditTaskToolStripMenuItem.Name = "EditTaskToolStripMenuItem"
        Me.EditTaskToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.EditTaskToolStripMenuItem.Text = "Edit Task"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(190, 6)
        '
        'MarkAsNotStartedToolStripMenuItem
        '
        Me.MarkAsNotStartedToolStripMenuItem.Image = CType(resources.GetObject("MarkAsNotStartedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarkAsNotStartedToolStripMenuItem.Name = "MarkAsNotStartedToolStripMenuItem"
        Me.MarkAsNotStartedToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MarkAsNotStartedToolStripMenuItem.Text = "Mark as Not Started"
        '
        'MarkAsInProgressToolStripMenuItem
        '
        Me.MarkAsInProgressToolStripMenuItem.Image = CType(resources.GetObject("MarkAsInProgressToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarkAsInProgressToolStripMenuItem.Name = "MarkAsInProgressToolStripMenuItem"
        Me.MarkAsInProgressToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MarkAsInProgressToolStripMenuItem.Text = "Mark as In Progress"
        '
        'MarkAsPendingInputToolStripMenuItem
        '
        Me.MarkAsPendingInputToolStripMenuItem.Image = CType(resources.GetObject("MarkAsPendingInputToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarkAsPendingInputToolStripMenuItem.Name = "MarkAsPendingInputToolStripMenuItem"
        Me.MarkAsPendingInputToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MarkAsPendingInputToolStripMenuItem.Text = "Mark as Pending Input"
        '
        'MarkAsCompletedToolStripMenuItem
        '
        Me.MarkAsCompletedToolStripMenuItem.Image = CType(resources.GetObject("MarkAsCompletedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarkAsCompletedToolStripMenuItem.Name = "MarkAsCompletedToolStripMenuItem"
        Me.MarkAsCompletedToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MarkAsCompletedToolStripMenuItem.Text = "Mark as Completed"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(190, 6)
        '
        'SetPriorityToHighToolStripMenuItem
        '
        Me.SetPriorityToHighToolStripMenuItem.Image = CType(resources.GetObject("SetPriorityToHighToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetPriorityToHighToolStripMenuItem.Name = "SetPriorityToHighToolStripMenuItem"
        Me.SetPriorityToHighToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SetPriorityToHighToolStripMenuItem.Text = "Set Priority to High"
        '
        'SetPriorityToMediumToolStripMenuItem
        '
        Me.SetPriorityToMediumToolStripMenuItem.Image = CType(resources.GetObject("SetPriorityToMediumToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetPriorityToMediumToolStripMenuItem.Name = "SetPriorityToMediumToolStripMenuItem"
        Me.SetPriorityToMediumToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SetPriorityToMediumToolStripMenuItem.Text = "Set Priority to Medium"
        '
        'SetPriorityToLowToolStripMenuItem
        '
        Me.SetPriorityToLowToolStripMenuItem.Image = CType(resources.GetObject("SetPriorityToLowToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetPriorityToLowToolStripMenuItem.Name = "SetPriorityToLowToolStripMenuItem"
        Me.SetPriorityToLowToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SetPriorityToLowToolStripMenuItem.Text = "Set Priority to Low"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(190, 6)
        '
        'CancelToolStripMenuItem1
        '
        Me.CancelToolStripMenuItem1.Name = "CancelToolStripMenuItem1"
        Me.CancelToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CancelToolStripMenuItem1.Text = "Cancel"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 425)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "frmMain"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.RightClick_List.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label_ListCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblListCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CasesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlyShowMyRecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerTime As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents LoadFormPositionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFormPositionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetFormPositionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAllNoneClosedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowMineIncludingClosedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAllIncludingClosedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RightClick_List As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewTaskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTaskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarkAsNotStartedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkAsInProgressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkAsCompletedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetPriorityToHighToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPriorityToMediumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPriorityToLowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkAsPendingInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblLoggedInAs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DesktopIconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateAnAutoLoginIconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateRegularIconrequireLoginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateTheApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowUserSelectorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorEmployee As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboEmployee As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label_User As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

End Class
