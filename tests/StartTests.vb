Imports System.Reflection

''' <summary>The start, the examples, the perimeter dialog, About and Exit.</summary>
Public Class StartTests

    <Fact>
    Sub TheStartOpensTheMainWindowWithItsMenus()
        Fresh()
        ' My.Application names the main form when the program starts.
        Dim app = MyProject.Application
        ' Calls the protected startup hook of the Visual Basic application framework, then reads
        ' the non-public MainForm to check that it is Main's default instance.
        app.GetType.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Assert.Same(Main, app.GetType.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app))
        Assert.True(Main.Visible)
        ' The & marks each menu's access key.
        Assert.Equal({"&File", "&Examples", "C&onvert", "&Compute", "&Tools", "&Help"}, Main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        Assert.NotNull(Main.Icon)
    End Sub

    <Fact>
    Sub EachExampleGoesIntoInput()
        Fresh()
        ' Each tuple pairs an Examples item with the label whose text it copies and the opening
        ' text that marks the format.
        For Each e In {(Main.TPSoutlineToolStripMenuItem, Main.LabelTPSex, "LM=0"), (Main.EFAoutToolStripMenuItem, Main.LabelEFAex, "Label: "), (Main.NTSToolStripMenuItem, Main.LabelNTSex, """ Aligned specimens")}
            ' Output is set first, so the click can be seen to clear it.
            Main.TextBox2.Text = "old"
            e.Item1.PerformClick()
            Assert.Equal(e.Item2.Text, Main.TextBox1.Text)
            Assert.StartsWith(e.Item3, Main.TextBox1.Text)
            Assert.Equal("", Main.TextBox2.Text)
        Next
    End Sub

    <Fact>
    Sub PerimeterDialogGivesTheOpenAndTheClosedOutline()
        Fresh()
        Main.TextBox1.Text = Tps(Specimen(Square, "IMAGE=sq.jpg", "ID=4", "SCALE=0.5"))
        For Each closed In {False, True}
            Dim said = Modals(Sub() Main.PerimeterToolStripMenuItem.PerformClick(),
                              Sub(f)
                                  Assert.Same(MyProject.Forms.Form5, f)
                                  ' RadioButton2 chooses the closed outline.
                                  MyProject.Forms.Form5.RadioButton2.Checked = closed
                                  MyProject.Forms.Form5.Button1.PerformClick()
                              End Sub)
            Assert.Empty(said)
            ' The side-2 square read as an open outline has three sides, 6 pixels × 0.5 = 3.0;
            ' read as closed it has four sides, 8 pixels = 4.0. The Comment column is empty.
            Assert.Equal({"ID,IMAGE,Comment,Perimeter(pix),Perimeter(unit)", If(closed, "4,sq.jpg,,8,4.0", "4,sq.jpg,,6,3.0")}, Lines(Main.TextBox2.Text))
            Assert.False(MyProject.Forms.Form5.Visible)
            Assert.False(MyProject.Forms.ProgressBar.Visible)
        Next
    End Sub

    <Fact>
    Sub AboutShowsTheVersionAndCloses()
        Fresh()
        Dim shown As Form = Nothing
        Modals(Sub() Main.AboutToolStripMenuItem1.PerformClick(),
               Sub(f)
                   shown = f
                   Assert.Contains(GetType(Form_main).Assembly.GetName.Version.ToString, MyProject.Forms.Form2.Label1.Text)
                   MyProject.Forms.Form2.Button1.PerformClick()
               End Sub)
        Assert.Same(MyProject.Forms.Form2, shown)
        Assert.False(shown.Visible)
    End Sub

    <Fact>
    Sub ExitClosesTheMainWindow()
        Fresh()
        Dim window = Main
        window.ExitToolStripMenuItem.PerformClick()
        ' Exit disposes the main window instead of only hiding it.
        Assert.True(window.IsDisposed)
    End Sub
End Class
