''' <summary>
''' Checks the shared helpers that reach the database through the web service address Reset wrote
''' into the INI file. The first test passes quotes and backslashes through a lookup, a favourites
''' insert then update, and a delete. The second checks that the REST helpers keep every column and
''' value, and the third that a failed download returns False.
''' </summary>
Public Class ServiceTests
    Inherits FormTests

    <Fact>
    Public Sub TheSharedModulesReadAndWriteThroughTheMonitorService()
        Assert.True(RESTCheck())
        ' The apostrophe in the name must survive the lookup unchanged.
        Exec("INSERT INTO accounts (id, name, phone_office, deleted) VALUES ('a1', 'O''Brien Ltd', '514-555-1000', 0)")
        Assert.Equal("a1", GetSugarID("`sugarcrm`.`accounts`", "name", "O'Brien Ltd", "id"))
        Assert.Equal("514-555-1000", GetAccountPhoneNumber("a1"))

        Dim oList As New ListView
        Dim oRow As ListViewItem = oList.Items.Add("")
        ' After the blank id column come subject, dial-as number, five blank columns, then account
        ' and contact ids; the blank id makes this call an insert, and once the row holds the new
        ' id the next call updates it.
        oRow.SubItems.AddRange({"Call O'Brien on \\pbx\new\", "5145551000", "", "", "", "", "", "a1", "c1"})
        Assert.True(FavoritesToSugar(oList))
        Dim sID As String = Exec("SELECT id FROM calls_favorites")
        Assert.Equal("Call O'Brien on \\pbx\new\|5145551000|a1|c1|1|" & UserA, Exec("SELECT CONCAT_WS('|', subject, dialas, accountid, contactid, sortorder, createdby) FROM calls_favorites"))
        oRow.Text = sID
        oRow.SubItems(1).Text = "Call back on \\pbx\new\"
        Assert.True(FavoritesToSugar(oList))
        Assert.Equal("Call back on \\pbx\new\", Exec("SELECT subject FROM calls_favorites WHERE id = @p0", sID))

        Assert.True(DeleteMyRowInMySQL("calls_favorites", sID))
        ' The second delete finds no row and returns False.
        Assert.False(DeleteMyRowInMySQL("calls_favorites", sID))
    End Sub

    <Fact>
    Public Sub TheRestHelpersKeepEveryColumnAndValue()
        ' The two values of the one row are joined with ^%^% between them.
        Assert.Equal("x^%^%y", DataTableToText(RESTBigGet("SELECT 'x' AS a, 'y' AS b")))
        Assert.Equal("2", RESTRequest(New Uri(gsWebServicePath & "check.php"), {}, Method_enum.GET_en))
        Dim sJSON As String = IO.Path.Combine(TestFolder, "rows.json")
        ' A name with a comma and braces checks that parsing the JSON keeps it whole.
        IO.File.WriteAllText(sJSON, "[{""id"":""1"",""name"":""Smith, John {Jr}""},{""id"":""2"",""name"":""Ann""}]")
        Dim dt As DataTable = RESTGetToDataTable(New Uri(sJSON).AbsoluteUri)
        Assert.Equal({"1|Smith, John {Jr}", "2|Ann"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("id") & "|" & r("name")).ToArray())
        Assert.Equal("2026-03-04 08:00:00", DateTimeFromAnything(New Date(2026, 3, 4, 8, 0, 0), True, False))
    End Sub

    <Fact>
    Public Sub ADownloadThatFailsIsReportedAsFailed()
        ' The service serves no such file, and the call returns False rather than throwing.
        Assert.False(DownloadMyFile(gsWebServicePath & "no-such-installer.exe", IO.Path.Combine(TestFolder, "MyTasks_install.exe")))
    End Sub
End Class
