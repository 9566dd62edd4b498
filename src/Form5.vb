''' <summary>
''' Clicking Button1 calls Form_main.calculatePerimeter first and only then closes this form.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form_main.calculatePerimeter()
        Me.Close()
    End Sub
End Class
