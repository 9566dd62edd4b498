''' <summary>
''' Lets the user edit the visualizer's drawing options and keeps them in My.Settings. LoadSettings
''' copies each stored setting into its numeric up-down, check box, radio button or colour button,
''' and SaveSettings copies the same controls back and persists them. A chosen colour lives only in
''' its button's BackColor, set through the shared getBtnColor picker, until SaveSettings runs. Some
''' handlers keep dependent controls in step or warn about a value, and they also fire when
''' LoadSettings assigns a value that changes a control. The start button saves first, then builds
''' and shows the Visualizer form modally; other buttons open GeoAlgorithms or the main form's
''' manual superimpose.
''' </summary>
Public Class FormVisualizerOptions

    'radb- raddiobutton  


    Private Sub RadbOutColFixed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadbOutColFixed.CheckedChanged
        ' Only the checked side acts. Switching to fixed colour enables the outline colour button,
        ' and switching back to dynamic is left to RadbOutColDynamic_CheckedChanged.
        If RadbOutColFixed.Checked Then
            btnOutlineColor.Enabled = True
        End If
    End Sub

    Private Sub RadbOutColDynamic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadbOutColDynamic.CheckedChanged

        ' With dynamic outline colour the picker is disabled, but its BackColor is kept and is
        ' still saved as OutlineColor.
        If RadbOutColDynamic.Checked Then
            btnOutlineColor.Enabled = False

        End If
    End Sub

    Private Sub FormVisualizerOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load



    End Sub

    Private Sub chkbShowSpInfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbShowSpInfo.CheckedChanged
        ' The group's enabled state tracks this box in both directions, so setting Checked in
        ' LoadSettings also updates GroupBox1 whenever the stored value differs from the current
        ' state.
        If chkbShowSpInfo.Checked Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False

        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The dialog result is not checked. The chosen folder is only kept in
        ' FolderBrowserDialog1.SelectedPath, which LoadSettings seeds with the current directory.
        FolderBrowserDialog1.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.ShowDialog()
    End Sub

    Private Sub btnCentroidColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentroidColor.Click
        getBtnColor(sender)
    End Sub
    ''' <summary>
    ''' Shared by every colour button. Compo is late-bound, so the sender must expose a BackColor
    ''' property. ColorDialog1 keeps its last colour between calls, and a cancelled pick leaves the
    ''' button as it was.
    ''' </summary>
    Sub getBtnColor(ByVal Compo)
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Compo.backcolor = ColorDialog1.Color
        End If

    End Sub

    Private Sub btnRadiLColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadiLColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnPointNumberColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPointNumberColor.Click
        getBtnColor(sender)

    End Sub

    Private Sub btnOutlineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutlineColor.Click
        getBtnColor(sender)

    End Sub

    Private Sub btnBgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnMaxLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaxLineColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnMinLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinLineColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnWidestLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWidestLineColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnTrackLinesColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrackLinesColor.Click
        getBtnColor(sender)

    End Sub

    Private Sub btnTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextColor.Click
        getBtnColor(sender)

    End Sub

    Private Sub btnPointOutlineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPointOutlineColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Visualizer.Visualize()
        Visualizer.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs through the tabs in order, writing each setting into its control. NumericUpDown.Value
    ''' throws when a stored number falls outside the control's Minimum and Maximum. Because one Try
    ''' covers everything, the first failure skips every later assignment, and those controls keep
    ''' their previous values. The failure is reported through Form_main.ErShow.
    ''' </summary>
    Public Sub LoadSettings()

        Try


            numUDCellWidth.Value = My.Settings.CellSizeX
            NumUDCellHeight.Value = My.Settings.CellSizeY


            'Specimen Info Tab


            chkbShowSpInfo.Checked = My.Settings.ShowSpInfo

            'Centroid
            chkbShowCentroid.Checked = My.Settings.ShowCentroid
            ' The outline width must be set before the point outline width further down, because
            ' NumUDPointOutlineWidth_ValueChanged compares the two.
            NumUDCentroidWidth.Value = My.Settings.CentroidWidth
            btnCentroidColor.BackColor = My.Settings.CentroidColor

            'Radial Lines
            chkbShowRadialLines.Checked = My.Settings.ShowRadLines
            NumUDRadiLinewidth.Value = My.Settings.RadialLineWidth
            btnRadiLColor.BackColor = My.Settings.RadialLineColor

            'PointNumber
            chkbShowPointNumber.Checked = My.Settings.ShowPointNum
            NumUDPointNumberSize.Value = My.Settings.PointNumberWidth
            btnPointNumberColor.BackColor = My.Settings.PointNumberColor

            ' Shape tab
            ' Shape outline
            RadbOutColDynamic.Checked = My.Settings.ColorDynamic
            NumUDOutLWidth.Value = My.Settings.OutlineWidth

            btnOutlineColor.BackColor = My.Settings.OutlineColor
            btnBgColor.BackColor = My.Settings.BgColor
            radbOutlineCont.Checked = My.Settings.ShapePolygon

            'Point outline

            chkbShowPointOutline.Checked = My.Settings.PointOutline
            ' Restoring the stored value raises NumUDPointOutlineWidth_ValueChanged. The handler's
            ' comparison with My.Settings.PointOutlineWidth keeps the warning from showing here.
            NumUDPointOutlineWidth.Value = My.Settings.PointOutlineWidth
            btnPointOutlineColor.BackColor = My.Settings.PointOutlineColor

            ' Max line
            chkbShowMaxLine.Checked = My.Settings.MaxLine
            NumUDMaxLine.Value = My.Settings.MaxLineWidth
            btnMaxLineColor.BackColor = My.Settings.MaxLineColor


            ''' min line
            chkbShowMinLine.Checked = My.Settings.MinLine
            NumUDMinLine.Value = My.Settings.MinLineWidth
            btnMinLineColor.BackColor = My.Settings.MinLineColor

            ' Widest line
            chkbShowWidestLine.Checked = My.Settings.WidestLine
            NumUDWidestLine.Value = My.Settings.WidestLineWidth
            btnWidestLineColor.BackColor = My.Settings.WidestLineColor

            ' Track Lines
            chkbTrackLines.Checked = My.Settings.TrackLines
            NumUDTrackLinesWidth.Value = My.Settings.TrackLinesWidth
            btnTrackLinesColor.BackColor = My.Settings.TrackLinesColor

            ' The range is kept as free text, and nothing here parses or checks it.
            txtbTrackLines.Text = My.Settings.TrackLinesRange

            'Convert cartes to comp
            chkbConvertCartesiantocomp.Checked = My.Settings.ConvertCartesToComp

            'functions
            chkbConvertCartesiantocomp.Checked = My.Settings.ConvertCartesToComp

            ' ' text
            btnTextColor.BackColor = My.Settings.TextColor
            NumUDTextSize.Value = My.Settings.TextSize

            chkbFunShOrgShp.Checked = My.Settings.FunShowOriginalShape

            btnSuperImpReferenceColor.BackColor = My.Settings.SuperImpRefColor
            btnSuperImpShapeColor.BackColor = My.Settings.SuperImpShapeColor
            btnSupImpbgColor.BackColor = My.Settings.SuperImpBgColor

            ' A stored value above 1 that changes the control fires
            ' NumUDGeoPointWidth_ValueChanged, so its quality message can appear while settings
            ' load.
            NumUDGeoPointWidth.Value = My.Settings.GeoAlgPointWidth
            btnGeoBgColor.BackColor = My.Settings.GeoAlgBgColor
            btnGeoForeColor.BackColor = My.Settings.GeoAlgForeColor

            ' Font and font style are not restored from settings; both combo boxes always start at
            ' their first entry.
            cmboFont.SelectedIndex = 0
            cmboFontStyle.SelectedIndex = 0
            FolderBrowserDialog1.SelectedPath = CurDir()
        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Writes each control back to the setting it was loaded from, then calls My.Settings.Save to
    ''' persist them. If an assignment throws, Save is skipped. The settings written before the
    ''' failure stay changed in memory but are not persisted.
    ''' </summary>
    Public Sub SaveSettings()

        Try
            'Cell size
            My.Settings.CellSizeX = numUDCellWidth.Value
            My.Settings.CellSizeY = NumUDCellHeight.Value

            'Specimen Info Tab


            My.Settings.ShowSpInfo = chkbShowSpInfo.Checked

            'Centroid
            My.Settings.ShowCentroid = chkbShowCentroid.Checked
            My.Settings.CentroidWidth = NumUDCentroidWidth.Value
            My.Settings.CentroidColor = btnCentroidColor.BackColor
            'Radial Lines
            My.Settings.ShowRadLines = chkbShowRadialLines.Checked
            My.Settings.RadialLineWidth = NumUDRadiLinewidth.Value
            My.Settings.RadialLineColor = btnRadiLColor.BackColor
            'PointNumber
            My.Settings.ShowPointNum = chkbShowPointNumber.Checked
            My.Settings.PointNumberWidth = NumUDPointNumberSize.Value
            My.Settings.PointNumberColor = btnPointNumberColor.BackColor


            ' Shape tab
            ' Shape outline
            My.Settings.ColorDynamic = RadbOutColDynamic.Checked
            My.Settings.OutlineWidth = NumUDOutLWidth.Value
            My.Settings.OutlineColor = btnOutlineColor.BackColor
            My.Settings.BgColor = btnBgColor.BackColor
            My.Settings.ShapePolygon = radbOutlineCont.Checked
            'Point outline
            My.Settings.PointOutline = chkbShowPointOutline.Checked
            My.Settings.PointOutlineWidth = NumUDPointOutlineWidth.Value
            My.Settings.PointOutlineColor = btnPointOutlineColor.BackColor
            ' Max line
            My.Settings.MaxLine = chkbShowMaxLine.Checked
            My.Settings.MaxLineWidth = NumUDMaxLine.Value
            My.Settings.MaxLineColor = btnMaxLineColor.BackColor
            ''' min line
            My.Settings.MinLine = chkbShowMinLine.Checked
            My.Settings.MinLineWidth = NumUDMinLine.Value
            My.Settings.MinLineColor = btnMinLineColor.BackColor

            ' Widest line
            My.Settings.WidestLine = chkbShowWidestLine.Checked
            My.Settings.WidestLineWidth = NumUDWidestLine.Value
            My.Settings.WidestLineColor = btnWidestLineColor.BackColor

            ' Track Lines
            My.Settings.TrackLines = chkbTrackLines.Checked
            My.Settings.TrackLinesWidth = NumUDTrackLinesWidth.Value
            My.Settings.TrackLinesColor = btnTrackLinesColor.BackColor
            My.Settings.TrackLinesRange = txtbTrackLines.Text
            'Convert cartes to comp
            My.Settings.ConvertCartesToComp = chkbConvertCartesiantocomp.Checked
            'functions
            My.Settings.ConvertCartesToComp = chkbConvertCartesiantocomp.Checked
            ' ' text
            My.Settings.TextColor = btnTextColor.BackColor
            My.Settings.TextSize = NumUDTextSize.Value
            My.Settings.FunShowOriginalShape = chkbFunShOrgShp.Checked
            My.Settings.SuperImpRefColor = btnSuperImpReferenceColor.BackColor
            My.Settings.SuperImpShapeColor = btnSuperImpShapeColor.BackColor
            My.Settings.SuperImpBgColor = btnSupImpbgColor.BackColor
            My.Settings.GeoAlgPointWidth = NumUDGeoPointWidth.Value
            My.Settings.GeoAlgBgColor = btnGeoBgColor.BackColor
            My.Settings.GeoAlgForeColor = btnGeoForeColor.BackColor

            ' Until this call, every assignment above affects only the in-memory settings for this
            ' run.
            My.Settings.Save()
        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
        End Try

    End Sub


    Private Sub btnStartVisualizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartVisualizer.Click

        Try
            ' Saving first means My.Settings holds what is on screen when Visualize runs. A
            ' failure in Visualize or in the dialog lands in the same catch and is shown through
            ' ErShow.
            SaveSettings()
            ' Visualize is called on the default Visualizer instance before ShowDialog, so the
            ' form is prepared before it is displayed modally.
            Visualizer.Visualize()
            Visualizer.ShowDialog()
        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)

        End Try

    End Sub

    Private Sub btnSaveSettings1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSettings1.Click
        SaveSettings()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closes without calling SaveSettings, so edits not saved with a save button are not
        ' written to My.Settings.
        Me.Close()
    End Sub

    Private Sub btnSuperImpReferenceColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuperImpReferenceColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnSuperImpShapeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuperImpShapeColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub NumUDPointOutlineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDPointOutlineWidth.ValueChanged
        ' Warns only when the point outline width exceeds the shape outline width and also differs
        ' from the stored value. For example, with a shape outline of 2 and a stored point outline
        ' of 3, loading 3 stays silent, but changing it to 4 warns. The value is not rejected; it
        ' is only reported.
        If NumUDPointOutlineWidth.Value > NumUDOutLWidth.Value And NumUDPointOutlineWidth.Value <> My.Settings.PointOutlineWidth Then
            Form_main.ErShow("Point Outline is greater than the width of the point")
        End If

    End Sub

    Private Sub btnGeoForeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeoForeColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub btnGeoBgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeoBgColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GeoAlgorithms.ShowDialog()
    End Sub

    Private Sub Button3_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Runs the main form's menu handler directly, passing Nothing for sender and event args,
        ' so that handler must not depend on either.
        Form_main.ManualSuperImposeToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub btnSupImpbgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupImpbgColor.Click
        getBtnColor(sender)
    End Sub

    Private Sub NumUDGeoPointWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDGeoPointWidth.ValueChanged
        ' Values of 1 or less pass silently, and any value above 1 shows the message on every
        ' change. The value itself is still accepted.
        If NumUDGeoPointWidth.Value > 1 Then
            MessageBox.Show("Numbers bigger than 1 will reduce the quality of the produced shapes")
        End If

    End Sub
End Class
