''' <summary>
''' Wraps the Windows private-profile API to read and write string values in two INI files in the
''' application folder. writeIni and ReadIni use the settings file, named after the assembly with
''' spaces removed. WriteToMyINI and ReadFromMyINI use def.sec. Both read functions use the same
''' buffer-and-trim pattern.
''' </summary>
Module modINI
    Public gsIniFilePath As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName.Replace(" ", "") & "_Settings.ini"
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public gsSecurityFile As String = My.Application.Info.DirectoryPath & "\" & "def.sec"

    Public Sub writeIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        WritePrivateProfileString(Section, ParamName, ParamVal, gsIniFilePath)
    End Sub

    Public Function ReadIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim Worked As Long
        Dim Tmp As String
        Tmp = Space$(1024)
        ' The API copies at most 1023 characters plus a terminator into the 1024-space buffer and
        ' returns how many it copied, or copies ParamDefault when the section or key is missing;
        ' Left then cuts the padding, so a 5-character value comes back as exactly those 5.
        Worked = GetPrivateProfileString(Section, ParamName, ParamDefault, Tmp, Len(Tmp), gsIniFilePath)

        Return Left(Tmp, CInt(Worked))
    End Function

    Public Sub WriteToMyINI(ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        WritePrivateProfileString(Section, ParamName, ParamVal, gsSecurityFile)
    End Sub

    Public Function ReadFromMyINI(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim Worked As Long
        Dim Tmp As String
        Tmp = Space$(1024)
        Worked = GetPrivateProfileString(Section, ParamName, ParamDefault, Tmp, Len(Tmp), gsSecurityFile)

        Return Left(Tmp, CInt(Worked))
    End Function
End Module
