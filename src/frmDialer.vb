Public Class frmDialer
    Private msModuleName As String = "frmDialer"

    ''' <summary>
    ''' Shows whom it calls at what number and sends the dial, gsPhonePrefix first, to the IP phone
    ''' at gsPhoneIP. True when the phone accepts it.
    ''' </summary>
    Public Function LoadTheForm(ByVal sName As String, ByVal sNumber As String, ByVal bDialNow As Boolean) As Boolean
        LoadTheForm = False
        Try
            lblCalling.Text = "Calling " & sName & " at " & sNumber
            lblStatus.Text = "Dialing..."
            Me.Show()
            Me.Refresh()
            If bDialNow Then
                Using oClient As New Net.WebClient()
                    oClient.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(gsPhoneUserName & ":" & gsPhonePassword)))
                    oClient.DownloadString("http://" & gsPhoneIP & "/dial.php?number=" & Uri.EscapeDataString(gsPhonePrefix & sNumber))
                End Using
                LoadTheForm = True
            End If
        Catch ex As Exception
            lblStatus.Text = "The phone refused the call"
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function
End Class
