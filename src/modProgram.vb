''' <summary>
''' Holds application-wide settings and shared helpers. LoadProgramSettings fills the globals from
''' the settings INI. The other helpers create a desktop shortcut through a generated VBScript,
''' download a file on a background thread, start or bring forward other processes, and pause while
''' keeping the window responsive. DownloadMyFile and RunMyProcess change frmMain's cursor and
''' status label, so the main form must exist. Failures are mostly logged through WriteToErrorLog
''' and reported as False rather than thrown.
''' </summary>
Module modProgram
    Dim msModuleName As String = "modProgram"

    'keep this here!
    Public sEncryptionKey As String = "YOUR_ENCRYPTION_KEY"
    Public giSecondsToRefreshList As Int32 = 60
    Public giStartupView As Int32 = StartupView_e.OnlyShowMyRecords
    Public gbOkToCloseApplication = True
    Public gbUseFortiNet As Boolean = True
    Public gsPhoneIP As String = ""
    Public gsPhoneUserName As String = "admin"
    Public gsPhonePassword As String = "YOUR_PHONE_PASSWORD"
    Public gsPhonePrefix As String = "9"
    Public gsPhoneNumberDialAsFile As String = My.Application.Info.DirectoryPath & "\DialAs.xml"
    Public gsSoftPhoneProcessName As String = ""
    Public gsSoftPhonePath As String

    Public Enum MailListCol_e
        ID
        Status
        Priority
        Subject
        Account
        Contact
        Description
        Due_Date
        User
    End Enum

    Public Enum StartupView_e
        OnlyShowMyRecords
        ShowMineIncludingClosed
        ShowAllExcludeClosed
        ShowAllIncludeClosed
    End Enum

    ''' <summary>
    ''' Removes every double quote, then adds quotes around the result only if it contains a space,
    ''' e.g. C:\My Files\a.txt becomes "C:\My Files\a.txt" while C:\Temp stays bare. A Nothing
    ''' argument throws in ToString, and an empty string is returned.
    ''' </summary>
    Public Function DoubleQuoteMyPath(sPath) As String
        Try
            Dim sRet As String = ""
            sRet = sPath.ToString.Replace("""", "")
            If sRet.Contains(" ") Then sRet = """" & sRet & """"
            Return sRet
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Each key falls back to the current global value or a fixed default when it is missing from
    ''' the INI.
    ''' </summary>
    Public Sub LoadProgramSettings()
        Try
            gsWebServicePath = ReadIni("Settings", "gsWebServicePath", gsWebServicePath)
            gsSugarURL = ReadIni("Settings", "gsSugarURL", gsSugarURL)
            ' The INI string is converted to Boolean, so it must read True, False or a number; any
            ' other text throws, and the Catch then skips every setting below.
            gbUseFortiNet = ReadIni("Settings", "gbUseFortiNet", True)
            gsSoftPhonePath = ReadIni("Settings", "gsSoftPhonePath", "")
            gsSoftPhoneProcessName = ReadIni("Settings", "gsSoftPhoneProcessName", "")

            gsPhoneIP = ReadIni("Settings", "gsPhoneIP", "")
            gsPhonePrefix = ReadIni("Settings", "gsPhonePrefix", "9")

            gsPhoneUserName = ReadIni("Settings", "gsPhoneUserName", "admin")
            ' The stored password is kept encrypted; an empty entry means an empty password, and
            ' anything else is decrypted with Crypt_class and sEncryptionKey.
            Dim sPassword As String = ReadIni("Settings", "gsPhonePassword", "")
            If sPassword = "" Then
                gsPhonePassword = sPassword
            Else
                Dim oCP As New Crypt_class(sEncryptionKey)
                gsPhonePassword = oCP.DecryptData(sPassword)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadProgramSettings", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Each optional argument holds a marker string that is replaced by a computed default: the
    ''' running EXE's path, the desktop folder, and the assembly name for both the shortcut name and
    ''' the description. Returns True once cscript has been started, before the shortcut is known to
    ''' exist.
    ''' </summary>
    Public Function CreateDesktopShortcut(Optional sPathOdEXE As String = "ExtractFromRunningEXE", Optional sFolderToSaveShortCutIn As String = "Desktop", Optional sNameOfShortCut As String = "ExtractFromAssemblyName", Optional sDescription As String = "ExtractFromAssemblyName", Optional sArguments As String = "", Optional sHotKey As String = "") As Boolean
        CreateDesktopShortcut = False
        Try
            If sPathOdEXE = "ExtractFromRunningEXE" Then sPathOdEXE = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
            If sFolderToSaveShortCutIn = "Desktop" Then sFolderToSaveShortCutIn = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If sNameOfShortCut = "ExtractFromAssemblyName" Then sNameOfShortCut = My.Application.Info.AssemblyName
            If sDescription = "ExtractFromAssemblyName" Then sDescription = sNameOfShortCut

            Dim vbsCode As String = ""
            vbsCode &= "Set oWS = WScript.CreateObject(""WScript.Shell"")" & vbNewLine
            vbsCode &= "sLinkFile = """ & sFolderToSaveShortCutIn & "\" & sNameOfShortCut & ".lnk""" & vbNewLine
            vbsCode &= "Set oLink = oWS.CreateShortcut(sLinkFile)" & vbNewLine
            vbsCode &= "oLink.TargetPath = """ & sPathOdEXE & """" & vbNewLine
            ' Quotes are doubled to stay valid inside VBScript string literals, e.g. say "hi"
            ' becomes say ""hi""; the link and target paths are inserted without this.
            vbsCode &= "oLink.Arguments = """ & sArguments.Replace("""", """""") & """" & vbNewLine
            vbsCode &= "oLink.Description = """ & sDescription.Replace("""", """""") & """" & vbNewLine

            If Not sHotKey = "" Then vbsCode &= "oLink.HotKey = """ & sHotKey.Replace("""", """""") & """" & vbNewLine

            vbsCode &= "oLink.Save()" & vbNewLine
            Dim vbs As String = BackSlashMyPath(System.IO.Path.GetTempPath()) & "CreateMyIcon.vbs"

            DeleteMyFile(vbs)
            System.IO.File.WriteAllText(vbs, vbsCode)
            Wait(0)

            ' cscript.exe from the System folder runs the script without being waited for, so
            ' errors inside the script are not seen here.
            System.Diagnostics.Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\cscript.exe", vbs)

            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CreateDesktopShortcut", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mid with a start equal to the length returns the last character, so C:\Temp gains a trailing
    ''' backslash and C:\Temp\ comes back unchanged. An empty path makes Mid throw; the error is
    ''' logged and an empty string is returned.
    ''' </summary>
    Public Function BackSlashMyPath(sPath As String) As String
        BackSlashMyPath = ""
        Try

            Dim sTest As String = Mid(sPath, sPath.Length)
            If sTest = "\" Then
                Return sPath
            Else
                Return sPath & "\"
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BackSlashMyPath", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Busy-waits while calling DoEvents so the window keeps repainting and handling input; Wait(1)
    ''' runs about 1000 ms and Wait(0) returns at once.
    ''' </summary>
    Public Sub Wait(WaitInSeconds As Integer)
        Dim chrono As New System.Diagnostics.Stopwatch
        chrono.Start()
        Do While chrono.ElapsedMilliseconds < WaitInSeconds * 1000 '1000 = second
            System.Windows.Forms.Application.DoEvents()
        Loop
        chrono.Stop()
    End Sub

    ''' <summary>
    ''' The URL, target file and WebClient are module fields because DownloadNow runs as a
    ''' parameterless thread start, so only one download may be in progress at a time.
    ''' </summary>
    Private msSourceURL As String
    Private msTargetFile As String
    Private wc As Net.WebClient
    Private moDownloadThread As System.Threading.Thread = Nothing

    ''' <summary>
    ''' Blocks the caller while the download thread runs, pumping messages so the UI stays live. The
    ''' target is deleted first, so its existence afterwards is the only success signal, since
    ''' DownloadNow logs and swallows its own errors.
    ''' </summary>
    Public Function DownloadMyFile(sSourceURL As String, sTargetFile As String, Optional ExecuteAfter As Boolean = False, Optional WaitToExit As Boolean = False) As Boolean
        DownloadMyFile = False
        Try
            msSourceURL = sSourceURL
            msTargetFile = sTargetFile

            wc = New Net.WebClient
            frmMain.Cursor = Cursors.WaitCursor
            frmMain.lblStatus.Text = "Downloading Program..."
            frmMain.lblStatus.Invalidate()
            frmMain.Refresh()
            DeleteMyFile(sTargetFile)

            moDownloadThread = New System.Threading.Thread(AddressOf DownloadNow)

            moDownloadThread.Start()

            While moDownloadThread.IsAlive
                My.Application.DoEvents()
            End While

            wc.Dispose()
            wc = Nothing
            Wait(1)
            Dim oFI As New System.IO.FileInfo(sTargetFile)
            If oFI.Exists Then
                frmMain.lblStatus.Text = "Download complete, executing ..."
                frmMain.lblStatus.Invalidate()
                If ExecuteAfter Then
                    RunMyProcess(oFI.FullName, "", False, "")
                End If
            End If
            Return oFI.Exists
        Catch ex As System.Exception
            WriteToErrorLog(msModuleName, "DownloadMyFile", ex.Message, Erl)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' A missing program shows a message box and returns False. Because UseShellExecute is set, the
    ''' path may also be a document opened by its associated program. With bWait the call blocks
    ''' until the process exits; otherwise it returns True right after the start.
    ''' </summary>
    Public Function RunMyProcess(sProgramPath As String, sArguments As String, Optional bWait As Boolean = False, Optional sWorkingFolder As String = "") As Boolean
        RunMyProcess = False
        Try
            If System.IO.File.Exists(sProgramPath) Then
                'go ahead
            Else
                'error message
                MsgBox(sProgramPath & " does not exist or is not accessible.")
                Exit Function
            End If

            frmMain.Cursor = Cursors.WaitCursor
            Dim oSInfo As New ProcessStartInfo
            oSInfo.UseShellExecute = True
            oSInfo.FileName = sProgramPath
            If Not sArguments.Trim = "" Then oSInfo.Arguments = sArguments
            oSInfo.WindowStyle = ProcessWindowStyle.Normal
            oSInfo.WorkingDirectory = sWorkingFolder

            Dim oProc As Process = System.Diagnostics.Process.Start(oSInfo)
            If bWait Then oProc.WaitForExit()
            Return True
        Catch ex As System.Exception
            WriteToErrorLog(msModuleName, "RunMyProcess", ex.Message, Erl)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Brings the window of the running process forward; True when the process runs.
    ''' </summary>
    Public Function ActivateMyProcess(sProcessName As String) As Boolean
        ' The result is set before AppActivate, so if activating the first matching process
        ' throws, the error is logged but True is still returned.
        ActivateMyProcess = False
        Try
            Dim oProcesses() As Process = Process.GetProcessesByName(sProcessName)
            If oProcesses.Length > 0 Then
                ActivateMyProcess = True
                AppActivate(oProcesses(0).Id)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ActivateMyProcess", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Runs on the download thread and reads msSourceURL, msTargetFile and wc, which DownloadMyFile
    ''' sets before starting it.
    ''' </summary>
    Private Sub DownloadNow()
        Try
            wc.DownloadFile(msSourceURL, msTargetFile)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DownloadNow", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' File.Delete does nothing when the file is missing; any other failure, such as a locked file,
    ''' is ignored so callers always proceed.
    ''' </summary>
    Private Sub DeleteMyFile(sFile As String)
        Try
            System.IO.File.Delete(sFile)
        Catch ex As Exception

        End Try
    End Sub

End Module
