''' <summary>
''' Modal picker of running process names. LoadTheForm fills the list, preselects the name passed in
''' and waits on the dialog. It copies the choice back through the ByRef argument only when Ok or a
''' double-click closed the dialog with a row selected.
''' </summary>
Public Class frmProcessSelector
    Private msModuleName As String = "frmProcessSelector"
    Private mbOK As Boolean = False

    ''' <summary>
    ''' Lists the running processes; Ok hands the picked name back in sProcessName.
    ''' </summary>
    Public Function LoadTheForm(ByRef sProcessName As String) As Boolean
        LoadTheForm = False
        Try
            mbOK = False
            lstProcesses.Items.Clear()
            For Each oProcess As Process In Process.GetProcesses()
                ' Several processes can share a name, so each name is listed once.
                If Not lstProcesses.Items.Contains(oProcess.ProcessName) Then lstProcesses.Items.Add(oProcess.ProcessName)
            Next
            lstProcesses.SelectedItem = sProcessName
            Me.ShowDialog()
            ' mbOK is True only after cmdOk_Click found a selection, so SelectedItem is set here.
            ' On Cancel, sProcessName keeps its value.
            If mbOK Then sProcessName = lstProcesses.SelectedItem.ToString
            LoadTheForm = mbOK
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click, lstProcesses.DoubleClick
        If lstProcesses.SelectedIndex < 0 Then Exit Sub
        mbOK = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        mbOK = False
        Me.Close()
    End Sub
End Class
