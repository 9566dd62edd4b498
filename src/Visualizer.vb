' Turns tagged text into a plain series of values and provides a resizable window for showing it.
' The window is a form filled by one auto-scrolling panel. myConverter first deletes header fields
' (LM=, IMAGE=, CURVES=, OUTLINES=, SCALE=, COMMENT=, POINTS=, ID=) with regexes. It then swaps
' Variables= entries for spaces, trims long runs of trailing zeros, and collapses line breaks and
' whitespace into single spaces.
Imports System
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Drawing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Visualizer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is still disposed even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Visualizer))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(730, 337)
        Me.Panel1.TabIndex = 1
        '
        'Visualizer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(730, 337)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Visualizer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Visualizer"
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Docked to Fill with AutoScroll, so content larger than the window can be scrolled.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#Region "Global Variables"
    Dim pbCounter As Integer = 0
    Dim groupCounter As Integer = 1
    Public ReferenceShapeX() As Decimal
    Public ReferenceShapeY() As Decimal
    Public pbSizeX, pbSizeY As Integer
    Dim scaleratio As Double
    Public CoordXScaled() As Decimal
    Public CoordYScaled() As Decimal
    Dim seriPB() As PictureBox

    'base patterns
    Dim PatternLM As String = "LM=\d+"
    ''' <summary>
    ''' Matches a path made of drive colons, backslashes, spaces, word characters and hyphens, then
    ''' a 3–4 character extension, e.g. "IMAGE=C:\scans\a-1.jpg".
    ''' </summary>
    Dim PatternImage As String = "IMAGE=[:\\\s\w-]+\.[\w]{3,4}"
    Dim PatternCurves As String = "CURVES=[0-9]+"
    Dim PatternOutlines As String = "OUTLINES=[0-9]+"
    Dim PatternScale As String = "SCALE=[0-9\.]+"
    ''' <summary>
    ''' The lazy match stops at the first newline and consumes it, so the whole comment line
    ''' disappears.
    ''' </summary>
    Dim PatternComment As String = "COMMENT=[\s\w-]*?\n"
    Dim PatternPoints As String = "POINTS=[0-9]+"
    Dim PatternID As String = "ID=[a-zA-Z0-9]+"

    'extra patterns
    Dim PatternExtraZeros As String = "\.[0]{5,}(?![0-9])"
    Dim PatternExtraNewLines As String = "\n+"
    Dim PatternExtraWhiteSpaces As String = "\s{2,}"
    Dim PatternVariables As String = "Variables=[\w\.=]+"
#End Region

#Region "Converter to X, Y series"
    Function myConverter(ByVal DataInput As String) As String

        'Extract
        DataInput = Regex.Replace(DataInput, PatternLM, "", RegexOptions.IgnoreCase)
        DataInput = Regex.Replace(DataInput, PatternImage, "", RegexOptions.IgnoreCase)
        DataInput = Regex.Replace(DataInput, PatternCurves, "", RegexOptions.IgnoreCase)
        DataInput = Regex.Replace(DataInput, PatternOutlines, "", RegexOptions.IgnoreCase)
        DataInput = Regex.Replace(DataInput, PatternScale, "", RegexOptions.IgnoreCase)
        DataInput = Regex.Replace(DataInput, PatternComment, "", RegexOptions.IgnoreCase)
        ' Unlike the earlier removals these two are case-sensitive, so "points=12" is left in
        ' place.
        DataInput = Regex.Replace(DataInput, PatternPoints, "")
        DataInput = Regex.Replace(DataInput, PatternID, "")

        'Post extract
        DataInput = Regex.Replace(DataInput, PatternVariables, " ", RegexOptions.IgnoreCase)
        ' For example "12.00000" becomes "12", while "12.000001" stays.
        DataInput = Regex.Replace(DataInput, PatternExtraZeros, "", RegexOptions.IgnoreCase)
        ' Order matters: for "1\r\n2" the \n becomes a space, giving "1\r 2", and the next step
        ' merges "\r " into one space.
        DataInput = Regex.Replace(DataInput, PatternExtraNewLines, " ", RegexOptions.IgnoreCase)
        DataInput = Regex.Replace(DataInput, PatternExtraWhiteSpaces, " ", RegexOptions.IgnoreCase)

        DataInput = Trim(DataInput)
        ' Always ends the result with a line break; empty input yields just the line break.
        DataInput = DataInput + vbNewLine

        Return DataInput

    End Function
#End Region

End Class
