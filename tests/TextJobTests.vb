Imports System.Reflection

''' <summary>Open, Save As, the text box helpers, Convert and Compute.</summary>
Public Class TextJobTests

    ''' <summary>
    ''' IDs run 1, 2, 1, the first image name holds a space and the third specimen has no SCALE.
    ''' This covers grouping, name cleaning and the missing scale.
    ''' </summary>
    Private Shared ReadOnly Two As String = Tps(Specimen(Square, "IMAGE=leaf one.jpg", "ID=1", "SCALE=0.5"),
                                                Specimen("1 1 5 1 5 3 1 3", "IMAGE=b.jpg", "ID=2", "SCALE=0.25"),
                                                Specimen("0 0 4 0 4 4 0 4", "IMAGE=c.jpg", "ID=1"))

    <Fact>
    Sub OpenReadsAFileAndSaveAsWritesOutput()
        Fresh()
        Dim dir = Temp()
        Dim source = IO.Path.Combine(dir, "in.tps")
        IO.File.WriteAllText(source, "LM=0" & vbLf & "POINTS=1")
        Assert.Empty(Modals(Sub() Main.OpenToolStripMenuItem.PerformClick(), Sub(f) Choose(Main.OpenFileDialog1, source)))
        Assert.Equal("LM=0" & vbLf & "POINTS=1", Main.TextBox1.Text)

        Main.TextBox2.Text = "x,y"
        Dim target = IO.Path.Combine(dir, "out.csv")
        Assert.Empty(Modals(Sub() Main.SaveAsToolStripMenuItem.PerformClick(), Sub(f) Choose(Main.SaveFileDialog1, target)))
        ' Save As writes Output followed by Environment.NewLine.
        Assert.Equal("x,y" & Environment.NewLine, IO.File.ReadAllText(target))
    End Sub

    <Fact>
    Sub ClearInputWrapTextAndSelectAll()
        Fresh()
        Main.TextBox1.Text = "LM=0"
        Main.TextBox2.Text = "out"
        ' OnKeyPress is protected, so it is reached by reflection; character 1 is what Ctrl+A
        ' produces.
        Dim press = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each box In {Main.TextBox1, Main.TextBox2}
            ' Clearing the selection first means that any full selection afterwards comes from the
            ' key press.
            box.SelectionLength = 0
            press.Invoke(box, {New KeyPressEventArgs(Convert.ToChar(1))})
            Assert.Equal(box.Text, box.SelectedText)
        Next
        Main.ChkboxWraptext.Checked = False
        Assert.False(Main.TextBox1.WordWrap Or Main.TextBox2.WordWrap)
        Main.ChkboxWraptext.Checked = True
        Assert.True(Main.TextBox1.WordWrap And Main.TextBox2.WordWrap)
        ' Clear empties Input only; Output keeps its text.
        Main.ClearInput.PerformClick()
        Assert.Equal("", Main.TextBox1.Text)
        Assert.Equal("out", Main.TextBox2.Text)
    End Sub

    <Fact>
    Sub AJobFromTheMenuReplacesAFocusedBoxAfterCtrlA()
        Fresh()
        Main.TPSoutlineToolStripMenuItem.PerformClick()
        ' DoEvents lets the focus change take effect before Focused is checked.
        Main.TextBox1.Focus()
        Application.DoEvents()
        Assert.True(Main.TextBox1.Focused)
        Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Control).GetMethod("OnKeyPress", fl).Invoke(Main.TextBox1, {New KeyPressEventArgs(Convert.ToChar(1))})
        ' A point 5 pixels inside the Examples item, in menu strip coordinates. The simulated move
        ' and press open that menu while Input is fully selected.
        Dim at = Main.ExamplesToolStripMenuItem.Bounds.Location + New Size(5, 5)
        For Each m In {"OnMouseMove", "OnMouseDown"}
            GetType(Control).GetMethod(m, fl).Invoke(Main.MenuStrip1, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
        Next
        Main.EFAoutToolStripMenuItem.PerformClick()
        Assert.Equal(Main.LabelEFAex.Text, Main.TextBox1.Text)
    End Sub

    <Fact>
    Sub TpsToPastGroupsRowsByFallingId()
        Fresh()
        ' IDs 1, 2, 1 give groups 1, 1, 2 because a new group starts wherever the ID does not
        ' rise. Names lose their extension, and the space becomes an underscore.
        Assert.Equal({". x1 y1 x2 y2 x3 y3 x4 y4",
                      "_1_leaf_one 0 0 2 0 2 2 0 2",
                      "_1_b 1 1 5 1 5 3 1 3",
                      "_2_c 0 0 4 0 4 4 0 4"}, Lines(Run(Main.PASTToolStripMenuItem, Two)))
        ' A comment before the coordinates, and a value just above a whole number.
        Assert.Equal({". x1 y1 x2 y2", "_1_a 0 0 2.000001 1"},
                     Lines(Run(Main.PASTToolStripMenuItem, Tps("LM=0", "POINTS=2", "COMMENT=leaf", "0 0", "2.000001 1", "IMAGE=a.jpg", "ID=1"))))
    End Sub

    <Fact>
    Sub TpsToEfaDtaGivesPointsAndCoordinates()
        Fresh()
        ' A title line, then for each specimen its point count and all its coordinates on one
        ' line, with a blank line between specimens.
        Assert.Equal({"Title of you file", "4 0 0 2 0 2 2 0 2", "", "4 1 1 5 1 5 3 1 3", "", "4 0 0 4 0 4 4 0 4"},
                     Lines(Run(Main.EFAdtaToolStripMenuItem, Two)))
    End Sub

    <Fact>
    Sub TpsToMorpheusWritesAnObjectPerSpecimen()
        Fresh()
        Dim out = Lines(Run(Main.MorpheusToolStripMenuItem, Tps(Specimen(Square, "IMAGE=a.jpg", "ID=1"), Specimen("1 1 5 1 5 3 1 3", "IMAGE=b.jpg", "ID=2"))))
        ' Blank lines are dropped before comparing. Each object is named by its whole IMAGE line
        ' and holds an empty curve name and one pair per line.
        Assert.Equal({"DIM 2", "OBJ ""IMAGE=a.jpg""", "CURVE """"", "0 0", "2 0", "2 2", "0 2", "ENDOBJ",
                      "OBJ ""IMAGE=b.jpg""", "CURVE """"", "1 1", "5 1", "5 3", "1 3", "ENDOBJ"}, out.Where(Function(l) l <> ""))
    End Sub

    <Fact>
    Sub TpsToCsvGivesARowPerImage()
        Fresh()
        ' Each row is keyed by the image name, extension kept and the space turned into an
        ' underscore; no ID appears.
        Assert.Equal({"Specimen/Coordinates,x1,y1,x2,y2,x3,y3,x4,y4",
                      "leaf_one.jpg,0,0,2,0,2,2,0,2",
                      "b.jpg,1,1,5,1,5,3,1,3",
                      "c.jpg,0,0,4,0,4,4,0,4"}, Lines(Run(Main.CSVToolStripMenuItem, Two)))
    End Sub

    <Fact>
    Sub NtsToCsvGivesARowPerSpecimen()
        Fresh()
        Dim nts = """ Aligned specimens" & vbLf & "1 2L 4 0" & vbLf & "s1 s2" & vbLf &
                  "5.0E-01 -1.0E-01 2.5E-02 3.0E-01" & vbLf & "-4.0E-01 1.5E-01 -2.0E-02 7.0E-03" & vbLf
        ' Rows are numbered from 0, and the values are copied as written, exponent form included.
        Assert.Equal({"Row/Col,C1,C2,C3,C4",
                      "0,5.0E-01,-1.0E-01,2.5E-02,3.0E-01",
                      "1,-4.0E-01,1.5E-01,-2.0E-02,7.0E-03"}, Lines(Run(Main.NTSToCSVToolStripMenuItem, nts)))
    End Sub

    Private Shared ReadOnly Efa As String = String.Join(vbLf,
        "Label: first", "N points = 3", "N harmonics = 1", "Area = 12.50",
        "Coefficients for harmonics:", "  1  1.50000  0.25000  -0.12500  2.00000",
        "Reproduced outline:", "  1  10.10000  5.50000", "  2  11.20000  6.60000", "  3  12.30000  -7.70000",
        "Label: second", "N points = 3", "N harmonics = 1", "Area = 8.00",
        "Coefficients for harmonics:", "  1  0.50000  0.75000  0.12500  1.00000",
        "Reproduced outline:", "  1  1.10000  2.20000", "  2  3.30000  4.40000", "  3  5.50000  6.60000") & vbLf

    <Fact>
    Sub EfaOutToPastHarmonicCoefficients()
        Fresh()
        ' Each row holds the record number, the area and the four coefficients; the harmonic index
        ' is dropped.
        Assert.Equal({". Area 1 2 3 4",
                      "1 12.50 1.50000 0.25000 -0.12500 2.00000",
                      "2 8.00 0.50000 0.75000 0.12500 1.00000"}, Lines(Run(Main.HarmonicCoefficientsToolStripMenuItem, Efa)))
    End Sub

    <Fact>
    Sub EfaOutToPastReproducedOutlines()
        Fresh()
        ' Both rows fall in group 1 and are labelled by record number; the point indices are
        ' dropped, and the values keep their five decimals.
        Assert.Equal({". x1 y1 x2 y2 x3 y3",
                      "_1_1 10.10000 5.50000 11.20000 6.60000 12.30000 -7.70000",
                      "_1_2 1.10000 2.20000 3.30000 4.40000 5.50000 6.60000"}, Lines(Run(Main.ReproducedOutlinesToolStripMenuItem, Efa)))
    End Sub

    <Fact>
    Sub CentroidOfEachSpecimen()
        Fresh()
        ' Means of the corners: the side-2 square gives (1, 1); the rectangle gives ((1+5+5+1)/4,
        ' (1+1+3+3)/4) = (3, 2); the side-4 square gives (2, 2).
        Assert.Equal({"Specimen1: CentroidX: 1" & vbTab & "CentroidY: 1",
                      "Specimen2: CentroidX: 3" & vbTab & "CentroidY: 2",
                      "Specimen3: CentroidX: 2" & vbTab & "CentroidY: 2"}, Lines(Run(Main.CentroidToolStripMenuItem, Two)))
    End Sub

    <Fact>
    Sub CentroidSizeRawAndScaled()
        Fresh()
        Dim rows = Lines(Run(Main.CentroidSizeToolStripMenuItem, Two))
        Assert.Equal("ID,IMAGE,Comment,Scale,CS,CS Scaled", rows(0))
        ' Square of side 2: sqrt(8); 4 x 2 rectangle: sqrt(20); square of side 4 without SCALE: sqrt(32).
        For Each r In {(1, "1", "leaf", "0.5", Math.Sqrt(8), 0.5), (2, "2", "b.jpg", "0.25", Math.Sqrt(20), 0.25), (3, "1", "c.jpg", "", Math.Sqrt(32), 1.0)}
            ' Cells are trimmed before comparing; for leaf one.jpg the IMAGE cell holds leaf, and
            ' a missing SCALE shows as empty.
            Dim c = rows(r.Item1).Split(","c).Select(Function(s) s.Trim).ToArray
            Assert.Equal({r.Item2, r.Item3, "", r.Item4}, c.Take(4))
            Assert.Equal(r.Item5, Double.Parse(c(4)), 9)
            Assert.Equal(r.Item5 * r.Item6, Double.Parse(c(5)), 9)
        Next
    End Sub

    <Fact>
    Sub AreaOfEachCurveInPixelsAndUnits()
        Fresh()
        ' Areas: the side-2 square is 4 px² × 0.5² = 1.00, the rectangle 8 × 0.25² = 0.5, and the
        ' side-4 square 16 at scale 1. Each specimen row is followed by one row per curve.
        Assert.Equal({"ID,IMAGE,Comment,ScaleFactor,Area(sq.pix),Area(sq.unit)",
                      "1,leaf,,0.5,,", ",,Curve 1:,,4,1.00",
                      "2,b.jpg,,0.25,,", ",,Curve 1:,,8,0.5000",
                      "1,c.jpg,,1,,", ",,Curve 1:,,16,16"}, Lines(Run(Main.Area2ToolStripMenuItem, Two)))
    End Sub

    <Fact>
    Sub InputCheckRefusesWhatIsNotOutlineData()
        Fresh()
        ' An empty input gives both messages, text without LM= gives one, and LM=3 marks landmark
        ' data.
        For Each c In {("", {"Input is empty", "Data format incompatible! Could not find LM="}),
                       ("0 0 2 0", {"Data format incompatible! Could not find LM="}),
                       ("LM=3" & vbLf & "0 0 2 0 2 2", {"Only outline data can be processed. You have landmark data in your data"})}
            For Each job In {Main.CentroidToolStripMenuItem, Main.CentroidSizeToolStripMenuItem}
                Main.TextBox1.Text = c.Item1
                ' Output is set, so its clearing shows even when the job refuses the input.
                Main.TextBox2.Text = "old"
                Assert.Equal(c.Item2, Modals(Sub() job.PerformClick()))
                Assert.Equal("", Main.TextBox2.Text)
                Assert.False(MyProject.Forms.ProgressBar.Visible)
            Next
        Next
    End Sub

    <Fact>
    Sub JobsThatNeedIdAndImageRefuseASpecimenWithout()
        Fresh()
        Environment.CurrentDirectory = Temp()
        Main.TextBox1.Text = Tps(Specimen(Square, "IMAGE=a.jpg"))
        ' Item 1 is the first specimen, which has IMAGE but no ID; the next input has an ID but no
        ' IMAGE.
        Assert.Equal({"No ID found for item: 1"}, Modals(Sub() Main.CToolStripMenuItem.PerformClick()))
        Main.TextBox1.Text = Tps(Specimen(Square, "ID=7"))
        Assert.Equal({"No Image found for ID: 7"}, Modals(Sub() Main.CToolStripMenuItem.PerformClick()))
        Assert.False(MyProject.Forms.ProgressBar.Visible)
    End Sub

    <Fact>
    Sub NtsToCsvRefusesOtherNtsFiles()
        Fresh()
        Main.TextBox1.Text = "1 2L 4 0" & vbLf & "5.0E-01 -1.0E-01 2.5E-02 3.0E-01"
        ' Without the Aligned specimens line the file is refused, and Output stays empty.
        Assert.Equal({"This Program only converts Aligned specimens (.nts) files and not other forms of .nts files"},
                     Modals(Sub() Main.NTSToCSVToolStripMenuItem.PerformClick()))
        Assert.Equal("", Main.TextBox2.Text)
    End Sub
End Class
