''' <summary>
''' Lets the user choose how geometric algorithms are shown: it saves the list selection to
''' settings, tells the Visualizer form to show all algorithms or the selected one, then brings that
''' form up. The two radio buttons disable or enable the list, and every handler reports exceptions
''' through Form_main.ErShow.
''' </summary>
Public Class GeoAlgorithms

    'Button Start
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            ''''Select the Algorithms Show Mode
            My.Settings.GeoAlgNumIndex = ListBox1.SelectedIndex
            ' Saving here lets the load handler restore this choice the next time the form opens.
            My.Settings.Save()
            ' Call the visualizer with the selected algorithm
            If (radbShAllAlg.Checked) Then
                ' If neither option is checked, Fun is skipped but the visualizer is still shown
                ' below.
                Visualizer.Fun("all")
            ElseIf radbShSeleAlg.Checked Then

                Visualizer.Fun("Selected")
            End If
            ''' Start the visualizer
            Visualizer.Show()
            Visualizer.Focus()

        Catch ex As Exception
            Form_main.ErShow("Error:" + ex.Message)
        End Try
    End Sub

    Private Sub GeoAlgorithms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Icon = Form_main.Icon
            ListBox1.SelectedIndex = 1
            ' A saved index outside the list's range makes this throw, so the catch reports it and
            ' item 1 stays selected.
            ListBox1.SelectedIndex = My.Settings.GeoAlgNumIndex
        Catch ex As Exception
            Form_main.ErShow("Error:" + ex.Message)
        End Try
    End Sub

    Private Sub radbShAllAlg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbShAllAlg.CheckedChanged
        Try
            If (radbShAllAlg.Checked) Then
                ' The other button's handler turns the list back on.
                ListBox1.Enabled = False
            End If
        Catch ex As Exception
            Form_main.ErShow("Error:" + ex.Message)
        End Try
    End Sub

    Private Sub radbShSeleAlg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbShSeleAlg.CheckedChanged
        Try
            If radbShSeleAlg.Checked Then
                ListBox1.Enabled = True
            End If
        Catch ex As Exception
            Form_main.ErShow("Error:" + ex.Message)
        End Try
    End Sub
End Class
