' Stand-in for the CandyWrapper SugarCRM SOAP wrapper library (not SOAP: a plain stand-in).
' It posts to the stand-in server's login endpoint (stubs/server/soap.php) at the URL given to setURL.
Public Class CandyWrapper
    Private msURL As String = ""

    ' 1 when the endpoint answers, 0 when it cannot be reached.
    Public Function setURL(ByVal sURL As String) As Integer
        msURL = sURL
        Return If(Post("check", New Specialized.NameValueCollection()) = "ok", 1, 0)
    End Function

    ' A session id, "10" for a bad user or password, "05" when the endpoint cannot be reached.
    Public Function doLogin(ByVal sUserName As String, ByVal sPasswordMD5 As String, ByVal sVersion As String, ByVal sApplication As String) As String
        Dim oData As New Specialized.NameValueCollection()
        oData.Add("user_name", sUserName)
        oData.Add("password", sPasswordMD5)
        Dim sAnswer As String = Post("login", oData)
        Return If(sAnswer = "", "05", sAnswer)
    End Function

    ' The user id of a session, "" for an unknown session.
    Public Function doGetUserID(ByVal sSession As String) As String
        Dim oData As New Specialized.NameValueCollection()
        oData.Add("session", sSession)
        Return Post("get_user_id", oData)
    End Function

    Private Function Post(ByVal sMethod As String, ByVal oData As Specialized.NameValueCollection) As String
        Try
            oData.Add("method", sMethod)
            Using oClient As New Net.WebClient()
                Return Text.Encoding.UTF8.GetString(oClient.UploadValues(msURL, "POST", oData)).Trim()
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
