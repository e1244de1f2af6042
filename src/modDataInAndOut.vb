''' <summary>
''' Reads and writes CRM records through the RESTBigGet, RESTInsert, RESTUpdate and
''' RESTUpdateFromStatement calls, building each SQL string or NameValueCollection of column values
''' here. Lookups return the named column of the last row they get, and writers report success by
''' comparing the REST answer to 0 for inserts and 1 for updates. Case creation and phone-call
''' logging are chains: a main row, then a custom row sharing its ID, then link rows, each step
''' running only after the previous one succeeded. Earlier rows in a chain are not removed by this
''' code when a later step fails. Dates are sent as UTC text in "yyyy-MM-dd HH:mm:ss" form, and the
''' user fields take gsUserID.
''' </summary>
Module modDataInAndOut
    ''' <summary>
    ''' Module label passed to WriteToErrorLog so that logged errors show where they came from.
    ''' </summary>
    Dim msModuleName As String = "modDataInAndOut"

    ''' <summary>
    ''' Makes a value fit inside a single-quoted MySQL literal: backslashes become "\\" and single
    ''' quotes become "''". For example, O'Brien becomes O''Brien. Nothing gives "" instead of
    ''' throwing.
    ''' </summary>
    Public Function SqlText(ByVal sValue As String) As String
        If sValue Is Nothing Then
            Return ""
        End If
        Return sValue.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Updates one column on the row whose ID matches sIDValue. It returns True only when the
    ''' update answer equals 1, so an answer of 0 (no matching row) gives False. Errors are logged
    ''' and give False.
    ''' </summary>
    Public Function ModifyAFieldOnOneRecord(ByVal sTableName As String, ByVal sFieldName As String, ByVal sValue As String, ByVal sIDValue As String) As Boolean
        Dim ReturnValue As Boolean = False
        Try

            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add(sFieldName, sValue)
            ' MakeZeroIfNull wraps the REST answer before it is compared with 1.
            ReturnValue = (MakeZeroIfNull(RESTUpdate(sTableName, sIDValue, nvcFields, "ID"), "") = 1)

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ModifyAFieldOnOneRecord", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Saves every favorites row in the list view to calls_favorites, inserting rows whose Text is
    ''' blank and updating the others by the ID held in Text. The result reflects only the last row
    ''' written, and an empty list returns False.
    ''' </summary>
    Public Function FavoritesToSugar(ByRef MyListView As System.Windows.Forms.ListView, Optional ByRef MyProgressBar As ProgressBar = Nothing) As Boolean
        Dim ReturnValue As Boolean = False
        Dim iCount As Integer = 0

        Try
            If MyListView.Items.Count > 0 Then
                If MyProgressBar Is Nothing Then
                Else
                    MyProgressBar.Visible = True
                    ' The maximum is one above the item count, so the largest Value set in the
                    ' loop (the count) always stays in range.
                    MyProgressBar.Maximum = MyListView.Items.Count + 1
                End If

                For Each oRowItem As ListViewItem In MyListView.Items
                    iCount = iCount + 1
                    If MyProgressBar Is Nothing Then
                    Else
                        MyProgressBar.Value = iCount
                        MyProgressBar.Refresh()
                    End If
                    Dim sID As String = ""
                    ' A blank first column marks a row that was never saved. Such a row gets a new
                    ' ID and creation fields, and the other rows keep their stored ID.
                    Dim bIsNew As Boolean = oRowItem.Text = ""
                    Dim CallID As String = ""
                    Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
                    If bIsNew Then
                        CallID = GenerateSugarID()
                        nvcFields.Add("createdby", gsUserID)
                        nvcFields.Add("datecreated", Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss"))
                        nvcFields.Add("id", CallID)
                    Else
                        CallID = oRowItem.Text
                    End If
                    nvcFields.Add("datemodified", Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss"))
                    ' Fixed column layout: SubItems 1 is the subject, 2 the dial-as number, 8 the
                    ' account ID and 9 the contact ID. Any change to the list view's columns must
                    ' be matched here.
                    nvcFields.Add("dialas", oRowItem.SubItems(2).Text)
                    nvcFields.Add("modifiedby", gsUserID)
                    ' The sort order is the row's 1-based position in the list, so dragging rows
                    ' and saving renumbers every row.
                    nvcFields.Add("sortorder", iCount)
                    nvcFields.Add("subject", oRowItem.SubItems(1).Text)
                    nvcFields.Add("accountid", oRowItem.SubItems(8).Text)
                    nvcFields.Add("contactid", oRowItem.SubItems(9).Text)


                    If bIsNew Then
                        ReturnValue = (MakeZeroIfNull(RESTInsert("calls_favorites", nvcFields), "") = 0)
                    Else
                        ReturnValue = (MakeZeroIfNull(RESTUpdate("calls_favorites", CallID, nvcFields, "ID"), "") = 1)
                    End If
                Next
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            ReturnValue = False
        Finally
            ' The bar is hidden whether the loop finished or threw.
            If MyProgressBar Is Nothing Then
            Else
                MyProgressBar.Visible = False
            End If
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Turns a stored UTC date into local "yyyy-MM-dd HH:mm:ss" text. It returns "" for null,
    ''' blank, the all-zero MySQL date and any year up to 1970.
    ''' </summary>
    Public Function DateOrBlankFromDatabase(ByVal oValue As Object) As String
        Dim ReturnValue As String = ""
        Dim sDate As String
        Try
            ' When oValue is Nothing, ToString throws here; the catch logs it and "" is returned.
            sDate = MakeBlankIfNull(oValue.ToString, "")
            If sDate = "" Or sDate = "0000-00-00 00:00:00" Then

            Else
                Dim oDate As Date = CDate(sDate)
                If oDate.Year > 1970 Then
                    ' CDate gives a date of unspecified kind, which ToLocalTime treats as UTC. So
                    ' "2020-01-02 03:04:05" is shifted by the machine's offset from UTC.
                    ReturnValue = Format(oDate.ToLocalTime, "yyyy-MM-dd HH:mm:ss")
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DateOrBlankFromDatabase", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns phone_office for the account with this ID, or "" when there is no such row or the
    ''' query fails.
    ''' </summary>
    Public Function GetAccountPhoneNumber(ID As String) As String
        Dim ReturnValue As String = ""
        Dim dt As New DataTable

        Try
            Try

                Dim sSelect As String = ""
                sSelect = sSelect & " SELECT `phone_office` "
                sSelect = sSelect & " FROM `sugarcrm`.`accounts` "
                sSelect = sSelect & " where id = '" & SqlText(ID) & "' "
                sSelect = sSelect & "  " ' need a space here
                dt = RESTBigGet(sSelect)
                If dt.Rows.Count > 0 Then

                    ' If several rows match, each one overwrites ReturnValue, so the last row
                    ' wins.
                    For iRow = 0 To dt.Rows.Count - 1
                        ReturnValue = dt.Rows(iRow).Item("phone_office").ToString
                    Next

                End If


            Catch ex As Exception
                WriteToErrorLog(msModuleName, "GetAccountPhoneNumber", ex.Message, Erl)
            End Try
        Finally
            dt.Dispose()
            dt = Nothing
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Runs the caller's SQL exactly as given and returns ReturnFromFieldName from the last row. It
    ''' returns "" when there are no rows or the query fails, which callers cannot tell apart.
    ''' </summary>
    Public Function GetSomething(ByVal sSelect As String, ReturnFromFieldName As String) As String
        Dim ReturnValue As String = ""
        Dim dt As New DataTable

        Try
            Try

                dt = RESTBigGet(sSelect)
                If dt.Rows.Count > 0 Then

                    For iRow = 0 To dt.Rows.Count - 1
                        ReturnValue = dt.Rows(iRow).Item(ReturnFromFieldName).ToString
                    Next

                End If


            Catch ex As Exception
                WriteToErrorLog(msModuleName, "GetSomething", ex.Message, Erl)
            End Try
        Finally
            dt.Dispose()
            dt = Nothing
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' One case as passed to CreateCase. CreateCase does not read date_entered, Deleted,
    ''' created_by, modified_user_id or assigned_user_id; it sends the current time, 0 and gsUserID
    ''' for those instead.
    ''' </summary>
    Public Structure Case_struc
        ''' <summary>
        ''' The caller must fill this in: it becomes the case row's id, the custom row's id_c and
        ''' the key of both link rows.
        ''' </summary>
        Dim ID As String
        Dim Name As String
        Dim created_by As String
        Dim date_entered As Date
        Dim Deleted As Integer
        Dim modified_user_id As String
        Dim Date_Modified As Date
        Dim assigned_user_id As String
        Dim Status As String
        Dim Priority As String
        Dim account_id As String
        ''' <summary>
        ''' Becomes the description of the entry row that CreateCaseEntry links to the case.
        ''' </summary>
        Dim TextEntry As String
        Dim Custom_phone_number_c As String
        Dim Custom_who_called_c As String
        Dim Custom_for_whom_c As String


    End Structure
    ''' <summary>
    ''' Creates a case in four ordered steps: the cases row, the cases_cstm row, the account link,
    ''' then an entry row with its link. Each step runs only if the previous one succeeded, and True
    ''' needs all four.
    ''' </summary>
    Public Function CreateCase(ByRef MyStructure As Case_struc) As Boolean
        Dim ReturnValue As Boolean = False
        Try


            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add("id", MyStructure.ID)
            nvcFields.Add("name", MyStructure.Name)
            nvcFields.Add("created_by", gsUserID)
            nvcFields.Add("date_entered", Format(Now.ToUniversalTime, "yyyy-MM-dd HH:mm:ss"))
            nvcFields.Add("deleted", 0)
            nvcFields.Add("modified_user_id", gsUserID)
            ' Unlike date_entered, the modified time comes from the structure. It is converted
            ' from local time to UTC.
            nvcFields.Add("date_modified", Format(MyStructure.Date_Modified.ToUniversalTime, "yyyy-MM-dd HH:mm:ss"))
            nvcFields.Add("assigned_user_id", gsUserID)
            nvcFields.Add("status", MyStructure.Status)
            nvcFields.Add("priority", MyStructure.Priority)
            nvcFields.Add("account_id", MyStructure.account_id)


            ' The cases insert counts as done when the answer is 0, as for every other insert, or
            ' the new case number. A non-numeric answer makes CDbl throw, and the function then
            ' returns False.
            If CDbl(RESTInsert("`sugarcrm`.`cases`", nvcFields)) >= 0 Then
                If CreateCaseCustom(MyStructure) Then
                    Dim sRelationCaseAccount As String
                    Dim bDoInsert As Boolean

                    ' An existing accounts_cases row for this case decides the mode: when none is
                    ' found, the lookup gives "" and a link is inserted; otherwise that row's id
                    ' is updated.
                    sRelationCaseAccount = GetSomethingFromSugar("`sugarcrm`.`accounts_cases`", "case_id", MyStructure.ID, "id")
                    bDoInsert = (sRelationCaseAccount = "")
                    If InsertOrUpdateSugarRelation("`sugarcrm`.`accounts_cases`", "case_id", MyStructure.ID, "account_id", MyStructure.account_id, sRelationCaseAccount, bDoInsert) Then
                        If CreateCaseEntry(MyStructure) Then
                            ReturnValue = True
                        End If
                    Else

                    End If
                End If
            Else
                ReturnValue = False
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CreateCase", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Writes the cases_cstm row, keyed by the case ID in id_c. It looks up the account's
    ''' corporation first, and stores "" when the account has no corporation link.
    ''' </summary>
    Private Function CreateCaseCustom(ByRef MyStructure As Case_struc) As Boolean
        Dim ReturnValue As Boolean = False

        Try


            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add("id_c", MyStructure.ID)
            nvcFields.Add("for_whom_c", MyStructure.Custom_for_whom_c)
            nvcFields.Add("open_case_c", 1)
            nvcFields.Add("phone_number_c", MyStructure.Custom_phone_number_c)
            nvcFields.Add("who_called_c", MyStructure.Custom_who_called_c)

            Dim sSelect As String
            sSelect = "SELECT `gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` FROM `sugarcrm`.`gr_corporations_accounts_c` WHERE (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` ='" & SqlText(MyStructure.account_id) & "');"
            Dim sGR_CorpId As String = GetSomething(sSelect, "gr_corporations_accountsgr_corporations_ida")
            nvcFields.Add("gr_corporations_id_c", sGR_CorpId)

            ' Only an answer of exactly 0 counts here, unlike the ">= 0" test used for the main
            ' cases insert.
            If CDbl(RESTInsert("`sugarcrm`.`cases_cstm`", nvcFields)) = 0 Then
                ReturnValue = True
            Else
                ReturnValue = False
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CreateCaseCustom", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Inserts a gr_entries row holding the case text under a fresh ID, then links it to the case
    ''' through gr_case_entries_cases_c. It returns True only if both inserts succeed.
    ''' </summary>
    Private Function CreateCaseEntry(ByRef MyStructure As Case_struc) As Boolean
        Dim ReturnValue As Boolean = False

        Try
            Dim sSugarID As String = GenerateSugarID() 'for account, contact and instruction
            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add("id", sSugarID)
            nvcFields.Add("name", "Click To View")
            nvcFields.Add("date_entered", Format(Now.ToUniversalTime, "yyyy-MM-dd HH:mm:ss"))
            nvcFields.Add("date_modified", Format(Now.ToUniversalTime, "yyyy-MM-dd HH:mm:ss"))
            nvcFields.Add("modified_user_id", gsUserID)
            nvcFields.Add("created_by", gsUserID)
            nvcFields.Add("modified_user_id", gsUserID)
            nvcFields.Add("description", MyStructure.TextEntry)
            nvcFields.Add("deleted", 0)
            nvcFields.Add("assigned_user_id", gsUserID)
            If CDbl(RESTInsert("`sugarcrm`.`gr_entries`", nvcFields)) = 0 Then

                Dim sRelationEntryCase As String
                ' With bDoInsert True, InsertOrUpdateSugarRelation generates its own row ID. On
                ' success it writes that ID back into this variable, replacing the one set here.
                sRelationEntryCase = GenerateSugarID()


                ReturnValue = InsertOrUpdateSugarRelation("`sugarcrm`.`gr_case_entries_cases_c`", "gr_case_entries_casesgr_entries_idb", sSugarID, "gr_case_entries_casescases_ida", MyStructure.ID, sRelationEntryCase, True)

                If ReturnValue Then
                    ReturnValue = True
                Else

                End If
            Else
                ReturnValue = False
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CreateCaseEntry", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Inserts or updates one link row joining two IDs. When inserting, it makes a new row ID and
    ''' returns it through ReturnIDOfRelation. When updating, ReturnIDOfRelation must already hold
    ''' the row's ID, which becomes the update key. Returns True on success.
    ''' </summary>
    Public Function InsertOrUpdateSugarRelation(ByVal RelationTableName As String, ByVal NameOfIDField As String, ByVal ValueOfID As String, ByVal NameOfRelatingIDField As String, ByVal ValueOfRelatingID As String, ByRef ReturnIDOfRelation As String, ByVal bDoInsert As Boolean) As Boolean
        Dim ReturnValue As Boolean = False

        Try
            Dim sSugarID As String = "" 'for account, contact and instruction
            ' An ID is generated on every call, but it is only used on the insert path.
            sSugarID = GenerateSugarID() 'for account, contact and instruction
            ' If either side of the link is blank, nothing is written and the function returns
            ' False.
            If ValueOfID = "" Or ValueOfRelatingID = "" Then
                GoTo dodoneGoToHere
            End If
            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            ' Only new rows carry id and deleted; an update sends just date_modified and the two
            ' linked IDs.
            If bDoInsert Then
                nvcFields.Add("id", sSugarID)
                nvcFields.Add("deleted", 0)
            End If
            nvcFields.Add("date_modified", Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss"))
            nvcFields.Add(NameOfIDField, ValueOfID)
            nvcFields.Add(NameOfRelatingIDField, ValueOfRelatingID)
            If bDoInsert Then
                If CDbl(RESTInsert(RelationTableName, nvcFields)) = 0 Then
                    ReturnIDOfRelation = sSugarID
                    ReturnValue = True
                Else

                End If
            Else
                ReturnValue = (MakeZeroIfNull(RESTUpdate(RelationTableName, ReturnIDOfRelation, nvcFields, "ID"), "") = 1)
            End If
dodoneGoToHere:
        Catch ex As Exception
            Debug.Print(ex.Message)
            ReturnValue = False
        Finally
        End Try
        Return ReturnValue

    End Function
    ''' <summary>
    ''' Returns one column from the last row whose sWhereField equals sWhereValue, or "" when there
    ''' are no rows or on error. Only the value goes through SqlText; the table and field names are
    ''' placed between backticks as given.
    ''' </summary>
    Public Function GetSomethingFromSugar(sTableName As String, sWhereField As String, sWhereValue As String, sFieldNameToReturn As String) As String
        Dim ReturnValue As String = ""
        Dim dt As New DataTable

        Try
            Try

                Dim sSelect As String = ""
                sSelect = sSelect & " SELECT `" & sFieldNameToReturn & "` "
                sSelect = sSelect & " FROM `sugarcrm`.`" & sTableName & "` "
                sSelect = sSelect & " WHERE (`" & sWhereField & "` = '" & SqlText(sWhereValue) & "'); "
                dt = RESTBigGet(sSelect)
                If dt.Rows.Count > 0 Then
                    For Each dr As DataRow In dt.Rows
                        ReturnValue = dr.Item(sFieldNameToReturn).ToString
                    Next
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
                Return ""
            Finally
            End Try
        Finally
            dt.Dispose()
            dt = Nothing
        End Try
        Return ReturnValue

    End Function
    ''' <summary>
    ''' Fills a late-bound combo box with ComboBoxItem entries of (ID, text). A caller's sSelect
    ''' replaces the default query, but it must still return columns named sIDField and sTextField.
    ''' Returns False on any error.
    ''' </summary>
    Public Function PopulateComboBoxFromREST(ByRef MyComboBox As Object, ByVal sTable As String, sIDField As String, sTextField As String, Optional sSelect As String = "") As Boolean
        Dim dt As New DataTable
        Dim ReturnValue As Boolean

        Try
            ' ****************************************
            ' Set the combo with the directors
            ' ****************************************
            If sSelect = "" Then
                sSelect = "SELECT     `" & sIDField & "`, `" & sTextField & "` "
                sSelect = sSelect & "FROM       " & sTable & " "
                ' The > "" test keeps only rows whose text column is not empty. sTable is inserted
                ' as given, with no backticks added.
                sSelect = sSelect & "WHERE       `" & sTextField & "` > """" "
            End If
            dt = RESTBigGet(sSelect)
            ' The list is cleared before the rows are checked, so a query with no rows leaves the
            ' combo empty and still returns True.
            MyComboBox.Items.Clear()
            If dt.Rows.Count > 0 Then
                For iRow = 0 To dt.Rows.Count - 1

                    MyComboBox.Items.Add(New ComboBoxItem(dt.Rows(iRow).Item(sIDField).ToString, dt.Rows(iRow).Item(sTextField).ToString))
                Next
            End If
            ReturnValue = True
        Catch ex As Exception
            ReturnValue = False
        Finally
            dt.Dispose()
            dt = Nothing
        End Try
        Return ReturnValue

    End Function

    ''' <summary>
    ''' Fills the combo with active, non-deleted users ordered by first name. Each item shows
    ''' user_name and carries the user's id.
    ''' </summary>
    Public Function PopulateEmployeeCombo(ByRef MyComboBox As Object) As Boolean
        Dim ReturnValue As Boolean = False
        Dim dt As New DataTable

        Try
            Try
                ' Clearing comes first, so a failing query leaves the combo empty and the function
                ' returns False.
                MyComboBox.Items.Clear()

                Dim sSelect As String = ""
                sSelect = sSelect & " SELECT * FROM `sugarcrm`.`users` "
                sSelect = sSelect & " WHERE (`deleted` =0 AND `status` ='Active') "
                sSelect = sSelect & " ORDER BY `first_name` ASC "
                dt = RESTBigGet(sSelect)
                If dt.Rows.Count > 0 Then
                    For Each dr As DataRow In dt.Rows
                        MyComboBox.Items.Add(New ComboBoxItem(dr.Item("id").ToString, dr.Item("user_name").ToString))
                    Next
                End If

                ReturnValue = True

            Catch ex As Exception
                WriteToErrorLog(msModuleName, "PopulateEmployeeCombo", ex.Message, Erl)
            End Try
        Finally
            dt.Dispose()
            dt = Nothing
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Fills ListOfAccountID with every account that shares a corporation link with AccountID,
    ''' including AccountID itself. For example, if accounts A and B both link to corporation X,
    ''' asking for A gives {A, B}.
    ''' </summary>
    Public Function GetListOfAccountsInCorp(AccountID As String, ByRef ListOfAccountID() As String) As Boolean
        Dim ReturnValue As Boolean = False
        Dim dt As New Data.DataTable

        Try
            Try

                Dim sSelect As String
                sSelect = ""
                sSelect = sSelect & " SELECT `AllInCorp`.`id`, `AllInCorp`.`name` "
                sSelect = sSelect & " FROM `sugarcrm`.`accounts` "
                sSelect = sSelect & " INNER JOIN `sugarcrm`.`gr_corporations_accounts_c` ON (`accounts`.`id` = `gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb`) "
                ' This second copy of the link table finds every link to the same corporation; the
                ' AllInCorp join then turns each of those links into its account.
                sSelect = sSelect & " INNER JOIN `sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida`) "
                sSelect = sSelect & " INNER JOIN `sugarcrm`.`accounts` AS `AllInCorp` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `AllInCorp`.`id`) "
                sSelect = sSelect & " WHERE (`accounts`.`id` = '" & SqlText(AccountID) & "'); "

                dt = RESTBigGet(sSelect)

                If dt.Rows.Count > 0 Then
                    'there will be an existing record
                    ReDim ListOfAccountID(0 To dt.Rows.Count - 1)
                    For iRow = 0 To dt.Rows.Count - 1
                        ListOfAccountID(iRow) = dt.Rows(iRow).Item("id").ToString
                    Next
                    ReturnValue = True
                End If
                ' True is returned even when no rows come back. In that case ListOfAccountID keeps
                ' whatever the caller passed in. Only an exception gives False.
                ReturnValue = True


            Catch ex As Exception
                WriteToErrorLog(msModuleName, "GetListOfAccountsInCorp", ex.Message, Erl)
            End Try
        Finally
            dt.Dispose()
            dt = Nothing
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Formats oValue as a date, or date-time, string. Null, Nothing, blank, "NULL" and all-zero
    ''' MySQL dates give either the current time (when ReturnNowonNULL is set) or the text "NULL".
    ''' Errors also return "NULL".
    ''' </summary>
    Public Function DateTimeFromAnything(ByVal oValue As Object, ByVal IncludeTime As Boolean, ByVal ReturnNowonNULL As Boolean, Optional ByVal AdjustForTimeZone As Boolean = False, Optional ByVal GoingToUtcTime As Boolean = False) As String
        Dim ReturnValue As String = "NULL"
        Dim bIsZeroCompare As Boolean = True
        Dim sTimeFormat As String = ""
        Dim dNow As Date
        dNow = Now

        ' oDate starts as the current local time, which is the value the empty-input cases format
        ' when ReturnNowonNULL is set.
        Dim oDate As Date = dNow
        Try
            If IncludeTime Then
                sTimeFormat = "yyyy-MM-dd HH:mm:ss"
            Else
                sTimeFormat = "yyyy-MM-dd"
            End If
            If IsDBNull(oValue) Then

            ElseIf IsNothing(oValue) Then

            ElseIf oValue.ToString.Trim = "" Or oValue.ToString.Trim = "NULL" Then

            Else
                bIsZeroCompare = False
                If oValue.ToString = "0000-00-00" Or oValue.ToString = "0000-00-00 00:00:00" Then
                    bIsZeroCompare = True
                Else
                    ' Late-bound conversion: a string is parsed as a date here, and text that is
                    ' not a date throws, so the function returns "NULL".
                    oDate = oValue
                End If
            End If

            ' The time-zone shift also applies to the current-time fallback. Now is already local,
            ' so only the UTC direction changes it.
            If AdjustForTimeZone Then
                If GoingToUtcTime Then
                    oDate = oDate.ToUniversalTime
                Else
                    oDate = oDate.ToLocalTime
                End If
            End If

            If bIsZeroCompare And ReturnNowonNULL Then
                ReturnValue = Format(oDate, sTimeFormat)
            ElseIf bIsZeroCompare And Not ReturnNowonNULL Then
                ReturnValue = "NULL"
            Else
                ReturnValue = Format(oDate, sTimeFormat)
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Lists the rows whose column 1 contains sSearchText, ignoring case and surrounding spaces.
    ''' Column 0 becomes the item text and column 1 its sub-item. A blank search matches every row.
    ''' The first match is selected.
    ''' </summary>
    Public Function DataTableToSeachList(ByRef MyList As ListView, ByRef dt As DataTable, sSearchText As String) As Boolean
        Dim ReturnValue As Boolean = False
        Try
            MyList.Items.Clear()
            MyList.SuspendLayout()

            For Each dr As DataRow In dt.Rows
                If dr.Item(1).ToString.ToUpper.Contains(sSearchText.Trim.ToUpper) Then
                    With MyList.Items.Add(dr.Item(0).ToString)
                        .SubItems.Add(dr.Item(1).ToString)

                    End With

                End If
            Next

            If MyList.Items.Count > 0 Then
                MyList.Items(0).Selected = True
            End If
            MyList.ResumeLayout()
            ReturnValue = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DataTableToSeachList", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Logs a planned outbound one-minute call through PhoneCallToSugar and ignores the result.
    ''' ContactID defaults to the text "NULL", which tells PhoneCallToSugar to skip the contact
    ''' link.
    ''' </summary>
    Public Sub AddPhoneCallToDB(sName As String, sNumber As String, IsContact As Boolean, AccountID As String, Optional ContactID As String = "NULL")
        Try

            'Create our call
            Dim MyCall As New PhoneCall_struc
            ' This local Now hides the built-in Now inside the sub; it holds the UTC time as
            ' formatted text.
            Dim Now As String = Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss")
            Dim EndTime As Date
            Dim StartTime As Date
            StartTime = DateTime.UtcNow
            EndTime = DateAdd(DateInterval.Minute, 1, StartTime)


            With MyCall
                .AccountID = MakeZeroIfNull(AccountID, "")
                .ContactID = MakeZeroIfNull(ContactID, "")
                .CreatedBy = MakeZeroIfNull(gsUserID, "")
                .DateCreated = Now
                .DateEnd = Format(EndTime, "yyyy-MM-dd HH:mm:ss")
                .DateModified = Now
                .DateStart = Format(StartTime, "yyyy-MM-dd HH:mm:ss")
                .Description = gsUserName & " made a call from SugarRemote." & vbCrLf &
                    "Calling " & sName & " at " & sNumber & "."
                .DialAs = sNumber
                .Direction = "Outbound"
                .DurationHours = 0
                .DurationMinutes = 1
                ' ID 0 is what PhoneCallCstmToSugar writes into callteckid_c.
                .ID = 0
                .ModifiedBy = MakeZeroIfNull(gsUserID, "")
                .ParrentType = "Accounts"
                .Status = "Planned"
                .Subject = sName
                .SugarAccountID = AccountID
                .SugarContactID = ContactID
                .SugarCreatedBy = gsUserID
            End With
            If PhoneCallToSugar(MyCall) Then

            End If
        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Inserts the calls row under a new ID, then the calls_cstm row, then the calls_users row. It
    ''' adds a calls_contacts row only when SugarContactID is not "NULL". The result is True only if
    ''' the first three inserts succeed; the contact link's outcome is not part of it.
    ''' </summary>
    Public Function PhoneCallToSugar(ByRef MyModule As PhoneCall_struc) As Boolean
        Dim ReturnValue As Boolean = False
        Try

            ' The new ID is written back into the caller's structure because the three follow-up
            ' inserts read it from there.
            MyModule.SugarID = GenerateSugarID()


            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add("assigned_user_id", MyModule.SugarCreatedBy)
            nvcFields.Add("created_by", MyModule.SugarCreatedBy)
            nvcFields.Add("date_end", MyModule.DateEnd)
            nvcFields.Add("date_entered", MyModule.DateCreated)
            nvcFields.Add("date_modified", MyModule.DateModified)
            nvcFields.Add("date_start", MyModule.DateStart)
            nvcFields.Add("deleted", 0)
            nvcFields.Add("description", MyModule.Description)
            ' Direction and status are fixed here, so the structure's Direction and Status fields
            ' are not sent.
            nvcFields.Add("direction", "Outbound")
            nvcFields.Add("duration_hours", MyModule.DurationHours)
            nvcFields.Add("duration_minutes", MyModule.DurationMinutes)
            nvcFields.Add("email_reminder_sent", 0)
            nvcFields.Add("email_reminder_time", -1)
            nvcFields.Add("id", MyModule.SugarID)
            nvcFields.Add("modified_user_id", MyModule.SugarCreatedBy)
            nvcFields.Add("name", MyModule.Subject)
            nvcFields.Add("parent_id", MyModule.SugarAccountID)
            nvcFields.Add("parent_type", MyModule.ParrentType)
            nvcFields.Add("reminder_time", -1)
            nvcFields.Add("repeat_interval", 1)
            nvcFields.Add("status", "Planned")
            ReturnValue = (CDbl(RESTInsert("calls", nvcFields)) = 0)

            If ReturnValue Then
                If PhoneCallCstmToSugar(MyModule) Then
                    If PhoneCallCalendarToSugar(MyModule) Then
                        If MyModule.SugarContactID = "NULL" Then
                            'do nothing
                        Else
                            If PhoneCallContactToSugar(MyModule) Then

                            End If

                        End If
                        ReturnValue = True
                    End If

                End If
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            ReturnValue = False
        Finally
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Writes the calls_cstm row whose id_c equals the call's SugarID. It must run after
    ''' PhoneCallToSugar has set that ID.
    ''' </summary>
    Public Function PhoneCallCstmToSugar(ByRef MyModule As PhoneCall_struc) As Boolean
        Dim ReturnValue As Boolean = False

        Try


            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add("callteckid_c", MyModule.ID)
            nvcFields.Add("dialas_c", MyModule.DialAs)
            nvcFields.Add("id_c", MyModule.SugarID)

            ReturnValue = (CDbl(RESTInsert("calls_cstm", nvcFields)) = 0)


        Catch ex As Exception
            Debug.Print(ex.Message)
            ReturnValue = False
        Finally
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Links the creating user to the call in calls_users as accepted and required, under a new row
    ''' ID. The row's date_modified is the call's creation time.
    ''' </summary>
    Public Function PhoneCallCalendarToSugar(ByRef MyModule As PhoneCall_struc) As Boolean
        Dim ReturnValue As Boolean = False

        Try
            Dim sID As String = GenerateSugarID()

            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data

            nvcFields.Add("accept_status", "accept")
            nvcFields.Add("call_id", MyModule.SugarID)
            nvcFields.Add("date_modified", MyModule.DateCreated)
            nvcFields.Add("deleted", 0)
            nvcFields.Add("id", sID)
            nvcFields.Add("required", 1)
            nvcFields.Add("user_id", MyModule.SugarCreatedBy)


            ReturnValue = (CDbl(RESTInsert("calls_users", nvcFields)) = 0)


        Catch ex As Exception
            Debug.Print(ex.Message)
            ReturnValue = False
        Finally
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Links the contact to the call in calls_contacts with accept_status "none". PhoneCallToSugar
    ''' calls it only when SugarContactID is not "NULL".
    ''' </summary>
    Public Function PhoneCallContactToSugar(ByRef MyModule As PhoneCall_struc) As Boolean
        Dim ReturnValue As Boolean = False

        Try
            Dim sID As String = GenerateSugarID()

            Dim nvcFields As New Specialized.NameValueCollection 'our package of field data
            nvcFields.Add("accept_status", "none")
            nvcFields.Add("call_id", MyModule.SugarID)
            nvcFields.Add("contact_id", MyModule.SugarContactID)
            nvcFields.Add("date_modified", MyModule.DateCreated)
            nvcFields.Add("deleted", 0)
            nvcFields.Add("id", sID)
            nvcFields.Add("required", 1)


            ReturnValue = (CDbl(RESTInsert("calls_contacts", nvcFields)) = 0)


        Catch ex As Exception
            Debug.Print(ex.Message)
            ReturnValue = False
        Finally
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Deletes the row with this ID. Only an answer of exactly "1" counts as success, so a missing
    ''' row returns False. Errors show a message box. sTableName is used as given.
    ''' </summary>
    Public Function DeleteMyRowInMySQL(sTableName As String, ID As String) As Boolean

        Dim sSelect As String = ""

        Dim ReturnValue As Boolean = False
        Try
            sSelect = sSelect & " Delete From " & sTableName & "  "
            sSelect = sSelect & " WHERE ID = '" & SqlText(ID) & "'  "

            Dim Result As String = RESTUpdateFromStatement(sSelect)

            If Result = "1" Then
                ReturnValue = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Normalises the number and returns its dial_as replacement, or "" when none is stored.
    ''' </summary>
    Public Function GetDialAsNumber(sNumber As String) As String
        Dim ReturnValue As String = ""
        Dim dt As New DataTable

        Try
            Try


                ' Normalising removes spaces, dashes and parentheses, then cuts at the first
                ' comma; for example "(555) 123-4567, x9" becomes "5551234567". SetDialAsNumber
                ' applies the same steps, so lookups match what was stored.
                sNumber = sNumber.Replace(" ", "")
                sNumber = sNumber.Replace("-", "")
                sNumber = sNumber.Replace("(", "")
                sNumber = sNumber.Replace(")", "")
                If sNumber.Contains(",") Then
                    ' InStr is 1-based, so InStr minus 1 is the length of the text before the
                    ' comma.
                    sNumber = sNumber.Substring(0, InStr(sNumber, ",") - 1)
                End If


                Dim sSelect As String = ""

                sSelect = ""
                sSelect = sSelect & " SELECT `id`, `name`, `dial_as` "
                sSelect = sSelect & " FROM `sugarcrm`.`gr_dial_as` "
                sSelect = sSelect & " WHERE (`name` = '" & SqlText(sNumber) & "'); "
                dt = RESTBigGet(sSelect)

                If dt.Rows.Count > 0 Then


                    'there will be an existing record
                    For iRow = 0 To dt.Rows.Count - 1
                        ReturnValue = dt.Rows(iRow).Item("dial_as").ToString
                    Next

                End If


            Catch ex As Exception
                Debug.Print(ex.Message)
                Return ""
            Finally
            End Try
        Finally
            dt.Dispose()
        End Try

        Return ReturnValue

    End Function
    ''' <summary>
    ''' Creates or updates the gr_dial_as row keyed by the normalised source number, storing the
    ''' normalised dial-as number, account and description. An existing row is updated through its
    ''' first id; otherwise a new row is inserted.
    ''' </summary>
    Public Function SetDialAsNumber(sAccountID As String, sSourceNumber As String, sDialAs As String, Optional sDescription As String = "") As Boolean
        Dim ReturnValue As Boolean = False
        Dim dt As New DataTable

        Try
            Try


                sSourceNumber = sSourceNumber.Replace(" ", "")
                sSourceNumber = sSourceNumber.Replace("-", "")
                sSourceNumber = sSourceNumber.Replace("(", "")
                sSourceNumber = sSourceNumber.Replace(")", "")
                ' A leading comma leaves an empty name, which is then looked up and stored as "".
                If sSourceNumber.Contains(",") Then
                    sSourceNumber = sSourceNumber.Substring(0, InStr(sSourceNumber, ",") - 1)
                End If
                sDialAs = sDialAs.Replace(" ", "")
                sDialAs = sDialAs.Replace("-", "")
                sDialAs = sDialAs.Replace("(", "")
                sDialAs = sDialAs.Replace(")", "")
                If sDialAs.Contains(",") Then
                    sDialAs = sDialAs.Substring(0, InStr(sDialAs, ",") - 1)
                End If

                Dim sSelect As String = ""

                sSelect = ""
                sSelect = sSelect & " SELECT `id` "
                sSelect = sSelect & " FROM `sugarcrm`.`gr_dial_as` "
                sSelect = sSelect & " WHERE (`name` = '" & SqlText(sSourceNumber) & "'); "
                dt = RESTBigGet(sSelect)

                Dim nvcFields As New Specialized.NameValueCollection 'our package of field data

                nvcFields.Add("name", sSourceNumber)
                nvcFields.Add("dial_as", sDialAs)
                nvcFields.Add("account_id_c", sAccountID)
                nvcFields.Add("deleted", "0")
                nvcFields.Add("description", sDescription)

                If dt.Rows.Count > 0 Then

                    'there will be an existing record

                    nvcFields.Add("date_modified", Format(Date.UtcNow(), "yyyy-MM-dd HH:mm:ss"))
                    nvcFields.Add("modified_user_id", gsUserID)
                    ' With more than one row for this number, only the first one returned is
                    ' updated.
                    ReturnValue = (MakeZeroIfNull(RESTUpdate("gr_dial_as", dt.Rows(0).Item(0).ToString, nvcFields, "ID"), "") = 1)
                Else

                    Dim sNewID As String = GenerateSugarID()
                    nvcFields.Add("id", sNewID)
                    nvcFields.Add("created_by", gsUserID)
                    nvcFields.Add("date_entered", Format(Date.UtcNow(), "yyyy-MM-dd HH:mm:ss"))
                    nvcFields.Add("date_modified", Format(Date.UtcNow(), "yyyy-MM-dd HH:mm:ss"))
                    nvcFields.Add("modified_user_id", gsUserID)

                    If CDbl(RESTInsert("gr_dial_as", nvcFields)) = 0 Then
                        ReturnValue = True
                    End If


                End If
            Catch ex As Exception
                WriteToErrorLog(msModuleName, "SetDialAsNumber", ex.Message, Erl)
            Finally
            End Try
        Finally
            dt.Dispose()
        End Try

        Return ReturnValue

    End Function


End Module
