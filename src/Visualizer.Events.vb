' Keeps keyboard focus on Panel1, both when the form loads and whenever the panel is clicked, and
' gives this window the same icon as the main form.
Partial Public Class Visualizer

    Private Sub Visualizer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Focus()
        Me.Icon = My.Forms.Form_main.Icon
    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Me.Panel1.Focus()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
