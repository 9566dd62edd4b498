''' <summary>
''' On load, shows the product name and, on the next line, the application version in Label1.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.ProductName & vbNewLine & "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
