''' <summary>
''' A modal settings dialog: LoadTheForm fills the refresh interval and startup view, then shows the
''' form, whose Load handler calls LoadProgramSettings and copies the phone globals into the
''' controls. Pressing OK validates the refresh interval, copies every control back into the
''' modProgram globals and persists them. Most values go to the INI file, the phone password is
''' encrypted first, and the startup view goes through SaveSetting. mbOK carries the outcome back to
''' the caller, so LoadTheForm returns True only when OK completed.
''' </summary>
Public Class frmSettings
    Private msModuleName As String = "frmSettings"
    Private mbOK As Boolean = False
    Private Function ValidateControls() As Boolean
        ValidateControls = False
        Try
            Dim iErrs As Integer

            iErrs = 0
            ' Blank or non-numeric text turns the box pink and counts one error, so "abc" makes
            ' the function return False, while "15" restores the normal window colour and returns
            ' True.
            If txtSecondsToRefreshList.Text.Trim = "" Then
                iErrs += 1
                txtSecondsToRefreshList.BackColor = Color.LightPink
            Else
                If IsNumeric(txtSecondsToRefreshList.Text) Then
                    txtSecondsToRefreshList.BackColor = SystemColors.Window
                Else
                    iErrs += 1
                    txtSecondsToRefreshList.BackColor = Color.LightPink
                End If
            End If

            ValidateControls = (iErrs = 0)
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl())
        End Try
    End Function
    Private Sub cmdPickProcessName_Click(sender As System.Object, e As System.EventArgs) Handles cmdPickProcessName.Click
        Try
            ' The current process name is passed in, but nothing here assigns a result back to the
            ' text box.
            frmProcessSelector.LoadTheForm(txtSoftPhoneProcessName.Text)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub GlobalVariableToControls()
        Try


            optIpPhoneSelection.Checked = modProgram.gbUseFortiNet
            ' The two options are set as opposites of one flag, so exactly one phone mode shows as
            ' selected.
            optSoftPhone.Checked = Not modProgram.gbUseFortiNet

            txtPhoneIP.Text = modProgram.gsPhoneIP
            txtPhonePassword.Text = modProgram.gsPhonePassword
            txtPhonePrefix.Text = modProgram.gsPhonePrefix
            txtPhoneUserName.Text = modProgram.gsPhoneUserName

            txtSoftPhoneProcessName.Text = modProgram.gsSoftPhoneProcessName
            txtSoftPhonePath.Text = modProgram.gsSoftPhonePath

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "GlobalVariableToControls", ex.Message, Erl())
        End Try
    End Sub
    Private Sub frmSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try


            LoadProgramSettings()
            GlobalVariableToControls()

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "frmSettings_Load", ex.Message, Erl())
        End Try
    End Sub
    Public Function LoadTheForm(ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        LoadTheForm = False
        Try
            mbOK = False

            ' These two controls are filled before ShowDialog because Load runs inside it, and
            ' GlobalVariableToControls does not touch them.
            txtSecondsToRefreshList.Text = modProgram.giSecondsToRefreshList
            ComboBox1.SelectedIndex = modProgram.giStartupView

            ' This blocks until the form closes. Only cmdOk_Click sets mbOK, so Cancel or the
            ' close box returns False.
            Me.ShowDialog(CallingForm)
            LoadTheForm = mbOK


        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
    End Function

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        Dim sPassword As String
        ' If validation fails the dialog stays open with the pink field, and nothing is saved.
        If ValidateControls = False Then Exit Sub


        modProgram.giSecondsToRefreshList = modValidation.MakeZeroIfNull(txtSecondsToRefreshList.Text, "")
        modINI.writeIni("Settings", "giSecondsToRefreshList", modProgram.giSecondsToRefreshList)

        modProgram.gbUseFortiNet = optIpPhoneSelection.Checked
        modProgram.gsPhoneIP = txtPhoneIP.Text
        modProgram.gsPhonePassword = txtPhonePassword.Text
        modProgram.gsPhonePrefix = txtPhonePrefix.Text
        modProgram.gsPhoneUserName = txtPhoneUserName.Text

        modProgram.gsSoftPhoneProcessName = txtSoftPhoneProcessName.Text
        modProgram.gsSoftPhonePath = txtSoftPhonePath.Text


        modINI.writeIni("Settings", "gbUseFortiNet", modProgram.gbUseFortiNet)
        modINI.writeIni("Settings", "gsSoftPhonePath", modProgram.gsSoftPhonePath)
        modINI.writeIni("Settings", "gsSoftPhoneProcessName", modProgram.gsSoftPhoneProcessName)
        modINI.writeIni("Settings", "gsPhoneIP", modProgram.gsPhoneIP)
        modINI.writeIni("Settings", "gsPhonePrefix", modProgram.gsPhonePrefix)
        modINI.writeIni("Settings", "gsPhoneUserName", modProgram.gsPhoneUserName)


        Dim macCrypt As Crypt_class = New Crypt_class(modProgram.sEncryptionKey)
        ' Only the INI copy of the password is encrypted with sEncryptionKey. The global keeps the
        ' plain text typed in the box.
        sPassword = macCrypt.EncryptData(modProgram.gsPhonePassword)

        modINI.writeIni("Settings", "gsPhonePassword", sPassword)


        modProgram.giStartupView = ComboBox1.SelectedIndex

        ' The startup view is stored with SaveSetting under the assembly name, not in the INI file
        ' like the other values.
        SaveSetting(My.Application.Info.AssemblyName, "Settings", "giStartupView", modProgram.giStartupView)


        ' The flag is set just before closing so that LoadTheForm reads True after ShowDialog
        ' returns.
        mbOK = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSoftPhoneBrowse_Click(sender As System.Object, e As System.EventArgs) Handles cmdSoftPhoneBrowse.Click
        ' The browse dialog is filtered to *.exe files and targets the soft phone path box.
        modValidation.BrowseMeAFile(Me.OpenFileDialog1, txtSoftPhonePath, "*.exe", "")
    End Sub
End Class
