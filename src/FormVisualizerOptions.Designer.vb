<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVisualizerOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVisualizerOptions))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.chkbShowSpInfo = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.numUDCellWidth = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumUDCellHeight = New System.Windows.Forms.NumericUpDown
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkbMaximizeForm = New System.Windows.Forms.CheckBox
        Me.txtbFormSize = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkbSaveImages = New System.Windows.Forms.CheckBox
        Me.chkbSaveCoordinates = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkbSpecimenNo = New System.Windows.Forms.CheckBox
        Me.ChkbGroup = New System.Windows.Forms.CheckBox
        Me.chkbOriginalScale = New System.Windows.Forms.CheckBox
        Me.chkbComment = New System.Windows.Forms.CheckBox
        Me.chkbImage = New System.Windows.Forms.CheckBox
        Me.chkbID = New System.Windows.Forms.CheckBox
        Me.chkbRotateShapes = New System.Windows.Forms.CheckBox
        Me.NumUDRotationAngle = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkbShowCentroid = New System.Windows.Forms.CheckBox
        Me.NumUDCentroidWidth = New System.Windows.Forms.NumericUpDown
        Me.chkbShowRadialLines = New System.Windows.Forms.CheckBox
        Me.NumUDRadiLinewidth = New System.Windows.Forms.NumericUpDown
        Me.NumUDOutLWidth = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkbShowPointNumber = New System.Windows.Forms.CheckBox
        Me.NumUDPointNumberSize = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.btnPointOutlineColor = New System.Windows.Forms.Button
        Me.NumUDPointOutlineWidth = New System.Windows.Forms.NumericUpDown
        Me.chkbShowPointOutline = New System.Windows.Forms.CheckBox
        Me.btnTrackLinesColor = New System.Windows.Forms.Button
        Me.btnWidestLineColor = New System.Windows.Forms.Button
        Me.btnMinLineColor = New System.Windows.Forms.Button
        Me.btnMaxLineColor = New System.Windows.Forms.Button
        Me.btnBgColor = New System.Windows.Forms.Button
        Me.btnOutlineColor = New System.Windows.Forms.Button
        Me.btnPointNumberColor = New System.Windows.Forms.Button
        Me.btnRadiLColor = New System.Windows.Forms.Button
        Me.btnCentroidColor = New System.Windows.Forms.Button
        Me.chkbConvertCartesiantocomp = New System.Windows.Forms.CheckBox
        Me.NumUDTrackLinesWidth = New System.Windows.Forms.NumericUpDown
        Me.txtbTrackLines = New System.Windows.Forms.TextBox
        Me.chkbTrackLines = New System.Windows.Forms.CheckBox
        Me.NumUDWidestLine = New System.Windows.Forms.NumericUpDown
        Me.chkbShowWidestLine = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadbOutColFixed = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadbOutColDynamic = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.radbOutlineCont = New System.Windows.Forms.RadioButton
        Me.radbOutlinePoints = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.NumUDMinLine = New System.Windows.Forms.NumericUpDown
        Me.NumUDMaxLine = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkbShowMinLine = New System.Windows.Forms.CheckBox
        Me.chkbShowMaxLine = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmboFont = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnTextColor = New System.Windows.Forms.Button
        Me.cmboFontStyle = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumUDTextSize = New System.Windows.Forms.NumericUpDown
        Me.btnSaveSettings1 = New System.Windows.Forms.Button
        Me.chkbSuperimpose = New System.Windows.Forms.CheckBox
        Me.Superimpose = New System.Windows.Forms.GroupBox
        Me.chkbMeanShape = New System.Windows.Forms.CheckBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnStartVisualizer = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnGeoBgColor = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnGeoForeColor = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.NumUDGeoPointWidth = New System.Windows.Forms.NumericUpDown
        Me.chkbFunShOrgShp = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button3 = New System.Windows.Forms.Button
        Me.btnSupImpbgColor = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnSuperImpShapeColor = New System.Windows.Forms.Button
        Me.btnSuperImpReferenceColor = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox5.SuspendLayout()
        CType(Me.numUDCellWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDCellHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumUDRotationAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumUDCentroidWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDRadiLinewidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDOutLWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDPointNumberSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.NumUDPointOutlineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDTrackLinesWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDWidestLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NumUDMinLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDMaxLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumUDTextSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Superimpose.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.NumUDGeoPointWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkbShowSpInfo
        '
        Me.chkbShowSpInfo.AutoSize = True
        Me.chkbShowSpInfo.Checked = True
        Me.chkbShowSpInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbShowSpInfo.Location = New System.Drawing.Point(11, 16)
        Me.chkbShowSpInfo.Name = "chkbShowSpInfo"
        Me.chkbShowSpInfo.Size = New System.Drawing.Size(90, 17)
        Me.chkbShowSpInfo.TabIndex = 0
        Me.chkbShowSpInfo.Text = "Show sp. info"
        Me.chkbShowSpInfo.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.numUDCellWidth)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.NumUDCellHeight)
        Me.GroupBox5.Location = New System.Drawing.Point(119, 175)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(272, 54)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Cell size"
        '
        'numUDCellWidth
        '
        Me.numUDCellWidth.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numUDCellWidth.Location = New System.Drawing.Point(71, 19)
        Me.numUDCellWidth.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.numUDCellWidth.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numUDCellWidth.Name = "numUDCellWidth"
        Me.numUDCellWidth.Size = New System.Drawing.Size(49, 20)
        Me.numUDCellWidth.TabIndex = 1
        Me.numUDCellWidth.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(125, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Cell Height:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Cell Width:"
        '
        'NumUDCellHeight
        '
        Me.NumUDCellHeight.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumUDCellHeight.Location = New System.Drawing.Point(186, 20)
        Me.NumUDCellHeight.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumUDCellHeight.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumUDCellHeight.Name = "NumUDCellHeight"
        Me.NumUDCellHeight.Size = New System.Drawing.Size(49, 20)
        Me.NumUDCellHeight.TabIndex = 3
        Me.NumUDCellHeight.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkbMaximizeForm)
        Me.GroupBox6.Controls.Add(Me.txtbFormSize)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Location = New System.Drawing.Point(11, 206)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(103, 90)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Form Size"
        '
        'chkbMaximizeForm
        '
        Me.chkbMaximizeForm.AutoSize = True
        Me.chkbMaximizeForm.Checked = True
        Me.chkbMaximizeForm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbMaximizeForm.Location = New System.Drawing.Point(10, 60)
        Me.chkbMaximizeForm.Name = "chkbMaximizeForm"
        Me.chkbMaximizeForm.Size = New System.Drawing.Size(69, 17)
        Me.chkbMaximizeForm.TabIndex = 2
        Me.chkbMaximizeForm.Text = "Maximize"
        Me.chkbMaximizeForm.UseVisualStyleBackColor = True
        '
        'txtbFormSize
        '
        Me.txtbFormSize.Location = New System.Drawing.Point(10, 34)
        Me.txtbFormSize.Name = "txtbFormSize"
        Me.txtbFormSize.Size = New System.Drawing.Size(33, 20)
        Me.txtbFormSize.TabIndex = 1
        Me.txtbFormSize.Text = "834"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Form Width:"
        '
        'chkbSaveImages
        '
        Me.chkbSaveImages.AutoSize = True
        Me.chkbSaveImages.Location = New System.Drawing.Point(10, 18)
        Me.chkbSaveImages.Name = "chkbSaveImages"
        Me.chkbSaveImages.Size = New System.Drawing.Size(136, 17)
        Me.chkbSaveImages.TabIndex = 0
        Me.chkbSaveImages.Text = "Save produced Images"
        Me.chkbSaveImages.UseVisualStyleBackColor = True
        '
        'chkbSaveCoordinates
        '
        Me.chkbSaveCoordinates.AutoSize = True
        Me.chkbSaveCoordinates.Location = New System.Drawing.Point(10, 38)
        Me.chkbSaveCoordinates.Name = "chkbSaveCoordinates"
        Me.chkbSaveCoordinates.Size = New System.Drawing.Size(175, 17)
        Me.chkbSaveCoordinates.TabIndex = 1
        Me.chkbSaveCoordinates.Text = "Save Standardized Coordinates"
        Me.chkbSaveCoordinates.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(186, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 41)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Browse "
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.chkbSaveCoordinates)
        Me.GroupBox4.Controls.Add(Me.chkbSaveImages)
        Me.GroupBox4.Location = New System.Drawing.Point(120, 104)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(271, 65)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Save"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbSpecimenNo)
        Me.GroupBox1.Controls.Add(Me.ChkbGroup)
        Me.GroupBox1.Controls.Add(Me.chkbOriginalScale)
        Me.GroupBox1.Controls.Add(Me.chkbComment)
        Me.GroupBox1.Controls.Add(Me.chkbImage)
        Me.GroupBox1.Controls.Add(Me.chkbID)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(103, 160)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Specimen info"
        '
        'chkbSpecimenNo
        '
        Me.chkbSpecimenNo.AutoSize = True
        Me.chkbSpecimenNo.Checked = True
        Me.chkbSpecimenNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbSpecimenNo.Location = New System.Drawing.Point(6, 51)
        Me.chkbSpecimenNo.Name = "chkbSpecimenNo"
        Me.chkbSpecimenNo.Size = New System.Drawing.Size(93, 17)
        Me.chkbSpecimenNo.TabIndex = 1
        Me.chkbSpecimenNo.Text = "Specimen No."
        Me.chkbSpecimenNo.UseVisualStyleBackColor = True
        '
        'ChkbGroup
        '
        Me.ChkbGroup.AutoSize = True
        Me.ChkbGroup.Checked = True
        Me.ChkbGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkbGroup.Location = New System.Drawing.Point(6, 28)
        Me.ChkbGroup.Name = "ChkbGroup"
        Me.ChkbGroup.Size = New System.Drawing.Size(55, 17)
        Me.ChkbGroup.TabIndex = 0
        Me.ChkbGroup.Text = "Group"
        Me.ChkbGroup.UseVisualStyleBackColor = True
        '
        'chkbOriginalScale
        '
        Me.chkbOriginalScale.AutoSize = True
        Me.chkbOriginalScale.Checked = True
        Me.chkbOriginalScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbOriginalScale.Location = New System.Drawing.Point(5, 141)
        Me.chkbOriginalScale.Name = "chkbOriginalScale"
        Me.chkbOriginalScale.Size = New System.Drawing.Size(91, 17)
        Me.chkbOriginalScale.TabIndex = 5
        Me.chkbOriginalScale.Text = "Original Scale"
        Me.chkbOriginalScale.UseVisualStyleBackColor = True
        '
        'chkbComment
        '
        Me.chkbComment.AutoSize = True
        Me.chkbComment.Checked = True
        Me.chkbComment.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbComment.Location = New System.Drawing.Point(6, 118)
        Me.chkbComment.Name = "chkbComment"
        Me.chkbComment.Size = New System.Drawing.Size(70, 17)
        Me.chkbComment.TabIndex = 4
        Me.chkbComment.Text = "Comment"
        Me.chkbComment.UseVisualStyleBackColor = True
        '
        'chkbImage
        '
        Me.chkbImage.AutoSize = True
        Me.chkbImage.Checked = True
        Me.chkbImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbImage.Location = New System.Drawing.Point(6, 95)
        Me.chkbImage.Name = "chkbImage"
        Me.chkbImage.Size = New System.Drawing.Size(55, 17)
        Me.chkbImage.TabIndex = 3
        Me.chkbImage.Text = "Image"
        Me.chkbImage.UseVisualStyleBackColor = True
        '
        'chkbID
        '
        Me.chkbID.AutoSize = True
        Me.chkbID.Checked = True
        Me.chkbID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbID.Location = New System.Drawing.Point(6, 72)
        Me.chkbID.Name = "chkbID"
        Me.chkbID.Size = New System.Drawing.Size(37, 17)
        Me.chkbID.TabIndex = 2
        Me.chkbID.Text = "ID"
        Me.chkbID.UseVisualStyleBackColor = True
        '
        'chkbRotateShapes
        '
        Me.chkbRotateShapes.AutoSize = True
        Me.chkbRotateShapes.Location = New System.Drawing.Point(8, 25)
        Me.chkbRotateShapes.Name = "chkbRotateShapes"
        Me.chkbRotateShapes.Size = New System.Drawing.Size(97, 17)
        Me.chkbRotateShapes.TabIndex = 0
        Me.chkbRotateShapes.Text = "Rotate Shapes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkbRotateShapes.UseVisualStyleBackColor = True
        '
        'NumUDRotationAngle
        '
        Me.NumUDRotationAngle.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumUDRotationAngle.Location = New System.Drawing.Point(105, 23)
        Me.NumUDRotationAngle.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.NumUDRotationAngle.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.NumUDRotationAngle.Name = "NumUDRotationAngle"
        Me.NumUDRotationAngle.Size = New System.Drawing.Size(49, 20)
        Me.NumUDRotationAngle.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(158, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "degrees" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = "ff"
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.NumUDRotationAngle)
        Me.GroupBox2.Controls.Add(Me.chkbRotateShapes)
        Me.GroupBox2.Location = New System.Drawing.Point(121, 235)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(270, 55)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rotation"
        '
        'chkbShowCentroid
        '
        Me.chkbShowCentroid.AutoSize = True
        Me.chkbShowCentroid.Checked = True
        Me.chkbShowCentroid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbShowCentroid.Location = New System.Drawing.Point(7, 16)
        Me.chkbShowCentroid.Name = "chkbShowCentroid"
        Me.chkbShowCentroid.Size = New System.Drawing.Size(95, 17)
        Me.chkbShowCentroid.TabIndex = 0
        Me.chkbShowCentroid.Text = "Show Centroid"
        Me.chkbShowCentroid.UseVisualStyleBackColor = True
        '
        'NumUDCentroidWidth
        '
        Me.NumUDCentroidWidth.Location = New System.Drawing.Point(114, 16)
        Me.NumUDCentroidWidth.Name = "NumUDCentroidWidth"
        Me.NumUDCentroidWidth.Size = New System.Drawing.Size(40, 20)
        Me.NumUDCentroidWidth.TabIndex = 1
        Me.NumUDCentroidWidth.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkbShowRadialLines
        '
        Me.chkbShowRadialLines.AutoSize = True
        Me.chkbShowRadialLines.Checked = True
        Me.chkbShowRadialLines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbShowRadialLines.Location = New System.Drawing.Point(6, 39)
        Me.chkbShowRadialLines.Name = "chkbShowRadialLines"
        Me.chkbShowRadialLines.Size = New System.Drawing.Size(105, 17)
        Me.chkbShowRadialLines.TabIndex = 3
        Me.chkbShowRadialLines.Text = "Show radial lines"
        Me.chkbShowRadialLines.UseVisualStyleBackColor = True
        '
        'NumUDRadiLinewidth
        '
        Me.NumUDRadiLinewidth.Location = New System.Drawing.Point(114, 39)
        Me.NumUDRadiLinewidth.Name = "NumUDRadiLinewidth"
        Me.NumUDRadiLinewidth.Size = New System.Drawing.Size(40, 20)
        Me.NumUDRadiLinewidth.TabIndex = 4
        Me.NumUDRadiLinewidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumUDOutLWidth
        '
        Me.NumUDOutLWidth.Location = New System.Drawing.Point(65, 124)
        Me.NumUDOutLWidth.Name = "NumUDOutLWidth"
        Me.NumUDOutLWidth.Size = New System.Drawing.Size(40, 20)
        Me.NumUDOutLWidth.TabIndex = 19
        Me.NumUDOutLWidth.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Line width:"
        '
        'chkbShowPointNumber
        '
        Me.chkbShowPointNumber.AutoSize = True
        Me.chkbShowPointNumber.Checked = True
        Me.chkbShowPointNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbShowPointNumber.Location = New System.Drawing.Point(6, 62)
        Me.chkbShowPointNumber.Name = "chkbShowPointNumber"
        Me.chkbShowPointNumber.Size = New System.Drawing.Size(83, 30)
        Me.chkbShowPointNumber.TabIndex = 6
        Me.chkbShowPointNumber.Text = "Show Point " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Number"
        Me.chkbShowPointNumber.UseVisualStyleBackColor = True
        '
        'NumUDPointNumberSize
        '
        Me.NumUDPointNumberSize.Location = New System.Drawing.Point(114, 65)
        Me.NumUDPointNumberSize.Name = "NumUDPointNumberSize"
        Me.NumUDPointNumberSize.Size = New System.Drawing.Size(40, 20)
        Me.NumUDPointNumberSize.TabIndex = 7
        Me.NumUDPointNumberSize.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(109, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Bg Color:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnPointOutlineColor)
        Me.GroupBox8.Controls.Add(Me.NumUDPointOutlineWidth)
        Me.GroupBox8.Controls.Add(Me.chkbShowPointOutline)
        Me.GroupBox8.Controls.Add(Me.btnTrackLinesColor)
        Me.GroupBox8.Controls.Add(Me.btnWidestLineColor)
        Me.GroupBox8.Controls.Add(Me.btnMinLineColor)
        Me.GroupBox8.Controls.Add(Me.btnMaxLineColor)
        Me.GroupBox8.Controls.Add(Me.btnBgColor)
        Me.GroupBox8.Controls.Add(Me.btnOutlineColor)
        Me.GroupBox8.Controls.Add(Me.btnPointNumberColor)
        Me.GroupBox8.Controls.Add(Me.btnRadiLColor)
        Me.GroupBox8.Controls.Add(Me.btnCentroidColor)
        Me.GroupBox8.Controls.Add(Me.chkbConvertCartesiantocomp)
        Me.GroupBox8.Controls.Add(Me.NumUDTrackLinesWidth)
        Me.GroupBox8.Controls.Add(Me.txtbTrackLines)
        Me.GroupBox8.Controls.Add(Me.chkbTrackLines)
        Me.GroupBox8.Controls.Add(Me.NumUDWidestLine)
        Me.GroupBox8.Controls.Add(Me.chkbShowWidestLine)
        Me.GroupBox8.Controls.Add(Me.Panel2)
        Me.GroupBox8.Controls.Add(Me.Panel1)
        Me.GroupBox8.Controls.Add(Me.NumUDMinLine)
        Me.GroupBox8.Controls.Add(Me.NumUDMaxLine)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.chkbShowMinLine)
        Me.GroupBox8.Controls.Add(Me.chkbShowMaxLine)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.NumUDPointNumberSize)
        Me.GroupBox8.Controls.Add(Me.chkbShowPointNumber)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.NumUDOutLWidth)
        Me.GroupBox8.Controls.Add(Me.NumUDRadiLinewidth)
        Me.GroupBox8.Controls.Add(Me.chkbShowRadialLines)
        Me.GroupBox8.Controls.Add(Me.NumUDCentroidWidth)
        Me.GroupBox8.Controls.Add(Me.chkbShowCentroid)
        Me.GroupBox8.Location = New System.Drawing.Point(421, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(201, 333)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Drawing"
        '
        'btnPointOutlineColor
        '
        Me.btnPointOutlineColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPointOutlineColor.Location = New System.Drawing.Point(169, 182)
        Me.btnPointOutlineColor.Name = "btnPointOutlineColor"
        Me.btnPointOutlineColor.Size = New System.Drawing.Size(20, 20)
        Me.btnPointOutlineColor.TabIndex = 42
        Me.btnPointOutlineColor.UseVisualStyleBackColor = False
        '
        'NumUDPointOutlineWidth
        '
        Me.NumUDPointOutlineWidth.Location = New System.Drawing.Point(115, 183)
        Me.NumUDPointOutlineWidth.Name = "NumUDPointOutlineWidth"
        Me.NumUDPointOutlineWidth.Size = New System.Drawing.Size(40, 20)
        Me.NumUDPointOutlineWidth.TabIndex = 41
        Me.NumUDPointOutlineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkbShowPointOutline
        '
        Me.chkbShowPointOutline.AutoSize = True
        Me.chkbShowPointOutline.Location = New System.Drawing.Point(10, 186)
        Me.chkbShowPointOutline.Name = "chkbShowPointOutline"
        Me.chkbShowPointOutline.Size = New System.Drawing.Size(105, 17)
        Me.chkbShowPointOutline.TabIndex = 40
        Me.chkbShowPointOutline.Text = "Sh. Point Outline"
        Me.chkbShowPointOutline.UseVisualStyleBackColor = True
        '
        'btnTrackLinesColor
        '
        Me.btnTrackLinesColor.BackColor = System.Drawing.Color.Blue
        Me.btnTrackLinesColor.Location = New System.Drawing.Point(169, 279)
        Me.btnTrackLinesColor.Name = "btnTrackLinesColor"
        Me.btnTrackLinesColor.Size = New System.Drawing.Size(20, 20)
        Me.btnTrackLinesColor.TabIndex = 39
        Me.btnTrackLinesColor.UseVisualStyleBackColor = False
        '
        'btnWidestLineColor
        '
        Me.btnWidestLineColor.BackColor = System.Drawing.Color.Red
        Me.btnWidestLineColor.Location = New System.Drawing.Point(169, 253)
        Me.btnWidestLineColor.Name = "btnWidestLineColor"
        Me.btnWidestLineColor.Size = New System.Drawing.Size(20, 20)
        Me.btnWidestLineColor.TabIndex = 38
        Me.btnWidestLineColor.UseVisualStyleBackColor = False
        '
        'btnMinLineColor
        '
        Me.btnMinLineColor.BackColor = System.Drawing.Color.White
        Me.btnMinLineColor.Location = New System.Drawing.Point(169, 230)
        Me.btnMinLineColor.Name = "btnMinLineColor"
        Me.btnMinLineColor.Size = New System.Drawing.Size(20, 20)
        Me.btnMinLineColor.TabIndex = 37
        Me.btnMinLineColor.UseVisualStyleBackColor = False
        '
        'btnMaxLineColor
        '
        Me.btnMaxLineColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMaxLineColor.Location = New System.Drawing.Point(169, 207)
        Me.btnMaxLineColor.Name = "btnMaxLineColor"
        Me.btnMaxLineColor.Size = New System.Drawing.Size(20, 20)
        Me.btnMaxLineColor.TabIndex = 36
        Me.btnMaxLineColor.UseVisualStyleBackColor = False
        '
        'btnBgColor
        '
        Me.btnBgColor.BackColor = System.Drawing.Color.Black
        Me.btnBgColor.Location = New System.Drawing.Point(160, 122)
        Me.btnBgColor.Name = "btnBgColor"
        Me.btnBgColor.Size = New System.Drawing.Size(20, 20)
        Me.btnBgColor.TabIndex = 35
        Me.btnBgColor.UseVisualStyleBackColor = False
        '
        'btnOutlineColor
        '
        Me.btnOutlineColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOutlineColor.Location = New System.Drawing.Point(160, 94)
        Me.btnOutlineColor.Name = "btnOutlineColor"
        Me.btnOutlineColor.Size = New System.Drawing.Size(20, 20)
        Me.btnOutlineColor.TabIndex = 34
        Me.btnOutlineColor.UseVisualStyleBackColor = False
        '
        'btnPointNumberColor
        '
        Me.btnPointNumberColor.BackColor = System.Drawing.Color.White
        Me.btnPointNumberColor.Location = New System.Drawing.Point(160, 64)
        Me.btnPointNumberColor.Name = "btnPointNumberColor"
        Me.btnPointNumberColor.Size = New System.Drawing.Size(20, 20)
        Me.btnPointNumberColor.TabIndex = 33
        Me.btnPointNumberColor.UseVisualStyleBackColor = False
        '
        'btnRadiLColor
        '
        Me.btnRadiLColor.BackColor = System.Drawing.Color.Purple
        Me.btnRadiLColor.Location = New System.Drawing.Point(160, 39)
        Me.btnRadiLColor.Name = "btnRadiLColor"
        Me.btnRadiLColor.Size = New System.Drawing.Size(20, 20)
        Me.btnRadiLColor.TabIndex = 32
        Me.btnRadiLColor.UseVisualStyleBackColor = False
        '
        'btnCentroidColor
        '
        Me.btnCentroidColor.BackColor = System.Drawing.Color.Fuchsia
        Me.btnCentroidColor.Location = New System.Drawing.Point(160, 16)
        Me.btnCentroidColor.Name = "btnCentroidColor"
        Me.btnCentroidColor.Size = New System.Drawing.Size(20, 20)
        Me.btnCentroidColor.TabIndex = 3
        Me.btnCentroidColor.UseVisualStyleBackColor = False
        '
        'chkbConvertCartesiantocomp
        '
        Me.chkbConvertCartesiantocomp.AutoSize = True
        Me.chkbConvertCartesiantocomp.Checked = True
        Me.chkbConvertCartesiantocomp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbConvertCartesiantocomp.Location = New System.Drawing.Point(10, 303)
        Me.chkbConvertCartesiantocomp.Name = "chkbConvertCartesiantocomp"
        Me.chkbConvertCartesiantocomp.Size = New System.Drawing.Size(147, 30)
        Me.chkbConvertCartesiantocomp.TabIndex = 6
        Me.chkbConvertCartesiantocomp.Text = "Convert Cartesian " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "coords to computer coord"
        Me.chkbConvertCartesiantocomp.UseVisualStyleBackColor = True
        '
        'NumUDTrackLinesWidth
        '
        Me.NumUDTrackLinesWidth.Location = New System.Drawing.Point(132, 279)
        Me.NumUDTrackLinesWidth.Name = "NumUDTrackLinesWidth"
        Me.NumUDTrackLinesWidth.Size = New System.Drawing.Size(31, 20)
        Me.NumUDTrackLinesWidth.TabIndex = 4
        Me.NumUDTrackLinesWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtbTrackLines
        '
        Me.txtbTrackLines.Location = New System.Drawing.Point(90, 279)
        Me.txtbTrackLines.Name = "txtbTrackLines"
        Me.txtbTrackLines.Size = New System.Drawing.Size(40, 20)
        Me.txtbTrackLines.TabIndex = 3
        Me.txtbTrackLines.Text = "1-10"
        '
        'chkbTrackLines
        '
        Me.chkbTrackLines.AutoSize = True
        Me.chkbTrackLines.Location = New System.Drawing.Point(10, 280)
        Me.chkbTrackLines.Name = "chkbTrackLines"
        Me.chkbTrackLines.Size = New System.Drawing.Size(82, 17)
        Me.chkbTrackLines.TabIndex = 2
        Me.chkbTrackLines.Text = "Track Lines"
        Me.chkbTrackLines.UseVisualStyleBackColor = True
        '
        'NumUDWidestLine
        '
        Me.NumUDWidestLine.Location = New System.Drawing.Point(115, 254)
        Me.NumUDWidestLine.Name = "NumUDWidestLine"
        Me.NumUDWidestLine.Size = New System.Drawing.Size(40, 20)
        Me.NumUDWidestLine.TabIndex = 0
        Me.NumUDWidestLine.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkbShowWidestLine
        '
        Me.chkbShowWidestLine.AutoSize = True
        Me.chkbShowWidestLine.Location = New System.Drawing.Point(10, 256)
        Me.chkbShowWidestLine.Name = "chkbShowWidestLine"
        Me.chkbShowWidestLine.Size = New System.Drawing.Size(98, 17)
        Me.chkbShowWidestLine.TabIndex = 31
        Me.chkbShowWidestLine.Text = "Sh. WidestLine"
        Me.chkbShowWidestLine.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadbOutColFixed)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.RadbOutColDynamic)
        Me.Panel2.Location = New System.Drawing.Point(0, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(159, 31)
        Me.Panel2.TabIndex = 10
        '
        'RadbOutColFixed
        '
        Me.RadbOutColFixed.AutoSize = True
        Me.RadbOutColFixed.Checked = True
        Me.RadbOutColFixed.Location = New System.Drawing.Point(111, 8)
        Me.RadbOutColFixed.Name = "RadbOutColFixed"
        Me.RadbOutColFixed.Size = New System.Drawing.Size(50, 17)
        Me.RadbOutColFixed.TabIndex = 2
        Me.RadbOutColFixed.TabStop = True
        Me.RadbOutColFixed.Text = "Fixed"
        Me.RadbOutColFixed.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sh.Color:"
        '
        'RadbOutColDynamic
        '
        Me.RadbOutColDynamic.AutoSize = True
        Me.RadbOutColDynamic.Location = New System.Drawing.Point(48, 8)
        Me.RadbOutColDynamic.Name = "RadbOutColDynamic"
        Me.RadbOutColDynamic.Size = New System.Drawing.Size(66, 17)
        Me.RadbOutColDynamic.TabIndex = 1
        Me.RadbOutColDynamic.Text = "Dynamic"
        Me.RadbOutColDynamic.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.radbOutlineCont)
        Me.Panel1.Controls.Add(Me.radbOutlinePoints)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(0, 144)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 33)
        Me.Panel1.TabIndex = 22
        '
        'radbOutlineCont
        '
        Me.radbOutlineCont.AutoSize = True
        Me.radbOutlineCont.Location = New System.Drawing.Point(68, 7)
        Me.radbOutlineCont.Name = "radbOutlineCont"
        Me.radbOutlineCont.Size = New System.Drawing.Size(63, 17)
        Me.radbOutlineCont.TabIndex = 1
        Me.radbOutlineCont.Text = "Polygon"
        Me.radbOutlineCont.UseVisualStyleBackColor = True
        '
        'radbOutlinePoints
        '
        Me.radbOutlinePoints.AutoSize = True
        Me.radbOutlinePoints.Checked = True
        Me.radbOutlinePoints.Location = New System.Drawing.Point(132, 8)
        Me.radbOutlinePoints.Name = "radbOutlinePoints"
        Me.radbOutlinePoints.Size = New System.Drawing.Size(54, 17)
        Me.radbOutlinePoints.TabIndex = 2
        Me.radbOutlinePoints.TabStop = True
        Me.radbOutlinePoints.Text = "Points"
        Me.radbOutlinePoints.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Shape:"
        '
        'NumUDMinLine
        '
        Me.NumUDMinLine.Location = New System.Drawing.Point(115, 231)
        Me.NumUDMinLine.Name = "NumUDMinLine"
        Me.NumUDMinLine.Size = New System.Drawing.Size(40, 20)
        Me.NumUDMinLine.TabIndex = 28
        Me.NumUDMinLine.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumUDMaxLine
        '
        Me.NumUDMaxLine.Location = New System.Drawing.Point(115, 208)
        Me.NumUDMaxLine.Name = "NumUDMaxLine"
        Me.NumUDMaxLine.Size = New System.Drawing.Size(40, 20)
        Me.NumUDMaxLine.TabIndex = 25
        Me.NumUDMaxLine.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 13)
        Me.Label14.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 187)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 13)
        Me.Label13.TabIndex = 23
        '
        'chkbShowMinLine
        '
        Me.chkbShowMinLine.AutoSize = True
        Me.chkbShowMinLine.Location = New System.Drawing.Point(10, 233)
        Me.chkbShowMinLine.Name = "chkbShowMinLine"
        Me.chkbShowMinLine.Size = New System.Drawing.Size(82, 17)
        Me.chkbShowMinLine.TabIndex = 27
        Me.chkbShowMinLine.Text = "Sh. MinLine"
        Me.chkbShowMinLine.UseVisualStyleBackColor = True
        '
        'chkbShowMaxLine
        '
        Me.chkbShowMaxLine.AutoSize = True
        Me.chkbShowMaxLine.Location = New System.Drawing.Point(10, 211)
        Me.chkbShowMaxLine.Name = "chkbShowMaxLine"
        Me.chkbShowMaxLine.Size = New System.Drawing.Size(85, 17)
        Me.chkbShowMaxLine.TabIndex = 24
        Me.chkbShowMaxLine.Text = "Sh. MaxLine"
        Me.chkbShowMaxLine.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Text Color:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Text Size: "
        '
        'cmboFont
        '
        Me.cmboFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboFont.FormattingEnabled = True
        Me.cmboFont.Items.AddRange(New Object() {"Arial", "Times New Roman"})
        Me.cmboFont.Location = New System.Drawing.Point(163, 18)
        Me.cmboFont.Name = "cmboFont"
        Me.cmboFont.Size = New System.Drawing.Size(98, 21)
        Me.cmboFont.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnTextColor)
        Me.GroupBox3.Controls.Add(Me.cmboFontStyle)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cmboFont)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.NumUDTextSize)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(120, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(271, 82)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Text"
        '
        'btnTextColor
        '
        Me.btnTextColor.BackColor = System.Drawing.Color.White
        Me.btnTextColor.Location = New System.Drawing.Point(66, 17)
        Me.btnTextColor.Name = "btnTextColor"
        Me.btnTextColor.Size = New System.Drawing.Size(20, 20)
        Me.btnTextColor.TabIndex = 8
        Me.btnTextColor.UseVisualStyleBackColor = False
        '
        'cmboFontStyle
        '
        Me.cmboFontStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboFontStyle.FormattingEnabled = True
        Me.cmboFontStyle.Items.AddRange(New Object() {"Regular", "Bold", "Italic"})
        Me.cmboFontStyle.Location = New System.Drawing.Point(163, 49)
        Me.cmboFontStyle.Name = "cmboFontStyle"
        Me.cmboFontStyle.Size = New System.Drawing.Size(98, 21)
        Me.cmboFontStyle.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(103, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Font Style: "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(129, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Font: "
        '
        'NumUDTextSize
        '
        Me.NumUDTextSize.Location = New System.Drawing.Point(62, 50)
        Me.NumUDTextSize.Name = "NumUDTextSize"
        Me.NumUDTextSize.Size = New System.Drawing.Size(40, 20)
        Me.NumUDTextSize.TabIndex = 5
        Me.NumUDTextSize.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'btnSaveSettings1
        '
        Me.btnSaveSettings1.Location = New System.Drawing.Point(4, 387)
        Me.btnSaveSettings1.Name = "btnSaveSettings1"
        Me.btnSaveSettings1.Size = New System.Drawing.Size(116, 23)
        Me.btnSaveSettings1.TabIndex = 3
        Me.btnSaveSettings1.Text = "Save Settings"
        Me.btnSaveSettings1.UseVisualStyleBackColor = True
        '
        'chkbSuperimpose
        '
        Me.chkbSuperimpose.AutoSize = True
        Me.chkbSuperimpose.Location = New System.Drawing.Point(9, 19)
        Me.chkbSuperimpose.Name = "chkbSuperimpose"
        Me.chkbSuperimpose.Size = New System.Drawing.Size(87, 17)
        Me.chkbSuperimpose.TabIndex = 0
        Me.chkbSuperimpose.Text = "Superimpose"
        Me.chkbSuperimpose.UseVisualStyleBackColor = True
        '
        'Superimpose
        '
        Me.Superimpose.Controls.Add(Me.chkbMeanShape)
        Me.Superimpose.Controls.Add(Me.chkbSuperimpose)
        Me.Superimpose.Location = New System.Drawing.Point(120, 295)
        Me.Superimpose.Name = "Superimpose"
        Me.Superimpose.Size = New System.Drawing.Size(271, 54)
        Me.Superimpose.TabIndex = 9
        Me.Superimpose.TabStop = False
        Me.Superimpose.Text = "Superimpose"
        '
        'chkbMeanShape
        '
        Me.chkbMeanShape.AutoSize = True
        Me.chkbMeanShape.Location = New System.Drawing.Point(106, 19)
        Me.chkbMeanShape.Name = "chkbMeanShape"
        Me.chkbMeanShape.Size = New System.Drawing.Size(87, 17)
        Me.chkbMeanShape.TabIndex = 1
        Me.chkbMeanShape.Text = "Mean Shape"
        Me.chkbMeanShape.UseVisualStyleBackColor = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AllowFullOpen = False
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(639, 385)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnStartVisualizer)
        Me.TabPage1.Controls.Add(Me.Superimpose)
        Me.TabPage1.Controls.Add(Me.chkbShowSpInfo)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(631, 359)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'btnStartVisualizer
        '
        Me.btnStartVisualizer.Location = New System.Drawing.Point(11, 302)
        Me.btnStartVisualizer.Name = "btnStartVisualizer"
        Me.btnStartVisualizer.Size = New System.Drawing.Size(105, 23)
        Me.btnStartVisualizer.TabIndex = 10
        Me.btnStartVisualizer.Text = "Start Visualizer"
        Me.btnStartVisualizer.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.btnGeoBgColor)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.btnGeoForeColor)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.NumUDGeoPointWidth)
        Me.TabPage2.Controls.Add(Me.chkbFunShOrgShp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(631, 359)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Geometric Alg."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(11, 103)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 27)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "Geometric Algorithms"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnGeoBgColor
        '
        Me.btnGeoBgColor.BackColor = System.Drawing.Color.Black
        Me.btnGeoBgColor.Location = New System.Drawing.Point(96, 77)
        Me.btnGeoBgColor.Name = "btnGeoBgColor"
        Me.btnGeoBgColor.Size = New System.Drawing.Size(20, 20)
        Me.btnGeoBgColor.TabIndex = 42
        Me.btnGeoBgColor.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Bg Color:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnGeoForeColor
        '
        Me.btnGeoForeColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnGeoForeColor.Location = New System.Drawing.Point(96, 51)
        Me.btnGeoForeColor.Name = "btnGeoForeColor"
        Me.btnGeoForeColor.Size = New System.Drawing.Size(20, 20)
        Me.btnGeoForeColor.TabIndex = 40
        Me.btnGeoForeColor.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Fore Color:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Point width:"
        '
        'NumUDGeoPointWidth
        '
        Me.NumUDGeoPointWidth.Location = New System.Drawing.Point(76, 26)
        Me.NumUDGeoPointWidth.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumUDGeoPointWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumUDGeoPointWidth.Name = "NumUDGeoPointWidth"
        Me.NumUDGeoPointWidth.Size = New System.Drawing.Size(40, 20)
        Me.NumUDGeoPointWidth.TabIndex = 38
        Me.NumUDGeoPointWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkbFunShOrgShp
        '
        Me.chkbFunShOrgShp.AutoSize = True
        Me.chkbFunShOrgShp.Location = New System.Drawing.Point(8, 6)
        Me.chkbFunShOrgShp.Name = "chkbFunShOrgShp"
        Me.chkbFunShOrgShp.Size = New System.Drawing.Size(121, 17)
        Me.chkbFunShOrgShp.TabIndex = 36
        Me.chkbFunShOrgShp.Text = "Show original shape"
        Me.chkbFunShOrgShp.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.btnSupImpbgColor)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.btnSuperImpShapeColor)
        Me.TabPage3.Controls.Add(Me.btnSuperImpReferenceColor)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(631, 359)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Manual Superimpose"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(18, 92)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(123, 27)
        Me.Button3.TabIndex = 44
        Me.Button3.Text = "Manual Superimpose"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnSupImpbgColor
        '
        Me.btnSupImpbgColor.BackColor = System.Drawing.Color.White
        Me.btnSupImpbgColor.Location = New System.Drawing.Point(121, 66)
        Me.btnSupImpbgColor.Name = "btnSupImpbgColor"
        Me.btnSupImpbgColor.Size = New System.Drawing.Size(20, 20)
        Me.btnSupImpbgColor.TabIndex = 7
        Me.btnSupImpbgColor.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 70)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Bg Color:"
        '
        'btnSuperImpShapeColor
        '
        Me.btnSuperImpShapeColor.BackColor = System.Drawing.Color.Black
        Me.btnSuperImpShapeColor.Location = New System.Drawing.Point(121, 39)
        Me.btnSuperImpShapeColor.Name = "btnSuperImpShapeColor"
        Me.btnSuperImpShapeColor.Size = New System.Drawing.Size(20, 20)
        Me.btnSuperImpShapeColor.TabIndex = 5
        Me.btnSuperImpShapeColor.UseVisualStyleBackColor = False
        '
        'btnSuperImpReferenceColor
        '
        Me.btnSuperImpReferenceColor.BackColor = System.Drawing.Color.Red
        Me.btnSuperImpReferenceColor.Location = New System.Drawing.Point(121, 14)
        Me.btnSuperImpReferenceColor.Name = "btnSuperImpReferenceColor"
        Me.btnSuperImpReferenceColor.Size = New System.Drawing.Size(20, 20)
        Me.btnSuperImpReferenceColor.TabIndex = 4
        Me.btnSuperImpReferenceColor.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Shape Color:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Reference Color:"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(124, 387)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(106, 23)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'FormVisualizerOptions
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(639, 412)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSaveSettings1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormVisualizerOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ""
        Me.Text = "Visualizer Options"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.numUDCellWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDCellHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumUDRotationAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumUDCentroidWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDRadiLinewidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDOutLWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDPointNumberSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.NumUDPointOutlineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDTrackLinesWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDWidestLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumUDMinLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDMaxLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumUDTextSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Superimpose.ResumeLayout(False)
        Me.Superimpose.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NumUDGeoPointWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkbShowSpInfo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents numUDCellWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumUDCellHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbMaximizeForm As System.Windows.Forms.CheckBox
    Friend WithEvents txtbFormSize As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkbSaveImages As System.Windows.Forms.CheckBox
    Friend WithEvents chkbSaveCoordinates As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbSpecimenNo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkbGroup As System.Windows.Forms.CheckBox
    Friend WithEvents chkbOriginalScale As System.Windows.Forms.CheckBox
    Friend WithEvents chkbComment As System.Windows.Forms.CheckBox
    Friend WithEvents chkbImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkbID As System.Windows.Forms.CheckBox
    Friend WithEvents chkbRotateShapes As System.Windows.Forms.CheckBox
    Friend WithEvents NumUDRotationAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbShowCentroid As System.Windows.Forms.CheckBox
    Friend WithEvents NumUDCentroidWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkbShowRadialLines As System.Windows.Forms.CheckBox
    Friend WithEvents NumUDRadiLinewidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUDOutLWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkbShowPointNumber As System.Windows.Forms.CheckBox
    Friend WithEvents NumUDPointNumberSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPointOutlineColor As System.Windows.Forms.Button
    Friend WithEvents NumUDPointOutlineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkbShowPointOutline As System.Windows.Forms.CheckBox
    Friend WithEvents btnTrackLinesColor As System.Windows.Forms.Button
    Friend WithEvents btnWidestLineColor As System.Windows.Forms.Button
    Friend WithEvents btnMinLineColor As System.Windows.Forms.Button
    Friend WithEvents btnMaxLineColor As System.Windows.Forms.Button
    Friend WithEvents btnBgColor As System.Windows.Forms.Button
    Friend WithEvents btnOutlineColor As System.Windows.Forms.Button
    Friend WithEvents btnPointNumberColor As System.Windows.Forms.Button
    Friend WithEvents btnRadiLColor As System.Windows.Forms.Button
    Friend WithEvents btnCentroidColor As System.Windows.Forms.Button
    Friend WithEvents chkbConvertCartesiantocomp As System.Windows.Forms.CheckBox
    Friend WithEvents NumUDTrackLinesWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtbTrackLines As System.Windows.Forms.TextBox
    Friend WithEvents chkbTrackLines As System.Windows.Forms.CheckBox
    Friend WithEvents NumUDWidestLine As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkbShowWidestLine As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadbOutColFixed As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadbOutColDynamic As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radbOutlineCont As System.Windows.Forms.RadioButton
    Friend WithEvents radbOutlinePoints As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumUDMinLine As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUDMaxLine As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkbShowMinLine As System.Windows.Forms.CheckBox
    Friend WithEvents chkbShowMaxLine As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmboFont As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTextColor As System.Windows.Forms.Button
    Friend WithEvents cmboFontStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumUDTextSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSaveSettings1 As System.Windows.Forms.Button
    Friend WithEvents chkbSuperimpose As System.Windows.Forms.CheckBox
    Friend WithEvents Superimpose As System.Windows.Forms.GroupBox
    Friend WithEvents chkbMeanShape As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkbFunShOrgShp As System.Windows.Forms.CheckBox
    Friend WithEvents btnStartVisualizer As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSuperImpReferenceColor As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnSuperImpShapeColor As System.Windows.Forms.Button
    Friend WithEvents btnSupImpbgColor As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NumUDGeoPointWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnGeoBgColor As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnGeoForeColor As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
