Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the program's forms through their default instances, as the program itself does, and
''' closes the modal windows (message boxes, dialogs) that a job opens.
''' </summary>
Friend Module Ui
    Friend ReadOnly Property Main As Form_main
        Get
            Return MyProject.Forms.Form_main
        End Get
    End Property

    ''' <summary>Default settings, no window left from an earlier test, and a shown main window.</summary>
    Friend Sub Fresh()
        MySettings.Default.Reset()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        With MyProject.Forms
            .Visualizer = Nothing
            .FormSuperImposer = Nothing
            .GeoAlgorithms = Nothing
            .FormVisualizerOptions = Nothing
            .ProgressBar = Nothing
            .Form2 = Nothing
            .Form5 = Nothing
            .Form_main = Nothing
        End With
        Main.Show()
    End Sub

    ''' <summary>
    ''' Runs act; every modal window that opens meanwhile is handed to onModal (or closed), and the
    ''' text of every message box is returned.
    ''' </summary>
    Friend Function Modals(act As Action, Optional onModal As Action(Of Form) = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Dim handed As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 30}
        AddHandler t.Tick,
            Sub()
                Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso Not handed.Contains(x))
                If f Is Nothing Then Return
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then
                    said.Add(text.GetValue(f))
                    f.Close()
                ElseIf onModal IsNot Nothing Then
                    ' Handed on through the dialog's own message loop, so that this timer keeps
                    ' closing the message boxes that the handler raises.
                    handed.Add(f)
                    f.BeginInvoke(Sub() onModal(f))
                Else
                    f.Close()
                End If
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return said
    End Function

    ''' <summary>Puts text into Input, clicks the menu item and returns Output.</summary>
    Friend Function Run(item As ToolStripMenuItem, input As String) As String
        Main.TextBox1.Text = input
        Assert.Empty(Modals(Sub() item.PerformClick()))
        Return Main.TextBox2.Text
    End Function

    ''' <summary>Types a path into an open file dialog and presses its Open/Save button.</summary>
    Friend Sub Choose(d As FileDialog, path As String)
        Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", fl).GetValue(d), Control).Text = path
        CType(GetType(FileDialog).GetField("openSaveButton", fl).GetValue(d), Button).PerformClick()
    End Sub

    Friend Function Lines(text As String) As String()
        Return text.Trim.Split({vbCrLf, vbLf}, StringSplitOptions.None).Select(Function(l) l.Trim).ToArray
    End Function

    Friend Function Tps(ParamArray specimens As String()) As String
        Return String.Join(vbLf, specimens) & vbLf
    End Function

    ''' <summary>One outline specimen: LM=0, POINTS=n, the pairs and the given header lines.</summary>
    Friend Function Specimen(points As String, ParamArray header As String()) As String
        Dim pairs = points.Split(" "c)
        Return "LM=0" & vbLf & "POINTS=" & pairs.Length \ 2 & vbLf &
            String.Join(vbLf, Enumerable.Range(0, pairs.Length \ 2).Select(Function(i) pairs(2 * i) & " " & pairs(2 * i + 1))) &
            vbLf & String.Join(vbLf, header)
    End Function

    Friend Const Square As String = "0 0 2 0 2 2 0 2"

    Friend Function Temp() As String
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "gmtp-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>The number in a label such as "CS: 565.685".</summary>
    Friend Function Value(l As Label) As Double
        Return Double.Parse(l.Text.Substring(l.Text.IndexOf(":"c) + 1), Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
