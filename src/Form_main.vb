' Converts outline records typed or loaded into the input box and writes the result to the output
' box. Most processing handlers split the input on each LM=<n> marker, skip the piece before the
' first marker, and read tags such as ID=, IMAGE=, SCALE= and POINTS= from the raw piece before
' myConverter strips them and leaves space-separated coordinate pairs. InputCheck guards several
' handlers and closes the shared ProgressBar form when it rejects input, while the handlers show,
' advance and close that same form. Other handlers reformat harmonic-coefficient reports,
' reproduced-outline reports and .nts matrices, cut outline regions out of image files, or pass
' shapes on to the Visualizer and FormSuperImposer forms.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Form_main
    ''' <summary>
    ''' Ctrl+A reaches KeyPress as character code 1; selecting all text and marking the key handled
    ''' gives the output box select-all behaviour and keeps the control from processing that
    ''' character further.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then

            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl+A handling as for the output box, applied to the input box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then

            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub MenuStrip1_MenuActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuStrip1.MenuActivate
        ' Mono throws when a focused box's text is replaced while its selection spans lines that
        ' the new text removes (after Ctrl+A), and every job that writes the boxes starts here.
        TextBox1.DeselectAll()
        TextBox2.DeselectAll()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the output box, not the input box, to the chosen file; WriteLine adds one line break
    ''' after the text. Any failure in the dialog or the write ends in the same generic message.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Try
            SaveFileDialog1.Title = "Specify Destination Filename"
            SaveFileDialog1.Filter = "All Files|*.*"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.OverwritePrompt = True
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Dim writer = New StreamWriter(SaveFileDialog1.FileName)
                writer.WriteLine(TextBox2.Text)
                writer.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("An Error occured when Saving File", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole chosen file into the input box, replacing its text, and leaves the output
    ''' box as it is. Failures in the dialog or the read end in one generic message.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        Try
            OpenFileDialog1.Title = "Select a File"
            ' Clearing FileName makes the dialog open without the name picked on the previous use.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Files|*.*"
            OpenFileDialog1.FilterIndex = 1
            If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then 'show dialog

                Dim STR As StreamReader
                STR = New StreamReader(OpenFileDialog1.FileName)
                TextBox1.Text = STR.ReadToEnd()
                STR.Close()
                STR.Dispose()
            Else
            End If
        Catch ex As Exception
            MessageBox.Show("An Error occured when Openning File", "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Runs once when the window loads: both file dialogs start in the process's current working
    ''' directory, and the visualizer settings are loaded before any menu command can use them.
    ''' </summary>
    Private Sub Form_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveFileDialog1.InitialDirectory = CurDir() 'set intial directory for Save
        OpenFileDialog1.InitialDirectory = CurDir() 'set intial directory for open
        FormVisualizerOptions.LoadSettings() 'load saved settings
    End Sub

    Private Sub ClearInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearInput.Click
        TextBox1.Clear()
    End Sub

    Private Sub TPSoutlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPSoutlineToolStripMenuItem.Click
        ' if the conversion is not smooth on this, try uploading your own file from the tps in the browser above (replacing the Variables=... Cut off the header of the file
        'that starts with tpsdig etc..
        TextBox1.Text = LabelTPSex.Text
        ' The output is cleared so no result from earlier input stays beside the newly loaded
        ' sample.
        TextBox2.Text = ""

    End Sub

    ''' <summary>
    ''' Tag patterns shared by myConverter and the export handlers. LM, CURVES, OUTLINES and POINTS
    ''' take only digits, ID takes letters and digits, and SCALE needs a decimal point, so SCALE=2
    ''' is not matched by PatternScale.
    ''' </summary>
    Dim PatternLM As String = "LM=\d+"
    ''' <summary>
    ''' The IMAGE value may hold drive colons, backslashes, whitespace, word characters and hyphens,
    ''' and must end in a period and a three or four character extension.
    ''' </summary>
    Dim PatternImage As String = "IMAGE=[:\\\s\w-]+\.[\w]{3,4}"
    Dim PatternCurves As String = "CURVES=[0-9]+"
    Dim PatternOutlines As String = "OUTLINES=[0-9]+"
    Dim PatternScale As String = "SCALE=\d+\.\d+"
    ''' <summary>
    ''' Matches a COMMENT value of word characters, spaces and hyphens up to and including the first
    ''' line break; the lazy quantifier stops there, whereas a greedy one could run on through later
    ''' lines because \s also matches line breaks. A comment holding any other character, such as a
    ''' period, is not matched.
    ''' </summary>
    Dim PatternComment As String = "COMMENT=[\s\w-]*?\n"
    Dim PatternPoints As String = "POINTS=[0-9]+"
    Dim PatternID As String = "ID=[a-zA-Z0-9]+"
    ''' <summary>
    ''' This drops a decimal point followed by five or more zeros, together with those zeros, so
    ''' "12.00000" becomes "12". Zeros followed by another digit, as in "12.000001", stay.
    ''' </summary>
    Dim PatternExtraZeros As String = "\.[0]{5,}(?![0-9])"
    Dim PatternExtraNewLines As String = "\n+"
    ''' <summary>
    ''' Because line breaks are replaced first, a carriage return left before a replaced line feed
    ''' forms a run of two with the new space and collapses here, so each CRLF ends as one space.
    ''' </summary>
    Dim PatternExtraWhiteSpaces As String = "\s{2,}"
    ''' <summary>
    ''' Replaced with a space rather than removed so the tokens on either side are not joined
    ''' together.
    ''' </summary>
    Dim PatternVariables As String = "Variables=[\w\.=]+"


    ''' <summary>
    ''' Turns one record's raw text into a single line of space-separated numbers followed by one
    ''' line break. Tags are removed in a fixed order, then trailing runs of zeros, then line breaks
    ''' become spaces and whitespace runs shrink to one space before trimming. Example:
    ''' 'POINTS=2\n1.00000 2.5\n3 4\nIMAGE=a.jpg\nID=7\n' ends as '1 2.5 3 4' plus a line break.
    ''' POINTS and ID are matched case-sensitively and the other tags ignore case. Callers must read
    ''' ID, IMAGE, SCALE and similar values before calling this, because they are gone afterwards.
    ''' </summary>
    Public Function myConverter(ByVal DataInput As String) As String
        ' remove LM=
        DataInput = Regex.Replace(DataInput, PatternLM, "", RegexOptions.IgnoreCase)
        ' remove IMAGE=*
        DataInput = Regex.Replace(DataInput, PatternImage, "", RegexOptions.IgnoreCase)
        'remove CURVES
        DataInput = Regex.Replace(DataInput, PatternCurves, "", RegexOptions.IgnoreCase)
        'remove outlines
        DataInput = Regex.Replace(DataInput, PatternOutlines, "", RegexOptions.IgnoreCase)
        ' remove SCALE=
        DataInput = Regex.Replace(DataInput, PatternScale, "", RegexOptions.IgnoreCase)
        ' remove Comment=
        DataInput = Regex.Replace(DataInput, PatternComment, "", RegexOptions.IgnoreCase)
        'remove POINTS=
        DataInput = Regex.Replace(DataInput, PatternPoints, "")
        ' remove ID=*
        DataInput = Regex.Replace(DataInput, PatternID, "")
        ' remove variables
        DataInput = Regex.Replace(DataInput, PatternVariables, " ", RegexOptions.IgnoreCase)
        ' remove extra 0s
        DataInput = Regex.Replace(DataInput, PatternExtraZeros, "", RegexOptions.IgnoreCase)
        ' remove extra newline
        DataInput = Regex.Replace(DataInput, PatternExtraNewLines, " ", RegexOptions.IgnoreCase)
        ' remove extra multiple spaces, may introduce problems here
        DataInput = Regex.Replace(DataInput, PatternExtraWhiteSpaces, " ", RegexOptions.IgnoreCase)
        'trim the extra spaces
        DataInput = Trim(DataInput)
        ' add a newline at the end of data
        DataInput = DataInput & vbNewLine
        Return DataInput
    End Function

    ''' <summary>
    ''' Both boxes always share one wrap setting, taken from the checkbox.
    ''' </summary>
    Private Sub ChkboxWraptext_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkboxWraptext.CheckedChanged
        If ChkboxWraptext.Checked = True Then
            TextBox1.WordWrap = True
            TextBox2.WordWrap = True
        Else
            TextBox1.WordWrap = False
            TextBox2.WordWrap = False
        End If
    End Sub


    ''' <summary>
    ''' Copies the sample text held in LabelEFAex into the input box and clears the output, as the
    ''' other sample items do.
    ''' </summary>
    Private Sub EFAoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFAoutToolStripMenuItem.Click
        TextBox1.Text = LabelEFAex.Text
        TextBox2.Text = ""
    End Sub

    Private Sub NTSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NTSToolStripMenuItem.Click
        TextBox1.Text = LabelNTSex.Text
        TextBox2.Text = ""
    End Sub


    ''' <summary>
    ''' Lists each record's centroid, the mean of its x values and of its y values, one line per
    ''' record. Example: the pairs 0 0, 2 0, 2 2, 0 2 give SumX = 4, SumY = 4 and four points, so
    ''' the centroid is (1, 1). SumX and SumY are Integer, so each coordinate goes through CInt
    ''' before it is added.
    ''' </summary>
    Private Sub CentroidToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentroidToolStripMenuItem.Click
        Dim strInput As String ' Backup String hold the input
        Dim SplitLandmarks() As String ' Each array element contains an X and Y coordinate
        Dim dataoutString As String = ""  ' The String to hold the processed data
        Dim Counter = 0
        ' Centroids are indexed by record number (up to 10000) and coordinates by a counter that
        ' keeps running across all records (up to 100000); larger input raises an index error that
        ' the Catch below reports.
        Dim CentroidX(10000) As Decimal
        Dim CentroidY(10000) As Decimal
        Dim CoordinatesX(100000) As String
        Dim CoordinatesY(100000) As String
        Dim SplNewLine(100000) As String
        ' set Data Output textbox=nothing
        TextBox2.Text = ""
        strInput = TextBox1.Text()
        ' Stops before any work when the input is empty, lacks LM= or its first marker has a
        ' nonzero count; InputCheck has already shown the message.
        If InputCheck(strInput, "General", 0) = True Then Exit Sub
        Dim SumX As Integer
        Dim SumY As Integer
        Try
            'obtain each specimen
            SplitLandmarks = Regex.Split(strInput, "LM=[0-9]+")


            ' Piece 0 is the text before the first LM= marker, so there are Length − 1 records;
            ' with Maximum = Length and one step per record the bar ends exactly at Maximum. With
            ' three records the value goes 1, 2, 3, 4.
            ProgressBar.ProgressBar1.Maximum = SplitLandmarks.Length
            ProgressBar.ProgressBar1.Minimum = 1
            ProgressBar.ProgressBar1.Value = 1
            'set the progress bar location to the center of the form
            ProgressBar.Location = New Point(Me.Location.X + (Me.Width - ProgressBar.Width) / 2, Me.Location.Y + (Me.Height - ProgressBar.Height) / 2)
            ProgressBar.Show()

            For i = 1 To SplitLandmarks.Length - 1 'process for each specimen
                SplitLandmarks(i) = myConverter(SplitLandmarks(i))
                SplitLandmarks(i) = SplitLandmarks(i).Trim
                ' Splitting on single spaces works because myConverter collapsed all whitespace,
                ' and the Trim above removes the line break it appends.
                SplNewLine = Split(SplitLandmarks(i), " ")
                'seperate X coordinate and Y coordinate
                For j = 0 To SplNewLine.Length - 2 Step 2
                    CoordinatesX(Counter) = SplNewLine(j) ' X coordinate
                    CoordinatesY(Counter) = SplNewLine(j + 1)     ' Y coordinate
                    dataoutString = dataoutString & "X" & Counter & "= " & CoordinatesX(Counter) & "Y" & Counter & "= " & CoordinatesY(Counter) & vbNewLine
                    SumX += CInt(CoordinatesX(Counter))
                    SumY += CInt(CoordinatesY(Counter))
                    Counter += 1
                Next
                ' Divides by half the token count, which equals the number of pairs when the count
                ' is even. The sums are reset after each record, while Counter keeps growing.
                CentroidX(i) = SumX / (SplNewLine.Length / 2) ' only calculated landmarks minus the LM=l line
                CentroidY(i) = SumY / (SplNewLine.Length / 2)
                SumX = 0 'null the equations
                SumY = 0

                ' Text is appended to the output box once per record, so rows appear as the loop
                ' runs.
                TextBox2.Text &= "Specimen" & i & ": CentroidX: " & CentroidX(i) & vbTab & "CentroidY: " & CentroidY(i) & vbNewLine ' Add the current outline # and centriod X and Y to textBox2
                ProgressBar.ProgressBar1.Value += 1
            Next
            ProgressBar.Close()
            dataoutString = dataoutString.Trim
        Catch ex As Exception
            ' Closing the progress form here as well keeps it from staying on screen when a record
            ' fails to parse.
            ProgressBar.Close()
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a CSV table with one row per record: ID, image name, comment, scale, centroid size
    ''' and centroid size times scale. Centroid size is the square root of the summed squared
    ''' distances of the points from their centroid. Example: 0 0, 2 0, 2 2, 0 2 has centroid (1,
    ''' 1), each point lies at squared distance 2, the sum is 8 and the size is about 2.828; with
    ''' SCALE=0.5 the scaled value is about 1.414.
    ''' </summary>
    Private Sub CentroidSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentroidSizeToolStripMenuItem.Click

        Dim strInput As String, SID As String, ImageName As String, Comment As String
        Dim ScaleSP As String
        Dim SplitLandmarks() As String
        Dim dataoutString = "" ' to store the data
        Dim Counter As Integer = 0
        Dim CentroidX(10000) As Decimal
        Dim CentroidY(10000) As Decimal
        Dim CoordinatesX(100000) As String
        Dim CoordinatesY(100000) As String
        Dim SplNewLine(100000) As String
        Dim SumX As Decimal
        Dim SumY As Decimal
        Dim singleX As Decimal
        Dim singleY As Decimal
        Dim TotalCentroidSize As Decimal
        Dim ScaleText As String
        Dim sinX As Decimal = 0
        Dim sinY As Decimal = 0
        ' set Data Output textbox=nothing
        TextBox2.Text = ""
        strInput = TextBox1.Text
        If InputCheck(strInput, "General", 0) = True Then Exit Sub
        Try
            SplitLandmarks = Regex.Split(strInput, "LM=[0-9]+")
            ' Header row; every record row below follows the same six-column order.
            TextBox2.Text = "ID,IMAGE,Comment,Scale,CS,CS Scaled" & vbNewLine

            ProgressBar.ProgressBar1.Maximum = SplitLandmarks.Length
            ProgressBar.ProgressBar1.Minimum = 1
            ProgressBar.ProgressBar1.Value = 1
            ProgressBar.Location = New Point(Me.Location.X + (Me.Width - ProgressBar.Width) / 2, Me.Location.Y + (Me.Height - ProgressBar.Height) / 2)
            ProgressBar.Show()

            For i = 1 To SplitLandmarks.Length - 1
                ' When there is no SCALE= match, the Scale column is left blank.
                ScaleText = Regex.Match(SplitLandmarks(i), "SCALE=[0-9]+\.[0-9]+").Value
                ' Keeps only the number, so 'SCALE=0.25' becomes '0.25'.
                ScaleText = Regex.Match(ScaleText, "\d+\.\d+").Value
                ScaleSP = ScaleText
                ' Only digits directly after ID= are taken, so an ID starting with a letter gives
                ' an empty field.
                SID = Regex.Match(SplitLandmarks(i), "ID=[0-9]+").Value
                SID = Regex.Match(SID, "[0-9]+").Value
                ' Unlike PatternImage, this pattern accepts no spaces or hyphens.
                ImageName = Regex.Match(SplitLandmarks(i), "IMAGE=[:\\a-zA-Z_\.0-9]+").Value
                ImageName = Regex.Replace(ImageName, "IMAGE=", "")
                ImageName = ImageName.Trim
                ' The comment is matched only while it holds letters, digits, underscores and
                ' periods, so it ends at the first space.
                Comment = Regex.Match(SplitLandmarks(i), "COMMENT=[a-zA-Z_\.0-9]+").Value
                Comment = Regex.Replace(Comment, "COMMENT=", "")
                Comment = Comment.Trim
                ' The tags above are read first because myConverter deletes them from the record
                ' text.
                SplitLandmarks(i) = myConverter(SplitLandmarks(i))
                SplitLandmarks(i) = SplitLandmarks(i).Trim
                SplNewLine = Split(SplitLandmarks(i), " ")

                For j = 0 To SplNewLine.Length - 2 Step 2
                    CoordinatesX(Counter) = SplNewLine(j)
                    CoordinatesY(Counter) = SplNewLine(j + 1)
                    dataoutString = dataoutString & "X" & Counter & "= " & CoordinatesX(Counter) & "Y" & Counter & "= " & CoordinatesY(Counter) & vbNewLine
                    ' CDec keeps fractional coordinates, unlike the Integer sums in the plain
                    ' centroid command.
                    SumX += CDec(CoordinatesX(Counter))
                    SumY += CDec(CoordinatesY(Counter))
                    Counter += 1
                Next
                CentroidX(i) = SumX / (SplNewLine.Length / 2)
                CentroidY(i) = SumY / (SplNewLine.Length / 2)
                ' Now calculate the distribution wise CentroidSize
                For j = 0 To SplNewLine.Length - 2 Step 2
                    sinX = SplNewLine(j)
                    sinY = SplNewLine(j + 1)
                    singleX = sinX - CentroidX(i)
                    singleY = sinY - CentroidY(i)
                    TotalCentroidSize += (singleX ^ 2 + singleY ^ 2)
                Next
                Debug.Write(TotalCentroidSize)
                ' Math.Sqrt works in Double, so the Decimal total is converted for the root and
                ' back on assignment.
                TotalCentroidSize = Math.Sqrt(TotalCentroidSize)
                ' A missing scale counts as 1, so the scaled column then equals the raw size while
                ' the Scale column stays blank.
                If ScaleSP = "" Then ScaleSP = "1"

                ' ScaleSP is a String, so each converted value is stored back as text; after the
                ' next line it holds the scaled size for the output row.
                ScaleSP = CDec(ScaleSP) 'convert to decimal to be able to perform calculations
                ScaleSP = CDec(TotalCentroidSize * CDec(ScaleSP))
                SumX = 0
                SumY = 0
                TextBox2.Text &= SID & ", " & ImageName & ", " & Comment & ", " & ScaleText & ", " & TotalCentroidSize & " ," & ScaleSP & vbNewLine
                ' Per-record totals are reset here; Counter is not, so the coordinate arrays keep
                ' filling across records.
                TotalCentroidSize = 0
                sinX = 0
                sinY = 0
                ProgressBar.ProgressBar1.Value += 1
            Next
            ProgressBar.Close()
        Catch ex As Exception
            ProgressBar.Close()
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one CSV row per record with the outline length in pixels and multiplied by the scale.
    ''' The length is the sum of straight distances between consecutive points, plus a closing
    ''' segment when Form5.RadioButton2 is checked, so the result depends on that form's state at
    ''' call time.
    ''' </summary>
    Public Sub calculatePerimeter()
        Dim ID As String
        Dim Image As String
        Dim comment As String
        Dim scale As String
        Dim ScaleFact As Decimal
        Dim Perimeter As Decimal
        Dim CounterS As Integer
        Dim Cont As Integer
        Dim textInput As String
        Dim arrText() As String
        Dim Countx As Integer = 0
        Dim CoordinatesX(100000) As String
        Dim CoordinatesY(100000) As String
        Dim SplNewLine(100000) As String
        TextBox2.Text = ""
        textInput = TextBox1.Text
        arrText = Regex.Split(textInput, "LM=[0-9]+")
        Try
            TextBox2.Text = "ID,IMAGE,Comment,Perimeter(pix),Perimeter(unit)" & vbNewLine
            ProgressBar.ProgressBar1.Maximum = arrText.Length
            ProgressBar.ProgressBar1.Minimum = 1
            ProgressBar.ProgressBar1.Value = 1
            ProgressBar.Location = New Point(Me.Location.X + (Me.Width - ProgressBar.Width) / 2, Me.Location.Y + (Me.Height - ProgressBar.Height) / 2)
            ProgressBar.Show()
            Dim point As String
            For i = 1 To arrText.Length - 1
                ' This pattern also accepts a value without a decimal point, such as SCALE=2; a
                ' missing value leaves the factor at 1.
                scale = Regex.Match(arrText(i), "SCALE=[0-9\.]+").Value
                scale = Regex.Match(scale, "[0-9\.]+").Value
                If scale = "" Then
                    ScaleFact = 1
                Else
                    ScaleFact = CDec(scale)
                End If

                ID = Regex.Match(arrText(i), "ID=[0-9]+").Value
                ID = Regex.Match(ID, "[0-9]+").Value
                ' Image and comment use the shared patterns here, so names with spaces or hyphens
                ' are kept and the comment runs to its line break.
                Image = Regex.Match(arrText(i), PatternImage).Value
                Image = Regex.Replace(Image, "IMAGE=", "")
                Image = Image.Trim
                comment = Regex.Match(arrText(i), PatternComment).Value
                comment = Regex.Replace(comment, "COMMENT=", "")
                comment = comment.Trim
                ' POINTS gives this record's point count, which also fixes where its coordinates
                ' start in the shared arrays below.
                point = Regex.Match(arrText(i), "POINTS=[0-9]+").Value
                point = Regex.Match(point, "[0-9]+").Value

                arrText(i) = myConverter(arrText(i))
                arrText(i) = arrText(i).Trim

                SplNewLine = Split(arrText(i), " ")
                For j = 0 To SplNewLine.Length - 2 Step 2
                    CoordinatesX(Countx) = SplNewLine(j)
                    CoordinatesY(Countx) = SplNewLine(j + 1)
                    Countx += 1
                Next
                ' Countx keeps running across records, so record i's first point sits at POINTS ×
                ' (i − 1); this holds only while every record has the same POINTS count. Example:
                ' POINTS=50 and i = 3 give CounterS = 100, j runs 100 to 148 joining points 100 to
                ' 149, and Cont ends at 148.
                CounterS = CInt(point) * (i - 1)
                For j = CounterS To (CounterS + point - 2)
                    ' The coordinates are held as strings; the subtraction converts them to
                    ' numbers before squaring.
                    Perimeter += Math.Sqrt(((CoordinatesX(j) - CoordinatesX(j + 1)) ^ 2) + (CoordinatesY(j) - CoordinatesY(j + 1)) ^ 2)
                    Cont = j
                Next
                ' When Form5's RadioButton2 is checked, a segment from the specimen's last point
                ' back to its first point is added.
                If Form5.RadioButton2.Checked = True Then
                    ' Cont + 1 is the record's last point, so in the example above this adds the
                    ' distance from point 149 back to point 100.
                    Perimeter = Perimeter + Math.Sqrt(((CoordinatesX(Cont + 1) - CoordinatesX(CounterS)) ^ 2) + (CoordinatesY(Cont + 1) - CoordinatesY(CounterS)) ^ 2)
                End If

                ' Length scales linearly, so the perimeter is multiplied by the factor itself, not
                ' by its square as for area.
                TextBox2.Text &= ID & "," & Image & "," & comment & "," & Math.Abs(Perimeter) & "," & Math.Abs(Perimeter) * ScaleFact & vbNewLine
                Perimeter = 0
                ProgressBar.ProgressBar1.Value += 1
            Next
            ProgressBar.Close()
        Catch ex As Exception
            ProgressBar.Close()
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form5 modally; calculatePerimeter reads that form's RadioButton2 when it runs.
    ''' </summary>
    Public Sub PerimeterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerimeterToolStripMenuItem.Click
        Form5.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the input to the output with every text matched by PatternImage replaced by one fixed
    ''' IMAGE= value.
    ''' </summary>
    Private Sub ReplaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim data As String
        TextBox2.Text = ""
        data = TextBox1.Text
        data = Regex.Replace(data, PatternImage, "IMAGE=201.JPG")
        TextBox2.Text = data
    End Sub

    ''' <summary>
    ''' Writes, for each record, a row with ID, image, comment and scale, then one row per curve
    ''' with its enclosed area in square pixels and in square units. The area uses the trapezoid
    ''' form of the shoelace formula over the curve's points plus a closing edge, taken as an
    ''' absolute value so point order does not matter. Example: the square 0 0, 1 0, 1 1, 0 1 gives
    ''' edge terms 0, 0 and −1, a closing term 0, and area 1.
    ''' </summary>
    Private Sub Area2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Area2ToolStripMenuItem.Click
        Dim Area As Decimal
        Area = 0
        Dim ID As String
        Dim Image As String
        Dim comment As String
        Dim scale As String
        Dim curves As String
        Dim ScaleFact As Decimal
        Dim textInput As String
        Dim arrText() As String
        Dim Countx As Integer = 0
        ' These start small because each curve resizes them to its own POINTS count.
        Dim CoordinatesX(10) As String
        Dim CoordinatesY(10) As String
        Dim SplNewLine(10) As String
        TextBox2.Text = ""
        textInput = TextBox1.Text
        arrText = Regex.Split(textInput, "LM=[0-9]+")
        TextBox2.Text = "ID,IMAGE,Comment,ScaleFactor,Area(sq.pix),Area(sq.unit)" & vbNewLine
        ProgressBar.ProgressBar1.Maximum = arrText.Length
        ProgressBar.ProgressBar1.Minimum = 1
        ProgressBar.ProgressBar1.Value = 1
        ProgressBar.Location = New Point(Me.Location.X + (Me.Width - ProgressBar.Width) / 2, Me.Location.Y + (Me.Height - ProgressBar.Height) / 2)
        ProgressBar.Show()
        Dim point As String
        Dim point2 As MatchCollection
        Dim pointCurve As String
        Dim curveData As String
        Dim Cont As String
        For i = 1 To arrText.Length - 1
            scale = Regex.Match(arrText(i), "SCALE=[0-9\.]+").Value
            scale = Regex.Match(scale, "[0-9\.]+").Value
            curves = Regex.Match(arrText(i), "CURVES=[0-9]+").Value
            curves = Regex.Match(curves, "[0-9]+").Value
            ' A missing scale becomes 1; since scale is a String, it is stored as the text '1'.
            If scale = "" Then
                scale = 1
            End If
            ' Area scales with the square of the linear scale: SCALE=0.5 gives a factor of 0.25.
            ScaleFact = CDec(scale) ^ 2
            ID = Regex.Match(arrText(i), "ID=[0-9]+").Value
            ID = Regex.Match(ID, "[0-9]+").Value

            ' These patterns allow no spaces or hyphens, so a name containing them is cut short at
            ' the first such character.
            Image = Regex.Match(arrText(i), "IMAGE=[a-zA-Z_\.0-9]+").Value
            Image = Regex.Replace(Image, "IMAGE=", "")
            Image = Image.Trim

            comment = Regex.Match(arrText(i), "COMMENT=[a-zA-Z_\.0-9]+").Value
            comment = Regex.Replace(comment, "COMMENT=", "")
            comment = comment.Trim

            point = Regex.Match(arrText(i), "POINTS=[0-9]+").Value
            point = Regex.Match(point, "[0-9]+").Value

            ' Each match is one curve: a POINTS= tag and the run of whitespace, digits and periods
            ' after it, which ends at the first other character, such as the letter of the next
            ' tag. A record with several curves yields several matches.
            point2 = Regex.Matches(arrText(i), "POINTS=[0-9]+[\s\n0-9\.]+")
            Cont = 0
            ' The record's own row comes first, with both area columns left empty.
            TextBox2.Text = TextBox2.Text & ID & "," & Image & "," & comment & "," & scale & ",," & vbNewLine
            For Each mat As Match In point2
                Cont += 1
                pointCurve = Regex.Match(mat.Value, "POINTS=[0-9]+").Value
                pointCurve = Regex.Match(pointCurve, "[0-9]+").Value
                curveData = mat.Value
                curveData = Regex.Replace(curveData, "POINTS=[0-9]+", "")
                curveData = curveData.Trim
                ' The POINTS tag is already removed, so myConverter here only tidies the number
                ' run into single-spaced tokens.
                curveData = myConverter(curveData)

                ' The coordinate arrays are resized to exactly POINTS entries so the area loops
                ' walk this curve's points and none left from a previous curve.
                ReDim SplNewLine(CInt(pointCurve) * 2)
                ReDim CoordinatesX(CInt(pointCurve) - 1)
                ReDim CoordinatesY(CInt(pointCurve) - 1)

                SplNewLine = Regex.Split(curveData, " ")
                Countx = 0
                For j = 0 To SplNewLine.Length - 2 Step 2
                    CoordinatesX(Countx) = SplNewLine(j)
                    CoordinatesY(Countx) = SplNewLine(j + 1)
                    Countx += 1
                Next

                Dim a As Integer = 0
                Dim b As Integer = 0
                ' Adds (x[j+1] − x[j]) · (y[j+1] + y[j]) / 2 for each edge; the next line adds the
                ' edge from the last point back to the first.
                For j = 0 To CoordinatesX.Length - 2
                    Area += ((CDec(CoordinatesX(j + 1)) - CDec(CoordinatesX(j))) * (1 / 2) * (CDec(CoordinatesY(j + 1)) + CDec(CoordinatesY(j))))
                    a += 1
                Next
                Area += ((CDec(CoordinatesX(0)) - CDec(CoordinatesX(CoordinatesX.Length - 1))) * (1 / 2) * (CDec(CoordinatesY(0)) + CDec(CoordinatesY(CoordinatesY.Length - 1))))

                ' The sign depends on the direction the points run, so the absolute value is taken
                ' before output.
                Area = Math.Abs(Area)

                Console.Write("Curve" & Cont & ":" & Area * ScaleFact & vbNewLine)
                TextBox2.Text = TextBox2.Text & ",,Curve " & Cont & ":,," & Math.Abs(Area) & "," & Math.Abs(Area) * ScaleFact & vbNewLine
                ' Reset so each curve's area is reported on its own instead of adding to the
                ' previous one.
                Area = 0
            Next

            ' The bar advances once per record, not per curve.
            ProgressBar.ProgressBar1.Value += 1
        Next
        ProgressBar.Close()

    End Sub

    ''' <summary>
    ''' Forwards to the perimeter menu handler with fresh event arguments.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PerimeterToolStripMenuItem_Click(sender, New System.EventArgs)
    End Sub


    Private Sub TextBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        ' Make the text box scroll
        Me.TextBox1.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Returns a new bitmap the size of the polygon's bounding box holding only the pixels of b
    ''' inside the polygon; the rest stays transparent. The path is shifted so the box corner sits
    ''' at 0,0 and used as the clip, and the source box is drawn onto the whole new bitmap, so both
    ''' line up. Example: bounds X = 10, Y = 20, 100 by 50 give a 100 × 50 bitmap showing source
    ''' pixels 10 to 110 across and 20 to 70 down. The caller owns the result and still owns b.
    ''' </summary>
    Private Function ExtractPolygonAreaOfBitmap(ByRef b As Bitmap, ByRef pts As Point()) As Bitmap

        Dim gp As New Drawing2D.GraphicsPath
        gp.AddPolygon(pts)

        Dim rf As RectangleF = gp.GetBounds
        'Offset the path by the left most x-coordinate and the top most y coordinate - thus aligning the path with 0,0
        Dim matrix As Drawing2D.Matrix = New Drawing2D.Matrix(1, 0, 0, 1, -rf.X, -rf.Y)
        ' Apply the matrix transform to the path.
        gp.Transform(matrix)

        'Create a new bitmap from the rectangle of our polygon
        Dim bmpNew As New Bitmap(CInt(rf.Width), CInt(rf.Height))
        Dim g As Graphics = Graphics.FromImage(bmpNew)
        ' Cleared to transparent so everything outside the clip region stays transparent in the
        ' result.
        g.Clear(Color.Transparent)
        'Define the rect for the graphic… to be 0,0,width,height
        'reason being, its a new bitmap, so the origin is 0,0

        Dim rect As New RectangleF(0, 0, rf.Width, rf.Height)

        'Draw it — setting the clip to our image polygon
        g.Clip = New Region(gp)
        g.DrawImage(b, rect, rf, GraphicsUnit.Pixel)
        ' The path and graphics object are released here; the returned bitmap is left to the
        ' caller.
        gp.Dispose()
        g.Dispose()
        Return bmpNew

    End Function

    ''' <summary>
    ''' ErrorText has no declared type, so the value is converted to text when the box is shown with
    ''' the hand icon.
    ''' </summary>
    Sub ErShow(ByVal ErrorText)
        MessageBox.Show(ErrorText, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
    End Sub

    ''' <summary>
    ''' Asks for a folder, then for each record loads its IMAGE file from that folder, cuts out the
    ''' region inside the record's outline and saves it there under the prefix GMTP_. Each record
    ''' must carry an ID and an image, checked by InputCheck; an image that cannot be loaded stops
    ''' the whole run after a message. Y values are flipped against the image height so that a y
    ''' counted from the bottom edge becomes a row counted from the top.
    ''' </summary>
    Private Sub CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CToolStripMenuItem.Click
        '' version 1.1
        Dim b As Bitmap
        Dim Image As String
        Dim comment As String
        Dim textInput As String
        Dim dataoutString As String = ""
        Dim Countx As Integer = 0
        Dim CoordinatesX(100000) As String
        Dim CoordinatesY(100000) As String
        Dim A() As Decimal
        Dim p() As Decimal
        Dim pts() As Point
        Dim l As Integer = 0
        Dim NewLine(100000) As String
        Dim ScaleValue As String
        Dim perimeter As Integer = 0
        Dim area As Integer = 0
        Dim ID2() As String
        Dim save As String
        Dim YHeight As Integer = 0
        Dim Height As Integer = 0
        Dim Rank() As Object = {Color.DarkOrange, Color.Blue, Color.Brown, Color.ForestGreen, Color.DarkOrange, Color.DarkOliveGreen, Color.DarkRed, Color.Green}
        Dim count As Integer = 1 ' counter for rank
        textInput = TextBox1.Text
        If InputCheck(textInput, "General", 0) = True Then Exit Sub

        Try
            ' Images are both read from and written to the folder chosen here, which starts at the
            ' working directory.
            FolderBrowserDialog1.SelectedPath = CurDir()
            FolderBrowserDialog1.ShowDialog()
            Dim arrText() As String = Regex.Split(textInput, "LM=[0-9]+")

            ReDim ID2(arrText.Length - 1)
            ' Slot 0 matches the text before the first marker, which holds no record.
            ID2(0) = "0"

            Dim point2 As String = Regex.Match(arrText(1), "POINTS=[0-9]+").Value
            point2 = Regex.Match(point2, "[0-9]+").Value
            save = ". "
            ProgressBar.ProgressBar1.Maximum = arrText.Length
            ProgressBar.ProgressBar1.Minimum = 1
            ProgressBar.ProgressBar1.Value = 1

            ProgressBar.Location = New Point(Me.Location.X + (Me.Width - ProgressBar.Width) / 2, Me.Location.Y + (Me.Height - ProgressBar.Height) / 2)
            ProgressBar.Show()
            For i = 1 To arrText.Length - 1
                If Regex.IsMatch(arrText(i), PatternScale) = False Then
                    ScaleValue = "1"
                Else
                    ScaleValue = Regex.Match(arrText(i), PatternScale).Value
                    ScaleValue = Regex.Match(ScaleValue, "\d+\.\d+").Value
                End If

                ' When InputCheck returns True it has already shown its message and closed the
                ' progress form, so leaving at once is enough.
                If InputCheck(arrText(i), "ID", i) = True Then
                    Exit Sub
                Else
                    ID2(i) = Regex.Match(arrText(i), PatternID).Value
                    ID2(i) = Regex.Match(ID2(i), "[0-9]+").Value
                End If

                ' The numeric ID is passed only so the message can name the record; an ID with no
                ' digits makes CInt throw, which lands in the outer Catch.
                If InputCheck(arrText(i), "Image", CInt(ID2(i))) = True Then Exit Sub
                Image = Regex.Match(arrText(i), PatternImage).Value
                Image = Regex.Replace(Image, "IMAGE=", "")
                Image = Image.Trim

                Try
                    ' The path is the IMAGE value joined to the chosen folder with the platform's
                    ' directory separator.
                    b = Drawing.Bitmap.FromFile(FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar & Image)
                Catch ex As Exception
                    ErShow("Could not find the file: " & ex.Message)
                    ProgressBar.Close()
                    Exit Sub
                End Try
                comment = Regex.Match(arrText(i), "COMMENT=[a-zA-Z_\.0-9]+").Value
                comment = Regex.Replace(comment, "COMMENT=", "")
                comment = comment.Trim

                arrText(i) = myConverter(arrText(i))
                arrText(i) = arrText(i).Trim
                NewLine = Split(arrText(i), " ")

                For j = 0 To NewLine.Length - 2 Step 2
                    CoordinatesX(Countx) = NewLine(j)
                    CoordinatesY(Countx) = NewLine(j + 1)
                    Countx += 1
                Next

                ' Countx is reset so each record refills the arrays from index 0, which the loops
                ' below rely on.
                Countx = 0

                ReDim pts(NewLine.Length \ 2 - 1)
                ReDim A(NewLine.Length \ 2 - 1)
                ReDim p(NewLine.Length \ 2 - 1)

                For j = 0 To NewLine.Length \ 2 - 1
                    A(j) = CoordinatesX(j)
                    ' Flips the y axis: in an image 600 pixels high, y = 100 becomes row 500.
                    p(j) = Math.Abs(CoordinatesY(j) - b.Height)
                Next

                For j = 0 To NewLine.Length \ 2 - 1
                    ' Convert.ToInt32 rounds each Decimal to the nearest whole pixel, taking the
                    ' even neighbour on a tie.
                    pts(j) = New Point(Convert.ToInt32(A(j)), Convert.ToInt32(p(j)))
                Next

                Dim loaded As Bitmap = b
                b = ExtractPolygonAreaOfBitmap(b, pts)
                ' The loaded image is disposed only after the crop has been drawn from it;
                ' Bitmap.FromFile keeps its file locked until disposal.
                loaded.Dispose()
                Try
                    ' The GMTP_ prefix writes beside the source file rather than over it; a failed
                    ' save is reported and the loop goes on with the next record.
                    b.Save(FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar & "GMTP_" & Image)
                Catch ex As Exception
                    ErShow("Cannot Save the Image: " & Image & vbNewLine & ex.Message)
                End Try
                ' Each cropped bitmap is released before the next record's image is loaded.
                b.Dispose()

                ProgressBar.ProgressBar1.Value += 1
            Next
            ProgressBar.Close()
        Catch ex As Exception
            ProgressBar.Close()
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub


    Private Sub VisualizerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizerToolStripMenuItem1.Click
        FormVisualizerOptions.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns True when a problem was found; by then it has shown a message and closed the shared
    ''' progress form, so callers only need to exit. 'General' rejects empty text, text without LM=
    ''' and text whose first LM= count is not 0. 'ID', 'Image' and 'Points' test one piece of text
    ''' for the matching tag, and Counter appears only in messages. Any other mode returns False.
    ''' </summary>
    Public Function InputCheck(ByVal InputText As String, ByVal mode As String, ByVal Counter As Integer)
        Dim hasError As Boolean = False
        Select Case mode
            Case "General"
                ' Empty input also fails the LM= test below, so two messages appear in that case.
                If InputText = "" Then
                    Call ErShow("Input is empty")
                    hasError = True
                    ProgressBar.Close()
                End If

                If Not Regex.IsMatch(InputText, "LM=[0-9]+") Then
                    ErShow("Data format incompatible! Could not find LM=")
                    hasError = True
                    ProgressBar.Close()
                Else
                    Dim pointsOutline As String = Regex.Match(InputText, "LM=[0-9]+").Value
                    pointsOutline = Regex.Match(pointsOutline, "[0-9]+").Value

                    ' Only the first marker's count is examined: LM=0 passes and LM=12 is refused.
                    If CInt(pointsOutline) > 0 Then
                        ErShow("Only outline data can be processed. You have landmark data in your data")
                        hasError = True
                        ProgressBar.Close()
                    End If
                End If

            Case "ID"
                If Not Regex.IsMatch(InputText, PatternID) Then
                    Call ErShow("No ID found for item: " & Counter)
                    hasError = True
                    ProgressBar.Close()
                End If

            Case "Image"
                If Not Regex.IsMatch(InputText, PatternImage) Then
                    Call ErShow("No Image found for ID: " & Counter)
                    hasError = True
                    ProgressBar.Close()
                End If
            Case "Points"
                ' Needs POINTS= followed by at least one digit anywhere in the text.
                If Not Regex.IsMatch(InputText, "POINTS=[0-9]") Then
                    Call ErShow("Data format incompatible! Could not find POINTS=")
                    hasError = True
                    ProgressBar.Close()
                End If
        End Select
        Return hasError
    End Function

    ''' <summary>
    ''' Mirrors each record's outline vertically, hands it to Visualizer.StandardizeShape and then
    ''' passes the scaled coordinates to FormSuperImposer, showing that form once every record is
    ''' added. The order matters: SuperImpose reads Visualizer.CoordXScaled and CoordYScaled right
    ''' after StandardizeShape has run for the same record.
    ''' </summary>
    Public Sub ManualSuperImposeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualSuperImposeToolStripMenuItem.Click
        Try
            Dim Data = TextBox1.Text
            If InputCheck(Data, "General", 0) = True Then Exit Sub
            If InputCheck(Data, "Points", 0) = True Then Exit Sub
            Dim xDiff(), yDiff() As Decimal

            Dim SinLine = Regex.Split(Data, "LM=[0-9]+")
            Dim point = Regex.Match(SinLine(1), "POINTS=[0-9]+").Value
            point = Regex.Match(point, "[0-9]+").Value
            For i = 1 To SinLine.Length - 1
                SinLine(i) = myConverter(SinLine(i))
                SinLine(i) = SinLine(i).Trim
                Dim CoordSplit() As String = Split(SinLine(i), " ")
                Dim k As Integer = 0
                ' xDiff and yDiff hold one record's raw coordinates and are resized for each
                ' record.
                ReDim xDiff(CoordSplit.Length \ 2 - 1)
                ReDim yDiff(CoordSplit.Length \ 2 - 1)
                For j = 0 To CoordSplit.Length - 2 Step 2
                    xDiff(k) = CoordSplit(j)
                    yDiff(k) = CoordSplit(j + 1)
                    k += 1
                Next
                Dim CoordX(CoordSplit.Length \ 2 - 1) As Decimal
                Dim CoordY(CoordSplit.Length \ 2 - 1) As Decimal
                CoordX(0) = xDiff(0)
                CoordY(0) = yDiff(0)
                For j = 1 To CoordSplit.Length \ 2 - 1
                    ' Mirrors each y about the first point's y, so CoordY(j) works out to 2·y0 −
                    ' yj. Example: y0 = 10 and y1 = 15 give 10 − 5 = 5.
                    CoordY(j) = CoordY(j - 1) - (yDiff(j) - yDiff(j - 1))
                    CoordX(j) = xDiff(j)
                Next
                Visualizer.StandardizeShape(CoordX, CoordY, i)
                FormSuperImposer.SuperImpose(Visualizer.CoordXScaled, Visualizer.CoordYScaled)
            Next
            FormSuperImposer.Show()
        Catch ex As Exception
            ErShow("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub FunToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' open the toolbox for geometric algorithms
        GeoAlgorithms.ShowDialog()

    End Sub

    Private Sub GeometicAlgorithmsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeometicAlgorithmsToolStripMenuItem.Click
        GeoAlgorithms.ShowDialog()

    End Sub


    ''' <summary>
    ''' Settings are saved first, then the image is rendered and shown modally.
    ''' </summary>
    Private Sub VisualizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizeToolStripMenuItem.Click
        FormVisualizerOptions.SaveSettings() 'save the settings

        Visualizer.Visualize() 'render the visualizer image as bitmap
        Visualizer.ShowDialog() 'show the image
    End Sub

    ''' <summary>
    ''' Builds a space-separated table: a header '. x1 y1 … xN yN' with N from the first record's
    ''' POINTS, then one row per record labelled '_group_imagename' followed by its coordinates. The
    ''' group starts at 1 and grows whenever a record's ID is not larger than the one before, so IDs
    ''' 1, 2, 3, 1, 2 fall into groups 1, 1, 1, 2, 2.
    ''' </summary>
    Private Sub PASTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PASTToolStripMenuItem.Click

        Dim Outlines() As String
        ' str is indexed by record number, so more than 5000 records raise an index error that the
        ' Catch below reports.
        Dim str(5000) As String
        Dim data As String
        Dim x As String = ""
        Dim Image As String = ""
        Dim Image2 As String = ""
        Dim point As String = ""
        Dim ultimateCounter As Integer = 1
        Dim Cnt As String = ""

        Try
            TextBox2.Text = ""
            data = TextBox1.Text

            Outlines = Regex.Split(data, "LM=[0-9]+")

            Image = Regex.Match(Outlines(1), "POINTS=[0-9]+").Value
            Image2 = Regex.Match(Image, "[0-9]+").Value
            x = ". "
            ' Val returns 0 for an empty match, so without a POINTS tag the header gets no
            ' coordinate columns.
            For j = 1 To CInt(Val(Image2))
                x = x & "x" & j & " y" & j & " "
            Next
            x = x & vbNewLine
            For i = 1 To Outlines.Length - 1


                ' IDs may hold underscores and hyphens here, but the CInt comparison below throws
                ' unless they are plain numbers.
                str(i) = Regex.Match(Outlines(i), "ID=[0-9_-]+").Value
                str(i) = Regex.Match(str(i), "[0-9_-]+").Value

                If i >= 2 Then 'check if the next number can be a parent
                    If CInt(str(i)) <= CInt(str(i - 1)) Then
                        'time to change the cycles
                        ultimateCounter = ultimateCounter + 1
                    End If
                End If

                Image = Regex.Match(Outlines(i), "IMAGE=[\sa-zA-Z0-9_-]+\.[a-zA-Z0-9]{3,4}").Value
                ' Takes the name without the IMAGE= prefix, then drops the extension and turns
                ' inner whitespace into underscores, so 'my shell.jpg' becomes 'my_shell'.
                Image2 = Regex.Match(Image, "[\sa-zA-Z0-9_-]+\.[a-zA-Z]{3,4}").Value
                Image2 = Regex.Replace(Image2, "\.[a-zA-Z]{3,4}", "")
                Image2 = Image2.Trim
                Image2 = Regex.Replace(Image2, "\s+", "_")
                x = x & "_" & ultimateCounter & "_" & Image2 & " "

                Outlines(i) = myConverter(Outlines(i))
                ' myConverter ends its text with a line break, which ends this row.
                x = x & Outlines(i)
            Next
            x = x.Trim

            TextBox2.Text = x & " "
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a title line, then for each record its POINTS count followed by its coordinates.
    ''' </summary>
    Private Sub EFAdtaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFAdtaToolStripMenuItem.Click
        Dim data As String
        Dim Outlines() As String
        Dim y As String = ""
        Try
            TextBox2.Text = ""
            data = TextBox1.Text

            Outlines = Regex.Split(data, "LM=[0-9]+")

            Dim point As String
            For i = 1 To Outlines.Length - 1
                point = Regex.Match(Outlines(i), "POINTS=[0-9]+").Value
                point = Regex.Match(point, "[0-9]+").Value
                Outlines(i) = myConverter(Outlines(i))
                y &= point & " " & Outlines(i) & vbNewLine
            Next
            y = y.Trim

            TextBox2.Text = "Title of you file" & vbNewLine & y
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the records under a DIM 2 header: POINTS=n becomes an OBJ line quoting the record's
    ''' image tag plus an empty CURVE line, IMAGE= becomes ENDOBJ, and the other tags are removed. A
    ''' record written as POINTS=, coordinates, IMAGE= therefore reads OBJ, CURVE, coordinates,
    ''' ENDOBJ.
    ''' </summary>
    Private Sub MorpheusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MorpheusToolStripMenuItem.Click
        Dim Outlines() As String
        Dim data As String
        Dim x As String = ""
        Dim ImageName As String
        Try
            TextBox2.Text = ""


            data = TextBox1.Text

            Outlines = Regex.Split(data, "LM=[0-9]+")
            x = "DIM 2" & vbNewLine
            For i = 1 To Outlines.Length - 1
                ' The image tag is captured before the next line replaces it with ENDOBJ.
                ImageName = Regex.Match(Outlines(i), PatternImage).Value
                Outlines(i) = Regex.Replace(Outlines(i), PatternImage, "ENDOBJ")
                Outlines(i) = Regex.Replace(Outlines(i), PatternExtraZeros, "")
                ' Chr(34) is the double quote, so the object name and the empty curve name appear
                ' in quotes.
                Outlines(i) = Regex.Replace(Outlines(i), PatternPoints, "OBJ " & Chr(34) & ImageName & Chr(34) & vbNewLine & "CURVE " & Chr(34) & Chr(34) & vbNewLine)
                Outlines(i) = Regex.Replace(Outlines(i), PatternCurves, "")
                Outlines(i) = Regex.Replace(Outlines(i), PatternOutlines, "")
                Outlines(i) = Regex.Replace(Outlines(i), PatternScale, "")
                Outlines(i) = Regex.Replace(Outlines(i), PatternComment, "")
                ' Collapses runs of consecutive line feeds left by removed tags into one.
                Outlines(i) = Regex.Replace(Outlines(i), "\n{2,}", vbLf)
                x = x & Outlines(i)
            Next
            x = Regex.Replace(x, PatternID, "")
            ' A line break followed by two or more whitespace characters becomes a blank line.
            x = Regex.Replace(x, "\n\s{2,}", vbNewLine & vbNewLine)

            x = x.Trim
            TextBox2.Text = x
        Catch ex As Exception
            MessageBox.Show("Error: Check the data formats in the input Texbox", "Error", MessageBoxButtons.OK)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Writes a comma-separated table: a header 'Specimen/Coordinates,x1,y1,…,xN,yN' with N from
    ''' the first record's POINTS, then one row per record starting with its image name and followed
    ''' by its coordinates. Example: POINTS=2 gives the columns x1,y1,x2,y2 with no trailing comma.
    ''' </summary>
    Private Sub CSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItem.Click
        Dim Outlines() As String
        Dim data As String
        Dim x As String = ""
        Dim point As String = ""
        Dim save As String = ""
        Try
            TextBox2.Text = ""
            data = TextBox1.Text

            Outlines = Regex.Split(data, "LM=[0-9]+")
            point = Regex.Match(Outlines(1), "POINTS=[0-9]+").Value
            point = Regex.Match(point, "[0-9]+").Value
            For i = 1 To CInt(Val(point))
                ' Every pair but the last is followed by a comma.
                If i < Val(point) Then
                    x = x & "x" & i & "," & "y" & i & ","
                ElseIf i = Val(point) Then
                    x = x & "x" & i & "," & "y" & i & ""
                End If
            Next
            x = x & vbNewLine
            For i = 1 To Outlines.Length - 1

                point = Regex.Match(Outlines(i), PatternImage).Value
                point = Regex.Replace(point, "IMAGE=", "", RegexOptions.IgnoreCase)
                ' Whitespace in the name becomes underscores so the name stays one field.
                point = Regex.Replace(point, "\s+", "_")
                x = x & point & ","

                Outlines(i) = myConverter(Outlines(i))
                Outlines(i) = Outlines(i).Trim
                ' After myConverter each gap is a single space, so each becomes exactly one comma.
                Outlines(i) = Regex.Replace(Outlines(i), "\s", ",")
                Outlines(i) &= vbNewLine
                x = x & Outlines(i)
            Next
            x = x.Trim

            ' The first header cell is added here, in front of the x1,y1 columns.
            TextBox2.Text = "Specimen/Coordinates," & x
        Catch ex As Exception
            MessageBox.Show("Error: Check the data formats in the input Texbox", "Error", MessageBoxButtons.OK)
            Exit Sub

        End Try
    End Sub
    ''' <summary>
    ''' Turns an aligned-specimens .nts matrix into CSV. A header such as '1 20L 80 0' gives the row
    ''' count before L and the column count after it; values are read from the first line starting
    ''' with a number in E notation and cut into rows of col values, each row led by its 0-based
    ''' index. Example: col = 3 and values v0 to v5 give '0,v0,v1,v2' and '1,v3,v4,v5'.
    ''' </summary>
    Private Sub NTSToCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NTSToCSVToolStripMenuItem.Click
        Dim NTS() As String
        ' NTSline holds rows 0 to 1000, so larger matrices raise an index error that the Catch
        ' reports.
        Dim NTSline(1000) As String
        Dim Line1 As String
        Dim col As String
        Dim row As String
        Dim cnt As Integer = 0
        Dim data As String
        Dim start As String = ""
        Dim ID As String = ""
        Dim point As String = ""
        Try
            TextBox2.Text = ""
            data = TextBox1.Text
            If Not Regex.IsMatch(data, "Aligned specimens") Then
                ErShow("This Program only converts Aligned specimens (.nts) files and not other forms of .nts files")
                Exit Sub
            End If
            Line1 = Regex.Match(data, "[\d]+\s+[\d]+L\s[\d]+\s[\d]+").Value

            ' col is the first number after 'L ' anywhere in the text.
            col = Regex.Match(data, "L\s[0-9]+").Value
            col = Regex.Match(col, "[0-9]+").Value
            row = Regex.Match(Line1, "[\d]+L").Value
            row = Regex.Match(row, "[\d]+").Value
            ' Subtracting 1 turns the row count into the last row index for the final loop; row is
            ' a String, so the result is stored as text.
            row = CDbl(row.Trim) - 1
            Line1 = Regex.Match(data, "[\d]+\s+[\d]+L\s[\d]+\s[\d]+[\s\t\d\.a-zA-Z_-]+").Value
            Line1 = Regex.Replace(Line1, "[\d]+\s+[\d]+L\s[\d]+\s[\d]+", "")
            ' Skips the label lines after the header by starting at the first line break followed
            ' by a number in E notation.
            Line1 = Regex.Match(Line1, "\n\d+\.\d+E[\+\-]\d+[\n\s\w-\+\.]+").Value
            Line1 = Line1.Trim
            start = "Row/Col,"
            For i = 1 To CInt(Val(col))
                If i < Val(col) Then
                    start = start & "C" & i & ","

                Else
                    start = start & "C" & i & ""
                End If
            Next
            ' Each whitespace run becomes a line break, leaving one value per line; the split on
            ' \n below leaves a carriage return on each piece, which Trim removes.
            Line1 = Regex.Replace(Line1, "\s+", vbNewLine)

            NTS = Regex.Split(Line1, "\n")
            start = start & vbNewLine
            For i = 0 To NTS.Length - 1
                ' Each col-th value starts a new row labelled with its index, and value 0 opens
                ' row 0.
                If (i <> 0) And (i Mod CDbl(col) = 0) Then

                    cnt = cnt + 1
                    NTSline(cnt) = cnt & " "
                    NTSline(cnt) &= NTS(i).Trim & " "
                ElseIf (i = 0) Then
                    NTSline(cnt) &= "0 " & NTS(i).Trim & " "
                Else
                    NTSline(cnt) &= NTS(i).Trim & " "
                End If

            Next
            ' Spaces inside each row become commas.
            For i = 0 To CInt(row)
                NTSline(i) = NTSline(i).Trim
                NTSline(i) = Regex.Replace(NTSline(i), "\s+", ",")
                start &= NTSline(i) & vbNewLine
            Next
            TextBox2.Text = start
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Turns a text report split on 'Label: ' into one row per record holding its index, its Area
    ''' value and its coefficients, under a header '. Area 1 2 …' with four columns per harmonic
    ''' taken from 'N harmonics ='. The coefficient block runs from 'Coefficients for harmonics' to
    ''' 'Reproduced outline:' when that text is present, otherwise as far as the pattern reaches,
    ''' and row numbers are then stripped so only coefficient values remain.
    ''' </summary>
    Private Sub HarmonicCoefficientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HarmonicCoefficientsToolStripMenuItem.Click
        Dim EFAout() As String
        Dim ImageName As String
        Dim Area As String
        Dim LabelName As String
        Dim data As String
        Dim x As String = ""
        Dim NPoints As String = ""
        Dim NHarmonics As String = ""
        Try
            TextBox2.Text = ""
            data = TextBox1.Text
            EFAout = Regex.Split(data, "Label: ")
            x = ". Area "
            ImageName = Regex.Match(data, "Label:[\sa-zA-Z]+\n").Value
            LabelName = Regex.Replace(ImageName, "Label:", "")
            LabelName = LabelName.Trim
            LabelName = Regex.Replace(LabelName, "\s{2,}", " ")
            LabelName = Regex.Replace(LabelName, "\s", "_")

            NHarmonics = Regex.Match(data, "N harmonics = [0-9]+").Value
            NHarmonics = Regex.Match(NHarmonics, "[0-9]+").Value

            ImageName = Regex.Match(data, "N points = [0-9]+").Value
            NPoints = Regex.Match(ImageName, "[0-9]+").Value

            Dim op As Boolean
            ' There are four coefficients per harmonic, so 20 harmonics give columns 1 to 80.
            For i = 1 To CInt(NHarmonics) * 4
                x = x & i & " "
            Next

            x = x & vbNewLine
            For i = 1 To EFAout.Length - 1

                ImageName = Regex.Match(EFAout(i), "Area = [0-9\.]+").Value
                Area = Regex.Match(ImageName, "[0-9\.]+").Value
                op = EFAout(i).Contains("Reproduced outline:")
                If op = True Then

                    ' Inside the character class, ')-_' is a range that also covers digits,
                    ' uppercase letters and marks such as ':' and '=', which is how the numeric
                    ' rows are matched without \d.
                    EFAout(i) = Regex.Match(EFAout(i), "Coefficients for harmonics[\s\n\t\.\,()-_a-zA-Z]+Reproduced outline:").Value
                    ' Starts at two whitespace characters followed by 1, taken as the first
                    ' harmonic's row, which drops the heading text before it.
                    EFAout(i) = Regex.Match(EFAout(i), "\s{2}1[\s\n\t\.\,()-_a-zA-Z]+").Value

                    EFAout(i) = Regex.Replace(EFAout(i), "Reproduced outline:", "")
                Else

                    EFAout(i) = Regex.Match(EFAout(i), "Coefficients for harmonics[\s\n\t\.\,()-_a-zA-Z]+").Value
                    EFAout(i) = Regex.Match(EFAout(i), "\s{2}1[\s\n\t\.\,()-_a-zA-Z]+").Value
                    EFAout(i) = Regex.Replace(EFAout(i), "Coefficients for harmonics:", "")
                End If

                ' A whole-number token between whitespace, such as a row number, collapses to one
                ' space; values with a decimal point are left in place.
                EFAout(i) = Regex.Replace(EFAout(i), "\s+\d+\s+", " ")
                EFAout(i) = Regex.Replace(EFAout(i), "\s{2,}", " ")
                EFAout(i) = Regex.Replace(EFAout(i), "\n", " ")


                ' No separator is added after Area because the coefficient text normally begins
                ' with the space left by the replacements above.
                x = x & i & " " & Area & EFAout(i) & vbNewLine
            Next
            x = x.Trim

            TextBox2.Text = x & " "
        Catch ex As Exception
            MessageBox.Show("Error: Check the data formats in the input Texbox", "Error", MessageBoxButtons.OK)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Collects each record's reproduced outline coordinates into one row, under a header '. x1 y1
    ''' … xN yN' with N from 'N points ='. Each block runs from 'Reproduced outline:' through
    ''' whitespace, digits, periods, minus signs and letters, with IgnoreCase covering uppercase
    ''' too, and row numbers are stripped as in the coefficients command.
    ''' </summary>
    Private Sub ReproducedOutlinesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReproducedOutlinesToolStripMenuItem.Click
        Dim EFAout() As String
        Dim ImageName As String
        Dim LabelName As String
        Dim Outline As String
        Dim data As String
        Dim x As String = ""
        Dim NPoints As String = ""
        Dim NHarmonics As String = ""
        Try
            TextBox2.Text = ""
            data = TextBox1.Text

            EFAout = Regex.Split(data, "Label: ")
            x = ". "
            ImageName = Regex.Match(data, "Label:[\sa-zA-Z]+\n").Value
            LabelName = Regex.Replace(ImageName, "Label:", "")
            LabelName = LabelName.Trim
            LabelName = Regex.Replace(LabelName, "\s{2,}", " ")
            LabelName = Regex.Replace(LabelName, "\s", "_")

            NPoints = Regex.Match(data, "N points = [0-9]+").Value
            NPoints = Regex.Match(NPoints, "[0-9]+").Value

            NHarmonics = Regex.Match(data, "N harmonics = [0-9]+").Value
            NHarmonics = Regex.Match(NHarmonics, "[0-9]+").Value

            ImageName = Regex.Match(data, "N points = [0-9]+").Value

            For i = 1 To CInt(Val(NPoints))
                x = x & "x" & i & " y" & i & " "
            Next
            x = x & vbNewLine

            For i = 1 To EFAout.Length - 1

                Outline = Regex.Match(EFAout(i), "Reproduced outline:[\s\n\d\.\-a-z]+", RegexOptions.IgnoreCase).Value
                Outline = Regex.Replace(Outline, "Reproduced outline:", "")
                Outline = Regex.Replace(Outline, "\s+\d+\s+", " ")
                Outline = Regex.Replace(Outline, "\s{2,}", " ")
                Outline = Regex.Replace(Outline, "\n", " ")
                ' Every row carries group 1 followed by the record's index, so all records fall
                ' into one group.
                x = x & "_1_" & i & Outline & vbNewLine
            Next
            x = x.Trim

            TextBox2.Text = x & " "
        Catch ex As Exception
            MessageBox.Show("Error: Check the data formats in the input Texbox", "Error", MessageBoxButtons.OK)
            Exit Sub
        End Try

    End Sub

End Class
