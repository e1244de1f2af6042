''' <summary>
''' Fills the About box's caption and labels from the assembly's product name, version and
''' description when the form loads; any failure is logged and the designer's texts stay.
''' </summary>
Public Class frmAbout
    Private msModuleName As String = "frmAbout"

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = "About " & My.Application.Info.ProductName
            lblProductName.Text = My.Application.Info.ProductName
            lblVersion.Text = "Version " & My.Application.Info.Version.ToString
            lblDescription.Text = My.Application.Info.Description
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmAbout_Load", ex.Message, Erl)
        End Try
    End Sub
End Class
