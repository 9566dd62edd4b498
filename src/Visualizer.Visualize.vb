' Draws each specimen in the main form's landmark text as its own tile and also onto one shared
' bitmap that can be shown as a superimposition, with every setting read from the options form.
' The input is split on LM= markers, and each specimen's header fields are read by regex. Its
' coordinates are parsed into x,y pairs, optionally flipped, passed to StandardizeShape and
' ComputeCentroid, and then drawn as outline, points, centroid and reference lines. Group numbers
' come from the shared groupCounter, tiles are stored in seriPB at index pbCounter, and
' per-landmark sums are passed to ShowMeanShape after the loop. Standardized coordinates can be
' gathered into one text file and each tile saved as a bitmap.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
Imports System.IO
Partial Public Class Visualizer


    Sub Visualize()
        Try

            ' strcur builds the whole coordinate file text across all specimens and is written out
            ' only once, after the loop.
            Dim StrImage, StrComment, strcur, myregEx As String
            Dim i As Integer = 0
            Dim strID As String = ""
            ' coord is reassigned by Split for each specimen. CoordX and CoordY are fixed buffers
            ' reused for every specimen, with countert reset to 0 after each one.
            Dim coord As String() = New String(100000) {}
            Dim CoordX As String() = New String(100000) {}
            Dim CoordY As String() = New String(100000) {}
            ' These are indices into the coordinate arrays, not coordinates. WidestStart and
            ' WidestEnd are declared outside the specimen loop, so their values carry from one
            ' specimen to the next unless a later scan replaces them.
            Dim WidestStart, WidestEnd As Integer
            Dim MaxLine, MinLine As Decimal


            Dim allMatches As String()
            Dim PointsValue As String
            Dim myMatch As Match
            Dim scalesplit As String
            Dim myColor As Color
            Dim xPosition As Integer = 0
            Dim yPosition As Integer = 0
            ' Index 0 colours only the first specimen in automatic colour mode. Later groups cycle
            ' through indices 1 to 7 and never return to 0.
            Dim ColorArray As Object() = New Object() {Color.DarkOrange, Color.Blue, Color.Brown, Color.ForestGreen, Color.DarkOrange, Color.DarkOliveGreen, Color.DarkRed, Color.Green}
            Dim ColorCounter As Integer = 1
            ' A non-numeric form size makes CInt throw, and the run ends in the Catch block at the
            ' bottom.
            Me.Width = CInt(FormVisualizerOptions.txtbFormSize.Text)
            Dim StrInput As String = ""
            Dim fs As FontStyle
            Dim CentroidSize As Integer

            ' If the combo text matches none of the three names, fs keeps its default value,
            ' FontStyle.Regular.
            With FormVisualizerOptions.cmboFontStyle
                If .Text = "Regular" Then fs = FontStyle.Regular
                If .Text = "Bold" Then fs = FontStyle.Bold
                If .Text = "Italic" Then fs = FontStyle.Italic
            End With

            CentroidSize = Convert.ToInt32(FormVisualizerOptions.NumUDCentroidWidth.Value)


            If FormVisualizerOptions.chkbMaximizeForm.Checked Then
                Me.WindowState = FormWindowState.Maximized
            End If

            ' pbSizeX and pbSizeY set the size of every tile and of the shared superimposition
            ' bitmap, so all specimens are drawn in the same pixel space.
            pbSizeX = Convert.ToInt32(FormVisualizerOptions.numUDCellWidth.Value)
            pbSizeY = Convert.ToInt32(FormVisualizerOptions.NumUDCellHeight.Value)

            'BACKGROUND
            Dim finalBtImage As New Bitmap(pbSizeX, pbSizeY)
            ' DrawingZone draws on finalBtImage, which collects every specimen over one background
            ' and is shown only if Superimpose is checked.
            Dim DrawingZone As Graphics = Graphics.FromImage(finalBtImage)
            DrawingZone.SmoothingMode = SmoothingMode.HighQuality
            DrawingZone.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            DrawingZone.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

            Dim myBrush As New SolidBrush(FormVisualizerOptions.btnBgColor.BackColor)
            Dim r As New Rectangle(0, 0, pbSizeX, pbSizeY)
            Dim myRegion As New Region(r)

            DrawingZone.FillRegion(myBrush, myRegion)

            Const pattern As String = "LM=[0-9]+"
            Dim countert As Integer = 0



            StrInput = Form_main.TextBox1.Text

            ' A True result from InputCheck ends the run before anything is drawn.
            If Form_main.InputCheck(StrInput, "General", 0) = True Then
                Exit Sub
            End If

            ' Regex.Split drops the LM=n markers, so element 0 holds only the text before the
            ' first marker and specimens sit at indices 1 to Length-1. For example, three LM=
            ' blocks give a Length of 4.
            allMatches = Regex.Split(StrInput, pattern)
            ' The value starts at 1 and rises by one per specimen, so with three specimens it goes
            ' from 1 to 4 and ends exactly at Maximum.
            ProgressBar.ProgressBar1.Maximum = allMatches.Length
            ProgressBar.ProgressBar1.Minimum = 1
            ProgressBar.ProgressBar1.Value = 1
            ProgressBar.Location = New Point(CInt(Form_main.Location.X + (Form_main.Width - ProgressBar.Width) / 2), CInt(Form_main.Location.Y + (Form_main.Height - ProgressBar.Height) / 2))
            ProgressBar.Show()

            ' ID(l) holds the ID of specimen l. ID(0) is set to "0" so the first specimen has a
            ' value to compare against.
            Dim ID As String() = New String(allMatches.Length - 1) {}

            ' seriPB is reallocated on every run, which drops references to the tiles of the
            ' previous run.
            seriPB = New PictureBox(allMatches.Length - 1) {}
            ID(0) = "0"


            If Form_main.InputCheck(StrInput, "Points", 0) = True Then
                Exit Sub
            End If


            myregEx = "POINTS=[0-9]+"
            ' The landmark count is read only from the first specimen and then used as the point
            ' count for every specimen. Input without an LM= marker has no element 1, so the run
            ' ends in the Catch block.
            myMatch = Regex.Match(allMatches(1), myregEx)
            PointsValue = myMatch.Value
            myregEx = "[0-9]+"
            myMatch = Regex.Match(PointsValue, myregEx)
            PointsValue = myMatch.Value

            ' Header row of the coordinate file. For 2 points with the centroid shown it reads ".
            ' x1 y1 x2 y2 CentroidX CentroidY".
            strcur = ". "
            'comment: this section is used for saving the coordinates
            If FormVisualizerOptions.chkbSaveCoordinates.Checked = True Then
                For i = 1 To CInt(PointsValue)
                    strcur = strcur & "x" & i & " " & "y" & i & " "
                Next
                If FormVisualizerOptions.chkbShowCentroid.Checked = True Then
                    strcur = strcur & "CentroidX" & " " & "CentroidY"
                End If
                strcur = strcur & vbNewLine
            End If
            'end comment
            Dim aL As Integer = allMatches.Length - 1

            ' These arrays are indexed by landmark number and accumulate the sum of each landmark
            ' over all specimens when Mean Shape is checked.
            Dim ShapeMeanX(CInt(PointsValue)) As Decimal
            Dim ShapeMeanY(CInt(PointsValue)) As Decimal


            For l = 1 To aL
                ' The pattern requires a decimal point, so "SCALE=2" gives an empty string, while
                ' "SCALE=0.0123" gives "0.0123".
                scalesplit = Regex.Match(allMatches(l), "SCALE=[0-9]+\.[0-9]+").Value
                scalesplit = Regex.Match(scalesplit, "\d+\.\d+").Value

                If Form_main.InputCheck(allMatches(l), "ID", l) = True Then
                    Exit Sub
                End If

                myregEx = "ID=[0-9]+"
                myMatch = Regex.Match(allMatches(l), myregEx)
                strID = myMatch.Value
                myregEx = "[0-9]+"
                myMatch = Regex.Match(strID, myregEx)
                ID(l) = myMatch.Value

                ' A specimen whose ID is not greater than the previous one starts a new group. In
                ' fixed mode only the counter changes, and the outline colour stays the one chosen
                ' on the options form.
                If FormVisualizerOptions.RadbOutColFixed.Checked = True Then
                    myColor = FormVisualizerOptions.btnOutlineColor.BackColor
                    If CInt(ID(l)) <= CInt(ID(l - 1)) Then
                        groupCounter += 1
                    End If
                Else
                    ' In automatic mode the colour changes only when a new group starts. Otherwise
                    ' myColor keeps the colour set for an earlier specimen, so each group is drawn
                    ' in one colour.
                    If l >= 2 Then
                        If CInt(ID(l)) <= CInt(ID(l - 1)) Then
                            myColor = CType(ColorArray(ColorCounter), Color)
                            ' This wraps the index back to 1 after the last entry, so with 8
                            ' colours the order after the first group is 1, 2, ..., 7, 1, 2, and
                            ' so on.
                            If ColorCounter >= ColorArray.Length - 1 Then
                                ColorCounter = 1
                            Else
                                ColorCounter += 1
                            End If
                            groupCounter += 1
                        End If
                    Else
                        myColor = CType(ColorArray(0), Color)
                    End If
                End If

                If Form_main.InputCheck(allMatches(l), "Image", CInt(ID(l))) = True Then
                    Exit Sub
                End If

                ' Only letters, digits, colon, backslash, underscore and dot are matched, so an
                ' image name ends at the first other character, such as a space.
                StrImage = Regex.Match(allMatches(l), "IMAGE=[:\\a-zA-Z_\.0-9]+").Value
                StrImage = Regex.Replace(StrImage, "IMAGE=", "")
                StrImage = StrImage.Trim()
                StrComment = Regex.Match(allMatches(l), "COMMENT=[a-zA-Z_\.0-9]+").Value
                StrComment = Regex.Replace(StrComment, "COMMENT=", "")
                StrComment = StrComment.Trim()
                ' The specimen text is passed through myConverter, trimmed, and split on single
                ' spaces. Consecutive tokens are then treated as x,y pairs.
                allMatches(l) = myConverter(allMatches(l))
                allMatches(l) = allMatches(l).Trim()
                coord = Split(allMatches(l), " ")
                'fill the two arrays that will be passed to the scaled coordinate arrays
                For i = 0 To coord.Length - 2 Step 2
                    CoordX(countert) = coord(i)
                    CoordY(countert) = coord(i + 1)
                    countert += 1
                Next
                countert = 0
                'size the point arrays to 1/2 of the size of coord
                Dim pt(coord.Length \ 2 - 1) As Point
                ' The arrays are sized to the pair count of this specimen, not to the POINTS
                ' value, and they are shared with the rest of the class.
                CoordXScaled = New Decimal(coord.Length \ 2 - 1) {}
                CoordYScaled = New Decimal(coord.Length \ 2 - 1) {}
                For i = 0 To coord.Length \ 2 - 1
                    CoordXScaled(i) = CDec(CoordX(i))
                    CoordYScaled(i) = CDec(CoordY(i))
                Next

                ' Each Y becomes the previous converted Y minus the raw change in Y, which mirrors
                ' Y about the first point: y'(c) = 2*y(0) - y(c). For raw Y values 5, 8 and 2 the
                ' result is 5, 2 and 8, turning an upward Y axis into the downward screen axis.
                If FormVisualizerOptions.chkbConvertCartesiantocomp.Checked = True Then
                    CoordXScaled(0) = CDec(CoordX(0))
                    CoordYScaled(0) = CDec(CoordY(0))

                    For c = 1 To coord.Length \ 2 - 1
                        CoordYScaled(c) = CoordYScaled(c - 1) - Decimal.Subtract(CDec(CoordY(c)), CDec(CoordY(c - 1)))
                        CoordXScaled(c) = CType(CoordX(c), Decimal)
                    Next
                End If
                'beginning of section of calculating the Major axis part 1------------------

                'Calculate and find the LM
                Dim LMX As Integer
                Dim LMY As Integer
                Dim LMDist, TempDist As Decimal
                Dim Dista, TempDista, MinDista, tempLM As Decimal
                Dim n As Integer

                'Compute Centroid
                Dim MeanX, MeanY As Decimal

                LMDist = CDec((CoordXScaled(1) - CoordXScaled(0)) ^ 2 + (CoordYScaled(1) - CoordYScaled(0)) ^ 2)
                LMDist = CDec(Math.Sqrt(CDbl(tempLM)))
                'Loop to Calculate Distance Between Points
                For LMX = 0 To coord.Length \ 2 - 1
                    For LMY = 0 To coord.Length \ 2 - 1
                        TempDist = CDec((CoordXScaled(LMY) - CoordXScaled(LMX)) ^ 2 + (CoordYScaled(LMY) - CoordYScaled(LMX)) ^ 2)
                        TempDist = CDec(Math.Sqrt(CDbl(TempDist)))
                        If TempDist > LMDist Then
                            LMDist = TempDist
                            WidestEnd = LMX
                            WidestStart = LMY
                        End If
                    Next
                Next
                'end of section of calculating the Major axis part 1------------------

                StandardizeShape(CoordXScaled, CoordYScaled, l)

                ' From here on, every step reads CoordXScaled and CoordYScaled as they stand after
                ' StandardizeShape. The centroid is computed one axis at a time.
                MeanX = CType(ComputeCentroid(CoordXScaled), Decimal)
                MeanY = CType(ComputeCentroid(CoordYScaled), Decimal)

                TempDista = 0

                'Get the first Distance and Set it to Dista
                Dista = CDec((CoordXScaled(0) - MeanX) ^ 2 + (CoordYScaled(0) - MeanY) ^ 2)

                ' Both the running maximum and the running minimum start from point 0's distance
                ' to the centroid. If point 0 is already the farthest or nearest point, its index
                ' 0 stays in MaxLine or MinLine.
                Dista = CDec(Math.Sqrt(CDbl(Dista)))
                MinDista = CDec((CoordXScaled(0) - MeanX) ^ 2 + (CoordYScaled(0) - MeanY) ^ 2)
                MinDista = CDec(Math.Sqrt(CDbl(MinDista)))
                MaxLine = 0
                MinLine = 0

                'Loop to Calculate Distance Between Points
                For n = 0 To coord.Length \ 2 - 1
                    'Get The Distance between Centroid & the Point
                    TempDista = CDec((CoordXScaled(n) - MeanX) ^ 2 + (CoordYScaled(n) - MeanY) ^ 2)
                    TempDista = CDec(Math.Sqrt(CDbl(TempDista)))
                    ' Strict comparisons mean that on equal distances the earlier landmark index
                    ' is kept.
                    If TempDista > Dista Then
                        Dista = TempDista
                        MaxLine = n 'Set LM to biggest
                    End If
                    If TempDista < MinDista Then
                        MinDista = TempDista
                        MinLine = n
                    End If
                Next
                'read if the show min or max lines is checked 
                If FormVisualizerOptions.chkbShowMaxLine.Checked = True Or FormVisualizerOptions.chkbShowMinLine.Checked = True Then
                    ' This scan repeats the same search from point 0 over the same arrays and
                    ' centroid, so MaxLine and MinLine come out the same as above.
                    Dista = CDec((CoordXScaled(0) - MeanX) ^ 2 + (CoordYScaled(0) - MeanY) ^ 2)
                    Dista = CDec(Math.Sqrt(CDbl(Dista)))

                    MinDista = CDec((CoordXScaled(0) - MeanX) ^ 2 + (CoordYScaled(0) - MeanY) ^ 2)

                    MinDista = CDec(Math.Sqrt(CDbl(MinDista)))
                    For LMX = 0 To coord.Length \ 2 - 1
                        'Get The Distance between Centroid & the Point
                        TempDista = CDec((CoordXScaled(LMX) - MeanX) ^ 2 + (CoordYScaled(LMX) - MeanY) ^ 2)
                        TempDista = CDec(Math.Sqrt(CDbl(TempDista)))
                        If TempDista > Dista Then
                            Dista = TempDista
                            MaxLine = LMX 'Set LM to biggest
                        End If
                        If TempDista < MinDista Then
                            MinDista = TempDista
                            MinLine = LMX
                        End If
                    Next
                End If

                Dim clrmaxline As Color = FormVisualizerOptions.btnMaxLineColor.BackColor
                Dim clrminline As Color = FormVisualizerOptions.btnMinLineColor.BackColor

                'comment: this is used to write the results to a file (stnd coord)
                If FormVisualizerOptions.chkbSaveCoordinates.Checked = True Then
                    ' Each specimen becomes one row that starts with "_group_image", followed by
                    ' the standardized x y pairs and, optionally, the centroid.
                    strcur = strcur & "_" & groupCounter & "_" & StrImage & " "
                    For i = 0 To coord.Length \ 2 - 1
                        strcur = strcur & CoordXScaled(i) & " " & CoordYScaled(i) & " "
                    Next
                    If FormVisualizerOptions.chkbShowCentroid.Checked = True Then
                        strcur = strcur & ComputeCentroid(CoordXScaled) & " " & ComputeCentroid(CoordYScaled)

                    End If
                    strcur = strcur & vbNewLine
                End If
                'end comment

                'fill points into point array
                For v = 0 To coord.Length \ 2 - 1
                    pt(v) = New Point(CInt(CoordXScaled(v)), CInt(CoordYScaled(v)))
                Next

                ' Tiles are stored at pbCounter, which rises by one per specimen and is reset to 0
                ' at the end of the run or in the Catch block.
                seriPB(pbCounter) = New PictureBox
                With seriPB(pbCounter)
                    .BorderStyle = BorderStyle.FixedSingle


                    .BackColor = FormVisualizerOptions.btnBgColor.BackColor
                    .Width = pbSizeX
                    .Height = pbSizeY
                End With
                ' Tiles are placed left to right and wrap to a new row when the next tile's right
                ' edge would pass the panel width. With 200-pixel tiles and a 500-pixel panel,
                ' tiles go to x = 0 and 200, and the third moves to (0, 200). The first specimen
                ' never wraps.
                Dim xPositiontemp As Integer = pbSizeX + xPosition
                Panel1.BackColor = FormVisualizerOptions.btnBgColor.BackColor
                If xPositiontemp > Panel1.Width And l <> 1 Then
                    xPosition = 0
                    yPosition = yPosition + pbSizeY
                End If
                seriPB(pbCounter).Location = New Point(xPosition, yPosition)
                Panel1.Controls.Add(seriPB(pbCounter))


                xPosition = xPosition + pbSizeX


                ' The tile's drawing goes into its BackgroundImage. Specimen info is drawn later
                ' into a separate Image layered above it.
                Dim objBitmap As New Bitmap(seriPB(pbCounter).Width, seriPB(pbCounter).Height)
                seriPB(pbCounter).BackgroundImage = objBitmap
                Dim PicDraw As Graphics = Graphics.FromImage(objBitmap)

                'Drawing Brush 
                Dim centroidBrush As New SolidBrush(FormVisualizerOptions.btnCentroidColor.BackColor)
                Dim ptoutlinecolor As New SolidBrush(FormVisualizerOptions.btnOutlineColor.BackColor)
                Dim myRadiusLColor As Color = FormVisualizerOptions.btnRadiLColor.BackColor
                'specify resolution
                PicDraw.SmoothingMode = SmoothingMode.HighQuality
                PicDraw.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                PicDraw.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

                'outline for points
                Dim ptOutlinePEN As New Pen(FormVisualizerOptions.btnPointOutlineColor.BackColor)
                ptOutlinePEN.Width = CSng(FormVisualizerOptions.NumUDPointOutlineWidth.Value)

                'radiallines
                Dim myRadialLinesPEN As New Pen(myRadiusLColor)
                myRadialLinesPEN.DashCap = DashCap.Round
                myRadialLinesPEN.Width = CSng(FormVisualizerOptions.NumUDRadiLinewidth.Value)
                ' From here on, every shape is drawn twice with the same coordinates: once on the
                ' tile (PicDraw) and once on the shared bitmap (DrawingZone), where all specimens
                ' overlap.
                For xC = 0 To coord.Length \ 2 - 1
                    'draw radial lines from each point to centroid
                    If FormVisualizerOptions.chkbShowRadialLines.Checked Then
                        PicDraw.DrawLine(myRadialLinesPEN, CSng(CoordXScaled(xC)), CSng(CoordYScaled(xC)), CSng(MeanX), CSng(MeanY))
                        DrawingZone.DrawLine(myRadialLinesPEN, CSng(CoordXScaled(xC)), CSng(CoordYScaled(xC)), CSng(MeanX), CSng(MeanY))

                    End If
                Next

                ' ************************************************************************************************************
                'Show the tracklines
                Dim TrackLinesColor As Color = FormVisualizerOptions.btnTrackLinesColor.BackColor
                ' Track lines are given either as a single landmark index or as a range "a-b".
                ' Both are 0-based and must be below the POINTS value. For example, "2-5" with 10
                ' points draws lines from points 2, 3, 4 and 5 to the centroid.
                If FormVisualizerOptions.chkbTrackLines.Checked = True Then


                    Dim StrTrackLines As String = FormVisualizerOptions.txtbTrackLines.Text
                    Dim First_Point As String

                    ' These checks run inside the specimen loop. If one fails, the specimens
                    ' already drawn stay in the panel, and the progress window is closed before
                    ' the error is shown.
                    If StrTrackLines = "" Then
                        ProgressBar.Close()
                        Form_main.ErShow("TrackLines input is empty!")
                        Exit Sub
                    ElseIf Regex.IsMatch(StrTrackLines, "[^-\d]") Then
                        ProgressBar.Close()
                        Form_main.ErShow("Input contains non digit characters other than - ")
                        Exit Sub
                    ElseIf Regex.IsMatch(StrTrackLines, "-") Then
                        Dim First_Point1 As String
                        Dim Last_Point As String

                        ' Only the first "digits-" and "-digits" matches are used, so "2-5-7" is
                        ' read as 2 to 5. If the first number is larger than the second, the For
                        ' loop draws nothing.
                        First_Point1 = Regex.Match(StrTrackLines, "\d+-").Value
                        First_Point1 = Regex.Match(First_Point1, "\d+").Value
                        Last_Point = Regex.Match(StrTrackLines, "-\d+").Value
                        Last_Point = Regex.Match(Last_Point, "\d+").Value

                        If CInt(First_Point1) >= CDbl(PointsValue) Or CInt(Last_Point) >= CDbl(PointsValue) Then
                            ProgressBar.Close()
                            Form_main.ErShow("The number in TrackLines section is greater than the Number of points")
                            Exit Sub
                        Else

                            For Ctn = CInt(First_Point1) To CInt(Last_Point)

                                'draw track lines from each point to centroid
                                PicDraw.DrawLine(New Pen(TrackLinesColor, CSng(FormVisualizerOptions.NumUDTrackLinesWidth.Value)), CSng(CoordXScaled(Ctn)), CSng(CoordYScaled(Ctn)), CSng(MeanX), CSng(MeanY))
                                DrawingZone.DrawLine(New Pen(TrackLinesColor, CSng(FormVisualizerOptions.NumUDTrackLinesWidth.Value)), CSng(CoordXScaled(Ctn)), CSng(CoordYScaled(Ctn)), CSng(MeanX), CSng(MeanY))

                            Next
                        End If
                    Else
                        First_Point = Regex.Match(StrTrackLines, "\d+").Value
                        If CInt(First_Point) >= CDbl(PointsValue) Then
                            ProgressBar.Close()
                            Form_main.ErShow("The number in TrackLines section is greater than the Number of points")
                            Exit Sub
                        End If
                        PicDraw.DrawLine(New Pen(TrackLinesColor, CSng(FormVisualizerOptions.NumUDTrackLinesWidth.Value)), CSng(CoordXScaled(CInt(First_Point))), CSng(CoordYScaled(CInt(First_Point))), CSng(MeanX), CSng(MeanY))
                        DrawingZone.DrawLine(New Pen(TrackLinesColor, CSng(FormVisualizerOptions.NumUDTrackLinesWidth.Value)), CSng(CoordXScaled(CInt(First_Point))), CSng(CoordYScaled(CInt(First_Point))), CSng(MeanX), CSng(MeanY))

                    End If
                End If
                ' *************************************************************************************************************

                If FormVisualizerOptions.chkbMeanShape.Checked = True Then

                    ' Landmark i of this specimen is added to the running sum for landmark i. The
                    ' division by the specimen count is left to ShowMeanShape, which receives
                    ' allMatches.Length - 1.
                    For i = 0 To coord.Length \ 2 - 1
                        ShapeMeanX(i) += CoordXScaled(i)
                        ShapeMeanY(i) += CoordYScaled(i)
                    Next

                End If

                ' Each marker is a circle of diameter NumUDOutLWidth centred on its point. A width
                ' of 6 at (50,40) gives the rectangle (47,37,6,6).
                If FormVisualizerOptions.radbOutlinePoints.Checked = True Then
                    For i = 0 To coord.Length \ 2 - 1
                        PicDraw.FillEllipse(ptoutlinecolor, New Drawing.Rectangle(CInt(CoordXScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(CoordYScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(FormVisualizerOptions.NumUDOutLWidth.Value), CInt(FormVisualizerOptions.NumUDOutLWidth.Value)))
                        DrawingZone.FillEllipse(ptoutlinecolor, New Drawing.Rectangle(CInt(CoordXScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(CoordYScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(FormVisualizerOptions.NumUDOutLWidth.Value), CInt(FormVisualizerOptions.NumUDOutLWidth.Value)))

                        If FormVisualizerOptions.chkbShowPointOutline.Checked = True Then
                            PicDraw.DrawEllipse(ptOutlinePEN, New Drawing.Rectangle(CInt(CoordXScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(CoordYScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(FormVisualizerOptions.NumUDOutLWidth.Value), CInt(FormVisualizerOptions.NumUDOutLWidth.Value)))
                            DrawingZone.DrawEllipse(ptOutlinePEN, New Drawing.Rectangle(CInt(CoordXScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(CoordYScaled(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), CInt(FormVisualizerOptions.NumUDOutLWidth.Value), CInt(FormVisualizerOptions.NumUDOutLWidth.Value)))
                        End If
                    Next
                End If

                ' The max and min lines join the centroid to the landmark farthest from it and the
                ' landmark nearest to it, using the indices found above.
                If FormVisualizerOptions.chkbShowMaxLine.Checked = True Then
                    PicDraw.DrawLine(New Pen(clrmaxline, CSng(FormVisualizerOptions.NumUDMaxLine.Value)), CSng(CoordXScaled(CInt(MaxLine))), CSng(CoordYScaled(CInt(MaxLine))), CSng(MeanX), CSng(MeanY))
                    DrawingZone.DrawLine(New Pen(clrmaxline, CSng(FormVisualizerOptions.NumUDMaxLine.Value)), CSng(CoordXScaled(CInt(MaxLine))), CSng(CoordYScaled(CInt(MaxLine))), CSng(MeanX), CSng(MeanY))

                End If
                If FormVisualizerOptions.chkbShowMinLine.Checked = True Then
                    PicDraw.DrawLine(New Pen(clrminline, CSng(FormVisualizerOptions.NumUDMinLine.Value)), CSng(CoordXScaled(CInt(MinLine))), CSng(CoordYScaled(CInt(MinLine))), CSng(MeanX), CSng(MeanY))
                    DrawingZone.DrawLine(New Pen(clrminline, CSng(FormVisualizerOptions.NumUDMinLine.Value)), CSng(CoordXScaled(CInt(MinLine))), CSng(CoordYScaled(CInt(MinLine))), CSng(MeanX), CSng(MeanY))
                End If
                ' The widest line joins the two landmarks found farthest apart in the pairwise
                ' scan, not a line through the centroid.
                If FormVisualizerOptions.chkbShowWidestLine.Checked = True Then
                    Dim clrwidestline As Color = FormVisualizerOptions.btnWidestLineColor.BackColor
                    PicDraw.DrawLine(New Pen(clrwidestline, CSng(FormVisualizerOptions.NumUDWidestLine.Value)), CSng(CoordXScaled(WidestStart)), CSng(CoordYScaled(WidestStart)), CSng(CoordXScaled(WidestEnd)), CSng(CoordYScaled(WidestEnd)))
                    DrawingZone.DrawLine(New Pen(clrwidestline, CSng(FormVisualizerOptions.NumUDWidestLine.Value)), CSng(CoordXScaled(WidestStart)), CSng(CoordYScaled(WidestStart)), CSng(CoordXScaled(WidestEnd)), CSng(CoordYScaled(WidestEnd)))
                End If
                ' The centroid dot is centred on (MeanX, MeanY), with a diameter of CentroidSize
                ' pixels.
                If FormVisualizerOptions.chkbShowCentroid.Checked = True Then
                    PicDraw.FillEllipse(centroidBrush, New Drawing.Rectangle(CInt(CDbl(MeanX) - CentroidSize / 2), CInt(CDbl(MeanY) - CentroidSize / 2), CentroidSize, CentroidSize))
                    DrawingZone.FillEllipse(centroidBrush, New Drawing.Rectangle(CInt(CDbl(MeanX) - CentroidSize / 2), CInt(CDbl(MeanY) - CentroidSize / 2), CentroidSize, CentroidSize))

                End If

                ' DrawPolygon closes the outline by joining the last point back to the first. It
                ' uses the group colour chosen above and the same width as the point markers.
                If FormVisualizerOptions.radbOutlineCont.Checked = True Then
                    PicDraw.DrawPolygon(New Pen(myColor, CSng(FormVisualizerOptions.NumUDOutLWidth.Value)), pt)
                    DrawingZone.DrawPolygon(New Pen(myColor, CSng(FormVisualizerOptions.NumUDOutLWidth.Value)), pt)

                End If

                ' Labels are numbered from 0 and drawn only on the tile, not on the
                ' superimposition bitmap.
                If FormVisualizerOptions.chkbShowPointNumber.Checked = True Then

                    For b = 0 To coord.Length \ 2 - 1
                        Dim pointNumberSize As Integer = CInt(FormVisualizerOptions.NumUDPointNumberSize.Value)
                        Dim pointNumberFont As New Font(FormVisualizerOptions.cmboFont.Text, pointNumberSize, fs, GraphicsUnit.Pixel)
                        Dim pointNumberBrush As New SolidBrush(FormVisualizerOptions.btnPointNumberColor.BackColor)
                        'nudge text away from centroid
                        Dim myx As Decimal = MeanX - CoordXScaled(b)
                        Dim myy As Decimal = MeanY - CoordYScaled(b)
                        Dim pointNumberXY As Decimal
                        Dim pointNumberyY As Decimal
                        pointNumberXY = CDec(CDbl(CoordXScaled(b)) - CDbl(myx) * 0.09)
                        pointNumberyY = CDec(CDbl(CoordYScaled(b)) - CDbl(myy) * 0.09)

                        PicDraw.DrawString(b, pointNumberFont, pointNumberBrush, CSng(pointNumberXY), CSng(pointNumberyY))
                        pointNumberFont.Dispose()
                        pointNumberBrush.Dispose()
                    Next
                End If
                ' The tile's BackgroundImage is copied onto a background-filled bitmap and saved
                ' as "<specimen number>-GMTP.bmp". The specimen info text, which is drawn
                ' afterwards into Image, is not part of the saved file.
                If FormVisualizerOptions.chkbSaveImages.Checked = True And FormVisualizerOptions.FolderBrowserDialog1.SelectedPath <> "" Then
                    'save bitmaps
                    Dim bgcolor As Color = FormVisualizerOptions.btnBgColor.BackColor
                    Dim myBrush2 As New SolidBrush(bgcolor)
                    Dim finalBtImage2 As New Bitmap(pbSizeX, pbSizeY)
                    Dim DrawingZone2 As Graphics = Graphics.FromImage(finalBtImage2)
                    Dim r_ As New Rectangle(0, 0, pbSizeX, pbSizeY)
                    Dim myRegion_ As New Region(r_)

                    DrawingZone2.FillRegion(myBrush2, myRegion_)
                    DrawingZone2.DrawImage(seriPB(pbCounter).BackgroundImage, 0, 0)
                    Dim savefile As String = FormVisualizerOptions.FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar & CStr(l) & "-GMTP" & ".bmp"
                    finalBtImage2.Save(savefile, System.Drawing.Imaging.ImageFormat.Bmp)
                    DrawingZone2.Dispose()
                    finalBtImage2.Dispose()
                End If
                If FormVisualizerOptions.chkbShowSpInfo.Checked = True Then

                    ' A separate transparent bitmap is used as the PictureBox Image, so the text
                    ' sits on top of the drawing without changing BackgroundImage.
                    Dim objBitmap1 As New Bitmap(seriPB(pbCounter).Width, seriPB(pbCounter).Height)
                    seriPB(pbCounter).Image = objBitmap1
                    Dim PicDraw1 As Graphics = Graphics.FromImage(objBitmap1)
                    PicDraw1.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    PicDraw1.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    PicDraw1.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

                    Dim StrInfo As String = ""


                    With FormVisualizerOptions
                        If .chkbShowSpInfo.Checked = True Then
                            If .ChkbGroup.Checked = True Then
                                ' groupCounter is shared across calls, so the group number shown
                                ' continues from any earlier value it held.
                                StrInfo &= "Group: " & groupCounter & vbNewLine
                            End If
                            If .chkbSpecimenNo.Checked = True Then
                                StrInfo &= "Specimen No. " & l & vbNewLine
                            End If
                            If .chkbID.Checked = True Then
                                StrInfo &= "ID: " & ID(l) & vbNewLine
                            End If
                            If .chkbImage.Checked = True Then
                                StrInfo &= "Image: " & StrImage & vbNewLine
                            End If
                            If .chkbComment.Checked = True Then
                                StrInfo &= "Comment: " & StrComment & vbNewLine
                            End If
                            If .chkbOriginalScale.Checked = True Then
                                StrInfo &= "Original scale: " & scalesplit
                            End If
                        End If
                    End With
                    ' The info block is drawn at a fixed offset of 10 pixels from the tile's
                    ' top-left corner, in the chosen font, size and style.
                    Dim spinfofont As New Font(FormVisualizerOptions.cmboFont.Text, CSng(FormVisualizerOptions.NumUDTextSize.Value), fs, GraphicsUnit.Pixel)
                    Dim spinfoBrush As New SolidBrush(FormVisualizerOptions.btnTextColor.BackColor)
                    Dim spinfoX As Single = 10
                    Dim spinfoY As Single = 10
                    PicDraw1.DrawString(StrInfo, spinfofont, spinfoBrush, spinfoX, spinfoY)
                End If

                If scalesplit = "" Then
                    scalesplit = "1"
                End If

                pbCounter += 1
                ' This advances the progress bar once per specimen, matching the Maximum set
                ' before the loop.
                ProgressBar.ProgressBar1.Value += 1

            Next

            If FormVisualizerOptions.chkbMeanShape.Checked = True Then
                ' This passes the per-landmark sums, the tile size and the specimen count, which
                ' is the number of LM= blocks.
                ShowMeanShape(ShapeMeanX, ShapeMeanY, pbSizeX, pbSizeY, allMatches.Length - 1)
            End If

            If FormVisualizerOptions.chkbSuperimpose.Checked = True Then
                Dim graph As New Form
                Dim graphpb As New PictureBox
                graph.Controls.Add(graphpb)
                With graphpb
                    .Width = pbSizeX
                    .Height = pbSizeY
                    .Image = finalBtImage
                End With
                With graph
                    .Text = "Superimpose"
                    .Icon = Form_main.Icon
                    ' The window matches the bitmap unless the bitmap is larger than the primary
                    ' screen. In that case the window is set to 90% of the screen size, and
                    ' AutoScroll lets the rest of the image be scrolled.
                    If pbSizeX > Screen.PrimaryScreen.Bounds.Width Then
                        .Width = CInt(Screen.PrimaryScreen.Bounds.Width - (0.1 * Screen.PrimaryScreen.Bounds.Width))
                    Else
                        .Width = pbSizeX
                    End If

                    If pbSizeY > Screen.PrimaryScreen.Bounds.Height Then
                        .Height = CInt(Screen.PrimaryScreen.Bounds.Height - (0.1 * Screen.PrimaryScreen.Bounds.Height))


                    Else
                        .Height = pbSizeY
                    End If
                    .AutoScroll = True
                    .BackgroundImageLayout = ImageLayout.None
                End With
                graph.Show()
                graph.Focus()
            End If
            ' Resetting pbCounter lets the next run fill seriPB from index 0.
            pbCounter = 0
            strcur = strcur & " "

            'write all the info to a file and save it
            If FormVisualizerOptions.chkbSaveCoordinates.Checked = True And FormVisualizerOptions.FolderBrowserDialog1.SelectedPath <> "" Then

                ' The StreamWriter replaces any existing GMTP-stndCoord.txt in the chosen folder
                ' with this run's text.
                Dim savefilepath As String = FormVisualizerOptions.FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar & "GMTP-stndCoord.txt"
                Dim filecoord As New StreamWriter(savefilepath)
                filecoord.WriteLine(strcur)
                filecoord.Close()
            End If

            ProgressBar.Close()


        Catch ex As Exception
            ' An error anywhere in the run resets the tile index and closes the progress window
            ' before the message is shown.
            pbCounter = 0
            ProgressBar.Close()
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
End Class
