<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.lblSecondsToRefreshList = New System.Windows.Forms.Label()
        Me.txtSecondsToRefreshList = New System.Windows.Forms.TextBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optSoftPhone = New System.Windows.Forms.RadioButton()
        Me.optIpPhoneSelection = New System.Windows.Forms.RadioButton()
        Me.GroupBoxOther = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmdSoftPhoneBrowse = New System.Windows.Forms.Button()
        Me.txtSoftPhonePath = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdPickProcessName = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSoftPhoneProcessName = New System.Windows.Forms.TextBox()
        Me.GroupBoxTalkswitch = New System.Windows.Forms.GroupBox()
        Me.cmdClearCache = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPhonePrefix = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPhonePassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPhoneUserName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPhoneIP = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxOther.SuspendLayout()
        Me.GroupBoxTalkswitch.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSecondsToRefreshList
        '
        Me.lblSecondsToRefreshList.AutoSize = True
        Me.lblSecondsToRefreshList.Location = New System.Drawing.Point(26, 33)
        Me.lblSecondsToRefreshList.Name = "lblSecondsToRefreshList"
        Me.lblSecondsToRefreshList.Size = New System.Drawing.Size(63, 13)
        Me.lblSecondsToRefreshList.TabIndex = 0
        Me.lblSecondsToRefreshList.Text = "Refresh List"
        '
        'txtSecondsToRefreshList
        '
        Me.txtSecondsToRefreshList.Location = New System.Drawing.Point(95, 29)
        Me.txtSecondsToRefreshList.Name = "txtSecondsToRefreshList"
        Me.txtSecondsToRefreshList.Size = New System.Drawing.Size(65, 20)
        Me.txtSecondsToRefreshList.TabIndex = 1
        Me.txtSecondsToRefreshList.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(401, 445)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 23)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(320, 445)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(216, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Startup View"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Only Show My Records", "Show Mine Including Closed", "Show All Exclude Closed", "Show All Include Closed"})
        Me.ComboBox1.Location = New System.Drawing.Point(289, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(171, 21)
        Me.ComboBox1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.lblSecondsToRefreshList)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSecondsToRefreshList)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 72)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optSoftPhone)
        Me.GroupBox2.Controls.Add(Me.optIpPhoneSelection)
        Me.GroupBox2.Controls.Add(Me.GroupBoxOther)
        Me.GroupBox2.Controls.Add(Me.GroupBoxTalkswitch)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(500, 320)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Telephonie"
        '
        'optSoftPhone
        '
        Me.optSoftPhone.Appearance = System.Windows.Forms.Appearance.Button
        Me.optSoftPhone.Location = New System.Drawing.Point(16, 159)
        Me.optSoftPhone.Name = "optSoftPhone"
        Me.optSoftPhone.Size = New System.Drawing.Size(39, 143)
        Me.optSoftPhone.TabIndex = 35
        Me.optSoftPhone.Text = "S" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "f" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "t" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "h" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "n" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e"
        Me.optSoftPhone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optSoftPhone.UseVisualStyleBackColor = True
        '
        'optIpPhoneSelection
        '
        Me.optIpPhoneSelection.Appearance = System.Windows.Forms.Appearance.Button
        Me.optIpPhoneSelection.Location = New System.Drawing.Point(16, 24)
        Me.optIpPhoneSelection.Name = "optIpPhoneSelection"
        Me.optIpPhoneSelection.Size = New System.Drawing.Size(39, 122)
        Me.optIpPhoneSelection.TabIndex = 34
        Me.optIpPhoneSelection.Text = "F" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "t" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "i" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "t"
        Me.optIpPhoneSelection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optIpPhoneSelection.UseVisualStyleBackColor = True
        '
        'GroupBoxOther
        '
        Me.GroupBoxOther.Controls.Add(Me.Label16)
        Me.GroupBoxOther.Controls.Add(Me.cmdSoftPhoneBrowse)
        Me.GroupBoxOther.Controls.Add(Me.txtSoftPhonePath)
        Me.GroupBoxOther.Controls.Add(Me.Label15)
        Me.GroupBoxOther.Controls.Add(Me.cmdPickProcessName)
        Me.GroupBoxOther.Controls.Add(Me.Label18)
        Me.GroupBoxOther.Controls.Add(Me.txtSoftPhoneProcessName)
        Me.GroupBoxOther.Location = New System.Drawing.Point(61, 159)
        Me.GroupBoxOther.Name = "GroupBoxOther"
        Me.GroupBoxOther.Size = New System.Drawing.Size(418, 143)
        Me.GroupBoxOther.TabIndex = 33
        Me.GroupBoxOther.TabStop = False
        Me.GroupBoxOther.Text = "Other Application (will use copy and paste)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(395, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "This will simply activate the application in question and paste the phone number " & _
    "in."
        '
        'cmdSoftPhoneBrowse
        '
        Me.cmdSoftPhoneBrowse.Location = New System.Drawing.Point(344, 72)
        Me.cmdSoftPhoneBrowse.Name = "cmdSoftPhoneBrowse"
        Me.cmdSoftPhoneBrowse.Size = New System.Drawing.Size(58, 23)
        Me.cmdSoftPhoneBrowse.TabIndex = 21
        Me.cmdSoftPhoneBrowse.Text = "Browse"
        Me.cmdSoftPhoneBrowse.UseVisualStyleBackColor = True
        '
        'txtSoftPhonePath
        '
        Me.txtSoftPhonePath.Location = New System.Drawing.Point(56, 74)
        Me.txtSoftPhonePath.Name = "txtSoftPhonePath"
        Me.txtSoftPhonePath.Size = New System.Drawing.Size(282, 20)
        Me.txtSoftPhonePath.TabIndex = 20
        Me.txtSoftPhonePath.Text = "C:\Program Files (x86)\3CXPhone\3CXPhone.exe"
        Me.txtSoftPhonePath.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Path"
        '
        'cmdPickProcessName
        '
        Me.cmdPickProcessName.Location = New System.Drawing.Point(210, 33)
        Me.cmdPickProcessName.Name = "cmdPickProcessName"
        Me.cmdPickProcessName.Size = New System.Drawing.Size(192, 23)
        Me.cmdPickProcessName.TabIndex = 5
        Me.cmdPickProcessName.Text = "Pick Proccess Name"
        Me.cmdPickProcessName.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(15, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Name"
        '
        'txtSoftPhoneProcessName
        '
        Me.txtSoftPhoneProcessName.Location = New System.Drawing.Point(56, 35)
        Me.txtSoftPhoneProcessName.Name = "txtSoftPhoneProcessName"
        Me.txtSoftPhoneProcessName.Size = New System.Drawing.Size(148, 20)
        Me.txtSoftPhoneProcessName.TabIndex = 0
        Me.txtSoftPhoneProcessName.Text = "3CXPhone"
        Me.txtSoftPhoneProcessName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxTalkswitch
        '
        Me.GroupBoxTalkswitch.Controls.Add(Me.cmdClearCache)
        Me.GroupBoxTalkswitch.Controls.Add(Me.Label9)
        Me.GroupBoxTalkswitch.Controls.Add(Me.txtPhonePrefix)
        Me.GroupBoxTalkswitch.Controls.Add(Me.Label7)
        Me.GroupBoxTalkswitch.Controls.Add(Me.Label4)
        Me.GroupBoxTalkswitch.Controls.Add(Me.txtPhonePassword)
        Me.GroupBoxTalkswitch.Controls.Add(Me.Label5)
        Me.GroupBoxTalkswitch.Controls.Add(Me.txtPhoneUserName)
        Me.GroupBoxTalkswitch.Controls.Add(Me.Label6)
        Me.GroupBoxTalkswitch.Controls.Add(Me.txtPhoneIP)
        Me.GroupBoxTalkswitch.Location = New System.Drawing.Point(61, 24)
        Me.GroupBoxTalkswitch.Name = "GroupBoxTalkswitch"
        Me.GroupBoxTalkswitch.Size = New System.Drawing.Size(418, 122)
        Me.GroupBoxTalkswitch.TabIndex = 32
        Me.GroupBoxTalkswitch.TabStop = False
        Me.GroupBoxTalkswitch.Text = "Your FortiNet Phone Info"
        '
        'cmdClearCache
        '
        Me.cmdClearCache.Location = New System.Drawing.Point(324, 86)
        Me.cmdClearCache.Name = "cmdClearCache"
        Me.cmdClearCache.Size = New System.Drawing.Size(75, 23)
        Me.cmdClearCache.TabIndex = 32
        Me.cmdClearCache.Text = "Clear Cache"
        Me.cmdClearCache.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(31, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Dialing Prefix"
        '
        'txtPhonePrefix
        '
        Me.txtPhonePrefix.Location = New System.Drawing.Point(129, 77)
        Me.txtPhonePrefix.Name = "txtPhonePrefix"
        Me.txtPhonePrefix.Size = New System.Drawing.Size(75, 20)
        Me.txtPhonePrefix.TabIndex = 4
        Me.txtPhonePrefix.Text = "9"
        Me.txtPhonePrefix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Just the address:port with no http://"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(258, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Password"
        '
        'txtPhonePassword
        '
        Me.txtPhonePassword.Location = New System.Drawing.Point(324, 52)
        Me.txtPhonePassword.Name = "txtPhonePassword"
        Me.txtPhonePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPhonePassword.Size = New System.Drawing.Size(75, 20)
        Me.txtPhonePassword.TabIndex = 2
        Me.txtPhonePassword.Text = "0000"
        Me.txtPhonePassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(258, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "User Name"
        '
        'txtPhoneUserName
        '
        Me.txtPhoneUserName.Location = New System.Drawing.Point(324, 26)
        Me.txtPhoneUserName.Name = "txtPhoneUserName"
        Me.txtPhoneUserName.Size = New System.Drawing.Size(75, 20)
        Me.txtPhoneUserName.TabIndex = 1
        Me.txtPhoneUserName.Text = "admin"
        Me.txtPhoneUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Phone IP"
        '
        'txtPhoneIP
        '
        Me.txtPhoneIP.Location = New System.Drawing.Point(97, 26)
        Me.txtPhoneIP.Name = "txtPhoneIP"
        Me.txtPhoneIP.Size = New System.Drawing.Size(107, 20)
        Me.txtPhoneIP.TabIndex = 0
        Me.txtPhoneIP.Text = "172.17.3.189"
        Me.txtPhoneIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(526, 494)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBoxOther.ResumeLayout(False)
        Me.GroupBoxOther.PerformLayout()
        Me.GroupBoxTalkswitch.ResumeLayout(False)
        Me.GroupBoxTalkswitch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSecondsToRefreshList As System.Windows.Forms.Label
    Friend WithEvents txtSecondsToRefreshList As System.Windows.Forms.TextBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optSoftPhone As System.Windows.Forms.RadioButton
    Friend WithEvents optIpPhoneSelection As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxOther As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdSoftPhoneBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSoftPhonePath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdPickProcessName As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSoftPhoneProcessName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxTalkswitch As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClearCache As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPhonePrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPhonePassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneIP As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
