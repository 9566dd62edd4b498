<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSuperImposer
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblDp = New System.Windows.Forms.Label()
        Me.lblCentroid = New System.Windows.Forms.Label()
        Me.lblRefCentroid = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPerimeter = New System.Windows.Forms.Label()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.lblCS = New System.Windows.Forms.Label()
        Me.lblRefPerimeter = New System.Windows.Forms.Label()
        Me.lblRefArea = New System.Windows.Forms.Label()
        Me.lblRefCS = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(696, 505)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(160, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 505)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.lblDp)
        Me.GroupBox1.Controls.Add(Me.lblCentroid)
        Me.GroupBox1.Controls.Add(Me.lblRefCentroid)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblPerimeter)
        Me.GroupBox1.Controls.Add(Me.lblArea)
        Me.GroupBox1.Controls.Add(Me.lblCS)
        Me.GroupBox1.Controls.Add(Me.lblRefPerimeter)
        Me.GroupBox1.Controls.Add(Me.lblRefArea)
        Me.GroupBox1.Controls.Add(Me.lblRefCS)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 505)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 332)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 39)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Mousewheel=Resize" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Mwheel=Rotate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mouse Drag = trans" & _
            "late"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 290)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Save Coords"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblDp
        '
        Me.lblDp.AutoSize = True
        Me.lblDp.Location = New System.Drawing.Point(6, 250)
        Me.lblDp.Name = "lblDp"
        Me.lblDp.Size = New System.Drawing.Size(27, 13)
        Me.lblDp.TabIndex = 23
        Me.lblDp.Text = "Dp: "
        '
        'lblCentroid
        '
        Me.lblCentroid.AutoSize = True
        Me.lblCentroid.Location = New System.Drawing.Point(5, 197)
        Me.lblCentroid.Name = "lblCentroid"
        Me.lblCentroid.Size = New System.Drawing.Size(52, 13)
        Me.lblCentroid.TabIndex = 22
        Me.lblCentroid.Text = "Centroid: "
        '
        'lblRefCentroid
        '
        Me.lblRefCentroid.AutoSize = True
        Me.lblRefCentroid.Location = New System.Drawing.Point(5, 99)
        Me.lblRefCentroid.Name = "lblRefCentroid"
        Me.lblRefCentroid.Size = New System.Drawing.Size(52, 13)
        Me.lblRefCentroid.TabIndex = 21
        Me.lblRefCentroid.Text = "Centroid: "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 26)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Current " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Shape"
        '
        'lblPerimeter
        '
        Me.lblPerimeter.AutoSize = True
        Me.lblPerimeter.Location = New System.Drawing.Point(5, 184)
        Me.lblPerimeter.Name = "lblPerimeter"
        Me.lblPerimeter.Size = New System.Drawing.Size(54, 13)
        Me.lblPerimeter.TabIndex = 19
        Me.lblPerimeter.Text = "Perimeter:"
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Location = New System.Drawing.Point(5, 170)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(35, 13)
        Me.lblArea.TabIndex = 18
        Me.lblArea.Text = "Area: "
        '
        'lblCS
        '
        Me.lblCS.AutoSize = True
        Me.lblCS.Location = New System.Drawing.Point(5, 157)
        Me.lblCS.Name = "lblCS"
        Me.lblCS.Size = New System.Drawing.Size(27, 13)
        Me.lblCS.TabIndex = 17
        Me.lblCS.Text = "CS: "
        '
        'lblRefPerimeter
        '
        Me.lblRefPerimeter.AutoSize = True
        Me.lblRefPerimeter.Location = New System.Drawing.Point(5, 84)
        Me.lblRefPerimeter.Name = "lblRefPerimeter"
        Me.lblRefPerimeter.Size = New System.Drawing.Size(54, 13)
        Me.lblRefPerimeter.TabIndex = 16
        Me.lblRefPerimeter.Text = "Perimeter:"
        '
        'lblRefArea
        '
        Me.lblRefArea.AutoSize = True
        Me.lblRefArea.Location = New System.Drawing.Point(5, 70)
        Me.lblRefArea.Name = "lblRefArea"
        Me.lblRefArea.Size = New System.Drawing.Size(35, 13)
        Me.lblRefArea.TabIndex = 15
        Me.lblRefArea.Text = "Area: "
        '
        'lblRefCS
        '
        Me.lblRefCS.AutoSize = True
        Me.lblRefCS.Location = New System.Drawing.Point(5, 57)
        Me.lblRefCS.Name = "lblRefCS"
        Me.lblRefCS.Size = New System.Drawing.Size(27, 13)
        Me.lblRefCS.TabIndex = 14
        Me.lblRefCS.Text = "CS: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 26)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Reference " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Shape"
        '
        'FormSuperImposer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 505)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "FormSuperImposer"
        Me.Text = "Manual Superimpose"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCentroid As System.Windows.Forms.Label
    Friend WithEvents lblRefCentroid As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPerimeter As System.Windows.Forms.Label
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents lblCS As System.Windows.Forms.Label
    Friend WithEvents lblRefPerimeter As System.Windows.Forms.Label
    Friend WithEvents lblRefArea As System.Windows.Forms.Label
    Friend WithEvents lblRefCS As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDp As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
