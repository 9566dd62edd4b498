' Shows two outlines of points on one picture box: a fixed reference shape and a second shape the
' user can move, rotate and scale with the mouse. SuperImpose is called twice. The first call
' paints the reference into the picture box's background image and the second paints the movable
' shape into its Image. The mouse handlers then change the second shape's coordinates in the X and
' Y fields, redraw only the Image layer and refresh the size labels through CalSizeVars. Button1
' writes the reference and adjusted coordinates to a text file.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO

Public Class FormSuperImposer
    ''' <summary>
    ''' After the second SuperImpose call, X and Y hold the movable shape's point coordinates, and
    ''' every mouse handler reads and changes them.
    ''' </summary>
    Dim X As Decimal()
    Dim Y As Decimal()
    ''' <summary>
    ''' Counts SuperImpose calls: 1 means the next call draws the reference, 2 means it draws the
    ''' movable shape, and from 3 on calls return early.
    ''' </summary>
    Dim specCounter As Integer = 1

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub SuperImpose(ByVal Xi As Decimal(), ByVal Yi As Decimal())
        Try
            'ref shape

            If Visualizer.pbSizeX + Me.GroupBox1.Width > Screen.PrimaryScreen.Bounds.Width Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.Width = Convert.ToInt32(FormVisualizerOptions.numUDCellWidth.Value + Me.GroupBox1.Width)
                Me.Height = Convert.ToInt32(FormVisualizerOptions.NumUDCellHeight.Value)
            End If


            If Visualizer.pbSizeY > Screen.PrimaryScreen.Bounds.Height Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.Width = Convert.ToInt32(FormVisualizerOptions.numUDCellWidth.Value + Me.GroupBox1.Width)
                Me.Height = Convert.ToInt32(FormVisualizerOptions.NumUDCellHeight.Value)
            End If

            ' The panel takes the width left beside GroupBox1.
            Me.Panel1.Width = Me.Width - Me.GroupBox1.Width
            Me.Panel1.Height = Me.Height

            ' Arrays are reference types, so X and Y share the caller's arrays. Every drag, rotate
            ' and resize below changes the caller's coordinates in place. A third or later shape
            ' leaves the specimen in place.
            If Me.specCounter > 2 Then Exit Sub
            X = Xi
            Y = Yi
            ' Diameter in pixels of each point marker.
            Dim W As Integer = Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value)
            Dim bm As New Bitmap(Me.Width, Me.Height)
            Dim P As Pen
            ' The reference goes into BackgroundImage, so replacing Image during later drags,
            ' rotations and zooms never erases it.
            If Me.specCounter = 1 Then
                PictureBox1.BackgroundImageLayout = ImageLayout.None
                PictureBox1.BackgroundImage = bm
                P = New Pen(FormVisualizerOptions.btnSuperImpReferenceColor.BackColor)

                ' Reference labels are set once here; only the second shape's labels are refreshed
                ' afterwards, through CalSizeVars.
                lblRefCS.Text = "CS: " & Visualizer.CalculateCS(X, Y)
                lblRefArea.Text = "Area: " & Visualizer.CalculateArea(X, Y)
                lblRefPerimeter.Text = "Perimeter: " & Visualizer.ComputePerimeter(X, Y)
                lblRefCentroid.Text = "Centroid: " & Math.Round(Visualizer.ComputeCentroid(X), 0) & ", " & Math.Round(Visualizer.ComputeCentroid(Y), 0)
            ElseIf Me.specCounter = 2 Then
                PictureBox1.Image = bm
                P = New Pen(FormVisualizerOptions.btnSuperImpShapeColor.BackColor)
                CalSizeVars()



            Else
                Exit Sub
            End If

            ' The counter advances before drawing, so a call that fails while drawing still uses
            ' up its slot.
            Me.specCounter += 1
            Dim g3 As Graphics
            g3 = Graphics.FromImage(bm)

            g3.SmoothingMode = SmoothingMode.HighQuality
            g3.PixelOffsetMode = PixelOffsetMode.HighQuality

            For i = 0 To X.Length - 1
                ' Centres a W by W circle on the point; the Double position is rounded to whole
                ' pixels for Rectangle. For example, X = 100 and W = 5 gives a left edge of 97.5,
                ' which rounds to 98.
                g3.DrawEllipse(P, New Rectangle((X(i) - W / 2), (Y(i) - W / 2), W, W))
            Next

            ' One extra circle marks the centroid.
            g3.DrawEllipse(P, New Rectangle(Visualizer.ComputeCentroid(X) - W / 2, Visualizer.ComputeCentroid(Y) - W / 2, W, W))

        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.Click
        ' Giving the picture box focus lets it receive the MouseWheel events handled below.
        Me.PictureBox1.Focus()
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Try
            Dim P As New Pen(FormVisualizerOptions.btnSuperImpShapeColor.BackColor)

            ' Only a drag with the left button moves the shape.
            If e.Button = Windows.Forms.MouseButtons.Left Then

                Dim W As Integer = Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value)
                Dim localP As Point = PictureBox1.PointToClient(Cursor.Position)
                Dim bm As New Bitmap(Me.Width, Me.Height)
                ' The previous overlay bitmap is disposed before it is replaced, so repeated moves
                ' do not keep every old bitmap.
                PictureBox1.Image?.Dispose()
                PictureBox1.Image = bm

                Dim g3 As Graphics

                g3 = Graphics.FromImage(bm)

                g3.SmoothingMode = SmoothingMode.HighQuality
                g3.PixelOffsetMode = PixelOffsetMode.HighQuality
                ' The centroid is taken once before the loop, so every point shifts by the same
                ' offset and the centroid lands on the cursor. For example, with the centroid at
                ' (50, 40) and the cursor at (70, 40), every X grows by 20.
                Dim CenterPAdj As Decimal = Visualizer.ComputeCentroid(X)
                Dim CenterQAdj As Decimal = Visualizer.ComputeCentroid(Y)

                For i = 0 To X.Length - 1

                    X(i) -= (CenterPAdj - localP.X)
                    Y(i) -= (CenterQAdj - localP.Y)
                    g3.DrawEllipse(P, New Rectangle((X(i) - W / 2), (Y(i) - W / 2), W, W))
                Next

                g3.DrawEllipse(P, New Rectangle(Visualizer.ComputeCentroid(X) - W / 2, Visualizer.ComputeCentroid(Y) - W / 2, W, W))

                ' Labels follow the shape after each move.
                CalSizeVars()
                g3.Dispose()

            End If
            P.Dispose()

        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub FormSuperImposer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


    End Sub

    Private Sub FormSuperImposer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' Takes the main form's icon and the background colour chosen in the options form.
    ''' </summary>
    Private Sub FormSuperImposer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Form_main.Icon
        Me.PictureBox1.BackColor = FormVisualizerOptions.btnSupImpbgColor.BackColor
    End Sub

    Private Sub PictureBox1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseWheel

        Try
            Me.AutoScroll = False

            Dim P As New Pen(FormVisualizerOptions.btnSuperImpShapeColor.BackColor)
            ' The centroid is saved before transforming, so the shape can be put back and turns or
            ' scales about its own centre rather than the picture box origin.
            Dim CenterPAdj As Decimal = Visualizer.ComputeCentroid(X)
            Dim CenterQAdj As Decimal = Visualizer.ComputeCentroid(Y)


            ' Ctrl plus the wheel rotates; the wheel alone scales.
            If My.Computer.Keyboard.CtrlKeyDown Then
                Dim dTheta As Decimal
                If e.Delta > 0 Then
                    dTheta = 0.5
                Else
                    dTheta = -0.5
                End If

                ' Converts 0.5 degrees to radians, about 0.008727, per wheel notch.
                dTheta = dTheta * PI / 180

                Dim dP, DQ As Decimal
                Dim bm As New Bitmap(Me.Width, Me.Height)
                PictureBox1.Image?.Dispose()
                PictureBox1.Image = bm

                Dim g3 As Graphics
                g3 = Graphics.FromImage(bm)

                g3.SmoothingMode = SmoothingMode.HighQuality
                g3.PixelOffsetMode = PixelOffsetMode.HighQuality
                Dim W As Integer = Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value)
                Dim oldX As Decimal, oldY As Decimal

                For i = 0 To X.Length - 1
                    ' The old X is kept so the new Y uses the unrotated X. Rotation is about (0,
                    ' 0): a point at (100, 0) turned by +0.5 degrees moves to about (99.996,
                    ' 0.873).
                    oldX = X(i)
                    oldY = Y(i)
                    X(i) = oldX * Cos(dTheta) - oldY * Sin(dTheta)
                    Y(i) = oldX * Sin(dTheta) + oldY * Cos(dTheta)
                Next

                dP = Visualizer.ComputeCentroid(X)
                DQ = Visualizer.ComputeCentroid(Y)

                For i = 0 To X.Length - 1


                    ' Shifts every point back by the centroid's drift, restoring the centre saved
                    ' before rotating.
                    X(i) -= (dP - CenterPAdj)
                    Y(i) -= (DQ - CenterQAdj)
                    g3.DrawEllipse(P, New Rectangle((X(i) - W / 2), (Y(i) - W / 2), W, W))
                Next
                g3.DrawEllipse(P, New Rectangle(Visualizer.ComputeCentroid(X) - W / 2, Visualizer.ComputeCentroid(Y) - W / 2, W, W))

                CalSizeVars()
                g3.Dispose()

            Else

                Dim bm As New Bitmap(Me.Width, Me.Height)
                PictureBox1.Image?.Dispose()
                PictureBox1.Image = bm

                Dim g3 As Graphics
                g3 = Graphics.FromImage(bm)

                g3.SmoothingMode = SmoothingMode.HighQuality
                g3.PixelOffsetMode = PixelOffsetMode.HighQuality

                ' Each notch up scales by 1.005 and each notch down by 1/1.005, so one notch each
                ' way roughly restores the size. For example, 200 becomes 201 after a notch up.
                Dim dZoom As Decimal = 1.005D
                If e.Delta > 0 Then
                Else
                    dZoom = 1 / dZoom
                End If

                Dim W As Integer = Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value)
                ' Scaling about the origin also moves the centroid; the next loop moves it back.
                For i = 0 To X.Length - 1
                    X(i) = X(i) * dZoom
                    Y(i) = Y(i) * dZoom
                Next

                Dim dP, DQ As Decimal
                dP = Visualizer.ComputeCentroid(X)
                DQ = Visualizer.ComputeCentroid(Y)

                For i = 0 To X.Length - 1

                    X(i) -= (dP - CenterPAdj)
                    Y(i) -= (DQ - CenterQAdj)
                    g3.DrawEllipse(P, New Rectangle((X(i) - W / 2), (Y(i) - W / 2), W, W))
                Next
                g3.DrawEllipse(P, New Rectangle(Visualizer.ComputeCentroid(X) - W / 2, Visualizer.ComputeCentroid(Y) - W / 2, W, W))
                CalSizeVars()
                g3.Dispose()

            End If
            P.Dispose()

        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the second shape's labels from X and Y. The centroid is rounded to whole pixels
    ''' and Dp to two decimals.
    ''' </summary>
    Sub CalSizeVars()
        lblCS.Text = "CS: " & Visualizer.CalculateCS(X, Y)
        lblArea.Text = "Area: " & Visualizer.CalculateArea(X, Y)
        lblPerimeter.Text = "Perimeter: " & Visualizer.ComputePerimeter(X, Y)
        lblCentroid.Text = "Centroid: " & Math.Round(Visualizer.ComputeCentroid(X), 0) & ", " & Math.Round(Visualizer.ComputeCentroid(Y), 0)

        lblDp.Text = "Dp: " & Math.Round(Visualizer.CalculateDp(X, Y), 2)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try


            ' Builds three space-separated rows: a header such as ". x0 y0 x1 y1 " for two points,
            ' the reference coordinates, then the adjusted ones.
            Dim s As String = ""
            s &= ". "
            For i = 0 To X.Length - 1
                s &= "x" & i & " " & "y" & i & " "
            Next
            s &= vbCrLf & "_1_Reference "

            ' The reference row reads as many points as X has, taken from Visualizer's reference
            ' arrays.
            For i = 0 To X.Length - 1
                s &= Visualizer.ReferenceShapeX(i) & " " & Visualizer.ReferenceShapeY(i) & " "
            Next

            s &= vbCrLf & "_2_adjusted "

            For i = 0 To X.Length - 1

                s &= X(i) & " " & Y(i) & " "


            Next

            s &= vbCrLf

            s &= vbCrLf


            With Form_main
                .SaveFileDialog1.Title = "Specify Destination Filename"
                .SaveFileDialog1.Filter = "All Files|*.*"
                .SaveFileDialog1.FilterIndex = 1
                .SaveFileDialog1.OverwritePrompt = True
                ' Nothing is written if the dialog is cancelled; an existing file is replaced
                ' after the overwrite prompt.
                If (.SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel) Then
                    Dim sw As New StreamWriter(.SaveFileDialog1.FileName)
                    ' WriteLine adds a third line break after the two already ending s.
                    sw.WriteLine(s)
                    sw.Close()
                End If
            End With

        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
        End Try
    End Sub


End Class
