''' <summary>Crop By Coords, Visualize, Options, Geometric Functions and Manual Superimpose.</summary>
Public Class DrawingJobTests

    ''' <summary>
    ''' Three squares of other sizes and places, turned by 0, 30 and 45 degrees; all standardize to
    ''' one shape. A comment with a point leaves one token over, another stands before the
    ''' coordinates, and a value lies just above a whole number.
    ''' </summary>
    Private Shared ReadOnly Squares As String = Tps(Specimen(Square, "IMAGE=a.jpg", "ID=1", "SCALE=0.5"),
                                                    Specimen("18.902 5.902 24.098 8.902 21.098 14.098 15.902 11.098", "IMAGE=b.jpg", "ID=2", "COMMENT=No.4"),
                                                    Specimen("3 0 6 3 3.000001 6 0 3", "IMAGE=c.jpg", "ID=3").Replace("=4" & vbLf, "=4" & vbLf & "COMMENT=c" & vbLf))

    ''' <summary>
    ''' Each call returns the options form's default instance, which the program's jobs also read.
    ''' It stays the same object until Fresh sets it to Nothing, so values set here reach the jobs
    ''' started from Main.
    ''' </summary>
    Private Shared Function Opts() As FormVisualizerOptions
        Return MyProject.Forms.FormVisualizerOptions
    End Function

    <Fact>
    Sub CropByCoordsCutsEachImageToItsOutline()
        Fresh()
        Dim dir = Temp()
        ' Every pixel gets its own colour: red is 6x and green is 8y. So a pixel of the cut image
        ' shows which source column and row it came from.
        Using b As New Bitmap(40, 30)
            For x = 0 To 39
                For y = 0 To 29
                    b.SetPixel(x, y, Color.FromArgb(255, x * 6, y * 8, 100))
                Next
            Next
            b.Save(IO.Path.Combine(dir, "leaf.png"), Imaging.ImageFormat.Png)
        End Using
        ' IMAGE=leaf.png names no folder, so the crop job is expected to find the file in this
        ' working directory.
        Environment.CurrentDirectory = dir
        ' A triangle, Y counted up from the bottom edge: rows 5 to 25, columns 10 to 30, with a fourth
        ' point on its left side and a comment that leaves a token over.
        Main.TextBox1.Text = Tps(Specimen("10 5 30 5 10 25 10 15", "IMAGE=leaf.png", "ID=1", "COMMENT=No.4"))
        ' An empty list means no message box appeared; the cut is written beside the source, named
        ' GMTP_ plus the source name.
        Assert.Empty(Modals(Sub() Main.CToolStripMenuItem.PerformClick()))
        Using cut As New Bitmap(IO.Path.Combine(dir, "GMTP_leaf.png"))
            ' The outline spans columns 10 to 30 and rows 5 to 25, so its bounding box is 20 by 20
            ' pixels.
            Assert.Equal(New Size(20, 20), cut.Size)
            ' TPS y 25 is image row 30 - 25 = 5, so cut pixel (2, 18) is source column 12 and row
            ' 23. That point lies inside the right angle at image (10, 25), so its colour is
            ' copied as it is.
            Assert.Equal(Color.FromArgb(255, 12 * 6, 23 * 8, 100), cut.GetPixel(2, 18))
            ' Cut pixel (18, 2) is source (28, 7), which lies beyond the hypotenuse from image
            ' (10, 5) to (30, 25), so it stays fully transparent.
            Assert.Equal(0, cut.GetPixel(18, 2).A)
        End Using
        Assert.False(MyProject.Forms.ProgressBar.Visible)
    End Sub

    <Fact>
    Sub VisualizeDrawsATilePerSpecimenAndSavesThem()
        Fresh()
        Dim dir = Temp()
        ' The mean shape and superimpose options each open a window of their own, checked by title
        ' below.
        With Opts()
            .numUDCellWidth.Value = 400
            .NumUDCellHeight.Value = 400
            .chkbSaveImages.Checked = True
            .chkbSaveCoordinates.Checked = True
            .chkbMeanShape.Checked = True
            .chkbSuperimpose.Checked = True
            .FolderBrowserDialog1.SelectedPath = dir
        End With
        Main.TextBox1.Text = Squares
        Dim tiles = -1
        Assert.Empty(Modals(Sub() Main.VisualizeToolStripMenuItem.PerformClick(),
                            Sub(f)
                                ' The tiles are counted while the Visualizer is still open as a
                                ' modal window; closing it lets the menu click return.
                                tiles = MyProject.Forms.Visualizer.Panel1.Controls.Count
                                f.Close()
                            End Sub))
        Assert.Equal(3, tiles)
        Dim shown = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.Text).ToList
        Assert.Contains("Mean Shape", shown)
        Assert.Contains("Superimpose", shown)
        Assert.DoesNotContain("Working...", shown)
        For Each n In {"1-GMTP.bmp", "2-GMTP.bmp", "3-GMTP.bmp"}
            Using b As New Bitmap(IO.Path.Combine(dir, n))
                Assert.Equal(New Size(400, 400), b.Size)
            End Using
        Next
        ' Each row: the standardized square, centred in the 400 x 400 cell, the same for all three.
        Dim rows = Lines(IO.File.ReadAllText(IO.Path.Combine(dir, "GMTP-stndCoord.txt")))
        Assert.Equal(". x1 y1 x2 y2 x3 y3 x4 y4 CentroidX CentroidY", rows(0))
        Assert.Equal(3, rows.Length - 1)
        Dim first = rows(1).Split(" "c).Skip(1).Select(Function(v) Double.Parse(v)).ToArray
        For Each r In rows.Skip(1)
            Dim v = r.Split(" "c)
            ' IDs 1, 2, 3 only rise, so all three rows stay in group 1; each label is _group_
            ' followed by the image name.
            Assert.Matches("^_1_[abc]\.jpg$", v(0))
            Dim nums = v.Skip(1).Select(Function(s) Double.Parse(s)).ToArray
            Assert.Equal(10, nums.Length)
            For i = 0 To 9
                ' The 30-degree square of side 6 and the 45-degree diamond of side about 4.24 must
                ' each fall within half a pixel of the side-2 square, coordinate by coordinate.
                Assert.InRange(nums(i), first(i) - 0.5, first(i) + 0.5)
            Next
            ' The last two columns hold the centroid, which sits at half the 400-pixel cell.
            Assert.All(nums.Skip(8), Sub(c) Assert.InRange(c, 199.5, 200.5))
        Next

        ' Eight groups (each ID falls back to 1) take the palette round and on. The max and the min
        ' line go to each kite's farthest and nearest landmark, which in the second and third is 0.
        MyProject.Forms.Visualizer = Nothing
        ' The max and min lines are 5 pixels wide, in red and lime, so pixels on them can be told
        ' apart from the shape.
        With Opts()
            .RadbOutColDynamic.Checked = True
            .chkbShowRadialLines.Checked = False
            .chkbShowMaxLine.Checked = True
            .chkbShowMinLine.Checked = True
            .NumUDMaxLine.Value = 5
            .NumUDMinLine.Value = 5
            .btnMaxLineColor.BackColor = Color.Red
            .btnMinLineColor.BackColor = Color.Lime
        End With
        ' All three kites hold the same points (0, 0), (2, 0), (10, 1), (2, 2), listed from
        ' different starts. The centroid is (3.5, 0.75); (10, 1) is farthest at 6.5 and (2, 0)
        ' nearest at about 1.68, so landmark 0 is the farthest in the second kite and the nearest
        ' in the third.
        Dim kites = {"0 0 2 0 10 1 2 2", "10 1 0 0 2 0 2 2", "2 0 10 1 2 2 0 0"}
        ' Specimen i uses kite min(i, 2), so rows 1 to 3 are the three kites and rows 4 to 8
        ' repeat the third.
        Main.TextBox1.Text = Tps(Enumerable.Range(0, 8).Select(Function(i) Specimen(kites(Math.Min(i, 2)), "IMAGE=k.jpg", "ID=1")).ToArray)
        Dim cells As Image() = Nothing
        Assert.Empty(Modals(Sub() Main.VisualizeToolStripMenuItem.PerformClick(),
                            Sub(f)
                                cells = MyProject.Forms.Visualizer.Panel1.Controls.Cast(Of PictureBox).Select(Function(c) c.BackgroundImage).ToArray
                                f.Close()
                            End Sub))
        rows = Lines(IO.File.ReadAllText(IO.Path.Combine(dir, "GMTP-stndCoord.txt")))
        ' Every ID is 1 and never rises, so each specimen opens a new group and the labels run
        ' from _1_ to _8_.
        Assert.Equal(Enumerable.Range(1, 8).Select(Function(g) "_" & g & "_k.jpg"), rows.Skip(1).Select(Function(r) r.Split(" "c)(0)))
        ' Row 2 is the second kite, with its max line in red; row 3 is the third, with its min
        ' line in lime. The tile index is the row minus 1 because row 0 is the header.
        For Each k In {(2, Color.Red), (3, Color.Lime)}
            Dim v = rows(k.Item1).Split(" "c).Skip(1).Select(Function(n) Double.Parse(n)).ToArray
            ' This is the pixel halfway between landmark 0 (values 1 and 2) and the centroid
            ' (values 9 and 10), rounded to whole pixels. It is expected to lie on the line drawn
            ' from the centroid to that landmark.
            Assert.Equal(k.Item2.ToArgb, CType(cells(k.Item1 - 1), Bitmap).GetPixel(CInt((v(0) + v(8)) / 2), CInt((v(1) + v(9)) / 2)).ToArgb)
        Next
    End Sub

    <Fact>
    Sub OptionsColourAndSaveAreLoadedBackAtTheNextStart()
        Fresh()
        ' The defaults load without a message and match the dialog's own values.
        Assert.Empty(Modals(Sub() Opts.LoadSettings()))
        Assert.Equal(1000D, Opts.numUDCellWidth.Value)
        Assert.Equal(Color.Black.ToArgb, Opts.btnBgColor.BackColor.ToArgb)
        Assert.Equal("1-10", Opts.txtbTrackLines.Text)

        ' Tools > Options: a colour picked for the background, a second pick cancelled, a cell width
        ' and a range, Save.
        Dim press = Sub(button As String, c As Color)
                        ' Sets the colour the dialog will return, then clicks the button taken by
                        ' reflection from the dialog's non-public field named by button.
                        Opts.ColorDialog1.Color = c
                        CType(GetType(ColorDialog).GetField(button, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Opts.ColorDialog1), Button).PerformClick()
                    End Sub
        Dim work = Sub(f As Form)
                       If f Is Opts() Then
                           ' This click opens the colour dialog, which Modals hands to the Else
                           ' branch of work; that branch accepts SeaGreen, so BackColor has
                           ' already changed when the click returns.
                           Opts.btnBgColor.PerformClick()
                           Assert.Equal(Color.SeaGreen.ToArgb, Opts.btnBgColor.BackColor.ToArgb)
                           ' The colour dialog is handed on once; the second time it is cancelled from here.
                           Opts.BeginInvoke(Sub() press("cancelButton", Color.Red))
                           ' A Red pick is queued to be cancelled here; finding SeaGreen after the
                           ' restart shows that a cancelled pick keeps the earlier colour.
                           Opts.btnBgColor.PerformClick()
                           Opts.numUDCellWidth.Value = 700
                           Opts.txtbTrackLines.Text = "2-5"
                           Opts.btnSaveSettings1.PerformClick()
                           Opts.btnExit.PerformClick()
                       Else
                           press("okButton", Color.SeaGreen)
                       End If
                   End Sub
        Assert.Empty(Modals(Sub() Main.VisualizerToolStripMenuItem1.PerformClick(), work))
        Assert.False(Opts.Visible)

        ' A new start: the settings file is read again and the main window loads it.
        MySettings.Default.Reload()
        ' Dropping both default instances makes the next access build new forms, as at a new
        ' start; showing Main is expected to load the saved values into the options form.
        MyProject.Forms.FormVisualizerOptions = Nothing
        MyProject.Forms.Form_main = Nothing
        Main.Show()
        Assert.Equal(700D, Opts.numUDCellWidth.Value)
        Assert.Equal(Color.SeaGreen.ToArgb, Opts.btnBgColor.BackColor.ToArgb)
        Assert.Equal("2-5", Opts.txtbTrackLines.Text)
    End Sub

    <Fact>
    Sub OptionsButtonsStartTheVisualizerGeometricFunctionsAndSuperimpose()
        Fresh()
        Main.TextBox1.Text = Squares
        Opts.numUDCellWidth.Value = 100
        Dim opened As New List(Of String)
        ' The Visualizer and Geometric Functions windows open as modals and reach the Else branch,
        ' which records each title and closes the window. Manual Superimpose stays open, so it is
        ' found among the visible windows.
        Dim inside = Sub(f As Form)
                         If f Is Opts() Then
                             Opts.btnStartVisualizer.PerformClick()
                             Opts.TabControl1.SelectedTab = Opts.TabPage2
                             Opts.Button1.PerformClick()
                             Opts.TabControl1.SelectedTab = Opts.TabPage3
                             Opts.Button3.PerformClick()
                             opened.AddRange(Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).Select(Function(x) x.Text))
                             f.Close()
                         Else
                             opened.Add(f.Text)
                             f.Close()
                         End If
                     End Sub
        Assert.Empty(Modals(Sub() Main.VisualizerToolStripMenuItem1.PerformClick(), inside))
        Assert.Equal({"Visualizer", "Geometric Functions"}, opened.Take(2))
        Assert.Contains("Manual Superimpose", opened)
        Assert.Equal(100, MySettings.Default.CellSizeX)
    End Sub

    ''' <summary>
    ''' Picks a pattern by index, draws one pattern or all of them, and returns the number of
    ''' Visualizer tiles, or -1 if the dialog never appeared. The Visualizer is then dropped, so the
    ''' next call counts only its own tiles.
    ''' </summary>
    Private Shared Function GeometricFunctions(all As Boolean, index As Integer) As Integer
        Dim g = MyProject.Forms.GeoAlgorithms
        Dim tiles = -1
        Assert.Empty(Modals(Sub() Main.GeometicAlgorithmsToolStripMenuItem.PerformClick(),
                            Sub(f)
                                g.ListBox1.SelectedIndex = index
                                g.radbShAllAlg.Checked = all
                                g.btnStart.PerformClick()
                                tiles = MyProject.Forms.Visualizer.Panel1.Controls.Count
                                g.Close()
                            End Sub))
        MyProject.Forms.Visualizer = Nothing
        Return tiles
    End Function

    <Fact>
    Sub GeometricFunctionsDrawOneOrAllPatterns()
        Fresh()
        Dim dir = Temp()
        Opts.numUDCellWidth.Value = 100
        Opts.NumUDCellHeight.Value = 100
        Opts.chkbSaveImages.Checked = True
        Opts.FolderBrowserDialog1.SelectedPath = dir
        Opts.chkbFunShOrgShp.Checked = True
        Opts.radbOutlineCont.Checked = True
        Main.TextBox1.Text = Squares
        ' One pattern gives a single tile even with three specimens.
        Assert.Equal(1, GeometricFunctions(False, 6))
        Assert.Equal(6, MySettings.Default.GeoAlgNumIndex)
        Assert.Equal({"1-GeoAlg.bmp"}, IO.Directory.GetFiles(dir).Select(Function(p) IO.Path.GetFileName(p)))
        ' The original shape's outline is drawn in the outline colour, and a comment that leaves a
        ' token over adds no point to the shape.
        Dim one = IO.File.ReadAllBytes(IO.Path.Combine(dir, "1-GeoAlg.bmp"))
        ' The Bitmap is built from a copy of the bytes, so no handle stays on the file that the
        ' later runs overwrite.
        Using b As New Bitmap(New IO.MemoryStream(one))
            Assert.Contains(Opts.btnOutlineColor.BackColor.ToArgb, Enumerable.Range(0, 100).SelectMany(Function(x) Enumerable.Range(0, 100).Select(Function(y) b.GetPixel(x, y).ToArgb)))
        End Using
        Main.TextBox1.Text = Tps(Specimen(Square, "IMAGE=a.jpg", "ID=1", "SCALE=0.5", "COMMENT=No.4"))
        Assert.Equal(1, GeometricFunctions(False, 6))
        ' The bytes match the image drawn from Squares, so the comment's leftover token added no
        ' point to the shape.
        Assert.Equal(one, IO.File.ReadAllBytes(IO.Path.Combine(dir, "1-GeoAlg.bmp")))
        Main.TextBox1.Text = Squares
        ' Drawing all patterns saves 1-GeoAlg.bmp to 88-GeoAlg.bmp; the first file replaces the
        ' one checked above.
        Assert.Equal(88, GeometricFunctions(True, 6))
        Assert.Equal(88, IO.Directory.GetFiles(dir, "*-GeoAlg.bmp").Length)
        Assert.True(IO.File.Exists(IO.Path.Combine(dir, "88-GeoAlg.bmp")))
        Assert.False(MyProject.Forms.ProgressBar.Visible)
    End Sub

    <Fact>
    Sub ManualSuperimposeFitsTheSecondShapeOnTheFirst()
        Fresh()
        ' Cell 520: the standardized square has half-diagonal 1/2, so the fit scales it by 400 x sqrt 2,
        ' a side of 400 centred at (260, 260).
        Opts.numUDCellWidth.Value = 520
        Opts.NumUDCellHeight.Value = 520
        Main.TextBox1.Text = Squares
        ' No message appears, and the window stays visible, so it is shown rather than opened as a
        ' modal.
        Assert.Empty(Modals(Sub() Main.ManualSuperImposeToolStripMenuItem.PerformClick()))
        Dim s = MyProject.Forms.FormSuperImposer
        Assert.True(s.Visible)
        ' A square of side 400 has four corners at 200√2 from its centre, so CS is sqrt(4 ×
        ' 80,000) = 565.69; its area is 400² = 160,000 and its perimeter 4 × 400 = 1,600.
        Assert.Equal(400 * Math.Sqrt(2), Value(s.lblRefCS), 0.01)
        Assert.Equal(160000, Value(s.lblRefArea), 1.0)
        Assert.Equal(1600, Value(s.lblRefPerimeter), 0.01)
        Assert.Equal("Centroid: 260, 260", s.lblRefCentroid.Text)
        ' The second square, smaller and elsewhere, fits the first exactly.
        Assert.Equal(Value(s.lblRefCS), Value(s.lblCS), 0.01)
        Assert.InRange(Value(s.lblDp), 0, 2)

        ' The wheel zooms by 0.5% about the centroid.
        Dim wheel = GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' A delta of 120 is one wheel notch forward, so CS becomes 565.69 × 1.005 = 568.51, while
        ' the centroid and the reference CS stay the same.
        wheel.Invoke(s.PictureBox1, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
        Assert.Equal(400 * Math.Sqrt(2) * 1.005, Value(s.lblCS), 0.01)
        Assert.Equal("Centroid: 260, 260", s.lblCentroid.Text)
        Assert.Equal(400 * Math.Sqrt(2), Value(s.lblRefCS), 0.01)
        ' Wheel and drag release the image they replace.
        Dim move = GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' A notch back and a left-button move each replace the picture. Reading Width of the
        ' replaced, disposed GDI+ image throws ArgumentException.
        For Each e In {(wheel, New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120)), (move, New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))}
            Dim before = s.PictureBox1.Image
            e.Item1.Invoke(s.PictureBox1, {e.Item2})
            Assert.Throws(Of ArgumentException)(Function() before.Width)
        Next

        Dim file = IO.Path.Combine(Temp(), "fit.txt")
        ' Button1 uses the main window's SaveFileDialog1, which Choose fills in.
        Assert.Empty(Modals(Sub() s.Button1.PerformClick(), Sub(f) Choose(Main.SaveFileDialog1, file)))
        Dim rows = Lines(IO.File.ReadAllText(file))
        Assert.Equal(". x0 y0 x1 y1 x2 y2 x3 y3", rows(0))
        Dim reference = rows(1).Split(" "c)
        Assert.Equal("_1_Reference", reference(0))
        ' The reference corners are 260 ± 200, so each value rounds to 60 or 460.
        Assert.All(reference.Skip(1), Sub(v) Assert.Contains(Math.Round(Double.Parse(v), 6), {60.0, 460.0}))
        Assert.StartsWith("_2_adjusted ", rows(2))
        Assert.Equal(9, rows(2).Split(" "c).Length)
    End Sub

    <Fact>
    Sub VisualizeAndCropReportWhatIsMissing()
        Fresh()
        Main.TextBox1.Text = Squares
        Opts.chkbTrackLines.Checked = True
        Const TooFar = "The number in TrackLines section is greater than the Number of points"
        ' With four points, each case gives exactly one message: an empty range, a non-digit, and
        ' both 0-4 and a lone 4.
        For Each c In {("", "TrackLines input is empty!"), ("1-x", "Input contains non digit characters other than - "), ("0-4", TooFar), ("4", TooFar)}
            Opts.txtbTrackLines.Text = c.Item1
            Assert.Equal({c.Item2}, Modals(Sub() Main.VisualizeToolStripMenuItem.PerformClick()))
            Assert.False(MyProject.Forms.ProgressBar.Visible)
        Next

        ' A value that is no number ends a job with its message and closes the progress bar.
        Opts.chkbTrackLines.Checked = False
        Main.TextBox1.Text = Tps(Specimen("0 0 2 x 2 2 0 2", "IMAGE=a.jpg", "ID=1"))
        Dim g = MyProject.Forms.GeoAlgorithms
        For Each job In {Sub() Main.VisualizeToolStripMenuItem.PerformClick(), Sub() Main.GeometicAlgorithmsToolStripMenuItem.PerformClick(),
                         Sub() Main.CentroidToolStripMenuItem.PerformClick(), Sub() Main.CentroidSizeToolStripMenuItem.PerformClick()}
            Dim stopped = Modals(job, Sub(f)
                                          ' The geometric functions dialog must be started before
                                          ' its error can appear; every other modal window is just
                                          ' closed.
                                          If f Is g Then g.btnStart.PerformClick()
                                          f.Close()
                                      End Sub)
            Assert.StartsWith("Error:", Assert.Single(stopped))
            Assert.False(MyProject.Forms.ProgressBar.Visible)
        Next

        Main.TextBox1.Text = Squares
        Dim dir = Temp()
        Environment.CurrentDirectory = dir
        ' a.jpg, b.jpg and c.jpg are all absent from the new folder, yet a single message naming
        ' a.jpg is expected, so the crop stops at the first missing image.
        Dim said = Modals(Sub() Main.CToolStripMenuItem.PerformClick())
        Assert.Equal(1, said.Count)
        Assert.StartsWith("Could not find the file: ", said(0))
        Assert.Contains("a.jpg", said(0))
        Assert.False(MyProject.Forms.ProgressBar.Visible)
    End Sub
End Class
