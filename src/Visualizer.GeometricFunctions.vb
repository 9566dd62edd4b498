' Renders one shape through 88 numbered dot-generating formulas, one PictureBox tile per formula,
' and places the tiles in Panel1 of the Visualizer form. Fun reads the tile size, colours and
' switches from FormVisualizerOptions and validates the text in Form_main.TextBox1. It takes the
' first specimen that follows an "LM=" marker, parses it into x/y pairs and passes them through
' StandardizeShape. For each tile it gets the centroid from ComputeCentroid and lets a Select Case
' on FunEnd scatter dots built from point pairs or angular sweeps. It can then overlay the
' original points, centroid and outline and save the tile as a BMP. The class-level pbCounter and
' seriPB are shared with the rest of the class, and pbCounter is reset to zero on both the normal
' and the error exit.
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Partial Public Class Visualizer

    ''' <summary>
    ''' WhatToDo selects the run mode. "all" draws 88 tiles, one for each Case below, and "Selected"
    ''' draws one tile using the formula at the selected position of GeoAlgorithms.ListBox1. Any
    ''' other string leaves FunStart at 0, so the tile loop runs zero times and only the progress
    ''' bar is shown and closed before the form appears.
    ''' </summary>
    Sub Fun(ByVal WhatToDo As String)
        Dim TextNum As String = ""
        ' FunStart is both the tile count and the upper bound of the tile loop. FunEnd is the
        ' formula number the Select Case matches; it is advanced by one after each tile, so in
        ' "all" mode tile n uses Case n.
        Dim FunStart, FunEnd As Integer
        If WhatToDo = "all" Then
            ' FunEnd starts at 1 and rises by one per tile, so the 88 passes run Case 1 through
            ' Case 88 in order.
            FunStart = 88
            FunEnd = 1
        ElseIf WhatToDo = "Selected" Then
            FunStart = 1
            ' SelectedIndex is zero-based while the cases start at 1, hence the + 1. With nothing
            ' selected SelectedIndex is -1, so FunEnd becomes 0, no Case matches and the tile gets
            ' only the overlay drawing.
            FunEnd = GeoAlgorithms.ListBox1.SelectedIndex + 1
        End If

        ' Index into getBX and getBY while tokens are being paired. It is reset to zero after each
        ' parse, so every pass refills the arrays from slot 0.
        Dim lineCounter As Integer = 0
        Dim xCenter, yCenter As Decimal
        ' Parsed x and y tokens, still held as strings. Slots run from 0 to 100000, so a specimen
        ' with more than 100001 pairs raises an index error, which the Catch block reports.
        Dim getBX(100000), getBY(100000) As String
        ' Whole-pixel copies of the standardized points, used only for the closing outline
        ' polygon.
        Dim CenterPoints() As Point
        ' xPosition and yPosition are the top-left corner of the next tile inside Panel1. extraxy
        ' is where that tile's right edge would fall.
        Dim extraxy, xPosition, yPosition As Integer
        ' Split replaces this array on every pass, so the initial 100001-element allocation does
        ' not cap the token count.
        Dim getStringArray(100000) As String
        Dim GeoAlgText() As String
        Dim temp, filename As String
        Dim CentroidWidth As Integer
        Dim AlgColor As Color
        ' Only the first entry is read in this method, as the outline colour when the fixed-colour
        ' option is off.
        Dim ColorArray As Object() = New Object() {Color.DarkOrange, Color.Blue, Color.Brown, Color.ForestGreen, Color.DarkOrange, Color.DarkOliveGreen, Color.DarkRed, Color.Green}

        ' Width is assigned from a text box through an implicit string-to-number conversion. This
        ' runs before the Try, so non-numeric text raises an exception that this method does not
        ' handle.
        Width = FormVisualizerOptions.txtbFormSize.Text
        ' NumericUpDown values are Decimal, and Convert.ToInt32 rounds halves to even, so 4.5
        ' becomes 4 and 5.5 becomes 6.
        CentroidWidth = Convert.ToInt32(FormVisualizerOptions.NumUDCentroidWidth.Value)
        ' The outline takes the colour Visualize gives the first specimen.
        AlgColor = If(FormVisualizerOptions.RadbOutColFixed.Checked, FormVisualizerOptions.btnOutlineColor.BackColor, CType(ColorArray(0), Color))
        If FormVisualizerOptions.chkbMaximizeForm.Checked = True Then
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Tile size in pixels. It sizes each PictureBox, the Bitmap drawn into it and the image
        ' written when saving.
        pbSizeX = Convert.ToInt32(FormVisualizerOptions.numUDCellWidth.Value)
        pbSizeY = Convert.ToInt32(FormVisualizerOptions.NumUDCellHeight.Value)
        ' The whole coordinate text. InputCheck inspects it twice: first with "General" outside
        ' the Try, then with "Points" inside it. If either call returns True the method stops
        ' before any tile is drawn.
        temp = Form_main.TextBox1.Text
        If Form_main.InputCheck(temp, "General", 0) = True Then Exit Sub
        Try


            If Form_main.InputCheck(temp, "Points", 0) = True Then Exit Sub
            ' Splitting on "LM=" followed by digits drops every marker. Element 0 is whatever
            ' precedes the first marker and element 1 is the first specimen, so "LM=3 1 2 3 4 5 6
            ' LM=3 ..." gives " 1 2 3 4 5 6 " at index 1. With no marker the array has a single
            ' element, and reading index 1 throws into the Catch.
            GeoAlgText = Regex.Split(temp, "LM=[0-9]+")


            ' The bar runs from 1 to FunStart + 1 and gains one step per tile, so after the last
            ' tile it sits exactly at Maximum. In "all" mode that is 1 to 89.
            ProgressBar.ProgressBar1.Maximum = FunStart + 1
            ProgressBar.ProgressBar1.Minimum = 1
            ProgressBar.ProgressBar1.Value = 1
            ' Centres the bar over Form_main. With Form_main at X 100, 800 wide, and a 300-wide
            ' bar, X is 100 + (800 - 300) / 2 = 350; the same rule applies vertically.
            ProgressBar.Location = New Point(Form_main.Location.X + (Form_main.Width - ProgressBar.Width) / 2, Form_main.Location.Y + (Form_main.Height - ProgressBar.Height) / 2)
            ProgressBar.Show()

            Dim strNewArray(GeoAlgText.Length - 1) As String
            ' Fresh array with FunStart + 1 slots, indices 0 to FunStart. pbCounter indexes it and
            ' starts from 0 because both exits reset it, so tile k fills slot k - 1.
            ReDim seriPB(FunStart)
            strNewArray(0) = "0"


            ' Each pass builds one tile from the same first specimen.
            For shapeCounter = 1 To FunStart
                ' The result of myConverter is stored back into GeoAlgText(1). From the second
                ' pass on, it receives its own earlier output rather than the raw split text.
                GeoAlgText(1) = myConverter(GeoAlgText(1))
                ' Trimming removes the spaces the regex split leaves at both ends; otherwise Split
                ' would yield empty first and last tokens and shift every x/y pairing.
                GeoAlgText(1) = GeoAlgText(1).Trim
                ' Splitting on a single space yields alternating x and y tokens only when the
                ' values are separated by exactly one space. Every two tokens form one point.
                getStringArray = Split(GeoAlgText(1), " ")

                ' Steps two tokens at a time and stops at Length - 2, so an odd trailing token is
                ' ignored. Seven tokens give pairs starting at 0, 2 and 4, and token 6 is dropped.
                For counter2 = 0 To getStringArray.Length - 2 Step 2
                    getBX(lineCounter) = getStringArray(counter2)
                    getBY(lineCounter) = getStringArray(counter2 + 1)

                    lineCounter += 1
                Next counter2

                lineCounter = 0

                ' Length \ 2 counts whole pairs, so 9 tokens give four slots for the four parsed
                ' pairs, as in the loop above.
                ReDim CenterPoints(getStringArray.Length \ 2 - 1)
                ReDim CoordXScaled(getStringArray.Length \ 2 - 1)
                ReDim CoordYScaled(getStringArray.Length \ 2 - 1)

                ' Copies the tokens into the class-level coordinate arrays. ReDim without Preserve
                ' has just cleared them, so nothing from the previous pass survives.
                For counter3 As Integer = 0 To getStringArray.Length \ 2 - 1
                    CoordXScaled(counter3) = getBX(counter3)
                    CoordYScaled(counter3) = getBY(counter3)
                Next counter3

                ' Mirrors the y values around the first point's y, turning upward-positive input
                ' into the downward-positive y of GDI+ drawing. Each y(i) = y(i-1) - (raw(i) -
                ' raw(i-1)), which unrolls to 2 × raw(0) - raw(i). For example, raw y 10, 15, 5
                ' become 10, 5, 15. The x values are copied unchanged.
                If FormVisualizerOptions.chkbConvertCartesiantocomp.Checked = True Then
                    CoordXScaled(0) = getBX(0)
                    CoordYScaled(0) = getBY(0)

                    For counter4 As Integer = 1 To getStringArray.Length \ 2 - 1
                        CoordYScaled(counter4) = CoordYScaled(counter4 - 1) - (CDec(getBY(counter4)) - CDec(getBY(counter4 - 1)))
                        CoordXScaled(counter4) = getBX(counter4)
                    Next counter4
                End If
                ' StandardizeShape receives both arrays and the tile number. Arrays are
                ' references, so any element changes it makes are what the rest of this pass
                ' draws, including the centroid and every formula.
                StandardizeShape(CoordXScaled, CoordYScaled, shapeCounter)

                ' Built after StandardizeShape so the outline polygon matches the drawn points.
                ' Each coordinate is converted to a whole pixel.
                For counter5 As Integer = 0 To getStringArray.Length \ 2 - 1
                    CenterPoints(counter5) = New Point(Convert.ToInt32(CoordXScaled(counter5)), Convert.ToInt32(CoordYScaled(counter5)))
                Next counter5

                ' Each tile is a new PictureBox stored at seriPB(pbCounter) and added to Panel1
                ' next to the tiles of earlier passes.
                seriPB(pbCounter) = New PictureBox
                With seriPB(pbCounter)
                    .BorderStyle = BorderStyle.FixedSingle
                    ' The tile background and the Panel1 background both come from btnGeoBgColor,
                    ' so gaps between tiles match the tiles themselves.
                    .BackColor = FormVisualizerOptions.btnGeoBgColor.BackColor
                    .Width = pbSizeX
                    .Height = pbSizeY
                End With

                ' Wrapping example: in a Panel1 500 pixels wide with 200-pixel tiles, tiles go at
                ' x 0 and 200. The third would end at 600 > 500, so it moves to x 0 one tile
                ' height lower.
                extraxy = pbSizeX + xPosition
                Panel1.BackColor = FormVisualizerOptions.btnGeoBgColor.BackColor
                ' The first tile never wraps, so a tile wider than the panel still starts in the
                ' top row instead of leaving that row empty. xPosition and yPosition are locals,
                ' so each call lays out from the panel's top-left corner.
                If extraxy > Panel1.Width And shapeCounter <> 1 Then
                    xPosition = 0
                    yPosition += pbSizeY
                End If
                seriPB(pbCounter).Location = New Point(xPosition, yPosition)
                Panel1.Controls.Add(seriPB(pbCounter))

                ' The cursor advances by one tile width after every placement, whether or not this
                ' tile wrapped.
                xPosition = xPosition + pbSizeX
                ' The Bitmap becomes the tile's BackgroundImage, and all drawing goes into it
                ' through g. It is not disposed here because the PictureBox keeps displaying it.
                ' Its pixels start transparent, which matters when the tile is saved.
                Dim bmp As New Bitmap(seriPB(pbCounter).Width, seriPB(pbCounter).Height)
                seriPB(pbCounter).BackgroundImage = bmp
                Dim g As Graphics = Graphics.FromImage(bmp)

                ' Brushes and pens are built from option-button BackColor values on every pass and
                ' disposed at the end of the pass.
                Dim CentroidBrush As New SolidBrush(FormVisualizerOptions.btnCentroidColor.BackColor)
                Dim GeoPointBrush As New SolidBrush(FormVisualizerOptions.btnGeoForeColor.BackColor)
                Dim RLColor As Color = FormVisualizerOptions.btnRadiLColor.BackColor

                ' Quality settings are applied before any drawing, so the original points,
                ' generated dots and outline all get antialiased edges.
                g.CompositingQuality = CompositingQuality.HighQuality
                g.SmoothingMode = SmoothingMode.HighQuality
                g.PixelOffsetMode = PixelOffsetMode.HighQuality
                g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                ' Pen for the ring around original points when point outlines are enabled. Its
                ' width comes from NumUDPointOutlineWidth.
                Dim pOLColor As New Pen(FormVisualizerOptions.btnPointOutlineColor.BackColor)
                pOLColor.Width = Convert.ToSingle(FormVisualizerOptions.NumUDPointOutlineWidth.Value)
                Dim pen1 As New Pen(RLColor)
                pen1.DashCap = Drawing2D.DashCap.Round
                pen1.Width = Convert.ToSingle(FormVisualizerOptions.NumUDRadiLinewidth.Value)

                ' Draws the original points beneath the generated dots. Each is a disk
                ' NumUDOutLWidth wide centred on the point, so with width 6 a point at (100, 50)
                ' fills the square from (97, 47) to (103, 53). The same disks are filled again
                ' after the Select Case, on top of the dots.
                If FormVisualizerOptions.radbOutlinePoints.Checked = True And FormVisualizerOptions.chkbFunShOrgShp.Checked = True Then
                    For CtrOut As Integer = 0 To getStringArray.Length \ 2 - 1
                        g.FillEllipse(GeoPointBrush, New Rectangle(Convert.ToInt32(CoordXScaled(CtrOut) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(CoordYScaled(CtrOut) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), FormVisualizerOptions.NumUDOutLWidth.Value, FormVisualizerOptions.NumUDOutLWidth.Value))
                        ' The ring uses the same square as the disk, so its stroke sits on the
                        ' disk's edge.
                        If FormVisualizerOptions.chkbShowPointOutline.Checked = True Then
                            g.DrawEllipse(pOLColor, New Rectangle(Convert.ToInt32(CoordXScaled(CtrOut) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(CoordYScaled(CtrOut) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), FormVisualizerOptions.NumUDOutLWidth.Value, FormVisualizerOptions.NumUDOutLWidth.Value))
                        End If
                    Next CtrOut
                End If

                ' ComputeCentroid is called separately on the x and y arrays, and many formulas
                ' below use the results as anchors. The values are recomputed on every pass, so
                ' the drift that Cases 55 and 56 apply does not carry into the next tile.
                xCenter = ComputeCentroid(CoordXScaled)
                yCenter = ComputeCentroid(CoordYScaled)

                Dim x As Decimal = 0
                Dim y As Decimal = 0
                Dim cirnum As Decimal = 30
                Dim DX(), DY() As Decimal
                Dim lastx, lasty, realx, realy, counter As Decimal
                ' dsize is the diameter of each generated dot and offset is half of it, so the box
                ' at (x - offset, y - offset) centres the dot on (x, y). With dsize 5 and a dot at
                ' (120, 60), the box corner (117.5, 57.5) becomes whole pixels (118, 58).
                Dim dsize As Integer = Convert.ToInt32(FormVisualizerOptions.NumUDGeoPointWidth.Value)
                Dim offset As Decimal = dsize / 2
                DX = CoordXScaled
                DY = CoordYScaled
                lastx = 0
                lasty = 0
                realx = 0
                realy = 0
                counter = 0
                ' Selects this tile's formula. In Cases 1 to 56, ct1 walks every point and ct2
                ' every point but the last, so n points give n × (n - 1) dots, 90 for 10 points.
                ' Cases 57 to 88 sweep angle1 over whole degrees and transform every point at each
                ' step. Trigonometric calls on ct1, ct2 or angle1 directly treat those integers as
                ' radians.
                Select Case FunEnd
                    ' Midpoint of each point pair: (100, 40) with (140, 80) gives a dot at (120,
                    ' 60).
                    Case 1
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct2)
                                y = CoordYScaled(ct1) + CoordYScaled(ct2)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Pair midpoint scaled by cos(ct1) about the tile's top-left corner. cos 0 = 1
                    ' leaves the midpoint, cos 1 ≈ 0.54 pulls it inward, and cos 2 ≈ -0.42 gives
                    ' negative coordinates that fall outside the bitmap.
                    Case 2
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordXScaled(ct2))) * Math.Cos(ct1)
                                y = (CoordYScaled(ct1) + (CoordYScaled(ct2))) * Math.Cos(ct1)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Midpoint of consecutive points ct2 and ct2 + 1, which is why ct2 must stop
                    ' at Length - 2 to stay in range. It is scaled by sin(ct1), so every dot of
                    ' the first outer pass lands at (0, 0).
                    Case 3
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct2) + (CoordXScaled(ct2 + 1))) * Math.Sin(ct1)
                                y = (CoordYScaled(ct2) + (CoordYScaled(ct2 + 1))) * Math.Sin(ct1)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The ct1 added before halving is taken off again afterwards. Points 100 and
                    ' 140 with ct1 = 3 give (100 + 140 + 3) / 2 = 121.5, and subtracting 1.5
                    ' leaves 120.
                    Case 4
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct2) + ct1
                                y = CoordYScaled(ct1) + CoordYScaled(ct2) + ct1
                                x = x / 2
                                y = y / 2

                                x = x - ((ct1) / 2)
                                y = y - (ct1 / 2)

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Pair midpoint shifted equally on both axes by ct2 × cos(ct2) / 2, pushing
                    ' dots along the diagonal. For ct2 = 3, cos 3 ≈ -0.99, which moves them about
                    ' 1.5 pixels up and left.
                    Case 5
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) + (ct2 * Math.Cos(ct2))
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) + (ct2 * Math.Cos(ct2))
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' A quarter of the pair sum plus ct1 × ct2, minus 1.5 × the centroid. For
                    ' points near the centroid c, the dot sits near (2c + ct1·ct2 - 1.5c) / 4 = c
                    ' / 8 + ct1·ct2 / 4.
                    Case 6
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct2) + (ct1 * ct2) - (xCenter * 1.5)
                                y = CoordYScaled(ct1) + CoordYScaled(ct2) + (ct1 * ct2) - (yCenter * 1.5)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Crosses axes for the partner: x mixes the ct1 point's x with the ct2 point's
                    ' y, and y does the reverse. The extra -200 on y lifts every dot by 200 / 3 ≈
                    ' 66.7 pixels after the division by 3.
                    Case 7
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordYScaled(ct2) + (ct1 * ct2) - xCenter
                                y = CoordYScaled(ct1) + CoordXScaled(ct2) + (ct1 * ct2) - (yCenter) - 200
                                x = x / 3
                                y = y / 3
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Dividing a + b/2 by 1.5 equals (2a + b) / 3, the point one third of the way
                    ' from a to b: a = 90 and b = 120 give 100.
                    Case 8
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + (CoordXScaled(ct2) / 2)
                                y = CoordYScaled(ct1) + (CoordYScaled(ct2) / 2)
                                x = x / 1.5
                                y = y / 1.5
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The * 2 and / 2 cancel, so x = a + √b; a = 50 with partner b = 100 gives 60.
                    ' A negative partner coordinate makes Math.Sqrt return NaN, and storing NaN in
                    ' the Decimal x throws, which ends the run in the Catch block.
                    Case 9
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + Math.Sqrt(CoordXScaled(ct2))) * 2
                                y = (CoordYScaled(ct1) + Math.Sqrt(CoordYScaled(ct2))) * 2
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Cases 10 to 17 share one scaling: (raw + 2c) / 2, then + c, then / 2 gives
                    ' raw / 4 + c, a quarter-size figure placed on the centroid. Here raw mixes
                    ' (a_x - b_y, a_y + b_y) with cos and sin of ct2.
                    Case 10
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) + CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct2)) + (lasty * Math.Sin(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter


                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Like Case 10, but lasty is the difference a_y - b_y. Whenever the two points
                    ' share a y value, including ct1 = ct2, lasty is 0 and only lastx moves the
                    ' dot.
                    Case 11
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) - CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct2)) + (lasty * Math.Sin(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The lastx terms take the angle ct2 and the lasty terms take ct1, so the two
                    ' parts turn at different rates.
                    Case 12
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) - CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct2)) + (lasty * Math.Sin(ct1)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(ct1)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Only the cosine on lastx in x follows ct1; every other term follows ct2.
                    Case 13
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) - CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct1)) + (lasty * Math.Sin(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Uses tangents of ct2, which reach large magnitudes near odd multiples of
                    ' π/2. For example, tan 11 ≈ -226 throws those dots far off the tile.
                    Case 14
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) - CoordYScaled(ct2)
                                x = (lastx * Math.Tan(ct2)) + (lasty * Math.Cos(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Cos(ct2)) + (lasty * Math.Tan(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Sum-based lastx and lasty, with ct1 driving the lastx terms and ct2 driving
                    ' the lasty terms.
                    Case 15
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) + CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) + CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct1)) + (lasty * Math.Sin(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct1)) + (lasty * Math.Cos(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Differs from Case 15 only in lastx being a_x - b_y.
                    Case 16
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) + CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct1)) + (lasty * Math.Sin(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct1)) + (lasty * Math.Cos(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Same trigonometry as Cases 15 and 16, with both lastx and lasty as
                    ' differences.
                    Case 17
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1) - CoordYScaled(ct2)
                                lasty = CoordYScaled(ct1) - CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct1)) + (lasty * Math.Sin(ct2)) + (2 * xCenter)
                                y = (lastx * Math.Sin(ct1)) + (lasty * Math.Cos(ct2)) + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                x = x + xCenter
                                y = y + yCenter

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Cases 18 to 20 leave the centroid out of raw but add 2c after the first
                    ' halving, which again gives raw / 4 + c. Here each ct2 point is transformed
                    ' with ct1 on the terms carrying its x and ct2 on those carrying its y, so
                    ' each point is drawn n times at different angles.
                    Case 18
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                x = (lastx * Math.Cos(ct1)) + (lasty * Math.Sin(ct2))
                                y = (lastx * Math.Sin(ct1)) + (lasty * Math.Cos(ct2))

                                x = x / 2
                                y = y / 2

                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Transforms the ct1 point with x cos + y sin and x sin + y cos of ct2. This
                    ' is not a pure rotation, but a point at the origin still lands on the
                    ' centroid.
                    Case 19
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1)
                                lasty = CoordYScaled(ct1)
                                x = (lastx * Math.Cos(ct2)) + (lasty * Math.Sin(ct2))
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(ct2))

                                x = x / 2
                                y = y / 2

                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' A true rotation of the ct1 point by ct2 radians about the tile's top-left
                    ' corner, quartered and moved by the centroid. With centroid (150, 120), point
                    ' (100, 0) at ct2 = 0 lands at (175, 120).
                    Case 20
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                lastx = CoordXScaled(ct1)
                                lasty = CoordYScaled(ct1)
                                x = (lastx * Math.Cos(ct2)) - (lasty * Math.Sin(ct2))
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(ct2))

                                x = x / 2
                                y = y / 2

                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)

                                x = x / 2
                                y = y / 2

                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Pair midpoint divided by ct1 + 1. The first point's pairs keep full size and
                    ' later points shrink toward the top-left corner; ct1 = 3 gives a quarter of
                    ' the midpoint. The + 1 keeps the divisor above zero.
                    Case 21
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct2)
                                y = CoordYScaled(ct1) + CoordYScaled(ct2)
                                x = x / (ct1 + 1)
                                y = y / (ct1 + 1)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Half the pair difference plus the centroid, since (a - b + 2c) / 2 = (a - b)
                    ' / 2 + c. For example, a = 140, b = 100 and c = 120 give 140.
                    Case 22
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) - CoordXScaled(ct2)
                                y = CoordYScaled(ct1) - CoordYScaled(ct2)
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x = (a_x + a_x) / 2 is simply the ct1 point's x, while y is the pair
                    ' midpoint, so the dots line up vertically through each point.
                    Case 23
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct1)
                                y = CoordYScaled(ct1) + CoordYScaled(ct2)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x is the ct1 point's x and y is the ct2 point's y, so the dots form a grid
                    ' of every x against every y except the last point's.
                    Case 24
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct1)
                                y = CoordYScaled(ct2) + CoordYScaled(ct2)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x is the pair midpoint and y is the ct1 point's y, giving horizontal rows of
                    ' dots.
                    Case 25
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + CoordXScaled(ct2)
                                y = CoordYScaled(ct1) + CoordYScaled(ct1)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Equals (a + b) / (2 × (ct1 + 1)) + c: the shrinking midpoint of Case 21,
                    ' moved onto the centroid.
                    Case 26
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) / (ct1 + 1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) / (ct1 + 1)
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Equals (a - b + (ct2 + 1) × c) / 8, so each later partner shifts the dot by
                    ' another eighth of the centroid, 15 pixels when c = 120.
                    Case 27
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) - CoordXScaled(ct2)) + (ct2 * xCenter)
                                y = (CoordYScaled(ct1) - CoordYScaled(ct2)) + (ct2 * yCenter)
                                x = x + xCenter
                                y = y + yCenter
                                x = x / 8
                                y = y / 8
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Like Case 27 but with the pair sum, and the centroid multiple follows ct1 on
                    ' x and ct2 on y, which stretches the figure unevenly between the axes.
                    Case 28
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) + (ct1 * xCenter)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) + (ct2 * yCenter)
                                x = x + xCenter
                                y = y + yCenter
                                x = x / 8
                                y = y / 8
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Pair sum plus an index product plus the centroid, all divided by 8. y adds
                    ' ct2 squared, so later partners sit lower in the tile.
                    Case 29
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) + (ct1 * ct2)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) + (ct2 * ct2)
                                x = x + xCenter
                                y = y + yCenter
                                x = x / 8
                                y = y / 8
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Both axes add ct2 squared, so the offset is diagonal: ct2 = 8 adds 64 / 8 =
                    ' 8 pixels each way.
                    Case 30
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) + (ct2 * ct2)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) + (ct2 * ct2)
                                x = x + xCenter
                                y = y + yCenter
                                x = x / 8
                                y = y / 8
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Subtracts ct1 squared and adds 4 and 6 centroids before dividing by 8. Apart
                    ' from the pair terms, x is offset by half the centroid and y by three
                    ' quarters of it.
                    Case 31
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) - (ct1 * ct1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) - (ct1 * ct1)
                                x = x + (4 * xCenter)
                                y = y + (6 * yCenter)
                                x = x / 8
                                y = y / 8
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Multiplies the ct1 point by ct2, so the ct2 = 0 partner gives x = (b + c) /
                    ' 8, and each later partner pushes the dot further along the ct1 point's
                    ' coordinates.
                    Case 32
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) * ct2) + CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) * ct2) + CoordYScaled(ct2)
                                x = x + xCenter
                                y = y + yCenter
                                x = x / 8
                                y = y / 8
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Cases 33 and 34 reduce to (a × trig(ct2) + b) / 4 + 0.75c. Here x uses cos
                    ' and y uses sin, so at ct2 = 0 the ct1 point counts on x but not on y.
                    Case 33
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) * Math.Cos(ct2)) + CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) * Math.Sin(ct2)) + CoordYScaled(ct2)
                                x = x + (3 * xCenter)
                                y = y + (3 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Case 33 with cos on both axes, so the ct1 point is scaled equally in x and
                    ' y.
                    Case 34
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) * Math.Cos(ct2)) + CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) * Math.Cos(ct2)) + CoordYScaled(ct2)
                                x = x + (3 * xCenter)
                                y = y + (3 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Equals (a cos ct2 - b sin ct2) / 4 + c on x, mixing the two points' x values
                    ' through one angle. y does the same with their y values and the opposite
                    ' sign.
                    Case 35
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) * Math.Cos(ct2)) - (CoordXScaled(ct2) * Math.Sin(ct2))
                                y = (CoordYScaled(ct1) * Math.Sin(ct2)) + (CoordYScaled(ct2) * Math.Cos(ct2))
                                x = x + (4 * xCenter)
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Rotates the vector (a_x, b_y) by ct2 radians, then quarters it and adds the
                    ' centroid.
                    Case 36
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) * Math.Cos(ct2)) - (CoordYScaled(ct2) * Math.Sin(ct2))
                                y = (CoordXScaled(ct1) * Math.Sin(ct2)) + (CoordYScaled(ct2) * Math.Cos(ct2))
                                x = x + (4 * xCenter)
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Pair sum scaled by sin(ct1), quartered and placed on the centroid. The first
                    ' outer pass has sin 0 = 0, so all its dots land exactly on the centroid.
                    Case 37
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) * Math.Sin(ct1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) * Math.Sin(ct1)
                                x = x + (4 * xCenter)
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x scales by sin(ct1) and y by tan(ct1). Because tan 1 ≈ 1.56 and tan 2 ≈
                    ' -2.19, y swings much further than x.
                    Case 38
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) * Math.Sin(ct1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) * Math.Tan(ct1)
                                x = x + (4 * xCenter)
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Both axes scale by tan(ct1). For ct1 = 11, tan ≈ -226 sends the dots far
                    ' beyond the tile edges.
                    Case 39
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) * Math.Tan(ct1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) * Math.Tan(ct1)
                                x = x + (4 * xCenter)
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x scales by tan(ct1) and y by atan(ct1), which stays below π/2 ≈ 1.57. y
                    ' adds one centroid instead of four, so its base offset after the division by
                    ' 4 is c / 4.
                    Case 40
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) * Math.Tan(ct1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) * Math.Atan(ct1)
                                x = x + (4 * xCenter)
                                y = y + yCenter
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Axes reversed relative to Case 40: atan on x with one centroid, tan on y
                    ' with four.
                    Case 41
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + CoordXScaled(ct2)) * Math.Atan(ct1)
                                y = (CoordYScaled(ct1) + CoordYScaled(ct2)) * Math.Tan(ct1)
                                x = x + xCenter
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Pair differences scaled by tan(ct1) and placed on the centroid. When ct1 =
                    ' ct2, or on the whole first outer pass where tan 0 = 0, the dot lands exactly
                    ' on the centroid.
                    Case 42
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) - CoordXScaled(ct2)) * Math.Tan(ct1)
                                y = (CoordYScaled(ct1) - CoordYScaled(ct2)) * Math.Tan(ct1)
                                x = x + (4 * xCenter)
                                y = y + (4 * yCenter)
                                x = x / 4
                                y = y / 4
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Cases 43 to 51 combine the ct1 point with half of one of its coordinates,
                    ' add or subtract a partner coordinate, divide by 2.5 and shift. Here x = (1.5
                    ' a_x - b_x) / 2.5 + 0.8 × xCenter, and y starts from 0.5 a_y - b_y.
                    Case 43
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordXScaled(ct1) / 2)) - CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) - (CoordYScaled(ct1) / 2)) - CoordYScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (xCenter - 0.2 * xCenter)
                                y = y + (yCenter + 0.2 * xCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Same as Case 43, except that y takes half the ct1 point's x instead of half
                    ' its y.
                    Case 44
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordXScaled(ct1) / 2)) - CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) - (CoordXScaled(ct1) / 2)) - CoordYScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (xCenter - (0.2 * xCenter))
                                y = y + (yCenter + (0.2 * xCenter))
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x adds half the ct1 point's y, which ties horizontal position to vertical.
                    Case 45
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordYScaled(ct1) / 2)) - CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) - (CoordYScaled(ct1) / 2)) - CoordYScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (xCenter - 0.2 * xCenter)
                                y = y + (yCenter + 0.2 * xCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Both cross terms appear: x gains half the point's y and y loses half the
                    ' point's x.
                    Case 46
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordYScaled(ct1) / 2)) - CoordXScaled(ct2)
                                y = (CoordYScaled(ct1) - (CoordXScaled(ct1) / 2)) - CoordYScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (xCenter - 0.2 * xCenter)
                                y = y + (yCenter + 0.2 * xCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Like Case 46, but the partner is subtracted across axes: x subtracts the
                    ' partner's y and y subtracts the partner's x.
                    Case 47
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordYScaled(ct1) / 2)) - CoordYScaled(ct2)
                                y = (CoordYScaled(ct1) - (CoordXScaled(ct1) / 2)) - CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (xCenter - 0.2 * xCenter)
                                y = y + (yCenter + 0.2 * xCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Adds the cross-axis partner instead of subtracting it, and uses a smaller
                    ' shift than Cases 43 to 47.
                    Case 48
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) + (CoordYScaled(ct1) / 2)) + CoordYScaled(ct2)
                                y = (CoordYScaled(ct1) - (CoordXScaled(ct1) / 2)) + CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (0.2 * xCenter)
                                y = y + (0.2 * xCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x subtracts half the ct1 point's y as well as the partner's y; y mirrors
                    ' this with x values. The shift is a whole centroid.
                    Case 49
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) - (CoordYScaled(ct1) / 2) - CoordYScaled(ct2)
                                y = CoordYScaled(ct1) - (CoordXScaled(ct1) / 2) - CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + xCenter
                                y = y + xCenter
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Case 49 with the cross-axis partner added instead of subtracted.
                    Case 50
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) - (CoordYScaled(ct1) / 2) + CoordYScaled(ct2)
                                y = CoordYScaled(ct1) - (CoordXScaled(ct1) / 2) + CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (0.4 * xCenter)
                                y = y + (0.2 * xCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Doubles the ct1 point's y in x instead of halving it, so x = (a_x + 2 a_y -
                    ' b_y) / 2.5 + 0.3 × xCenter.
                    Case 51
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = CoordXScaled(ct1) + (CoordYScaled(ct1) * 2) - CoordYScaled(ct2)
                                y = CoordYScaled(ct1) - (CoordXScaled(ct1) / 2) - CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (0.3 * xCenter)
                                y = y + (yCenter * 1.4)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Divides by ct1, so ct1 = 0 is skipped, because Decimal division by zero
                    ' would throw and end the whole run in the Catch block. The first point
                    ' therefore contributes no dots here.
                    Case 52
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                If ct1 <> 0 Then
                                    x = (CoordXScaled(ct1) + (CoordYScaled(ct1) / ct1)) - CoordYScaled(ct2)
                                    y = CoordYScaled(ct1) - (CoordXScaled(ct1) / ct1) - CoordXScaled(ct2)
                                    x = x / 2.5
                                    y = y / 2.5
                                    x = x + xCenter
                                    y = y + yCenter
                                    g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                                End If
                            Next
                        Next
                    ' Divides by both ct1 and ct2, so either index being zero is skipped, which
                    ' drops the first point as a source and as a partner. Ten points give 9 × 8 =
                    ' 72 dots instead of 90.
                    Case 53
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                If ct1 <> 0 And ct2 <> 0 Then
                                    x = (CoordXScaled(ct1) + (CoordYScaled(ct1) / ct1)) - CoordYScaled(ct2)
                                    y = CoordYScaled(ct1) - (CoordXScaled(ct1) / ct2) - CoordXScaled(ct2)
                                    x = x / 2.5
                                    y = y / 2.5
                                    x = x + xCenter
                                    y = y + yCenter
                                    g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                                End If
                            Next
                        Next
                    ' Splits the y value out into many y values 
                    Case 54
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                ' Subtracts the centroid and the cross-axis partner from the ct1
                                ' point, then, after the 2.5 division, shifts by 1.3 and 1.5
                                ' centroids.
                                x = (CoordXScaled(ct1) - xCenter) - CoordYScaled(ct2)
                                y = (CoordYScaled(ct1) - yCenter) - CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (1.3 * xCenter)
                                y = y + (1.5 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Moves points aproximattly towards the center for each loop
                    Case 55
                        realx = pbSizeX / 2
                        realy = pbSizeY / 2
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) - xCenter) - CoordYScaled(ct2)
                                y = (CoordYScaled(ct1) - yCenter) - CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (0.8 * xCenter)
                                y = y + (0.8 * yCenter)
                                counter = counter + 1
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                                ' The centroid moves one pixel after every dot. With x = (… -
                                ' xCenter) / 2.5 + 0.8 × xCenter, each step moves later dots by
                                ' 0.8 - 0.4 = 0.4 pixel. With 10 points the centroid drawn in the
                                ' overlay has moved 90 pixels right and down.
                                xCenter = xCenter + 1
                                yCenter = yCenter + 1
                            Next
                        Next
                    Case 56
                        For ct1 = 0 To CoordXScaled.Length - 1
                            For ct2 = 0 To CoordXScaled.Length - 2
                                x = (CoordXScaled(ct1) - xCenter) - CoordYScaled(ct2)
                                y = (CoordYScaled(ct1) - yCenter) - CoordXScaled(ct2)
                                x = x / 2.5
                                y = y / 2.5
                                x = x + (1.2 * xCenter)
                                y = y + (1.2 * yCenter)
                                counter = counter + 1
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                            ' The centroid moves once per outer pass rather than per dot, so 10
                            ' points shift it 10 pixels. Each step moves later dots by 1.2 - 0.4 =
                            ' 0.8 pixel.
                            xCenter = xCenter + 1
                            yCenter = yCenter + 1
                        Next
                    ' The sweep cases start here; angle1 becomes radians in realx while each point
                    ' is transformed. In this case the point's y is also scaled by cos(angle1),
                    ' which reads the integer degrees as radians and so jumps between steps: cos 1
                    ' ≈ 0.54, cos 2 ≈ -0.42.
                    Case 57
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)

                                realx = angle1
                                ' Degrees to radians: angle1 = 90 gives realx ≈ 1.5708.
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx) * Math.Cos(angle1))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx) * Math.Cos(angle1))
                                ' The halving, adding 2c and halving again give raw / 4 + c, so
                                ' the swept figure is quarter size around the centroid. The same
                                ' scaling holds through Case 61.
                                x = x / 2
                                y = y / 2
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    Case 58
                        ' Sweeps only 0 to 270 degrees, three quarters of a turn. The matrix [cos
                        ' sin; sin -cos] is a reflection across a line at half the sweep angle.
                        For angle1 = 0 To 270
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)

                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x / 2
                                y = y / 2
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))


                            Next
                        Next
                    ' Covers each whole degree once. The matrix [cos sin; sin cos] is not a
                    ' rotation: it scales along the two diagonals by cos θ + sin θ and cos θ - sin
                    ' θ.
                    Case 59
                        For angle1 = 0 To 359
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)

                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x / 2
                                y = y / 2
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Case 57 with the point's y term in y added instead of subtracted.
                    Case 60
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx) * Math.Cos(angle1))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx) * Math.Cos(angle1))
                                x = x / 2
                                y = y / 2
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    Case 61
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx) * Math.Cos(angle1))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx) * Math.Cos(angle1))
                                x = x / 2
                                y = y / 2
                                x = x + (2 * xCenter)
                                y = y + (2 * yCenter)
                                x = x / 2
                                y = y / 2
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Uses Case 59's matrix, then adds angle1 × 5 to both axes and divides by 3.
                    ' Each degree drifts the figure 5/3 pixel diagonally, reaching 600 pixels at
                    ' 360 degrees.
                    Case 62
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 3
                                y = y / 3
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Like Case 62, but x drifts 5 and y 3 per degree before dividing by 3.5, then
                    ' small centroid fractions are added. At 360 degrees the drift is about (514,
                    ' 309) pixels.
                    Case 63
                        Dim BX(CoordXScaled.Length), BY(CoordXScaled.Length) As Decimal
                        Dim pen2 As New Pen(Color.Aqua)
                        pen2.Width = 0.5
                        Dim pen3 As New Pen(Color.Aqua)
                        pen3.Width = 1
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 3)

                                x = x / 3.5
                                y = y / 3.5

                                x = x + (xCenter / 6)
                                y = y + (yCenter / 3)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The drift comes from the point index instead of the angle. Each point traces
                    ' its own ring offset by ct2 × 5 / 5 = ct2 pixels on both axes, plus 0.8 × the
                    ' centroid.
                    Case 64
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (ct2 * 5)
                                y = y + (ct2 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.8 * xCenter)
                                y = y + (0.8 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x drifts with the angle and y with the point index. At 360 degrees x has
                    ' gained 1800 / 5 = 360 pixels, while y has gained ct2 pixels.
                    Case 65
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (ct2 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.6 * xCenter)
                                y = y + (0.6 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Cases 66 to 88 add angle1 × 5 before dividing by 5, a drift of one pixel per
                    ' degree until Case 85. Cases 66 to 71 mix the sweep angle realx with ct2
                    ' taken as radians. Here the terms carrying the point's y use ct2, so that
                    ' contribution stays fixed per point while the x contribution turns.
                    Case 66
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(ct2))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(ct2))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Only the term carrying the point's y in x uses ct2; y turns fully with the
                    ' sweep.
                    Case 67
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(ct2))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Only the term carrying the point's y in y uses ct2.
                    Case 68
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(ct2))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The terms carrying the point's x use ct2 and those carrying its y use the
                    ' sweep angle.
                    Case 69
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(ct2)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Both cosines take ct2 and both sines take the sweep angle.
                    Case 70
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(ct2)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(ct2))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Both cosines take the sweep angle and both sines take ct2.
                    Case 71
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(ct2))
                                y = (lastx * Math.Sin(ct2)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Cases 72 to 88 also convert ct2 from degrees into realy, which keeps it
                    ' small: ct2 = 10 gives 0.1745. Here the terms carrying the point's y use
                    ' realy, in the same pattern as Case 66.
                    Case 72
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realy))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realy))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Only the term carrying the point's y in y uses realy; everything else
                    ' follows the sweep.
                    Case 73
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realy))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Only the term carrying the point's y in x uses realy.
                    Case 74
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realy))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The terms carrying the point's x use realy and those carrying its y follow
                    ' the sweep.
                    Case 75
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realy)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realy)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Only the term carrying the point's x in x uses realy.
                    Case 76
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realy)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' realx drives the terms carrying the point's x, while those carrying its y
                    ' take angle1 directly as radians and jump from degree to degree.
                    Case 77
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(angle1))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(angle1))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The reflection of Case 58 over a full turn, with the one-pixel-per-degree
                    ' drift.
                    Case 78
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Negates both terms that carry the point's y.
                    Case 79
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) - (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' A true rotation by the sweep angle, drifting diagonally. Point (100, 0) at
                    ' 90 degrees rotates to (0, 100), gains 450 on both axes and divides to (90,
                    ' 110) before 0.4 × the centroid is added.
                    Case 80
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) - (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Uses only realy, so the transform is fixed for each point and the sweep adds
                    ' only the drift. Each point draws a straight diagonal run of 361 dots, one
                    ' pixel apart.
                    Case 81
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realy)) - (lasty * Math.Sin(realy))
                                y = (lastx * Math.Sin(realy)) - (lasty * Math.Cos(realy))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x depends only on realy, so apart from the drift it is fixed per point,
                    ' while y follows the sweep.
                    Case 82
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realy)) + (lasty * Math.Sin(realy))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' As Case 82, with the point's y term in y added rather than subtracted.
                    Case 83
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realy)) + (lasty * Math.Sin(realy))
                                y = (lastx * Math.Sin(realx)) + (lasty * Math.Cos(realx))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x follows the sweep and y depends only on realy.
                    Case 84
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realy)) + (lasty * Math.Cos(realy))
                                x = x + (angle1 * 5)
                                y = y + (angle1 * 5)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.4 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' x drifts by realx × angle1, which grows with the square of the angle: about
                    ' 141 at 90 degrees and 2262 at 360 before the division by 5. y drifts by
                    ' realy × ct2, which is fixed per point.
                    Case 85
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x + (realx * angle1)
                                y = y + (realy * ct2)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.8 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Both axes drift by realx × angle1, so the figure runs along the diagonal
                    ' with its spacing widening as the angle rises.
                    Case 86
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) + (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x + (realx * angle1)
                                y = y + (realx * angle1)
                                x = x / 5
                                y = y / 5

                                x = x + (0.4 * xCenter)
                                y = y + (0.8 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' The terms carrying the point's x use realy and those carrying its y use the
                    ' sweep. The quadratic drift is followed by a division by 7 and 0.7 × the
                    ' centroid.
                    Case 87
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realy)) - (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realy)) - (lasty * Math.Cos(realx))
                                x = x + (realx * angle1)
                                y = y + (realx * angle1)
                                x = x / 7
                                y = y / 7

                                x = x + (0.7 * xCenter)
                                y = y + (0.7 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                    ' Case 79's terms combined with Case 87's drift and scaling.
                    Case 88
                        For angle1 = 0 To 360
                            For ct2 = 0 To CoordXScaled.Length - 1
                                lastx = CoordXScaled(ct2)
                                lasty = CoordYScaled(ct2)
                                realx = angle1
                                realx = CDec(realx * Math.PI / 180)
                                realy = ct2
                                realy = CDec(realy * Math.PI / 180)
                                x = (lastx * Math.Cos(realx)) - (lasty * Math.Sin(realx))
                                y = (lastx * Math.Sin(realx)) - (lasty * Math.Cos(realx))
                                x = x + (realx * angle1)
                                y = y + (realx * angle1)
                                x = x / 7
                                y = y / 7

                                x = x + (0.7 * xCenter)
                                y = y + (0.7 * yCenter)
                                g.FillEllipse(GeoPointBrush, New Rectangle(x - (offset), y - (offset), dsize, dsize))
                            Next
                        Next
                End Select
                ' TextNum is set only where it is declared, so this writes that same value into
                ' Form_main.TextBox2 after every tile.
                Form_main.TextBox2.Text = TextNum
                Dim ra As Random = New Random()

                ' Moves to the next formula for the next tile. In "Selected" mode the loop has a
                ' single pass, so the new value is never matched.
                FunEnd += 1

                ' The original-shape overlay is drawn after the generated dots, so the centroid,
                ' points and outline sit on top of them.
                If FormVisualizerOptions.chkbFunShOrgShp.Checked = True Then
                    If FormVisualizerOptions.chkbShowCentroid.Checked = True Then
                        ' A CentroidWidth-wide circle centred on xCenter and yCenter, which Cases
                        ' 55 and 56 have moved.
                        g.FillEllipse(CentroidBrush, New Rectangle(xCenter - (CentroidWidth / 2), yCenter - (CentroidWidth / 2), CentroidWidth, CentroidWidth))
                    End If

                    ' Refills the original point disks on top of the dots. Unlike the earlier
                    ' pass, no outline ring is drawn here.
                    If FormVisualizerOptions.radbOutlinePoints.Checked = True Then
                        For CtrOut As Integer = 0 To getStringArray.Length \ 2 - 1
                            g.FillEllipse(GeoPointBrush, New Rectangle(Convert.ToInt32(CoordXScaled(CtrOut) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(CoordYScaled(CtrOut) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), FormVisualizerOptions.NumUDOutLWidth.Value, FormVisualizerOptions.NumUDOutLWidth.Value))
                        Next CtrOut
                    End If

                    ' DrawPolygon closes the figure from the last point back to the first, using
                    ' the rounded CenterPoints and a pen NumUDOutLWidth wide.
                    If FormVisualizerOptions.radbOutlineCont.Checked = True Then
                        g.DrawPolygon(New Pen(AlgColor, Convert.ToSingle(FormVisualizerOptions.NumUDOutLWidth.Value)), CenterPoints)
                    End If
                End If

                ' Saving needs both the option and a chosen folder; otherwise the tile exists only
                ' on screen.
                If FormVisualizerOptions.chkbSaveImages.Checked = True And FormVisualizerOptions.FolderBrowserDialog1.SelectedPath <> "" Then

                    Dim Nowbrush As SolidBrush
                    ' The saved image uses btnBgColor rather than the tile's btnGeoBgColor. The
                    ' tile bitmap starts transparent, so this fill shows wherever nothing was
                    ' drawn.
                    Dim rh As Color = FormVisualizerOptions.btnBgColor.BackColor
                    Nowbrush = New SolidBrush(rh)
                    Dim myBitmap1 As Bitmap
                    Dim graph As Graphics
                    Dim rect1 As Rectangle
                    Dim region1 As Region
                    myBitmap1 = New Bitmap(pbSizeX, pbSizeY)
                    graph = Graphics.FromImage(myBitmap1)

                    rect1 = New Rectangle(0, 0, pbSizeX, pbSizeY)
                    region1 = New Region(rect1)

                    graph.FillRegion(Nowbrush, region1)
                    ' Composites the tile bitmap over the filled background at (0, 0); both are
                    ' pbSizeX by pbSizeY.
                    graph.DrawImage(seriPB(pbCounter).BackgroundImage, 0, 0)

                    ' The file name is the tile number plus "-GeoAlg.bmp", such as "3-GeoAlg.bmp"
                    ' for Case 3 in "all" mode. "Selected" mode always uses "1-GeoAlg.bmp".
                    filename = FormVisualizerOptions.FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar & CStr(shapeCounter) & "-GeoAlg.bmp"

                    myBitmap1.Save(filename, ImageFormat.Bmp)
                    ' Releases the temporary GDI+ objects once the file is written; the tile's own
                    ' bitmap is untouched.
                    graph.Dispose()
                    myBitmap1.Dispose()
                    region1.Dispose()
                    Nowbrush.Dispose()
                End If

                ' Releases this tile's graphics objects before the next pass creates new ones. The
                ' Bitmap is kept because the PictureBox still shows it.
                g.Dispose()
                CentroidBrush.Dispose()
                GeoPointBrush.Dispose()
                pOLColor.Dispose()
                pen1.Dispose()
                ' Moves to the next seriPB slot and advances the progress bar one step.
                pbCounter += 1
                ProgressBar.ProgressBar1.Value += 1


            Next
            ' Resetting pbCounter lets the next call fill its new seriPB array from slot 0.
            pbCounter = 0
            ProgressBar.Close()
            ' The Visualizer form is shown only after every tile has been drawn.
            MyBase.Show()


        Catch ex As Exception
            ' Any exception in the Try stops the remaining tiles. The counter is reset and the
            ' progress bar closed as on the normal path, and tiles already added to Panel1 are
            ' left in place.
            pbCounter = 0
            ProgressBar.Close()
            Form_main.ErShow("Error:" & ex.Message)
        End Try
    End Sub

End Class
