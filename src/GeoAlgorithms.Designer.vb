<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeoAlgorithms
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.radbShAllAlg = New System.Windows.Forms.RadioButton
        Me.radbShSeleAlg = New System.Windows.Forms.RadioButton
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnStart = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'radbShAllAlg
        '
        Me.radbShAllAlg.AutoSize = True
        Me.radbShAllAlg.Location = New System.Drawing.Point(9, 10)
        Me.radbShAllAlg.Name = "radbShAllAlg"
        Me.radbShAllAlg.Size = New System.Drawing.Size(133, 17)
        Me.radbShAllAlg.TabIndex = 0
        Me.radbShAllAlg.Text = "Show all the algorithms"
        Me.radbShAllAlg.UseVisualStyleBackColor = True
        '
        'radbShSeleAlg
        '
        Me.radbShSeleAlg.AutoSize = True
        Me.radbShSeleAlg.Checked = True
        Me.radbShSeleAlg.Location = New System.Drawing.Point(9, 33)
        Me.radbShSeleAlg.Name = "radbShSeleAlg"
        Me.radbShSeleAlg.Size = New System.Drawing.Size(145, 17)
        Me.radbShSeleAlg.TabIndex = 1
        Me.radbShSeleAlg.TabStop = True
        Me.radbShSeleAlg.Text = "Show a specific algorithm"
        Me.radbShSeleAlg.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"Algorithm 1", "Algorithm 2", "Algorithm 3", "Algorithm 4", "Algorithm 5", "Algorithm 6", "Algorithm 7", "Algorithm 8", "Algorithm 9", "Algorithm 10", "Algorithm 11", "Algorithm 12", "Algorithm 13", "Algorithm 14", "Algorithm 15", "Algorithm 16", "Algorithm 17", "Algorithm 18", "Algorithm 19", "Algorithm 20", "Algorithm 21", "Algorithm 22", "Algorithm 23", "Algorithm 24", "Algorithm 25", "Algorithm 26", "Algorithm 27", "Algorithm 28", "Algorithm 29", "Algorithm 30", "Algorithm 31", "Algorithm 32", "Algorithm 33", "Algorithm 34", "Algorithm 35", "Algorithm 36", "Algorithm 37", "Algorithm 38", "Algorithm 39", "Algorithm 40", "Algorithm 41", "Algorithm 42", "Algorithm 43", "Algorithm 44", "Algorithm 45", "Algorithm 46", "Algorithm 47", "Algorithm 48", "Algorithm 49", "Algorithm 50", "Algorithm 51", "Algorithm 52", "Algorithm 53", "Algorithm 54", "Algorithm 55", "Algorithm 56", "Algorithm 57", "Algorithm 58", "Algorithm 59", "Algorithm 60", "Algorithm 61", "Algorithm 62", "Algorithm 63", "Algorithm 64", "Algorithm 65", "Algorithm 66", "Algorithm 67", "Algorithm 68", "Algorithm 69", "Algorithm 70", "Algorithm 71", "Algorithm 72", "Algorithm 73", "Algorithm 74", "Algorithm 75", "Algorithm 76", "Algorithm 77", "Algorithm 78", "Algorithm 79", "Algorithm 80", "Algorithm 81", "Algorithm 82", "Algorithm 83", "Algorithm 84", "Algorithm 85", "Algorithm 86", "Algorithm 87", "Algorithm 88"})
        Me.ListBox1.Location = New System.Drawing.Point(169, 10)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(286, 69)
        Me.ListBox1.TabIndex = 2
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(9, 56)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 23)
        Me.btnStart.TabIndex = 3
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'GeoAlgorithms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 90)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.radbShSeleAlg)
        Me.Controls.Add(Me.radbShAllAlg)
        Me.Name = "GeoAlgorithms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Geometric Functions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radbShAllAlg As System.Windows.Forms.RadioButton
    Friend WithEvents radbShSeleAlg As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
End Class
