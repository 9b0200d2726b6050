<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStereoptica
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStereoptica))
        Me.picLeft = New System.Windows.Forms.PictureBox
        Me.cmdLeft = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cmdRight = New System.Windows.Forms.Button
        Me.picRight = New System.Windows.Forms.PictureBox
        Me.cboOutputFormat = New System.Windows.Forms.ComboBox
        Me.lblOutputFormat = New System.Windows.Forms.Label
        Me.chkConvert256 = New System.Windows.Forms.CheckBox
        Me.grp3DType = New System.Windows.Forms.GroupBox
        Me.panAnaglyph = New System.Windows.Forms.Panel
        Me.numAdjustmentB = New System.Windows.Forms.NumericUpDown
        Me.chkDisableEnhance = New System.Windows.Forms.CheckBox
        Me.lblRedElement = New System.Windows.Forms.Label
        Me.lblAdjustmentB = New System.Windows.Forms.Label
        Me.chkMono = New System.Windows.Forms.CheckBox
        Me.numRedElement = New System.Windows.Forms.NumericUpDown
        Me.numAdjustmentA = New System.Windows.Forms.NumericUpDown
        Me.lblAdjustmentA = New System.Windows.Forms.Label
        Me.optAnaglyph = New System.Windows.Forms.RadioButton
        Me.panStereogram = New System.Windows.Forms.Panel
        Me.lblGapBlue = New System.Windows.Forms.Label
        Me.lblGap = New System.Windows.Forms.Label
        Me.numGap = New System.Windows.Forms.NumericUpDown
        Me.numGapBlue = New System.Windows.Forms.NumericUpDown
        Me.numGapRed = New System.Windows.Forms.NumericUpDown
        Me.lblGapRed = New System.Windows.Forms.Label
        Me.lblGapGreen = New System.Windows.Forms.Label
        Me.numGapGreen = New System.Windows.Forms.NumericUpDown
        Me.optStereogram = New System.Windows.Forms.RadioButton
        Me.cmdSwap = New System.Windows.Forms.Button
        Me.lblLeftFPath = New System.Windows.Forms.Label
        Me.lblRightFPath = New System.Windows.Forms.Label
        Me.numTrimInside = New System.Windows.Forms.NumericUpDown
        Me.lblTrimInside = New System.Windows.Forms.Label
        Me.lblTrimOutside = New System.Windows.Forms.Label
        Me.numTrimOutside = New System.Windows.Forms.NumericUpDown
        Me.chkBatch = New System.Windows.Forms.CheckBox
        Me.lblFrames = New System.Windows.Forms.Label
        Me.numFrames = New System.Windows.Forms.NumericUpDown
        Me.lblL = New System.Windows.Forms.Label
        Me.lblR = New System.Windows.Forms.Label
        Me.grpOutputOptions = New System.Windows.Forms.GroupBox
        Me.lblChroma = New System.Windows.Forms.Label
        Me.numChroma = New System.Windows.Forms.NumericUpDown
        Me.lblCycleHues = New System.Windows.Forms.Label
        Me.numCycleHues = New System.Windows.Forms.NumericUpDown
        Me.chkReverseHues = New System.Windows.Forms.CheckBox
        Me.lblBrightness = New System.Windows.Forms.Label
        Me.numBrightness = New System.Windows.Forms.NumericUpDown
        Me.grpImageOptions = New System.Windows.Forms.GroupBox
        Me.picOutput = New System.Windows.Forms.PictureBox
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblOutputHeight = New System.Windows.Forms.Label
        Me.lblOutputWidth = New System.Windows.Forms.Label
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.cmdBuy = New System.Windows.Forms.Button
        Me.lnkPelvizo = New System.Windows.Forms.LinkLabel
        Me.chkRealtime = New System.Windows.Forms.CheckBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblLWidth = New System.Windows.Forms.Label
        Me.lblLHeight = New System.Windows.Forms.Label
        Me.lblRWidth = New System.Windows.Forms.Label
        Me.lblRHeight = New System.Windows.Forms.Label
        Me.cmdRestoreDefaults = New System.Windows.Forms.Button
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdLast = New System.Windows.Forms.Button
        Me.lblFirstFrame = New System.Windows.Forms.Label
        Me.lblLastFrame = New System.Windows.Forms.Label
        Me.lblCurrentFrame = New System.Windows.Forms.Label
        Me.panUpper = New System.Windows.Forms.Panel
        Me.panLower = New System.Windows.Forms.Panel
        Me.cmdExpand = New System.Windows.Forms.Button
        CType(Me.picLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp3DType.SuspendLayout()
        Me.panAnaglyph.SuspendLayout()
        CType(Me.numAdjustmentB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRedElement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAdjustmentA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panStereogram.SuspendLayout()
        CType(Me.numGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGapBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGapRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGapGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrimInside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrimOutside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFrames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOutputOptions.SuspendLayout()
        CType(Me.numChroma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCycleHues, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpImageOptions.SuspendLayout()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panUpper.SuspendLayout()
        Me.panLower.SuspendLayout()
        Me.SuspendLayout()
        '
        'picLeft
        '
        Me.picLeft.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLeft.Location = New System.Drawing.Point(2, 4)
        Me.picLeft.Name = "picLeft"
        Me.picLeft.Size = New System.Drawing.Size(340, 210)
        Me.picLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLeft.TabIndex = 0
        Me.picLeft.TabStop = False
        '
        'cmdLeft
        '
        Me.cmdLeft.Location = New System.Drawing.Point(135, 220)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(75, 23)
        Me.cmdLeft.TabIndex = 1
        Me.cmdLeft.Text = "Open ..."
        Me.cmdLeft.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmdRight
        '
        Me.cmdRight.Location = New System.Drawing.Point(551, 220)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(75, 23)
        Me.cmdRight.TabIndex = 3
        Me.cmdRight.Text = "Open ..."
        Me.cmdRight.UseVisualStyleBackColor = True
        '
        'picRight
        '
        Me.picRight.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picRight.Location = New System.Drawing.Point(418, 4)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(340, 210)
        Me.picRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRight.TabIndex = 2
        Me.picRight.TabStop = False
        '
        'cboOutputFormat
        '
        Me.cboOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOutputFormat.FormattingEnabled = True
        Me.cboOutputFormat.Items.AddRange(New Object() {"png", "gif", "jpg", "bmp"})
        Me.cboOutputFormat.Location = New System.Drawing.Point(59, 28)
        Me.cboOutputFormat.Name = "cboOutputFormat"
        Me.cboOutputFormat.Size = New System.Drawing.Size(71, 21)
        Me.cboOutputFormat.TabIndex = 4
        '
        'lblOutputFormat
        '
        Me.lblOutputFormat.AutoSize = True
        Me.lblOutputFormat.Location = New System.Drawing.Point(16, 32)
        Me.lblOutputFormat.Name = "lblOutputFormat"
        Me.lblOutputFormat.Size = New System.Drawing.Size(39, 13)
        Me.lblOutputFormat.TabIndex = 5
        Me.lblOutputFormat.Text = "Format"
        '
        'chkConvert256
        '
        Me.chkConvert256.AutoSize = True
        Me.chkConvert256.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConvert256.Location = New System.Drawing.Point(3, 58)
        Me.chkConvert256.Name = "chkConvert256"
        Me.chkConvert256.Size = New System.Drawing.Size(127, 17)
        Me.chkConvert256.TabIndex = 6
        Me.chkConvert256.Text = "Convert to 256 colors"
        Me.chkConvert256.UseVisualStyleBackColor = True
        '
        'grp3DType
        '
        Me.grp3DType.Controls.Add(Me.panAnaglyph)
        Me.grp3DType.Controls.Add(Me.optAnaglyph)
        Me.grp3DType.Controls.Add(Me.panStereogram)
        Me.grp3DType.Controls.Add(Me.optStereogram)
        Me.grp3DType.Location = New System.Drawing.Point(0, 1)
        Me.grp3DType.Name = "grp3DType"
        Me.grp3DType.Size = New System.Drawing.Size(329, 140)
        Me.grp3DType.TabIndex = 8
        Me.grp3DType.TabStop = False
        Me.grp3DType.Text = "3D Type"
        '
        'panAnaglyph
        '
        Me.panAnaglyph.Controls.Add(Me.numAdjustmentB)
        Me.panAnaglyph.Controls.Add(Me.chkDisableEnhance)
        Me.panAnaglyph.Controls.Add(Me.lblRedElement)
        Me.panAnaglyph.Controls.Add(Me.lblAdjustmentB)
        Me.panAnaglyph.Controls.Add(Me.chkMono)
        Me.panAnaglyph.Controls.Add(Me.numRedElement)
        Me.panAnaglyph.Controls.Add(Me.numAdjustmentA)
        Me.panAnaglyph.Controls.Add(Me.lblAdjustmentA)
        Me.panAnaglyph.Location = New System.Drawing.Point(91, 12)
        Me.panAnaglyph.Name = "panAnaglyph"
        Me.panAnaglyph.Size = New System.Drawing.Size(228, 122)
        Me.panAnaglyph.TabIndex = 48
        Me.panAnaglyph.Visible = False
        '
        'numAdjustmentB
        '
        Me.numAdjustmentB.DecimalPlaces = 2
        Me.numAdjustmentB.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numAdjustmentB.Location = New System.Drawing.Point(170, 88)
        Me.numAdjustmentB.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numAdjustmentB.Name = "numAdjustmentB"
        Me.numAdjustmentB.Size = New System.Drawing.Size(50, 20)
        Me.numAdjustmentB.TabIndex = 46
        Me.numAdjustmentB.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'chkDisableEnhance
        '
        Me.chkDisableEnhance.AutoSize = True
        Me.chkDisableEnhance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDisableEnhance.Location = New System.Drawing.Point(13, 10)
        Me.chkDisableEnhance.Name = "chkDisableEnhance"
        Me.chkDisableEnhance.Size = New System.Drawing.Size(203, 17)
        Me.chkDisableEnhance.TabIndex = 43
        Me.chkDisableEnhance.Text = "Disable 3D enhance color processing"
        Me.chkDisableEnhance.UseVisualStyleBackColor = True
        '
        'lblRedElement
        '
        Me.lblRedElement.AutoSize = True
        Me.lblRedElement.Location = New System.Drawing.Point(51, 62)
        Me.lblRedElement.Name = "lblRedElement"
        Me.lblRedElement.Size = New System.Drawing.Size(113, 13)
        Me.lblRedElement.TabIndex = 42
        Me.lblRedElement.Text = "Adjust red (usually 1-3)"
        '
        'lblAdjustmentB
        '
        Me.lblAdjustmentB.AutoSize = True
        Me.lblAdjustmentB.Location = New System.Drawing.Point(122, 92)
        Me.lblAdjustmentB.Name = "lblAdjustmentB"
        Me.lblAdjustmentB.Size = New System.Drawing.Size(46, 13)
        Me.lblAdjustmentB.TabIndex = 47
        Me.lblAdjustmentB.Text = "Adjust B"
        '
        'chkMono
        '
        Me.chkMono.AutoSize = True
        Me.chkMono.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMono.Location = New System.Drawing.Point(128, 35)
        Me.chkMono.Name = "chkMono"
        Me.chkMono.Size = New System.Drawing.Size(88, 17)
        Me.chkMono.TabIndex = 31
        Me.chkMono.Text = "Monochrome"
        Me.chkMono.UseVisualStyleBackColor = True
        '
        'numRedElement
        '
        Me.numRedElement.DecimalPlaces = 2
        Me.numRedElement.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numRedElement.Location = New System.Drawing.Point(170, 60)
        Me.numRedElement.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numRedElement.Name = "numRedElement"
        Me.numRedElement.Size = New System.Drawing.Size(50, 20)
        Me.numRedElement.TabIndex = 41
        Me.numRedElement.Value = New Decimal(New Integer() {14, 0, 0, 65536})
        '
        'numAdjustmentA
        '
        Me.numAdjustmentA.DecimalPlaces = 2
        Me.numAdjustmentA.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numAdjustmentA.Location = New System.Drawing.Point(66, 88)
        Me.numAdjustmentA.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numAdjustmentA.Name = "numAdjustmentA"
        Me.numAdjustmentA.Size = New System.Drawing.Size(50, 20)
        Me.numAdjustmentA.TabIndex = 44
        Me.numAdjustmentA.Value = New Decimal(New Integer() {12, 0, 0, 65536})
        '
        'lblAdjustmentA
        '
        Me.lblAdjustmentA.AutoSize = True
        Me.lblAdjustmentA.Location = New System.Drawing.Point(14, 92)
        Me.lblAdjustmentA.Name = "lblAdjustmentA"
        Me.lblAdjustmentA.Size = New System.Drawing.Size(46, 13)
        Me.lblAdjustmentA.TabIndex = 45
        Me.lblAdjustmentA.Text = "Adjust A"
        '
        'optAnaglyph
        '
        Me.optAnaglyph.AutoSize = True
        Me.optAnaglyph.Location = New System.Drawing.Point(6, 69)
        Me.optAnaglyph.Name = "optAnaglyph"
        Me.optAnaglyph.Size = New System.Drawing.Size(69, 17)
        Me.optAnaglyph.TabIndex = 1
        Me.optAnaglyph.Text = "Anaglyph"
        Me.optAnaglyph.UseVisualStyleBackColor = True
        '
        'panStereogram
        '
        Me.panStereogram.Controls.Add(Me.lblGapBlue)
        Me.panStereogram.Controls.Add(Me.lblGap)
        Me.panStereogram.Controls.Add(Me.numGap)
        Me.panStereogram.Controls.Add(Me.numGapBlue)
        Me.panStereogram.Controls.Add(Me.numGapRed)
        Me.panStereogram.Controls.Add(Me.lblGapRed)
        Me.panStereogram.Controls.Add(Me.lblGapGreen)
        Me.panStereogram.Controls.Add(Me.numGapGreen)
        Me.panStereogram.Location = New System.Drawing.Point(91, 12)
        Me.panStereogram.Name = "panStereogram"
        Me.panStereogram.Size = New System.Drawing.Size(228, 122)
        Me.panStereogram.TabIndex = 30
        '
        'lblGapBlue
        '
        Me.lblGapBlue.AutoSize = True
        Me.lblGapBlue.Location = New System.Drawing.Point(39, 96)
        Me.lblGapBlue.Name = "lblGapBlue"
        Me.lblGapBlue.Size = New System.Drawing.Size(111, 13)
        Me.lblGapBlue.TabIndex = 44
        Me.lblGapBlue.Text = "Blue color gap (0-255)"
        '
        'lblGap
        '
        Me.lblGap.AutoSize = True
        Me.lblGap.Location = New System.Drawing.Point(3, 9)
        Me.lblGap.Name = "lblGap"
        Me.lblGap.Size = New System.Drawing.Size(147, 13)
        Me.lblGap.TabIndex = 38
        Me.lblGap.Text = "Gap between L and R (pixels)"
        '
        'numGap
        '
        Me.numGap.Location = New System.Drawing.Point(160, 7)
        Me.numGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numGap.Name = "numGap"
        Me.numGap.Size = New System.Drawing.Size(60, 20)
        Me.numGap.TabIndex = 37
        '
        'numGapBlue
        '
        Me.numGapBlue.Enabled = False
        Me.numGapBlue.Location = New System.Drawing.Point(161, 94)
        Me.numGapBlue.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numGapBlue.Name = "numGapBlue"
        Me.numGapBlue.Size = New System.Drawing.Size(60, 20)
        Me.numGapBlue.TabIndex = 43
        '
        'numGapRed
        '
        Me.numGapRed.Enabled = False
        Me.numGapRed.Location = New System.Drawing.Point(160, 36)
        Me.numGapRed.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numGapRed.Name = "numGapRed"
        Me.numGapRed.Size = New System.Drawing.Size(60, 20)
        Me.numGapRed.TabIndex = 39
        '
        'lblGapRed
        '
        Me.lblGapRed.AutoSize = True
        Me.lblGapRed.Location = New System.Drawing.Point(40, 38)
        Me.lblGapRed.Name = "lblGapRed"
        Me.lblGapRed.Size = New System.Drawing.Size(110, 13)
        Me.lblGapRed.TabIndex = 40
        Me.lblGapRed.Text = "Red color gap (0-255)"
        '
        'lblGapGreen
        '
        Me.lblGapGreen.AutoSize = True
        Me.lblGapGreen.Location = New System.Drawing.Point(31, 67)
        Me.lblGapGreen.Name = "lblGapGreen"
        Me.lblGapGreen.Size = New System.Drawing.Size(119, 13)
        Me.lblGapGreen.TabIndex = 42
        Me.lblGapGreen.Text = "Green color gap (0-255)"
        '
        'numGapGreen
        '
        Me.numGapGreen.Enabled = False
        Me.numGapGreen.Location = New System.Drawing.Point(161, 65)
        Me.numGapGreen.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numGapGreen.Name = "numGapGreen"
        Me.numGapGreen.Size = New System.Drawing.Size(60, 20)
        Me.numGapGreen.TabIndex = 41
        '
        'optStereogram
        '
        Me.optStereogram.AutoSize = True
        Me.optStereogram.Checked = True
        Me.optStereogram.Location = New System.Drawing.Point(6, 46)
        Me.optStereogram.Name = "optStereogram"
        Me.optStereogram.Size = New System.Drawing.Size(79, 17)
        Me.optStereogram.TabIndex = 0
        Me.optStereogram.TabStop = True
        Me.optStereogram.Text = "Stereogram"
        Me.optStereogram.UseVisualStyleBackColor = True
        '
        'cmdSwap
        '
        Me.cmdSwap.Location = New System.Drawing.Point(354, 90)
        Me.cmdSwap.Name = "cmdSwap"
        Me.cmdSwap.Size = New System.Drawing.Size(52, 23)
        Me.cmdSwap.TabIndex = 9
        Me.cmdSwap.Text = "<--->"
        Me.cmdSwap.UseVisualStyleBackColor = True
        '
        'lblLeftFPath
        '
        Me.lblLeftFPath.AutoSize = True
        Me.lblLeftFPath.Location = New System.Drawing.Point(351, 31)
        Me.lblLeftFPath.Name = "lblLeftFPath"
        Me.lblLeftFPath.Size = New System.Drawing.Size(0, 13)
        Me.lblLeftFPath.TabIndex = 10
        Me.lblLeftFPath.Visible = False
        '
        'lblRightFPath
        '
        Me.lblRightFPath.AutoSize = True
        Me.lblRightFPath.Location = New System.Drawing.Point(385, 31)
        Me.lblRightFPath.Name = "lblRightFPath"
        Me.lblRightFPath.Size = New System.Drawing.Size(0, 13)
        Me.lblRightFPath.TabIndex = 11
        Me.lblRightFPath.Visible = False
        '
        'numTrimInside
        '
        Me.numTrimInside.Location = New System.Drawing.Point(241, 28)
        Me.numTrimInside.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numTrimInside.Name = "numTrimInside"
        Me.numTrimInside.Size = New System.Drawing.Size(44, 20)
        Me.numTrimInside.TabIndex = 12
        '
        'lblTrimInside
        '
        Me.lblTrimInside.AutoSize = True
        Me.lblTrimInside.Location = New System.Drawing.Point(136, 32)
        Me.lblTrimInside.Name = "lblTrimInside"
        Me.lblTrimInside.Size = New System.Drawing.Size(92, 13)
        Me.lblTrimInside.TabIndex = 13
        Me.lblTrimInside.Text = "Trim inside (pixels)"
        '
        'lblTrimOutside
        '
        Me.lblTrimOutside.AutoSize = True
        Me.lblTrimOutside.Location = New System.Drawing.Point(136, 60)
        Me.lblTrimOutside.Name = "lblTrimOutside"
        Me.lblTrimOutside.Size = New System.Drawing.Size(99, 13)
        Me.lblTrimOutside.TabIndex = 15
        Me.lblTrimOutside.Text = "Trim outside (pixels)"
        '
        'numTrimOutside
        '
        Me.numTrimOutside.Location = New System.Drawing.Point(241, 56)
        Me.numTrimOutside.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numTrimOutside.Name = "numTrimOutside"
        Me.numTrimOutside.Size = New System.Drawing.Size(44, 20)
        Me.numTrimOutside.TabIndex = 14
        '
        'chkBatch
        '
        Me.chkBatch.AutoSize = True
        Me.chkBatch.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBatch.Location = New System.Drawing.Point(307, 30)
        Me.chkBatch.Name = "chkBatch"
        Me.chkBatch.Size = New System.Drawing.Size(94, 17)
        Me.chkBatch.TabIndex = 16
        Me.chkBatch.Text = "Batch process"
        Me.chkBatch.UseVisualStyleBackColor = True
        '
        'lblFrames
        '
        Me.lblFrames.AutoSize = True
        Me.lblFrames.Location = New System.Drawing.Point(300, 60)
        Me.lblFrames.Name = "lblFrames"
        Me.lblFrames.Size = New System.Drawing.Size(41, 13)
        Me.lblFrames.TabIndex = 18
        Me.lblFrames.Text = "Frames"
        '
        'numFrames
        '
        Me.numFrames.Enabled = False
        Me.numFrames.Location = New System.Drawing.Point(347, 56)
        Me.numFrames.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numFrames.Name = "numFrames"
        Me.numFrames.Size = New System.Drawing.Size(54, 20)
        Me.numFrames.TabIndex = 17
        '
        'lblL
        '
        Me.lblL.AutoSize = True
        Me.lblL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblL.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL.ForeColor = System.Drawing.Color.Brown
        Me.lblL.Location = New System.Drawing.Point(347, 4)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(25, 27)
        Me.lblL.TabIndex = 21
        Me.lblL.Text = "L"
        '
        'lblR
        '
        Me.lblR.AutoSize = True
        Me.lblR.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR.ForeColor = System.Drawing.Color.Brown
        Me.lblR.Location = New System.Drawing.Point(383, 4)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(29, 27)
        Me.lblR.TabIndex = 22
        Me.lblR.Text = "R"
        '
        'grpOutputOptions
        '
        Me.grpOutputOptions.Controls.Add(Me.lblFrames)
        Me.grpOutputOptions.Controls.Add(Me.numFrames)
        Me.grpOutputOptions.Controls.Add(Me.chkBatch)
        Me.grpOutputOptions.Controls.Add(Me.lblTrimOutside)
        Me.grpOutputOptions.Controls.Add(Me.numTrimOutside)
        Me.grpOutputOptions.Controls.Add(Me.lblTrimInside)
        Me.grpOutputOptions.Controls.Add(Me.numTrimInside)
        Me.grpOutputOptions.Controls.Add(Me.chkConvert256)
        Me.grpOutputOptions.Controls.Add(Me.lblOutputFormat)
        Me.grpOutputOptions.Controls.Add(Me.cboOutputFormat)
        Me.grpOutputOptions.Location = New System.Drawing.Point(344, 1)
        Me.grpOutputOptions.Name = "grpOutputOptions"
        Me.grpOutputOptions.Size = New System.Drawing.Size(413, 87)
        Me.grpOutputOptions.TabIndex = 23
        Me.grpOutputOptions.TabStop = False
        Me.grpOutputOptions.Text = "Output Options"
        '
        'lblChroma
        '
        Me.lblChroma.AutoSize = True
        Me.lblChroma.Location = New System.Drawing.Point(219, 20)
        Me.lblChroma.Name = "lblChroma"
        Me.lblChroma.Size = New System.Drawing.Size(43, 13)
        Me.lblChroma.TabIndex = 28
        Me.lblChroma.Text = "Chroma"
        '
        'numChroma
        '
        Me.numChroma.DecimalPlaces = 2
        Me.numChroma.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numChroma.Location = New System.Drawing.Point(268, 16)
        Me.numChroma.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numChroma.Name = "numChroma"
        Me.numChroma.Size = New System.Drawing.Size(48, 20)
        Me.numChroma.TabIndex = 27
        Me.numChroma.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCycleHues
        '
        Me.lblCycleHues.AutoSize = True
        Me.lblCycleHues.Location = New System.Drawing.Point(101, 20)
        Me.lblCycleHues.Name = "lblCycleHues"
        Me.lblCycleHues.Size = New System.Drawing.Size(59, 13)
        Me.lblCycleHues.TabIndex = 26
        Me.lblCycleHues.Text = "Cycle hues"
        '
        'numCycleHues
        '
        Me.numCycleHues.DecimalPlaces = 2
        Me.numCycleHues.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numCycleHues.Location = New System.Drawing.Point(165, 16)
        Me.numCycleHues.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numCycleHues.Name = "numCycleHues"
        Me.numCycleHues.Size = New System.Drawing.Size(48, 20)
        Me.numCycleHues.TabIndex = 25
        '
        'chkReverseHues
        '
        Me.chkReverseHues.AutoSize = True
        Me.chkReverseHues.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReverseHues.Location = New System.Drawing.Point(3, 19)
        Me.chkReverseHues.Name = "chkReverseHues"
        Me.chkReverseHues.Size = New System.Drawing.Size(92, 17)
        Me.chkReverseHues.TabIndex = 24
        Me.chkReverseHues.Text = "Reverse hues"
        Me.chkReverseHues.UseVisualStyleBackColor = True
        '
        'lblBrightness
        '
        Me.lblBrightness.AutoSize = True
        Me.lblBrightness.Location = New System.Drawing.Point(322, 20)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(34, 13)
        Me.lblBrightness.TabIndex = 30
        Me.lblBrightness.Text = "Bright"
        '
        'numBrightness
        '
        Me.numBrightness.DecimalPlaces = 2
        Me.numBrightness.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBrightness.Location = New System.Drawing.Point(357, 16)
        Me.numBrightness.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numBrightness.Name = "numBrightness"
        Me.numBrightness.Size = New System.Drawing.Size(50, 20)
        Me.numBrightness.TabIndex = 29
        Me.numBrightness.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'grpImageOptions
        '
        Me.grpImageOptions.Controls.Add(Me.lblBrightness)
        Me.grpImageOptions.Controls.Add(Me.numBrightness)
        Me.grpImageOptions.Controls.Add(Me.lblChroma)
        Me.grpImageOptions.Controls.Add(Me.numChroma)
        Me.grpImageOptions.Controls.Add(Me.lblCycleHues)
        Me.grpImageOptions.Controls.Add(Me.numCycleHues)
        Me.grpImageOptions.Controls.Add(Me.chkReverseHues)
        Me.grpImageOptions.Location = New System.Drawing.Point(344, 94)
        Me.grpImageOptions.Name = "grpImageOptions"
        Me.grpImageOptions.Size = New System.Drawing.Size(413, 47)
        Me.grpImageOptions.TabIndex = 31
        Me.grpImageOptions.TabStop = False
        Me.grpImageOptions.Text = "Image Options"
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picOutput.ImageLocation = ""
        Me.picOutput.Location = New System.Drawing.Point(0, 183)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(655, 210)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOutput.TabIndex = 32
        Me.picOutput.TabStop = False
        '
        'cmdPreview
        '
        Me.cmdPreview.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPreview.Location = New System.Drawing.Point(665, 183)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(88, 32)
        Me.cmdPreview.TabIndex = 33
        Me.cmdPreview.Text = "Preview"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Black
        Me.cmdSave.Location = New System.Drawing.Point(665, 221)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(88, 31)
        Me.cmdSave.TabIndex = 34
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'lblOutputHeight
        '
        Me.lblOutputHeight.AutoSize = True
        Me.lblOutputHeight.Location = New System.Drawing.Point(582, 155)
        Me.lblOutputHeight.Name = "lblOutputHeight"
        Me.lblOutputHeight.Size = New System.Drawing.Size(47, 13)
        Me.lblOutputHeight.TabIndex = 35
        Me.lblOutputHeight.Text = "Height ="
        '
        'lblOutputWidth
        '
        Me.lblOutputWidth.AutoSize = True
        Me.lblOutputWidth.Location = New System.Drawing.Point(506, 155)
        Me.lblOutputWidth.Name = "lblOutputWidth"
        Me.lblOutputWidth.Size = New System.Drawing.Size(44, 13)
        Me.lblOutputWidth.TabIndex = 36
        Me.lblOutputWidth.Text = "Width ="
        '
        'cmdHelp
        '
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.Color.Black
        Me.cmdHelp.Location = New System.Drawing.Point(665, 269)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(88, 31)
        Me.cmdHelp.TabIndex = 37
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdAbout
        '
        Me.cmdAbout.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbout.ForeColor = System.Drawing.Color.Black
        Me.cmdAbout.Location = New System.Drawing.Point(665, 306)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(88, 31)
        Me.cmdAbout.TabIndex = 38
        Me.cmdAbout.Text = "About"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'cmdBuy
        '
        Me.cmdBuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdBuy.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuy.ForeColor = System.Drawing.Color.Black
        Me.cmdBuy.Location = New System.Drawing.Point(665, 343)
        Me.cmdBuy.Name = "cmdBuy"
        Me.cmdBuy.Size = New System.Drawing.Size(88, 31)
        Me.cmdBuy.TabIndex = 39
        Me.cmdBuy.Text = "Buy"
        Me.cmdBuy.UseVisualStyleBackColor = False
        '
        'lnkPelvizo
        '
        Me.lnkPelvizo.AutoSize = True
        Me.lnkPelvizo.Location = New System.Drawing.Point(661, 380)
        Me.lnkPelvizo.Name = "lnkPelvizo"
        Me.lnkPelvizo.Size = New System.Drawing.Size(96, 13)
        Me.lnkPelvizo.TabIndex = 40
        Me.lnkPelvizo.TabStop = True
        Me.lnkPelvizo.Text = "www.stereo-tools.example"
        '
        'chkRealtime
        '
        Me.chkRealtime.AutoSize = True
        Me.chkRealtime.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRealtime.Location = New System.Drawing.Point(96, 153)
        Me.chkRealtime.Name = "chkRealtime"
        Me.chkRealtime.Size = New System.Drawing.Size(114, 17)
        Me.chkRealtime.TabIndex = 41
        Me.chkRealtime.Text = "Realtime rendering"
        Me.chkRealtime.UseVisualStyleBackColor = True
        '
        'lblLWidth
        '
        Me.lblLWidth.AutoSize = True
        Me.lblLWidth.Location = New System.Drawing.Point(248, 222)
        Me.lblLWidth.Name = "lblLWidth"
        Me.lblLWidth.Size = New System.Drawing.Size(44, 13)
        Me.lblLWidth.TabIndex = 43
        Me.lblLWidth.Text = "Width ="
        '
        'lblLHeight
        '
        Me.lblLHeight.AutoSize = True
        Me.lblLHeight.Location = New System.Drawing.Point(245, 235)
        Me.lblLHeight.Name = "lblLHeight"
        Me.lblLHeight.Size = New System.Drawing.Size(47, 13)
        Me.lblLHeight.TabIndex = 42
        Me.lblLHeight.Text = "Height ="
        '
        'lblRWidth
        '
        Me.lblRWidth.AutoSize = True
        Me.lblRWidth.Location = New System.Drawing.Point(666, 222)
        Me.lblRWidth.Name = "lblRWidth"
        Me.lblRWidth.Size = New System.Drawing.Size(44, 13)
        Me.lblRWidth.TabIndex = 45
        Me.lblRWidth.Text = "Width ="
        '
        'lblRHeight
        '
        Me.lblRHeight.AutoSize = True
        Me.lblRHeight.Location = New System.Drawing.Point(663, 235)
        Me.lblRHeight.Name = "lblRHeight"
        Me.lblRHeight.Size = New System.Drawing.Size(47, 13)
        Me.lblRHeight.TabIndex = 44
        Me.lblRHeight.Text = "Height ="
        '
        'cmdRestoreDefaults
        '
        Me.cmdRestoreDefaults.Location = New System.Drawing.Point(232, 150)
        Me.cmdRestoreDefaults.Name = "cmdRestoreDefaults"
        Me.cmdRestoreDefaults.Size = New System.Drawing.Size(97, 23)
        Me.cmdRestoreDefaults.TabIndex = 46
        Me.cmdRestoreDefaults.Text = "Restore defaults"
        Me.cmdRestoreDefaults.UseVisualStyleBackColor = True
        '
        'cmdFirst
        '
        Me.cmdFirst.Enabled = False
        Me.cmdFirst.Location = New System.Drawing.Point(344, 150)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(30, 23)
        Me.cmdFirst.TabIndex = 47
        Me.cmdFirst.Text = "<<"
        Me.cmdFirst.UseVisualStyleBackColor = True
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Enabled = False
        Me.cmdPrevious.Location = New System.Drawing.Point(380, 150)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(30, 23)
        Me.cmdPrevious.TabIndex = 48
        Me.cmdPrevious.Text = "<"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Enabled = False
        Me.cmdNext.Location = New System.Drawing.Point(416, 150)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(30, 23)
        Me.cmdNext.TabIndex = 49
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdLast
        '
        Me.cmdLast.Enabled = False
        Me.cmdLast.Location = New System.Drawing.Point(452, 150)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(30, 23)
        Me.cmdLast.TabIndex = 50
        Me.cmdLast.Text = ">>"
        Me.cmdLast.UseVisualStyleBackColor = True
        '
        'lblFirstFrame
        '
        Me.lblFirstFrame.AutoSize = True
        Me.lblFirstFrame.Location = New System.Drawing.Point(15, 652)
        Me.lblFirstFrame.Name = "lblFirstFrame"
        Me.lblFirstFrame.Size = New System.Drawing.Size(55, 13)
        Me.lblFirstFrame.TabIndex = 52
        Me.lblFirstFrame.Text = "First frame"
        Me.lblFirstFrame.Visible = False
        '
        'lblLastFrame
        '
        Me.lblLastFrame.AutoSize = True
        Me.lblLastFrame.Location = New System.Drawing.Point(134, 652)
        Me.lblLastFrame.Name = "lblLastFrame"
        Me.lblLastFrame.Size = New System.Drawing.Size(56, 13)
        Me.lblLastFrame.TabIndex = 53
        Me.lblLastFrame.Text = "Last frame"
        Me.lblLastFrame.Visible = False
        '
        'lblCurrentFrame
        '
        Me.lblCurrentFrame.AutoSize = True
        Me.lblCurrentFrame.Location = New System.Drawing.Point(62, 652)
        Me.lblCurrentFrame.Name = "lblCurrentFrame"
        Me.lblCurrentFrame.Size = New System.Drawing.Size(70, 13)
        Me.lblCurrentFrame.TabIndex = 54
        Me.lblCurrentFrame.Text = "Current frame"
        Me.lblCurrentFrame.Visible = False
        '
        'panUpper
        '
        Me.panUpper.Controls.Add(Me.lblRWidth)
        Me.panUpper.Controls.Add(Me.lblRHeight)
        Me.panUpper.Controls.Add(Me.lblLWidth)
        Me.panUpper.Controls.Add(Me.lblLHeight)
        Me.panUpper.Controls.Add(Me.lblR)
        Me.panUpper.Controls.Add(Me.lblL)
        Me.panUpper.Controls.Add(Me.lblRightFPath)
        Me.panUpper.Controls.Add(Me.lblLeftFPath)
        Me.panUpper.Controls.Add(Me.cmdSwap)
        Me.panUpper.Controls.Add(Me.cmdRight)
        Me.panUpper.Controls.Add(Me.picRight)
        Me.panUpper.Controls.Add(Me.cmdLeft)
        Me.panUpper.Controls.Add(Me.picLeft)
        Me.panUpper.Location = New System.Drawing.Point(12, 2)
        Me.panUpper.Name = "panUpper"
        Me.panUpper.Size = New System.Drawing.Size(761, 249)
        Me.panUpper.TabIndex = 55
        '
        'panLower
        '
        Me.panLower.Controls.Add(Me.cmdExpand)
        Me.panLower.Controls.Add(Me.cmdLast)
        Me.panLower.Controls.Add(Me.cmdNext)
        Me.panLower.Controls.Add(Me.cmdPrevious)
        Me.panLower.Controls.Add(Me.cmdFirst)
        Me.panLower.Controls.Add(Me.cmdRestoreDefaults)
        Me.panLower.Controls.Add(Me.lnkPelvizo)
        Me.panLower.Controls.Add(Me.chkRealtime)
        Me.panLower.Controls.Add(Me.cmdBuy)
        Me.panLower.Controls.Add(Me.cmdAbout)
        Me.panLower.Controls.Add(Me.cmdHelp)
        Me.panLower.Controls.Add(Me.lblOutputWidth)
        Me.panLower.Controls.Add(Me.lblOutputHeight)
        Me.panLower.Controls.Add(Me.cmdSave)
        Me.panLower.Controls.Add(Me.cmdPreview)
        Me.panLower.Controls.Add(Me.picOutput)
        Me.panLower.Controls.Add(Me.grpImageOptions)
        Me.panLower.Controls.Add(Me.grpOutputOptions)
        Me.panLower.Controls.Add(Me.grp3DType)
        Me.panLower.Location = New System.Drawing.Point(12, 256)
        Me.panLower.Name = "panLower"
        Me.panLower.Size = New System.Drawing.Size(760, 400)
        Me.panLower.TabIndex = 56
        '
        'cmdExpand
        '
        Me.cmdExpand.Location = New System.Drawing.Point(6, 150)
        Me.cmdExpand.Name = "cmdExpand"
        Me.cmdExpand.Size = New System.Drawing.Size(75, 23)
        Me.cmdExpand.TabIndex = 51
        Me.cmdExpand.Text = "Expand"
        Me.cmdExpand.UseVisualStyleBackColor = True
        '
        'frmStereoptica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 661)
        Me.Controls.Add(Me.panLower)
        Me.Controls.Add(Me.panUpper)
        Me.Controls.Add(Me.lblLastFrame)
        Me.Controls.Add(Me.lblFirstFrame)
        Me.Controls.Add(Me.lblCurrentFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmStereoptica"
        Me.Text = "StereopticaGUI v2 (Trial)"
        CType(Me.picLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp3DType.ResumeLayout(False)
        Me.grp3DType.PerformLayout()
        Me.panAnaglyph.ResumeLayout(False)
        Me.panAnaglyph.PerformLayout()
        CType(Me.numAdjustmentB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRedElement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAdjustmentA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panStereogram.ResumeLayout(False)
        Me.panStereogram.PerformLayout()
        CType(Me.numGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGapBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGapRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGapGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrimInside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrimOutside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFrames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOutputOptions.ResumeLayout(False)
        Me.grpOutputOptions.PerformLayout()
        CType(Me.numChroma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCycleHues, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImageOptions.ResumeLayout(False)
        Me.grpImageOptions.PerformLayout()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panUpper.ResumeLayout(False)
        Me.panUpper.PerformLayout()
        Me.panLower.ResumeLayout(False)
        Me.panLower.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picLeft As System.Windows.Forms.PictureBox
    Friend WithEvents cmdLeft As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdRight As System.Windows.Forms.Button
    Friend WithEvents picRight As System.Windows.Forms.PictureBox
    Friend WithEvents cboOutputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblOutputFormat As System.Windows.Forms.Label
    Friend WithEvents chkConvert256 As System.Windows.Forms.CheckBox
    Friend WithEvents grp3DType As System.Windows.Forms.GroupBox
    Friend WithEvents optAnaglyph As System.Windows.Forms.RadioButton
    Friend WithEvents optStereogram As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSwap As System.Windows.Forms.Button
    Friend WithEvents lblLeftFPath As System.Windows.Forms.Label
    Friend WithEvents lblRightFPath As System.Windows.Forms.Label
    Friend WithEvents numTrimInside As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTrimInside As System.Windows.Forms.Label
    Friend WithEvents lblTrimOutside As System.Windows.Forms.Label
    Friend WithEvents numTrimOutside As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBatch As System.Windows.Forms.CheckBox
    Friend WithEvents lblFrames As System.Windows.Forms.Label
    Friend WithEvents numFrames As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblL As System.Windows.Forms.Label
    Friend WithEvents lblR As System.Windows.Forms.Label
    Friend WithEvents panStereogram As System.Windows.Forms.Panel
    Friend WithEvents lblGapBlue As System.Windows.Forms.Label
    Friend WithEvents numGapBlue As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGapGreen As System.Windows.Forms.Label
    Friend WithEvents numGapGreen As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGapRed As System.Windows.Forms.Label
    Friend WithEvents numGapRed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGap As System.Windows.Forms.Label
    Friend WithEvents numGap As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMono As System.Windows.Forms.CheckBox
    Friend WithEvents numRedElement As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRedElement As System.Windows.Forms.Label
    Friend WithEvents chkDisableEnhance As System.Windows.Forms.CheckBox
    Friend WithEvents numAdjustmentA As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAdjustmentA As System.Windows.Forms.Label
    Friend WithEvents numAdjustmentB As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAdjustmentB As System.Windows.Forms.Label
    Friend WithEvents panAnaglyph As System.Windows.Forms.Panel
    Friend WithEvents grpOutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblChroma As System.Windows.Forms.Label
    Friend WithEvents numChroma As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCycleHues As System.Windows.Forms.Label
    Friend WithEvents numCycleHues As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkReverseHues As System.Windows.Forms.CheckBox
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents numBrightness As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpImageOptions As System.Windows.Forms.GroupBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblOutputHeight As System.Windows.Forms.Label
    Friend WithEvents lblOutputWidth As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents cmdBuy As System.Windows.Forms.Button
    Friend WithEvents lnkPelvizo As System.Windows.Forms.LinkLabel
    Friend WithEvents chkRealtime As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblLWidth As System.Windows.Forms.Label
    Friend WithEvents lblLHeight As System.Windows.Forms.Label
    Friend WithEvents lblRWidth As System.Windows.Forms.Label
    Friend WithEvents lblRHeight As System.Windows.Forms.Label
    Friend WithEvents cmdRestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents lblFirstFrame As System.Windows.Forms.Label
    Friend WithEvents lblLastFrame As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFrame As System.Windows.Forms.Label
    Friend WithEvents panUpper As System.Windows.Forms.Panel
    Friend WithEvents panLower As System.Windows.Forms.Panel
    Friend WithEvents cmdExpand As System.Windows.Forms.Button

End Class
