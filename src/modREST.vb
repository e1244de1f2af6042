Imports System.IO
Imports System.Net

Module modREST
    ''' <summary>
    ''' Passed as the first argument of every WriteToErrorLog call in this module.
    ''' </summary>
    Private msModuleName As String = "modREST"
    ''' <summary>
    ''' Endpoint names such as "insert.php" are appended with no separator, so this value has to end
    ''' with "/"; RESTGetToDataTable and RESTRequest take full addresses instead.
    ''' </summary>
    Public gsWebServicePath As String = "https://crm.example/monitor/rest/"

    ''' <summary>
    ''' HTTP verbs for RESTRequest; MethodName turns each one into the method string, with OPTION_e
    ''' becoming "OPTIONS".
    ''' </summary>
    Public Enum Method_enum
        GET_en
        POST_en
        PUT_e
        PATCH_e
        DELETE_e
        HEAD_e
        OPTION_e
    End Enum

    Public Enum RestModule_enum
        Version
    End Enum

    ''' <summary>
    ''' Maps a RestModule_enum value to a script name: Version gives "get.php", and any other value
    ''' gives "".
    ''' </summary>
    Private Function ModuleFileName(ByVal MyModule As RestModule_enum) As String
        ModuleFileName = ""

        Try
            Select Case MyModule
                Case RestModule_enum.Version
                    ModuleFileName = "get.php"
            End Select

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ModuleFileName", ex.Message)
        End Try

    End Function




    ''' <summary>
    ''' Writes only data rows, with no header row: fields are joined by "^%^%" and rows by "^^%^".
    ''' For example, rows (1,2) and (3,4) give "1^%^%2^^%^3^%^%4". A table with no rows gives "".
    ''' </summary>
    Public Function DataTableToText(ByRef dt As DataTable) As String
        DataTableToText = ""

        Try
            If dt.Rows.Count > 0 Then
                Dim sRows As String = ""
                For i = 0 To dt.Rows.Count - 1
                    For ii = 0 To dt.Columns.Count - 1
                        sRows = sRows & dt.Rows(i)(ii).ToString & "^%^%"
                    Next
                    ' Both delimiters are four characters long, so cutting 4 removes the trailing
                    ' field separator before the row separator is added; with zero columns this
                    ' Substring throws, and the error is logged.
                    sRows = sRows.Substring(0, Len(sRows) - 4)
                    sRows = sRows & "^^%^"
                Next i
                ' Removes the row separator left after the last row.
                sRows = sRows.Substring(0, Len(sRows) - 4)
                DataTableToText = sRows
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DataTableToText", ex.Message)
        End Try

    End Function

    Public Function RESTBigGet(ByVal sSQL As String) As DataTable
        ' This call's query and table, kept apart from a big get that a UI event starts during DoEvents.
        Dim oBigGet() As Object = {sSQL, New DataTable}
        Try
            ' There is no timeout here, unlike RESTCheck, so the loop pumps events until
            ' RESTBigGet_in ends, whether it succeeds or fails.
            Dim t As New Threading.Thread(AddressOf RESTBigGet_in)
            t.Start(oBigGet)
            While t.IsAlive
                My.Application.DoEvents()
            End While
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTBigGet", ex.Message, Err.Erl)
        End Try
        ' Slot 1 holds whatever the worker stored there; if the worker failed, it is still the
        ' empty table created above.
        Return oBigGet(1)
    End Function
    ''' <summary>
    ''' Expects the two-slot array from RESTBigGet: slot 0 is the SQL text, which is posted to
    ''' bigget.php, and slot 1 receives the parsed table.
    ''' </summary>
    Public Sub RESTBigGet_in(ByVal oBigGet As Object)
        Dim sResult As String = ""
        Try
            Dim fullurl As String = gsWebServicePath & "bigget.php"
            Using client = New Net.WebClient()
                ' ServicePointManager settings are static and apply to the whole process, so each
                ' request method here sets them again, and changing them affects every later
                ' request on any thread.
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)

                Dim data = New Specialized.NameValueCollection()
                data.Add("sSelect", oBigGet(0))
                Dim bytes As Byte() = client.UploadValues(fullurl, "POST", data)
                sResult = New Text.UTF8Encoding().GetString(bytes)
                oBigGet(1) = TextToDataTable(sResult)
            End Using
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTBigGet_in", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Accepts a certificate only when no SSL policy error is reported; the Object parameters still
    ''' bind to the delegate through Visual Basic's relaxed delegate conversion.
    ''' </summary>
    Public Function ValidateRemoteCertificate(ByVal sender As Object, ByVal certificate As Object, ByVal chain As Object, ByVal sslPolicyErrors As Object) As Boolean
        Return CType(sslPolicyErrors, Net.Security.SslPolicyErrors) = Net.Security.SslPolicyErrors.None

    End Function

    ''' <summary>
    ''' Starts RESTCheck_in on a worker and pumps events for at most about 15 seconds. After that it
    ''' returns the flag as it stands, False unless the worker has already set it, while the worker
    ''' keeps running.
    ''' </summary>
    Public Function RESTCheck() As Boolean
        RESTCheckBoolean = False
        Dim dStart As Date = Now
        Try
            Dim t As New Threading.Thread(AddressOf RESTCheck_in)
            t.Start()
            While t.IsAlive
                My.Application.DoEvents()
                If DateDiff(DateInterval.Second, dStart, Now) > 15 Then
                    Exit While
                End If
            End While
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTCheck", ex.Message, Err.Erl)
        Finally
            ' Resets the retry budget, so each outer call starts with 10 attempts.
            iCheck = 10
        End Try
        Return RESTCheckBoolean
    End Function
    ''' <summary>
    ''' Written by the worker thread and read by RESTCheck after the wait loop; it holds the check's
    ''' result.
    ''' </summary>
    Private RESTCheckBoolean As Boolean
    ''' <summary>
    ''' Retry budget for RESTCheck_in. Each failed attempt takes one away, retrying stops at zero,
    ''' and a success sets it to 5.
    ''' </summary>
    Private iCheck As Integer = 10
    ''' <summary>
    ''' Fetches check.php, and only a reply of exactly "2" counts as success. Any other reply,
    ''' including one with trailing whitespace, takes a retry, and so does a thrown error. A retry
    ''' calls RESTCheck again from this worker thread, which starts another worker and waits up to
    ''' its own 15 seconds.
    ''' </summary>
    Private Sub RESTCheck_in()
        RESTCheckBoolean = False
        Try
            Dim fullurl As String = gsWebServicePath & "check.php"
            Using client = New WebClient()
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)
                Dim sReturn As String = client.DownloadString(fullurl)
                If sReturn = "2" Then
                    iCheck = 5
                    RESTCheckBoolean = True
                Else
                    iCheck -= 1
                    If iCheck = 0 Then Exit Sub
                    ' The nested call's return value is not kept here; the nested RESTCheck_in
                    ' sets the shared flag itself.
                    RESTCheck()
                End If
            End Using
        Catch ex As Exception
            iCheck -= 1
            If iCheck <= 0 Then Exit Sub
            RESTCheckBoolean = RESTCheck()
            ' The error is logged only after the nested retry has returned.
            WriteToErrorLog(msModuleName, "RESTCheck_in", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one INSERT from the collection and returns the reply of insert.php, or "" on failure.
    ''' Each key is wrapped in backticks, with inner backticks doubled. Each value becomes a
    ''' single-quoted string after MakeBlankIfNull turns Nothing into "" and SqlText processes it.
    ''' The table name is used as given.
    ''' </summary>
    Public Function RESTInsert(ByVal sTableName As String, ByVal NamesAndValues As Specialized.NameValueCollection) As String
        RESTInsert = ""
        ' Holds the key being processed, so the log message names the field that failed.
        Dim sField As String = ""
        Try
            Dim fullurl As String = gsWebServicePath & "insert.php"
            Using client = New Net.WebClient()
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)

                Dim sSQL As String
                Dim data As Specialized.NameValueCollection
                Dim bytes As Byte()
                Dim sCols As String = ""
                Dim sVals As String = ""
                For Each key In NamesAndValues.Keys
                    sField = key

                    sCols = sCols & "`" & key.Replace("`", "``") & "`, "
                    sVals = sVals & "'" & SqlText(MakeBlankIfNull(NamesAndValues.Item(key), "")) & "', "
                Next key
                ' Cuts the trailing ", " from both lists; an empty collection makes these
                ' Substring calls throw, so nothing is posted and "" is returned.
                sCols = sCols.Substring(0, Len(sCols) - 2)
                sVals = sVals.Substring(0, Len(sVals) - 2)
                sSQL = ""
                ' Keys Name and Qty, for example, produce " INSERT INTO T  (`Name`, `Qty`)
                ' VALUES ('…', '…') ".
                sSQL = sSQL & " INSERT INTO " & sTableName & " "
                sSQL = sSQL & " (" & sCols & ")  "
                sSQL = sSQL & " VALUES (" & sVals & ") "

                data = New Specialized.NameValueCollection()
                data.Add("sSelect", sSQL)
                bytes = client.UploadValues(fullurl, "POST", data)
                RESTInsert = New Text.UTF8Encoding().GetString(bytes)
            End Using

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTInsert", ex.Message & vbCrLf & "Failed on " & sField)
        End Try
    End Function


    ''' <summary>
    ''' Builds "UPDATE table SET `k` = 'v', …" from the collection, quoting the same way as
    ''' RESTInsert. It adds a WHERE clause on IdFieldName, "ID" by default, compared as a quoted
    ''' string. The statement is posted to update.php, and every row matching that value is changed.
    ''' </summary>
    Public Function RESTUpdate(ByVal sTableName As String, ByVal ID As String, ByVal NamesAndValues As Specialized.NameValueCollection, Optional ByVal IdFieldName As String = "ID") As String
        RESTUpdate = ""
        Try
            Dim fullurl As String = gsWebServicePath & "update.php"
            Using client = New Net.WebClient()
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)

                Dim sSQL As String
                Dim data As Specialized.NameValueCollection
                Dim bytes As Byte()
                Dim sSet As String = ""
                For Each key In NamesAndValues.Keys
                    sSet = sSet & "`" & key.Replace("`", "``") & "` = '" & SqlText(MakeBlankIfNull(NamesAndValues.Item(key), "")) & "', "
                Next key
                sSet = sSet.Substring(0, Len(sSet) - 2)
                sSQL = ""
                sSQL = sSQL & " UPDATE " & sTableName & " SET "
                sSQL = sSQL & " " & sSet & " "
                sSQL = sSQL & " WHERE `" & IdFieldName.Replace("`", "``") & "` = '" & SqlText(ID) & "'"
                data = New Specialized.NameValueCollection()
                data.Add("sSelect", sSQL)
                bytes = client.UploadValues(fullurl, "POST", data)
                RESTUpdate = New Text.UTF8Encoding().GetString(bytes)
            End Using
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTUpdate", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Posts the caller's statement unchanged to update.php and returns the reply text.
    ''' </summary>
    Public Function RESTUpdateFromStatement(ByVal UpdateStatement As String) As String
        RESTUpdateFromStatement = ""
        Try
            Dim fullurl As String = gsWebServicePath & "update.php"
            Using client = New Net.WebClient()
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)

                Dim data = New Specialized.NameValueCollection()
                data.Add("sSelect", UpdateStatement)
                Dim bytes As Byte() = client.UploadValues(fullurl, "POST", data)
                RESTUpdateFromStatement = New Text.UTF8Encoding().GetString(bytes)
            End Using
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTUpdateFromStatement", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Does the same as RESTUpdateFromStatement: the query goes unchanged to update.php.
    ''' </summary>
    Public Function RESTUpdateFromQuery(ByVal sQuery As String) As String
        RESTUpdateFromQuery = ""
        Try
            Dim fullurl As String = gsWebServicePath & "update.php"
            Using client = New Net.WebClient()
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)

                Dim data = New Specialized.NameValueCollection()
                data.Add("sSelect", sQuery)
                Dim bytes As Byte() = client.UploadValues(fullurl, "POST", data)
                RESTUpdateFromQuery = New Text.UTF8Encoding().GetString(bytes)
            End Using
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTUpdateFromQuery", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Reverses the delimiter format: the first "^^%^" segment gives the column names, and each
    ''' later segment becomes one row.
    ''' </summary>
    Private Function TextToDataTable(ByVal sText As String) As DataTable
        TextToDataTable = New DataTable
        Try

            'Get rows
            Dim RowArray() As String = sText.Split(New String() {"^^%^"}, StringSplitOptions.None)
            ' Split always returns at least one element, so this test always passes; an empty
            ' reply yields one column with an empty name and no rows.
            If RowArray.Length > 0 Then
                For i = 0 To RowArray.Length - 1
                    Dim ColumnArray() As String = RowArray(i).Split(New String() {"^%^%"}, StringSplitOptions.None)
                    If i = 0 Then 'Create Columns
                        For ii = 0 To ColumnArray.Length - 1
                            TextToDataTable.Columns.Add(ColumnArray(ii))
                        Next ii
                    Else 'Create row
                        ' The String array is passed as the row's values, one per column. A
                        ' segment with more fields than there are columns throws, and the table
                        ' keeps the rows added before it.
                        TextToDataTable.Rows.Add(ColumnArray)
                    End If
                Next i
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TextToDataTable", ex.Message, Err.Erl)
        End Try

    End Function


    Public Function MethodName(ByVal MyMethod As Method_enum) As String
        MethodName = ""

        Try
            Select Case MyMethod
                Case Method_enum.GET_en : MethodName = "GET"
                Case Method_enum.POST_en : MethodName = "POST"
                Case Method_enum.PUT_e : MethodName = "PUT"
                Case Method_enum.DELETE_e : MethodName = "DELETE"
                Case Method_enum.HEAD_e : MethodName = "HEAD"
                Case Method_enum.OPTION_e : MethodName = "OPTIONS"
                Case Method_enum.PATCH_e : MethodName = "PATCH"
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MethodName", ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Sends the bytes as a JSON body using the chosen verb and returns the whole response body as
    ''' text. A failed request, including an error status that GetResponse raises as a WebException,
    ''' is logged and returns "".
    ''' </summary>
    Public Function RESTRequest(ByVal uri As Uri, ByVal jsonDataBytes() As Byte, ByVal MyMethod As Method_enum) As String
        RESTRequest = ""

        Try

            Dim contentType As String = "application/json"
            Net.ServicePointManager.Expect100Continue = True
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)


            Dim request As WebRequest = WebRequest.Create(uri)
            request.ContentType = contentType
            request.Method = MethodName(MyMethod)
            ' GET and HEAD carry no body.
            If MyMethod <> Method_enum.GET_en And MyMethod <> Method_enum.HEAD_e Then
                ' jsonDataBytes is read only on this branch, so it may be Nothing for GET and
                ' HEAD.
                request.ContentLength = jsonDataBytes.Length

                Dim stream As Stream = request.GetRequestStream()
                stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                stream.Close()
            End If

            Dim responseStream As Stream = request.GetResponse().GetResponseStream()
            Dim reader As StreamReader = New StreamReader(responseStream)
            Dim data As String = reader.ReadToEnd()

            reader.Close()
            responseStream.Close()
            RESTRequest = data

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTRequest", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Downloads the address as text and parses it as a JSON array of flat objects; an empty sURL
    ''' falls back to the fixed address in the next line.
    ''' </summary>
    Public Function RESTGetToDataTable(ByVal sURL As String) As DataTable
        RESTGetToDataTable = New DataTable

        Try
            If sURL = "" Then sURL = "http://crm.example/rest/info.php?uid=1"
            Using client = New Net.WebClient()
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.ServerCertificateValidationCallback = New Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)

                Dim sReturnText As String = client.DownloadString(sURL)
                RESTGetToDataTable = ConvertJSONToDataTable(sReturnText)
            End Using
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RESTGetToDataTable", ex.Message)
        End Try

    End Function
    ' Hides the commas, braces and brackets inside the JSON strings from the splits below;
    ' ShowInStrings gives them back.
    Private Function HideInStrings(ByVal sJSON As String) As String
        ' The pattern matches each double-quoted literal, allowing backslash escapes. Inside it,
        ' commas, braces and brackets become control characters 1 to 5. For example, "x,y" keeps
        ' its comma hidden from the comma split. Colons are not hidden.
        Return Text.RegularExpressions.Regex.Replace(sJSON, """(?:[^""\\]|\\.)*""", Function(m) m.Value.Replace(",", ChrW(1)).Replace("{", ChrW(2)).Replace("}", ChrW(3)).Replace("[", ChrW(4)).Replace("]", ChrW(5)))
    End Function

    Private Function ShowInStrings(ByVal sText As String) As String
        ' Restores the five characters; ConvertJSONToDataTable applies it only to values, so keys
        ' keep the control characters.
        Return sText.Replace(ChrW(1), ",").Replace(ChrW(2), "{").Replace(ChrW(3), "}").Replace(ChrW(4), "[").Replace(ChrW(5), "]")
    End Function

    ''' <summary>
    ''' Handles only an array of flat objects. Brackets are dropped, the text is split on "}" into
    ''' one chunk per object and each chunk on "," into pairs, and the first ":" separates key from
    ''' value. Every value is stored as text with its quotes removed. For example,
    ''' [{"id":"1"},{"id":"2"}] gives the chunks {"id":"1", ,{"id":"2" and an empty one.
    ''' </summary>
    Private Function ConvertJSONToDataTable(ByVal jsonString As String) As DataTable
        Dim dt = New DataTable()
        Dim strippedString = HideInStrings(jsonString).Replace("[", "").Replace("]", "")

        'Split to get single entries 
        Dim arrayString = strippedString.Split("}")
        Dim columnsNameList = New List(Of String)

        'Build Columns
        For Each item As String In arrayString
            Dim pureItem = item.Replace("{", "").Replace("}", "")
            Dim rowData = pureItem.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

            'Create columns
            For Each keyValue As String In rowData

                Try
                    Dim keyValueIndex As Integer = keyValue.IndexOf(":")
                    ' For the pair "id":"1" the colon is at index 4, so Substring(0, 3) gives "id
                    ' with its opening quote, and the -1 drops the closing quote.
                    Dim key As String = keyValue.Substring(0, keyValueIndex - 1)

                    'Create Colums for the data table column list 
                    If Not columnsNameList.Contains(key) Then
                        columnsNameList.Add((key.Replace("\""", """").Replace("""", "")))
                    End If
                Catch ex As Exception

                    ' A pair without a colon makes IndexOf return -1, and Substring(0, -2) throws.
                    ' In the first object, that error ends the whole parse, and RESTGetToDataTable
                    ' returns an empty table.
                    Throw New Exception(String.Format("Error Parsing Column Name : {0}", keyValue))
                End Try
            Next
            Exit For
        Next

        'Add Columns to Data Table
        For Each rowValue As String In columnsNameList
            dt.Columns.Add(rowValue)
        Next

        'Fill the data table with rows 
        For Each item As String In arrayString

            'Skip empty Data 
            Dim pureItem = item.Replace("{", "").Replace("}", "")

            'Split Key Value Parents 
            Dim rowData = pureItem.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

            'Create new data row entry 
            Dim row = dt.NewRow()

            For Each keyValue As String In rowData
                Try
                    Dim keyValueIndex As Integer = keyValue.IndexOf(":")
                    Dim key As String = keyValue.Substring(0, keyValueIndex - 1).Replace("\""", """").Replace("""", "")
                    ' Everything after the first colon is the value, so colons inside values
                    ' survive; escaped "\/" becomes "/".
                    Dim value As String = ShowInStrings(keyValue.Substring(keyValueIndex + 1).Replace("\""", """").Replace("""", "").Replace("\/", "/"))

                    ' Adds a column for a key first seen in a later object; rows added earlier
                    ' hold DBNull in it.
                    If Not dt.Columns.Contains(key) Then dt.Columns.Add(key)
                    row(key) = value
                Catch ex As Exception
                    ' Unlike the first-object pass, a bad pair here loses only that field and the
                    ' row is still added.
                    WriteToErrorLog(msModuleName, "ConvertJSONToDataTable", ex.Message & vbCrLf & "Field lost: " & keyValue)
                End Try
            Next

            ' Skips chunks with no pairs, such as the empty chunk left after the final "}".
            If rowData.Length > 0 Then
                dt.Rows.Add(row)
            End If

        Next

        Return dt
    End Function

End Module
