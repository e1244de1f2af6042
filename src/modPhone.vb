''' <summary>
''' Turns a stored or listed phone number into the digits to dial and places the call. Area codes
''' 514 and 438 are dialed as given. Other numbers use a remembered dial-as choice, a Yes/No/Cancel
''' prompt about a leading 1 for area code 450, or an automatic leading 1. DoTheDial picks the
''' route: with gbUseFortiNet set it strips formatting and hands the number to frmDialer, otherwise
''' DialViaSoftPhone types it into a soft-phone window. A successful dial is then passed to
''' AddPhoneCallToDB.
''' </summary>
Module modPhone
    Dim msModuleName As String = "modPhone"

    Public Structure PhoneCall_struc
        Dim ID As Long
        Dim SugarID As String
        Dim Subject As String
        Dim Description As String
        Dim DateCreated As String
        Dim DateModified As String
        Dim ModifiedBy As Long
        Dim SugarModifiedBy As String
        Dim DateSynchronized As String
        Dim CreatedBy As Long
        Dim SugarCreatedBy As String
        Dim DurationHours As Int32
        Dim DurationMinutes As Int32
        Dim DateStart As String
        Dim DateEnd As String
        Dim ParrentType As String
        Dim Status As String
        Dim Direction As String
        Dim AccountID As Long
        Dim SugarAccountID As String
        Dim ContactID As Long
        Dim SugarContactID As String
        Dim DialAs As String
    End Structure

    ''' <summary>
    ''' Reads the selected row: column 0 is the name, 1 the type, 2 the number and 3 the account ID,
    ''' and column 4 the contact ID when the list has more than four columns. With no selected row
    ''' SelectedItems(0) throws, the error is logged and False is returned.
    ''' </summary>
    Public Function DialMyNumberFromListView(ByRef MyListView As ListView) As Boolean
        DialMyNumberFromListView = False
        Try
            ' The call counts as a contact call only for the list named lstContacts.
            Dim iscontact As Boolean = MyListView.Name = "lstContacts"
            Dim sContactID As String = ""
            If MyListView.Columns.Count > 4 Then
                sContactID = MyListView.SelectedItems(0).SubItems(4).Text
            End If
            Return DialMyNumber(MyListView.SelectedItems(0).SubItems(0).Text, MyListView.SelectedItems(0).SubItems(1).Text, MyListView.SelectedItems(0).SubItems(2).Text, iscontact, MyListView.SelectedItems(0).SubItems(3).Text, sContactID)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DialMyNumberFromListView", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when DoTheDial reports success; a Cancel at the prompt, an empty result or
    ''' any exception gives False.
    ''' </summary>
    Public Function DialMyNumber(sName As String, sType As String, sNumberWithDashes As String, bIsContact As Boolean, AccountID As String, Optional ContactID As String = "NULL") As Boolean
        DialMyNumber = False
        Dim bRet As Boolean = False
        Try
            Dim sTheDialNumber As String = ""

            ' Dashes are removed first so the first three characters are the area code, e.g.
            ' 819-555-0100 becomes 8195550100 with area code 819; a number shorter than three
            ' characters makes Substring throw, which the Catch below handles.
            Dim sTempNumber As String = sNumberWithDashes.Replace("-", "")
            Dim sAreaCode As String = sTempNumber.Substring(0, 3)
            Select Case sAreaCode
                Case "514", "438"
                    sTheDialNumber = sTempNumber
                Case Else
                    ' A dial-as value saved earlier in DialAs.xml wins over every rule below, so a
                    ' 450 number whose answer was saved is not asked about again.
                    sTheDialNumber = LookUpNumber(sTempNumber)
                    If sTheDialNumber = "" Then
                        If sAreaCode = "450" Then
                            Dim sMsg As String = ""
                            sMsg &= "You are calling: " & sName & vbNewLine
                            sMsg &= "The Number is: " & sTempNumber & vbNewLine
                            sMsg &= vbNewLine
                            sMsg &= "Do you want to dial 1 (for long distance)?" & vbNewLine
                            Dim msg As MsgBoxResult = MsgBox(sMsg, MsgBoxStyle.YesNoCancel)
                            If msg = MsgBoxResult.Yes Then
                                sTheDialNumber = "1" & sTempNumber
                            ElseIf msg = MsgBoxResult.Cancel Then
                                ' Exit Function returns the function value, still False, and
                                ' nothing is dialed or saved.
                                Exit Function
                            Else
                                sTheDialNumber = sTempNumber
                            End If
                            ' The Yes or No answer is saved under the dashless number so
                            ' LookUpNumber returns it next time.
                            If AddNumberToDialAsFile(sTempNumber, sTheDialNumber) Then
                                'do nothing
                            End If
                        Else
                            ' Any other area code gets a leading 1 without asking and nothing is
                            ' saved, e.g. 8195550100 is dialed as 18195550100.
                            sTheDialNumber = "1" & sTempNumber
                        End If
                    Else
                        'do nothing
                    End If
            End Select
            If sTheDialNumber = "" Then
                'do nothing
            Else
                If DoTheDial(sName, sTheDialNumber) Then
                    AddPhoneCallToDB(sName, sTheDialNumber, bIsContact, AccountID, ContactID)
                    bRet = True
                End If
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Brings the soft-phone window forward, then sends gsPhonePrefix plus the number as keystrokes
    ''' followed by Enter; SendKeys types into the active window, so activation must come first.
    ''' </summary>
    Public Function DialViaSoftPhone(sNumber As String) As Boolean
        DialViaSoftPhone = False
        Try
            If ActivateMyProcess(gsSoftPhoneProcessName) Then
                'found, use sendkeys to dial the number
                SendKeys.SendWait(gsPhonePrefix & sNumber)
                SendKeys.SendWait(vbCr)
                Return True
            Else
                'soft phone not running, start it
                RunMyProcess(gsSoftPhonePath, "", False, "")
                'wait to be done
                If MsgBox("Wait for the SoftPhone to be loaded and ready, then press OK", vbOKCancel) = vbOK Then
                    ' The process is looked up again after the user confirms; if it is still not
                    ' found, or the user pressed Cancel, the function returns False without
                    ' dialing.
                    If ActivateMyProcess(gsSoftPhoneProcessName) Then
                        'found, use sendkeys to dial the number
                        SendKeys.SendWait(gsPhonePrefix & sNumber)
                        SendKeys.SendWait(vbCr)
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DialViaSoftPhone", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Works like DialMyNumber but keeps a comma suffix such as an extension and stores choices
    ''' through SetDialAsNumber with the account ID. With AskAgain it always prompts, even for a
    ''' number with a saved choice or outside area code 450. Dashes are not removed here.
    ''' </summary>
    Public Function DialMyNumberFromAnyWhere(sName As String, sNumber As String, IsAContact As Boolean, sAccountID As String, Optional sContactID As String = "NULL", Optional AskAgain As Boolean = False) As Boolean
        DialMyNumberFromAnyWhere = False
        Try
            Dim sOtherStuff As String = ""
            If sNumber.Contains(",") Then
                ' InStr is 1-based, so subtracting 1 gives the comma's zero-based index; for
                ' 4505550100,123 the suffix is ,123 including the comma.
                sOtherStuff = sNumber.Substring(InStr(sNumber, ",") - 1)
            End If
            Dim sDialAsNumber As String = ""
            ' For 514 and 438 the whole string, suffix included, is dialed unchanged.
            Dim sAreaCode As String = sNumber.Substring(0, 3)
            Select Case sAreaCode
                Case "514", "438"
                    sDialAsNumber = sNumber
                Case Else
                    ' The extension goes back on once, below.
                    sNumber = sNumber.Substring(0, sNumber.Length - sOtherStuff.Length)
                    sDialAsNumber = GetDialAsNumber(sNumber)
                    If sDialAsNumber = "" Or AskAgain Then
                        If sAreaCode = "450" Or AskAgain Then
                            Dim sMsg As String = ""
                            sMsg &= "You are calling: " & sName & vbNewLine
                            sMsg &= "The Number is: " & sNumber & vbNewLine
                            sMsg &= vbNewLine
                            sMsg &= "Do you want to dial 1 (for long distance)?" & vbNewLine
                            Dim msg As MsgBoxResult = MsgBox(sMsg, MsgBoxStyle.YesNoCancel)
                            If msg = MsgBoxResult.Yes Then
                                sDialAsNumber = "1" & sNumber
                            ElseIf msg = MsgBoxResult.Cancel Then
                                Exit Function
                            Else
                                sDialAsNumber = sNumber
                            End If
                            If SetDialAsNumber(sAccountID, sNumber, sDialAsNumber, sName) Then
                                'do nothing
                            End If
                        Else
                            ' Without a saved value or AskAgain, numbers outside 450 get a leading
                            ' 1 and nothing is stored.
                            sDialAsNumber = "1" & sNumber
                        End If
                    Else
                        'do nothing
                    End If
                    ' Example: 4505550100,123 answered Yes becomes 14505550100, then
                    ' 14505550100,123.
                    sDialAsNumber &= sOtherStuff
            End Select
            If sDialAsNumber = "" Then
                'do nothing
            Else
                If DoTheDial(sName, sDialAsNumber) Then
                    AddPhoneCallToDB(sName, sDialAsNumber, IsAContact, sAccountID, sContactID)
                    DialMyNumberFromAnyWhere = True
                End If
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' When gbUseFortiNet is False the number goes to DialViaSoftPhone unchanged. When it is True
    ''' the empty branch falls through: dashes, parentheses and spaces are stripped and frmDialer is
    ''' shown, and LoadTheForm's result becomes the return value.
    ''' </summary>
    Public Function DoTheDial(sName As String, sNumber As String) As Boolean
        DoTheDial = False
        Try
            If gbUseFortiNet Then
            Else
                Return DialViaSoftPhone(sNumber)
            End If

            'strip off phone format
            sNumber = sNumber.Replace("-", "")
            sNumber = sNumber.Replace("(", "")
            sNumber = sNumber.Replace(")", "")
            sNumber = sNumber.Replace(" ", "")

            If frmDialer.LoadTheForm(sName, sNumber, True) = True Then
                DoTheDial = True
            End If
            frmDialer.Dispose()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The dial-as number kept for sNumber in the DialAs.xml file, or "" when none is kept.
    ''' </summary>
    Public Function LookUpNumber(sNumber As String) As String
        LookUpNumber = ""
        Try
            If System.IO.File.Exists(gsPhoneNumberDialAsFile) Then
                ' The file is reloaded on every lookup, and the first Number element whose Name
                ' attribute equals sNumber exactly wins; an unreadable file is logged and the
                ' empty default is returned.
                For Each oNumber As XElement In XDocument.Load(gsPhoneNumberDialAsFile).Root.Elements("Number")
                    If oNumber.@Name = sNumber Then Return oNumber.@DialAs
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LookUpNumber", ex.Message, Erl)
        End Try
    End Function

    Public Function AddNumberToDialAsFile(sNumber As String, sDialAs As String) As Boolean
        AddNumberToDialAsFile = False
        Try
            Dim oDoc As XDocument
            If System.IO.File.Exists(gsPhoneNumberDialAsFile) Then
                oDoc = XDocument.Load(gsPhoneNumberDialAsFile)
            Else
                ' With no file yet, a new document with an empty DialAs root is started.
                oDoc = New XDocument(<DialAs/>)
            End If
            ' A new Number element is appended on each call, existing entries for the same number
            ' are left as they are, and Save rewrites the whole document.
            oDoc.Root.Add(<Number Name=<%= sNumber %> DialAs=<%= sDialAs %>/>)
            oDoc.Save(gsPhoneNumberDialAsFile)
            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AddNumberToDialAsFile", ex.Message, Erl)
        End Try
    End Function

End Module
