Imports System.Math
Partial Public Class Visualizer

    Private Sub Visualizer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

#Region "Procedures"
    'This function computes the coordinates of centroid
    Function ComputeCentroid(ByVal Coordinates() As Decimal)
        Dim Centroid As Decimal = 0
        For i = 0 To Coordinates.Length - 1
            Centroid = Centroid + Coordinates(i)
        Next
        ' An empty array makes the Decimal division throw. The result is rounded to 2 places, so
        ' callers compare against the rounded mean.
        Centroid = Centroid / Coordinates.Length
        Return System.Math.Round(Centroid, 2)
    End Function

    'This function searches for the smallest coordinate of a point in a set of coordinates
    Function FindMin(ByVal Coordinates() As Decimal)
        ' An empty array throws here.
        Dim MinCoordinate As Decimal = Coordinates(0)
        For i = 0 To Coordinates.Length - 1
            If Coordinates(i) < MinCoordinate Then
                MinCoordinate = Coordinates(i)
            End If
        Next
        Return MinCoordinate
    End Function

    'This function searches for the largest coordinate of a point in a set of coordinates
    Function FindMax(ByVal Coordinates() As Decimal)
        Dim MaxCoordinate As Decimal = Coordinates(0)
        For i = 0 To Coordinates.Length - 1
            If Coordinates(i) > MaxCoordinate Then
                MaxCoordinate = Coordinates(i)
            End If
        Next
        Return MaxCoordinate
    End Function

    'Draw Mean Shape
    Sub ShowMeanShape(ByVal X() As Decimal, ByVal Y() As Decimal, ByVal width As Integer, ByVal height As Integer, ByVal NumofSpec As Integer)
        Try
            Dim Bitmap As Bitmap = New Bitmap(width, height)
            Dim Graph As Graphics = Graphics.FromImage(Bitmap)
            Graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            Dim OutlineBrush As New SolidBrush(FormVisualizerOptions.btnOutlineColor.BackColor)
            Dim BackgroundBrush As New SolidBrush(FormVisualizerOptions.btnBgColor.BackColor)
            Dim r As Rectangle = New Rectangle(0, 0, width, height)
            Dim rg1 As Region = New Region(r)
            Graph.FillRegion(BackgroundBrush, rg1)

            For i = 0 To X.Length - 2
                ' X and Y hold coordinates summed over NumofSpec specimens and are averaged in
                ' place. Only indices up to Length-2 are averaged and drawn.
                X(i) = X(i) / NumofSpec
                Y(i) = Y(i) / NumofSpec

                ' Draws a filled circle of diameter NumUDOutLWidth centred on the point. Example:
                ' width 6 at (100, 50) gives the rectangle (97, 47, 6, 6).
                Graph.FillEllipse(OutlineBrush, New Rectangle(Convert.ToInt32(X(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(Y(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value), Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value)))
            Next
            Dim PN As New Pen(FormVisualizerOptions.btnPointOutlineColor.BackColor)
            PN.Width = (FormVisualizerOptions.NumUDPointOutlineWidth.Value)

            ' Outlines are drawn in a second pass so that no later fill covers them.
            For i = 0 To X.Length - 2
                If FormVisualizerOptions.chkbShowPointOutline.Checked Then
                    Graph.DrawEllipse(PN, New Rectangle(Convert.ToInt32(X(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(Y(i) - FormVisualizerOptions.NumUDOutLWidth.Value / 2), Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value), Convert.ToInt32(FormVisualizerOptions.NumUDOutLWidth.Value)))
                End If
            Next
            Graph.Dispose()
            OutlineBrush.Dispose()
            BackgroundBrush.Dispose()
            rg1.Dispose()
            PN.Dispose()
            Dim form As New Form
            Dim pictureBox As New PictureBox
            form.Controls.Add(pictureBox)


            With form
                .Text = "Mean Shape"
                .Icon = Form_main.Icon
                .Width = width
                .Height = height
                .AutoScroll = True
                .BackColor = FormVisualizerOptions.btnBgColor.BackColor
            End With

            With pictureBox
                .Width = width
                .Height = height
                .Image = Bitmap
            End With

            form.Show()
            form.Focus()
        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
        End Try
    End Sub

    'This function computes the orientation angle of the shape from its second centroids
    Function RotBySecCentroid(ByVal X() As Decimal, ByVal Y() As Decimal)

        'Second Centroid Step
        Dim x0 As Decimal = ComputeCentroid(X)
        Dim y0 As Decimal = ComputeCentroid(Y)

        Dim r_posX, r_posY As Decimal
        r_posX = 0
        r_posY = 0
        Dim r_pos_num = 0

        Dim r_negX, r_negY As Decimal
        r_negX = 0
        r_negY = 0
        Dim r_neg_num = 0

        ' Points whose X equals the rounded centroid count on neither side. If one side has no
        ' points, the Decimal division below throws.
        For j = 0 To X.Length - 1
            If X(j) > x0 Then
                r_posX = r_posX + X(j)
                r_posY = r_posY + Y(j)
                r_pos_num = r_pos_num + 1
            End If
            If X(j) < x0 Then
                r_negX = r_negX + X(j)
                r_negY = r_negY + Y(j)
                r_neg_num = r_neg_num + 1
            End If
        Next

        r_posX = r_posX / r_pos_num
        r_posY = r_posY / r_pos_num
        r_negX = r_negX / r_neg_num
        r_negY = r_negY / r_neg_num

        'Third centroid step
        'Vector which has a same direction of propagation
        Dim CX As Decimal = r_negX - r_posX
        Dim CY As Decimal = r_negY - r_posY
        Dim alpha As Decimal

        ' Together, the branches below give the angle of (CX, -CY) in the range 0 to 2*PI, with Y
        ' measured downwards. Example: CX = 1, CY = -1 gives PI/4. If both are zero, the result is
        ' 0.
        If CX <> 0 Then
            alpha = ATan(CY / CX)  ' THETA rads (this is in radians)
        End If

        If CY > 0 And CX < 0 Then
            alpha = -alpha
            alpha = PI + alpha
        End If

        If CY > 0 And CX > 0 Then
            alpha = PI / 2 - alpha + 3 * PI / 2
        End If

        If CY < 0 And CX < 0 Then
            alpha = PI / 2 - alpha + PI / 2
        End If

        If CY < 0 And CX > 0 Then
            alpha = Math.Abs(alpha)
        End If

        If CY = 0 And CX < 0 Then
            alpha = PI
        End If

        If CY = 0 And CX > 0 Then
            alpha = 0
        End If

        If CY < 0 And CX = 0 Then
            alpha = PI / 2
        End If

        If CY > 0 And CX = 0 Then
            alpha = 3 * PI / 2
        End If

        Return alpha
    End Function


    'This subroutine is used for shape standardization
    Sub StandardizeShape(ByVal X() As Decimal, ByVal Y() As Decimal, ByVal myCounter As Integer)
        Try

            'First Centroid Stage
            Dim x0 As Decimal = ComputeCentroid(X)
            Dim y0 As Decimal = ComputeCentroid(Y)
            pbSizeX = Convert.ToInt32(FormVisualizerOptions.numUDCellWidth.Value)
            pbSizeY = Convert.ToInt32(FormVisualizerOptions.NumUDCellHeight.Value)
            'centering the shapes
            For j = 0 To X.Length - 1
                ' The arrays are changed in place, so the caller sees the centred, scaled and
                ' shifted values.
                X(j) = X(j) - x0
                Y(j) = Y(j) - y0
            Next

            'scaling the shapes
            x0 = ComputeCentroid(X)
            y0 = ComputeCentroid(Y)
            Dim ControlDistance As Decimal = 0 'Distance between starting point and the centroid
            For j = 0 To X.Length - 1
                ControlDistance = ControlDistance + (((X(j) - x0) ^ 2) + ((Y(j) - y0) ^ 2))
            Next
            ' This is the centroid size. Dividing by it makes the centroid size 1. If every point
            ' coincides, it is zero and the division throws.
            ControlDistance = Math.Sqrt(ControlDistance)

            'Normalizing the control distance to 1
            For j = 0 To X.Length - 1
                X(j) = X(j) / ControlDistance
                Y(j) = Y(j) / ControlDistance
            Next

            If FormVisualizerOptions.chkbRotateShapes.Checked = True And myCounter = 1 Then

                ' Only the first shape is turned by the user's angle; later shapes are then
                ' rotated onto it by the fit below. Example: 90 gives 0.5 * PI, so (1, 0) becomes
                ' (0, 1).
                Dim RotationAngleDecimal As Decimal = FormVisualizerOptions.NumUDRotationAngle.Value * PI / 180
                For j = 0 To X.Length - 1
                    Dim rott_x = X(j)
                    Dim rott_y = Y(j)
                    X(j) = (rott_x * Cos(RotationAngleDecimal)) - (rott_y * Sin(RotationAngleDecimal))
                    Y(j) = (rott_x * Sin(RotationAngleDecimal)) + (rott_y * Cos(RotationAngleDecimal))
                Next
            End If


            'Procrust Analysis
            Dim xx As Decimal = 0 'Sum of ith shape (x-coordinate) * cosine shift + y-coordinate ith shape * sin shift
            Dim xy As Decimal = 0 'Sum of ith shape (x-coordinate) * sine shift + y-coordinate ith shape * cos shift

            If myCounter = 1 Then
                ' Arrays are reference types, so the reference shares storage with X. The scaling
                ' and centring later in this call also change the reference coordinates.
                ReferenceShapeX = X
                ReferenceShapeY = Y
            Else
                ' The reference and each later shape must have the same number of points, matched
                ' by index, or the indexing throws and the error is reported.
                For j = 0 To X.Length - 1 'Computing the sine shift and cosine shift (In MATLAB code, It is shifting the index by one which is not important since they are just correspondence points in the matrix)
                    xx = xx + (ReferenceShapeY(j) * X(j)) - (ReferenceShapeX(j) * Y(j))
                    xy = xy + (ReferenceShapeX(j) * X(j)) + (ReferenceShapeY(j) * Y(j))
                Next

                Dim shift As Decimal 'Sinus shift in radians
                ' This is the angle that minimises the summed squared distance to the reference.
                ' If xy is zero, the Decimal division throws and is reported as an error.
                shift = Atan(xx / xy)

                'Quadrant adjustment is needed to construct the quadrant which we want.
                If xx > 0 And xy < 0 Then
                    shift = shift + PI
                End If

                If xx < 0 And xy < 0 Then
                    shift = shift + PI
                End If

                'The rotation of all points in the shape by this amount changes the least sum of squared deviations between the ith shape and reference shape
                For j = 0 To X.Length - 1
                    Dim tmpshiftX = X(j)
                    Dim tmpshiftY = Y(j)
                    X(j) = (tmpshiftX * Cos(shift)) - (tmpshiftY * Sin(shift))
                    Y(j) = (tmpshiftX * Sin(shift)) + (tmpshiftY * Cos(shift))
                Next
            End If
            'Third Centroid Stage

            If myCounter = 1 Then

                'Determine the reference size scale ratio
                'X0 and Y0 represent the shift of the origin (new centroid)
                x0 = ComputeCentroid(X)
                y0 = ComputeCentroid(Y)
                Dim MinDistanceX As Decimal = x0 - FindMin(X)
                Dim MinDistanceY As Decimal = y0 - FindMin(Y)
                ' The distance from the centroid to the smallest coordinate sets the fit. The axis
                ' with the smaller ratio is chosen so that the shape fits both ways.
                Dim MinRatioX As Decimal = pbSizeX / MinDistanceX
                Dim MinRatioY As Decimal = pbSizeY / MinDistanceY
                If MinRatioX < MinRatioY Then
                    ' Example: a 200 px cell with MinDistanceX 0.5 gives a ratio of about 153.8.
                    ' That puts the leftmost point about 77 px from the centre and leaves a
                    ' margin.
                    scaleratio = pbSizeX / (MinDistanceX * 2.6)
                Else
                    scaleratio = pbSizeY / (MinDistanceY * 2.6)
                End If
            End If

            'Scaling the shapes with scale ratio
            For j = 0 To X.Length - 1
                X(j) = X(j) * scaleratio
                Y(j) = Y(j) * scaleratio

            Next

            'relocating all shapes back to original point
            For j = 0 To X.Length - 1
                ' Moves the centroid from the origin to the middle of the cell.
                Y(j) += pbSizeY / 2
                X(j) += pbSizeX / 2
            Next


            CoordXScaled = X
            CoordYScaled = Y

        Catch ex As Exception
            Form_main.ErShow("Error:" & ex.Message)
        End Try

    End Sub

    'This function calculates the centroid size (square root of the summed squared distances
    'between the centroid and all points)
    Function CalculateCS(ByVal X() As Decimal, ByVal Y() As Decimal)
        'Calculating the distance between starting point and the centroid
        Dim x0 As Decimal = ComputeCentroid(X)
        Dim y0 As Decimal = ComputeCentroid(Y)
        Dim CS As Decimal = 0

        For j = 0 To X.Length - 1
            CS = CS + (((X(j) - x0) ^ 2) + ((Y(j) - y0) ^ 2))
        Next
        CS = Math.Sqrt(CS)
        ' The centroid used here is already rounded to 2 places. The size is rounded to 3.
        CS = Math.Round(CS, 3)
        Return CS
    End Function

    'This function computes the shape geometry, area
    Function CalculateArea(ByVal X() As Decimal, ByVal Y() As Decimal)
        Dim AreaofShape As Decimal = 0
        Dim j = 0
        For i = 0 To X.Length - 2
            AreaofShape = AreaofShape + (X(i + 1) - X(i)) * 0.5 * (Y(i + 1) + Y(i))
            j = i + 1
        Next
        ' The closing edge runs from the last point back to the first. Taking Abs makes the result
        ' the same for either winding. Example: the unit square (0,0), (1,0), (1,1), (0,1) sums to
        ' -1 and gives 1.
        AreaofShape = AreaofShape + (X(0) - X(j)) * 0.5 * (Y(0) + Y(j))
        AreaofShape = Math.Abs(AreaofShape)
        AreaofShape = Math.Round(AreaofShape, 3)
        Return AreaofShape
    End Function

    'This function computes the shape geometry, perimeter
    Function ComputePerimeter(ByVal X() As Decimal, ByVal Y() As Decimal)
        Dim PerimeterofShape As Decimal = 0
        Dim j = 0
        For i = 0 To X.Length - 2
            PerimeterofShape = PerimeterofShape + Math.Sqrt((((X(i + 1) - X(i)) ^ 2) + ((Y(i + 1) - Y(i)) ^ 2)))
            j = i + 1
        Next
        PerimeterofShape = PerimeterofShape + Math.Sqrt((X(0) - X(j)) ^ 2 + (Y(0) - Y(j)) ^ 2)
        PerimeterofShape = Math.Round(PerimeterofShape, 3)
        Return PerimeterofShape
    End Function

    'This function calculates the Procrustes distance between the average shape and
    ' each observed shape (together with rotation, scaling, translation)
    Function CalculateDp(ByVal X() As Decimal, ByVal Y() As Decimal)
        Dim ProcrustesDistance As Decimal = 0
        For j = 0 To X.Length - 1
            ' This uses the stored reference arrays, so StandardizeShape must have run with
            ' myCounter = 1 first.
            ProcrustesDistance = ProcrustesDistance + ((ReferenceShapeX(j) - X(j)) ^ 2 + (ReferenceShapeY(j) - Y(j)) ^ 2)
        Next
        ProcrustesDistance = Math.Sqrt(ProcrustesDistance)
        Return ProcrustesDistance
    End Function

    'This function calculates the Procrustes distance between the average shape and
    ' each observed shape (only rotation)
    Function CalculateDp2(ByVal X() As Decimal, ByVal Y() As Decimal)
        Dim ProcrustesDistance As Decimal = 0
        For j = 0 To X.Length - 6
            For k = j To j + 5
                ProcrustesDistance = ProcrustesDistance + ((ReferenceShapeX(j) - X(k)) ^ 2 + (ReferenceShapeY(j) - Y(k)) ^ 2)
            Next
        Next
        ProcrustesDistance = Math.Sqrt(ProcrustesDistance)
        Return ProcrustesDistance

    End Function

    'This function calculates the coordinates which form the ellipse shape
    Function DrawEllipse(ByVal x As Decimal, ByVal y As Decimal, ByVal a As Decimal, ByVal b As Decimal, ByVal angle As Integer, ByVal steps As Integer)
        '// angle is given in degrees
        Dim beta As Decimal = -angle * (PI / 180.0)
        Dim sinbeta As Decimal = System.Math.Sin(beta)
        Dim cosbeta As Decimal = System.Math.Cos(beta)

        Dim Pnts(360) As Point

        For i As Integer = 0 To 359 Step 360 / steps

            Dim alpha As Decimal = i * (PI / 180)
            Dim sinalpha As Decimal = System.Math.Sin(alpha)
            Dim cosalpha As Decimal = System.Math.Cos(alpha)

            Dim PointX As Decimal = x + (a * cosalpha * cosbeta - b * sinalpha * sinbeta)
            Dim PointY As Decimal = y + (a * cosalpha * sinbeta + b * sinalpha * cosbeta)

            ' Points are stored at the index of their angle in degrees. Entries between steps stay
            ' at Point(0, 0).
            Pnts(i) = New Point(PointX, PointY)
        Next

        Return Pnts
    End Function
#End Region

End Class
