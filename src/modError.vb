''' <summary>
''' Formats an error report with timestamp, module, routine, line number and message, echoes it to
''' the debug output and appends it to a log file named after the assembly in the application
''' folder. WriteToErrorLog returns True once the report is written and False if any step throws, so
''' logging never raises inside a caller's Catch.
''' </summary>
Module modError
    Public gsErrorLogFile As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & "_ErrorLog.txt"

    Public Function WriteToErrorLog(sModulemName As String, sRoutine As String, sText As String, Optional ERL As Long = 0) As Boolean
        WriteToErrorLog = False
        Try

            Dim sMsg As String = ""
            sMsg &= "Date/Time: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbNewLine
            sMsg &= "Module Name: " & sModulemName & vbNewLine
            sMsg &= "Routine: " & sRoutine & vbNewLine
            sMsg &= "Line Number: " & ERL & vbNewLine
            sMsg &= "Message: " & sText & vbNewLine
            sMsg &= "----------------------------------------------" & vbNewLine & vbNewLine
            Debug.Print(sMsg)

            Dim oFInfo As New System.IO.FileInfo(gsErrorLogFile)
            Dim oSWriter As System.IO.StreamWriter
            If oFInfo.Exists Then
                oSWriter = System.IO.File.AppendText(gsErrorLogFile)
            Else
                oSWriter = System.IO.File.CreateText(gsErrorLogFile)
            End If
            ' With the separator's two newlines, this extra newline leaves blank lines between
            ' entries.
            oSWriter.Write(sMsg & vbNewLine)
            oSWriter.Flush()
            oSWriter.Close()
            oSWriter = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
