''' <summary>
''' Modal login dialog: Ok checks that a user name was typed, stores it and the MD5 of the password
''' in globals, and calls LogonToSugar. LoadTheForm returns the flag, which only a successful login
''' sets to True. After a failed login the dialog stays open for another try.
''' </summary>
Public Class frmLogin
    Private msModuleName As String = "frmLogin"
    Private mbOK As Boolean = False

    Private Function ValidateControls() As Boolean
        ValidateControls = False
        Try
            Dim iErrs As Integer = 0
            If txtUserName.Text.Trim = "" Then
                iErrs += 1
                txtUserName.BackColor = Color.LightPink
            Else
                txtUserName.BackColor = SystemColors.Window
            End If
            ValidateControls = (iErrs = 0)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' True once LogonToSugar has logged the user in; False when the user cancels.
    ''' </summary>
    Public Function LoadTheForm(ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        LoadTheForm = False
        Try
            ' Reset before each showing so that a reused dialog cannot return a True left over
            ' from an earlier login.
            mbOK = False
            Me.ShowDialog(CallingForm)
            LoadTheForm = mbOK
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Try
            If ValidateControls() = False Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            gsSugarUserName = txtUserName.Text.Trim
            ' SugarCRM keeps the MD5 of the password in users.user_hash.
            gsSugarPassword = MD5(txtPassword.Text)
            ' The two globals above stay set even when this call fails. gsUserName changes only on
            ' success, and the status label is passed to LogonToSugar.
            If LogonToSugar(Me.lblStatus) Then
                gsUserName = gsSugarUserName
                mbOK = True
                Me.Close()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdOk_Click", ex.Message, Erl)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        mbOK = False
        Me.Close()
    End Sub
End Class
