<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行。不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExamplesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TPSoutlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EFAoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TpsToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PASTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EFAdtaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MorpheusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NTSToCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EFAoutToPASTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HarmonicCoefficientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReproducedOutlinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComputeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentroidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentroidSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Area2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerimeterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualSuperImposeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeometicAlgorithmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ClearInput = New System.Windows.Forms.Button()
        Me.ChkboxWraptext = New System.Windows.Forms.CheckBox()
        Me.LabelTPSex = New System.Windows.Forms.Label()
        Me.LabelEFAex = New System.Windows.Forms.Label()
        Me.LabelNTSex = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ExamplesToolStripMenuItem, Me.ConvertToolStripMenuItem, Me.ComputeToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(550, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SaveAsToolStripMenuItem.Text = "&Save As"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'ExamplesToolStripMenuItem
        '
        Me.ExamplesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TPSoutlineToolStripMenuItem, Me.EFAoutToolStripMenuItem, Me.NTSToolStripMenuItem})
        Me.ExamplesToolStripMenuItem.Name = "ExamplesToolStripMenuItem"
        Me.ExamplesToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ExamplesToolStripMenuItem.Text = "&Examples"
        '
        'TPSoutlineToolStripMenuItem
        '
        Me.TPSoutlineToolStripMenuItem.Name = "TPSoutlineToolStripMenuItem"
        Me.TPSoutlineToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.TPSoutlineToolStripMenuItem.Text = "TPS (outline)"
        '
        'EFAoutToolStripMenuItem
        '
        Me.EFAoutToolStripMenuItem.Name = "EFAoutToolStripMenuItem"
        Me.EFAoutToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.EFAoutToolStripMenuItem.Text = "EFA (.out)"
        '
        'NTSToolStripMenuItem
        '
        Me.NTSToolStripMenuItem.Name = "NTSToolStripMenuItem"
        Me.NTSToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.NTSToolStripMenuItem.Text = "NTS"
        '
        'ConvertToolStripMenuItem
        '
        Me.ConvertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TpsToToolStripMenuItem, Me.NTSToCSVToolStripMenuItem, Me.EFAoutToPASTToolStripMenuItem})
        Me.ConvertToolStripMenuItem.Name = "ConvertToolStripMenuItem"
        Me.ConvertToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ConvertToolStripMenuItem.Text = "C&onvert"
        '
        'TpsToToolStripMenuItem
        '
        Me.TpsToToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PASTToolStripMenuItem, Me.EFAdtaToolStripMenuItem, Me.MorpheusToolStripMenuItem, Me.CSVToolStripMenuItem})
        Me.TpsToToolStripMenuItem.Name = "TpsToToolStripMenuItem"
        Me.TpsToToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TpsToToolStripMenuItem.Text = "tps to "
        '
        'PASTToolStripMenuItem
        '
        Me.PASTToolStripMenuItem.Name = "PASTToolStripMenuItem"
        Me.PASTToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PASTToolStripMenuItem.Text = "PAST"
        '
        'EFAdtaToolStripMenuItem
        '
        Me.EFAdtaToolStripMenuItem.Name = "EFAdtaToolStripMenuItem"
        Me.EFAdtaToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.EFAdtaToolStripMenuItem.Text = "EFA(.dta)"
        '
        'MorpheusToolStripMenuItem
        '
        Me.MorpheusToolStripMenuItem.Name = "MorpheusToolStripMenuItem"
        Me.MorpheusToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.MorpheusToolStripMenuItem.Text = "Morpheus"
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        Me.CSVToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.CSVToolStripMenuItem.Text = "CSV"
        '
        'NTSToCSVToolStripMenuItem
        '
        Me.NTSToCSVToolStripMenuItem.Name = "NTSToCSVToolStripMenuItem"
        Me.NTSToCSVToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NTSToCSVToolStripMenuItem.Text = "NTS to CSV"
        '
        'EFAoutToPASTToolStripMenuItem
        '
        Me.EFAoutToPASTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HarmonicCoefficientsToolStripMenuItem, Me.ReproducedOutlinesToolStripMenuItem})
        Me.EFAoutToPASTToolStripMenuItem.Name = "EFAoutToPASTToolStripMenuItem"
        Me.EFAoutToPASTToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.EFAoutToPASTToolStripMenuItem.Text = "EFA(.out) to PAST"
        '
        'HarmonicCoefficientsToolStripMenuItem
        '
        Me.HarmonicCoefficientsToolStripMenuItem.Name = "HarmonicCoefficientsToolStripMenuItem"
        Me.HarmonicCoefficientsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.HarmonicCoefficientsToolStripMenuItem.Text = "Harmonic Coefficients"
        '
        'ReproducedOutlinesToolStripMenuItem
        '
        Me.ReproducedOutlinesToolStripMenuItem.Name = "ReproducedOutlinesToolStripMenuItem"
        Me.ReproducedOutlinesToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ReproducedOutlinesToolStripMenuItem.Text = "Reproduced Outlines"
        '
        'ComputeToolStripMenuItem
        '
        Me.ComputeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CentroidToolStripMenuItem, Me.CentroidSizeToolStripMenuItem, Me.Area2ToolStripMenuItem, Me.PerimeterToolStripMenuItem})
        Me.ComputeToolStripMenuItem.Name = "ComputeToolStripMenuItem"
        Me.ComputeToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ComputeToolStripMenuItem.Text = "&Compute"
        '
        'CentroidToolStripMenuItem
        '
        Me.CentroidToolStripMenuItem.Name = "CentroidToolStripMenuItem"
        Me.CentroidToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CentroidToolStripMenuItem.Text = "Centroid "
        '
        'CentroidSizeToolStripMenuItem
        '
        Me.CentroidSizeToolStripMenuItem.Name = "CentroidSizeToolStripMenuItem"
        Me.CentroidSizeToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CentroidSizeToolStripMenuItem.Text = "Centroid Size"
        '
        'Area2ToolStripMenuItem
        '
        Me.Area2ToolStripMenuItem.Name = "Area2ToolStripMenuItem"
        Me.Area2ToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.Area2ToolStripMenuItem.Text = "Area"
        '
        'PerimeterToolStripMenuItem
        '
        Me.PerimeterToolStripMenuItem.Name = "PerimeterToolStripMenuItem"
        Me.PerimeterToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PerimeterToolStripMenuItem.Text = "Perimeter"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CToolStripMenuItem, Me.ManualSuperImposeToolStripMenuItem, Me.GeometicAlgorithmsToolStripMenuItem, Me.VisualizeToolStripMenuItem, Me.VisualizerToolStripMenuItem1})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'CToolStripMenuItem
        '
        Me.CToolStripMenuItem.Name = "CToolStripMenuItem"
        Me.CToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CToolStripMenuItem.Text = "Crop By Coords"
        '
        'ManualSuperImposeToolStripMenuItem
        '
        Me.ManualSuperImposeToolStripMenuItem.Name = "ManualSuperImposeToolStripMenuItem"
        Me.ManualSuperImposeToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ManualSuperImposeToolStripMenuItem.Text = "Manual Superimpose"
        '
        'GeometicAlgorithmsToolStripMenuItem
        '
        Me.GeometicAlgorithmsToolStripMenuItem.Name = "GeometicAlgorithmsToolStripMenuItem"
        Me.GeometicAlgorithmsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GeometicAlgorithmsToolStripMenuItem.Text = "Geometic Functions"
        '
        'VisualizeToolStripMenuItem
        '
        Me.VisualizeToolStripMenuItem.Name = "VisualizeToolStripMenuItem"
        Me.VisualizeToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.VisualizeToolStripMenuItem.Text = "Visualize"
        '
        'VisualizerToolStripMenuItem1
        '
        Me.VisualizerToolStripMenuItem1.Name = "VisualizerToolStripMenuItem1"
        Me.VisualizerToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.VisualizerToolStripMenuItem1.Text = "Options"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem1})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.AboutToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 47)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(522, 147)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(15, 211)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(519, 145)
        Me.TextBox2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Input:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Output:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ClearInput
        '
        Me.ClearInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ClearInput.Location = New System.Drawing.Point(442, 23)
        Me.ClearInput.Name = "ClearInput"
        Me.ClearInput.Size = New System.Drawing.Size(92, 21)
        Me.ClearInput.TabIndex = 1
        Me.ClearInput.Text = "Clear Input"
        Me.ClearInput.UseVisualStyleBackColor = True
        '
        'ChkboxWraptext
        '
        Me.ChkboxWraptext.AutoSize = True
        Me.ChkboxWraptext.Checked = True
        Me.ChkboxWraptext.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkboxWraptext.Location = New System.Drawing.Point(15, 362)
        Me.ChkboxWraptext.Name = "ChkboxWraptext"
        Me.ChkboxWraptext.Size = New System.Drawing.Size(76, 17)
        Me.ChkboxWraptext.TabIndex = 10
        Me.ChkboxWraptext.Text = "Wrap Text"
        Me.ChkboxWraptext.UseVisualStyleBackColor = True
        '
        'LabelTPSex
        '
        Me.LabelTPSex.Location = New System.Drawing.Point(113, 367)
        Me.LabelTPSex.Name = "LabelTPSex"
        Me.LabelTPSex.Size = New System.Drawing.Size(30, 12)
        Me.LabelTPSex.TabIndex = 21
        Me.LabelTPSex.Text = resources.GetString("LabelTPSex.Text")
        Me.LabelTPSex.Visible = False
        '
        'LabelEFAex
        '
        Me.LabelEFAex.Location = New System.Drawing.Point(149, 370)
        Me.LabelEFAex.Name = "LabelEFAex"
        Me.LabelEFAex.Size = New System.Drawing.Size(34, 11)
        Me.LabelEFAex.TabIndex = 22
        Me.LabelEFAex.Text = resources.GetString("LabelEFAex.Text")
        Me.LabelEFAex.Visible = False
        '
        'LabelNTSex
        '
        Me.LabelNTSex.Location = New System.Drawing.Point(189, 370)
        Me.LabelNTSex.Name = "LabelNTSex"
        Me.LabelNTSex.Size = New System.Drawing.Size(30, 13)
        Me.LabelNTSex.TabIndex = 23
        Me.LabelNTSex.Text = resources.GetString("LabelNTSex.Text")
        Me.LabelNTSex.Visible = False
        '
        'Form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(550, 394)
        Me.Controls.Add(Me.LabelNTSex)
        Me.Controls.Add(Me.LabelEFAex)
        Me.Controls.Add(Me.LabelTPSex)
        Me.Controls.Add(Me.ChkboxWraptext)
        Me.Controls.Add(Me.ClearInput)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GMTP"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ClearInput As System.Windows.Forms.Button
    Friend WithEvents ExamplesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TPSoutlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EFAoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkboxWraptext As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTPSex As System.Windows.Forms.Label
    Friend WithEvents LabelEFAex As System.Windows.Forms.Label
    Friend WithEvents LabelNTSex As System.Windows.Forms.Label
    Friend WithEvents ComputeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentroidToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentroidSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerimeterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Area2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualizerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualSuperImposeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeometicAlgorithmsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TpsToToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PASTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EFAdtaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MorpheusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NTSToCSVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EFAoutToPASTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HarmonicCoefficientsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReproducedOutlinesToolStripMenuItem As ToolStripMenuItem
End Class
