''' <summary>
''' Dials numbers through the program's phone functions and checks both the dial log at PhoneLog and
''' the calls logged in the database. The constructor runs after the FormTests reset and seeds two
''' accounts, a1 and a2, whose numbers the tests dial. Dialled treats a missing log as nothing
''' dialled, since Reset deletes the log before each test. The long-distance question is answered
''' through AnswerMessageBox, and its answer is expected to be kept so that a second dial of the
''' same number asks nothing.
''' </summary>
Public Class PhoneTests
    Inherits FormTests

    Public Sub New()
        Exec("INSERT INTO accounts (id, name, phone_office, deleted) VALUES ('a1', 'Acme', '514-555-1000', 0), ('a2', 'Acme North', '450-555-2000', 0)")
    End Sub

    Private Shared Function Dialled() As String()
        Return If(IO.File.Exists(PhoneLog), IO.File.ReadAllLines(PhoneLog), {})
    End Function

    <Fact>
    Public Sub ADialGoesThroughTheIpPhoneAndTheCallIsLogged()
        ' The logged call names the contact, points at account a1 and is assigned to alice; the
        ' dial-as text, the user link and the contact link go into three side tables.
        Assert.True(DialMyNumberFromAnyWhere("Ann Smith", "514-555-1000", True, "a1", "c1"))
        Assert.Equal({"95145551000"}, Dialled())
        Assert.Equal("Ann Smith|a1|Accounts|Outbound|" & UserA, Exec("SELECT CONCAT_WS('|', name, parent_id, parent_type, direction, assigned_user_id) FROM calls"))
        Dim sCall As String = Exec("SELECT id FROM calls")
        Assert.Equal("514-555-1000", Exec("SELECT dialas_c FROM calls_cstm WHERE id_c = @p0", sCall))
        Assert.Equal(UserA, Exec("SELECT user_id FROM calls_users WHERE call_id = @p0", sCall))
        Assert.Equal("c1", Exec("SELECT contact_id FROM calls_contacts WHERE call_id = @p0", sCall))
        ' A long-distance number keeps its extension once.
        Assert.True(DialMyNumberFromAnyWhere("Bea Jones", "613-555-3000,123", False, "a1"))
        Assert.Equal({"95145551000", "916135553000,123"}, Dialled())
    End Sub

    <Fact>
    Public Sub WrongPhoneCredentialsAreRefusedAndNoCallIsLogged()
        ' A password other than the 'phone' set by Reset is refused: nothing is dialled and no
        ' call is logged.
        gsPhonePassword = "wrong"
        Assert.False(DialMyNumberFromAnyWhere("Ann Smith", "514-555-1000", False, "a1"))
        Assert.Empty(Dialled())
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM calls"))
    End Sub

    <Fact>
    Public Sub TheLongDistanceAnswerIsStoredInDialAsAndUsedNextTime()
        ' Yes to dialling 1 is kept in gr_dial_as for a2 as 14505552000; the second dial reuses
        ' it, so the box is asked only once.
        Dim asked As List(Of String) = AnswerMessageBox("Yes")
        Assert.True(DialMyNumberFromAnyWhere("Acme North", "450-555-2000", False, "a2"))
        Assert.Contains("Do you want to dial 1 (for long distance)?", asked.Single())
        Assert.Equal("14505552000", Exec("SELECT dial_as FROM gr_dial_as WHERE name = '4505552000' AND account_id_c = 'a2'"))
        Assert.True(DialMyNumberFromAnyWhere("Acme North", "450-555-2000", False, "a2"))
        Assert.Single(asked)
        Assert.Equal({"914505552000", "914505552000"}, Dialled())
        Assert.Equal(2L, Exec("SELECT COUNT(*) FROM calls WHERE parent_id = 'a2'"))
    End Sub

    <Fact>
    Public Sub DialMyNumberKeepsTheLongDistanceAnswerInTheDialAsFile()
        ' With No, DialMyNumber keeps the number unchanged in the dial-as file that Reset placed
        ' in the test folder, and the second dial asks nothing.
        Dim asked As List(Of String) = AnswerMessageBox("No")
        Assert.True(DialMyNumber("Acme North", "Office", "450-555-2000", False, "a2"))
        Assert.Single(asked)
        Assert.Equal("4505552000", LookUpNumber("4505552000"))
        Assert.True(DialMyNumber("Acme North", "Office", "450-555-2000", False, "a2"))
        Assert.Single(asked)
        Assert.Equal({"94505552000", "94505552000"}, Dialled())
    End Sub

    <Fact>
    Public Sub TheCaseEditorsAccountButtonDialsTheAccount()
        ' A case for account a1; the case editor's account button dials a1's number and logs the
        ' call under the account's name.
        Exec("INSERT INTO cases (id, name, account_id, assigned_user_id, created_by, status, deleted) VALUES ('c1', 'Down', 'a1', @p0, @p0, 'New', 0)", UserA)
        Exec("INSERT INTO cases_cstm (id_c) VALUES ('c1')")
        Dim f As New frmCase
        f.LoadTheForm("c1", Nothing)
        f.cmdAccount.PerformClick()
        Assert.Equal({"95145551000"}, Dialled())
        Assert.Equal("Acme", Exec("SELECT name FROM calls WHERE parent_id = 'a1'"))
    End Sub
End Class
