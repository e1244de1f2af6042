Imports System.Threading

Module modSugar
    Dim msModuleName As String = "modSugar"

    ' sugar wrapper instance
    Public goCW As New CandyWrapper.CandyWrapper()

    Public gsSugarURL As String = "http://203.0.113.10/sugarcrm/soap.php"
    Public gsSugarUserName As String = "Admin"
    Public gsSugarPassword As String = "<SUGAR_PASSWORD>"

    ' id of system user
    Public gsUserID As String
    Public gsUserName As String

    ' strings to hold logon information
    Public gsSugarSession As String = ""

    Private msID As String = ""

    Dim iResult As Integer = 0

    Public Function MD5(ByVal input As String) As String
        ' step 1, calculate MD5 hash from input
        Dim oMD5 As New System.Security.Cryptography.MD5CryptoServiceProvider()

        ' The hash covers UTF-8 bytes, so non-ASCII text hashes differently than under other
        ' encodings.
        Dim inputBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
        Dim hash As Byte() = oMD5.ComputeHash(inputBytes)

        ' step 2, convert byte array to hex string
        Dim sb As New System.Text.StringBuilder()

        ' 16 hash bytes at two hex digits each give a 32-character lowercase string.
        For Each myByte As Byte In hash
            sb.Append(myByte.ToString("x2").ToLower)
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Returns True only when login yields a session; any exception returns False. sID receives the
    ''' raw doLogin result, including error codes.
    ''' </summary>
    Public Function LogonToSugar(ByRef MyLabel As ToolStripStatusLabel, Optional ByRef sID As String = "") As Boolean
        ' this function will attempt to connect to the sugarcrm db.
        Dim result As Boolean = False
        Try
            MyLabel.Text = "Connecting to SugarCRM"
            My.Application.DoEvents()
            ' iResult is module-level and keeps its value, so the connect step runs only while it
            ' is still 0. Once setURL has returned 1, later calls go straight to login.
            If iResult = 0 Then
                ' A thread discards the function's Boolean return value, so the outcome reaches
                ' this method through iResult and msID instead.
                Dim oConnectThread As New Thread(AddressOf TryToConnectToSugarCRM)
                oConnectThread.Start()

                ' DoEvents in this loop keeps the form painting and the status label updating
                ' while the worker thread runs.
                Do While oConnectThread.IsAlive
                    My.Application.DoEvents()
                Loop
            End If

            If iResult = 1 Then
                MyLabel.Text = "Loging on SugarCRM"
                My.Application.DoEvents()

                Dim oLoginThread As New Thread(AddressOf TryToLoginSugarCRM)
                oLoginThread.Start()

                Do While oLoginThread.IsAlive
                    My.Application.DoEvents()
                Loop
                oLoginThread = Nothing

                sID = msID

                ' Only "05" and "10" are treated as failures. Any other value is stored as the
                ' session id.
                If sID = "05" Then
                    MyLabel.Text = "Bad URL"
                ElseIf sID = "10" Then
                    MyLabel.Text = "Bad User or Password"
                Else
                    MyLabel.Text = "Logon Successful"
                    gsUserID = goCW.doGetUserID(sID)

                    gsSugarSession = sID

                    result = True
                End If
            Else
                MyLabel.Text = "Failed to connect"
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally

        End Try

        Return result
    End Function

    Private Function TryToConnectToSugarCRM() As Boolean
        ' need to set the URL in a separate thread, so we can do other stuff in the mean time
        Dim bResult As Boolean = False

        Try
            iResult = goCW.setURL(gsSugarURL)
            bResult = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TryToConnectToSugarCRM", ex.Message, Erl())
        End Try

        Return bResult
    End Function

    Private Function TryToLoginSugarCRM() As Boolean
        ' need to log in on a separate thread, so we can do other stuff in the mean time
        Dim bResult As Boolean = False

        Try
            msID = goCW.doLogin(gsSugarUserName, gsSugarPassword, "6.5", "SugarCRM")
            bResult = True
        Catch ex As Exception
            ' Not logged on: the wrapper's answer for a login endpoint it cannot reach.
            msID = "05"
            WriteToErrorLog(msModuleName, "TryToLoginSugarCRM", ex.Message, Erl())
        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' Each section is cut from a fresh GUID. The result is 36 characters, e.g. 8+4+4+4+12 hex
    ''' digits plus 4 dashes.
    ''' </summary>
    Public Function GenerateSugarID() As String
        ' assembles an id that matches the id format SugarCRM uses.  
        ' 8-4-4-4-12  

        Dim sResult As String = ""
        Try
            ' create the first 8
            sResult &= Create_Guid_Section(8)

            ' add dash
            sResult &= "-"

            ' add next 4 value
            sResult &= Create_Guid_Section(4)

            ' add dash
            sResult &= "-"

            ' add next 4 value
            sResult &= Create_Guid_Section(4)

            ' add dash
            sResult &= "-"

            ' add next 4 value
            sResult &= Create_Guid_Section(4)

            ' add dash
            sResult &= "-"

            ' add next 12
            sResult &= Create_Guid_Section(12)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return sResult

    End Function

    Private Function Create_Guid_Section(ByVal iLength As Integer) As String
        Dim sResult As String = ""
        Try
            Dim sGuid As String = ""
            Dim iX As Integer = 0
            Dim iY As Integer = 0

            Dim iNum As Integer = iLength

            ' Each GUID gives 32 hex digits once dashes are removed. For length 12 one GUID is
            ' used; for 40, 40\32+1 = 2 GUIDs (64 digits), so Substring never runs short.
            If iNum <= 32 Then iY = 1 Else iY = (iNum \ 32) + 1

            For iX = 1 To iY
                sGuid &= System.Guid.NewGuid().ToString
            Next

            sGuid = sGuid.Replace("-", "")

            sGuid = sGuid.Substring(0, iNum)

            sResult = sGuid
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return sResult
    End Function

    Public Function GetSugarID(ByVal sTableName As String, ByVal sFieldName As String, ByVal sValue As String, ByVal sIdFieldName As String) As String
        ' wrapper for making querys on the fly  
        ' select id from sugar_table where table-field = 'xxxxxxxxxx'

        Dim sResult As String = ""

        ' intermediate data objects
        Dim dt As New DataTable

        Try
            Dim sStr As String = ""

            sStr = ""
            ' populate the string with the passed variables
            sStr &= " Select " & sIdFieldName & " "
            sStr &= " from " & sTableName & " "
            ' Doubling single quotes keeps the value inside the SQL string literal.
            sStr &= " where " & sFieldName & " = '" & sValue.Replace("'", "''") & "' "

            ' add some blanks
            sStr &= "  "

            ' now make the database calls
            dt = RESTBigGet(sStr)

            If dt.Rows.Count > 0 Then
                Dim iX As Integer

                ' With several matching rows the last row's id is returned. With none, or on
                ' error, "" is returned.
                For iX = 0 To dt.Rows.Count - 1
                    sResult = dt.Rows(iX)(sIdFieldName).ToString
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetSugarID", ex.Message, Erl())
        Finally
            dt.Dispose()
            dt = Nothing
        End Try

        Return sResult

    End Function

End Module
