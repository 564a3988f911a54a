Namespace TMS_Sample.TMS_Sample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IqaResultForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.stIQUnderSizeH = New System.Windows.Forms.Label
        Me.edtIQUnderSizeH = New System.Windows.Forms.TextBox
        Me.edtIQUnderSizeV = New System.Windows.Forms.TextBox
        Me.stIQUnderSizeV = New System.Windows.Forms.Label
        Me.edtIQOverSizeH = New System.Windows.Forms.TextBox
        Me.stIQOverSizeH = New System.Windows.Forms.Label
        Me.edtIQOverSizeV = New System.Windows.Forms.TextBox
        Me.stIQOverSizeV = New System.Windows.Forms.Label
        Me.edtIQMinCompressed = New System.Windows.Forms.TextBox
        Me.stIQMinCompressed = New System.Windows.Forms.Label
        Me.edtIQMaxCompressed = New System.Windows.Forms.TextBox
        Me.stIQMaxCompressed = New System.Windows.Forms.Label
        Me.edtIQFrontRearMismatchH = New System.Windows.Forms.TextBox
        Me.stIQFrontRearMismatchH = New System.Windows.Forms.Label
        Me.edtIQFrontRearMismatchV = New System.Windows.Forms.TextBox
        Me.stIQFrontRearMismatchV = New System.Windows.Forms.Label
        Me.edtIQTooLight = New System.Windows.Forms.TextBox
        Me.stIQTooLight = New System.Windows.Forms.Label
        Me.edtIQTooDark = New System.Windows.Forms.TextBox
        Me.stIQTooDark = New System.Windows.Forms.Label
        Me.edtIQHorizontalStreaks = New System.Windows.Forms.TextBox
        Me.stIQHorizontalStreaks = New System.Windows.Forms.Label
        Me.edtIQSpotNoise = New System.Windows.Forms.TextBox
        Me.stIQSpotNoise = New System.Windows.Forms.Label
        Me.edtIQOutOfFocus = New System.Windows.Forms.TextBox
        Me.stIQOutOfFocus = New System.Windows.Forms.Label
        Me.edtIQDocCornersFolded = New System.Windows.Forms.TextBox
        Me.stIQDocCornersFolded = New System.Windows.Forms.Label
        Me.edtIQDocCornersTorn = New System.Windows.Forms.TextBox
        Me.stIQDocCornersTorn = New System.Windows.Forms.Label
        Me.edtIQDocEdges = New System.Windows.Forms.TextBox
        Me.stIQDocEdges = New System.Windows.Forms.Label
        Me.edtIQFramingError = New System.Windows.Forms.TextBox
        Me.stIQFramingError = New System.Windows.Forms.Label
        Me.edtIQSkew = New System.Windows.Forms.TextBox
        Me.stIQSkew = New System.Windows.Forms.Label
        Me.edtIQCarbonStrip = New System.Windows.Forms.TextBox
        Me.stIQCarbonStrip = New System.Windows.Forms.Label
        Me.edtIQPiggyback = New System.Windows.Forms.TextBox
        Me.stIQPiggyback = New System.Windows.Forms.Label
        Me.edtIQPartialImage = New System.Windows.Forms.TextBox
        Me.stIQPartialImage = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'stIQUnderSizeH
        '
        Me.stIQUnderSizeH.AutoSize = True
        Me.stIQUnderSizeH.Location = New System.Drawing.Point(8, 9)
        Me.stIQUnderSizeH.Name = "stIQUnderSizeH"
        Me.stIQUnderSizeH.Size = New System.Drawing.Size(172, 12)
        Me.stIQUnderSizeH.TabIndex = 0
        Me.stIQUnderSizeH.Text = "1a. Below Minimum Image length"
        '
        'edtIQUnderSizeH
        '
        Me.edtIQUnderSizeH.Location = New System.Drawing.Point(207, 6)
        Me.edtIQUnderSizeH.Name = "edtIQUnderSizeH"
        Me.edtIQUnderSizeH.ReadOnly = True
        Me.edtIQUnderSizeH.Size = New System.Drawing.Size(100, 19)
        Me.edtIQUnderSizeH.TabIndex = 1
        '
        'edtIQUnderSizeV
        '
        Me.edtIQUnderSizeV.Location = New System.Drawing.Point(207, 25)
        Me.edtIQUnderSizeV.Name = "edtIQUnderSizeV"
        Me.edtIQUnderSizeV.ReadOnly = True
        Me.edtIQUnderSizeV.Size = New System.Drawing.Size(100, 19)
        Me.edtIQUnderSizeV.TabIndex = 3
        '
        'stIQUnderSizeV
        '
        Me.stIQUnderSizeV.AutoSize = True
        Me.stIQUnderSizeV.Location = New System.Drawing.Point(8, 28)
        Me.stIQUnderSizeV.Name = "stIQUnderSizeV"
        Me.stIQUnderSizeV.Size = New System.Drawing.Size(140, 12)
        Me.stIQUnderSizeV.TabIndex = 2
        Me.stIQUnderSizeV.Text = "1b. Below Minimum Height"
        '
        'edtIQOverSizeH
        '
        Me.edtIQOverSizeH.Location = New System.Drawing.Point(207, 46)
        Me.edtIQOverSizeH.Name = "edtIQOverSizeH"
        Me.edtIQOverSizeH.ReadOnly = True
        Me.edtIQOverSizeH.Size = New System.Drawing.Size(100, 19)
        Me.edtIQOverSizeH.TabIndex = 5
        '
        'stIQOverSizeH
        '
        Me.stIQOverSizeH.AutoSize = True
        Me.stIQOverSizeH.Location = New System.Drawing.Point(8, 49)
        Me.stIQOverSizeH.Name = "stIQOverSizeH"
        Me.stIQOverSizeH.Size = New System.Drawing.Size(187, 12)
        Me.stIQOverSizeH.TabIndex = 4
        Me.stIQOverSizeH.Text = "2a. Exceeds Maximum Image length"
        '
        'edtIQOverSizeV
        '
        Me.edtIQOverSizeV.Location = New System.Drawing.Point(207, 65)
        Me.edtIQOverSizeV.Name = "edtIQOverSizeV"
        Me.edtIQOverSizeV.ReadOnly = True
        Me.edtIQOverSizeV.Size = New System.Drawing.Size(100, 19)
        Me.edtIQOverSizeV.TabIndex = 7
        '
        'stIQOverSizeV
        '
        Me.stIQOverSizeV.AutoSize = True
        Me.stIQOverSizeV.Location = New System.Drawing.Point(8, 68)
        Me.stIQOverSizeV.Name = "stIQOverSizeV"
        Me.stIQOverSizeV.Size = New System.Drawing.Size(161, 12)
        Me.stIQOverSizeV.TabIndex = 6
        Me.stIQOverSizeV.Text = "2b. Exceeeds Maximum Height"
        '
        'edtIQMinCompressed
        '
        Me.edtIQMinCompressed.Location = New System.Drawing.Point(207, 85)
        Me.edtIQMinCompressed.Name = "edtIQMinCompressed"
        Me.edtIQMinCompressed.ReadOnly = True
        Me.edtIQMinCompressed.Size = New System.Drawing.Size(100, 19)
        Me.edtIQMinCompressed.TabIndex = 9
        '
        'stIQMinCompressed
        '
        Me.stIQMinCompressed.AutoSize = True
        Me.stIQMinCompressed.Location = New System.Drawing.Point(8, 88)
        Me.stIQMinCompressed.Name = "stIQMinCompressed"
        Me.stIQMinCompressed.Size = New System.Drawing.Size(102, 12)
        Me.stIQMinCompressed.TabIndex = 8
        Me.stIQMinCompressed.Text = "3. Min Compressed"
        '
        'edtIQMaxCompressed
        '
        Me.edtIQMaxCompressed.Location = New System.Drawing.Point(207, 106)
        Me.edtIQMaxCompressed.Name = "edtIQMaxCompressed"
        Me.edtIQMaxCompressed.ReadOnly = True
        Me.edtIQMaxCompressed.Size = New System.Drawing.Size(100, 19)
        Me.edtIQMaxCompressed.TabIndex = 11
        '
        'stIQMaxCompressed
        '
        Me.stIQMaxCompressed.AutoSize = True
        Me.stIQMaxCompressed.Location = New System.Drawing.Point(8, 109)
        Me.stIQMaxCompressed.Name = "stIQMaxCompressed"
        Me.stIQMaxCompressed.Size = New System.Drawing.Size(105, 12)
        Me.stIQMaxCompressed.TabIndex = 10
        Me.stIQMaxCompressed.Text = "4. Max Compressed"
        '
        'edtIQFrontRearMismatchH
        '
        Me.edtIQFrontRearMismatchH.Location = New System.Drawing.Point(207, 127)
        Me.edtIQFrontRearMismatchH.Name = "edtIQFrontRearMismatchH"
        Me.edtIQFrontRearMismatchH.ReadOnly = True
        Me.edtIQFrontRearMismatchH.Size = New System.Drawing.Size(100, 19)
        Me.edtIQFrontRearMismatchH.TabIndex = 13
        '
        'stIQFrontRearMismatchH
        '
        Me.stIQFrontRearMismatchH.AutoSize = True
        Me.stIQFrontRearMismatchH.Location = New System.Drawing.Point(8, 130)
        Me.stIQFrontRearMismatchH.Name = "stIQFrontRearMismatchH"
        Me.stIQFrontRearMismatchH.Size = New System.Drawing.Size(144, 12)
        Me.stIQFrontRearMismatchH.TabIndex = 12
        Me.stIQFrontRearMismatchH.Text = "5a. Image Length Mismatch"
        '
        'edtIQFrontRearMismatchV
        '
        Me.edtIQFrontRearMismatchV.Location = New System.Drawing.Point(207, 146)
        Me.edtIQFrontRearMismatchV.Name = "edtIQFrontRearMismatchV"
        Me.edtIQFrontRearMismatchV.ReadOnly = True
        Me.edtIQFrontRearMismatchV.Size = New System.Drawing.Size(100, 19)
        Me.edtIQFrontRearMismatchV.TabIndex = 15
        '
        'stIQFrontRearMismatchV
        '
        Me.stIQFrontRearMismatchV.AutoSize = True
        Me.stIQFrontRearMismatchV.Location = New System.Drawing.Point(8, 149)
        Me.stIQFrontRearMismatchV.Name = "stIQFrontRearMismatchV"
        Me.stIQFrontRearMismatchV.Size = New System.Drawing.Size(143, 12)
        Me.stIQFrontRearMismatchV.TabIndex = 14
        Me.stIQFrontRearMismatchV.Text = "5b. Image Height Mismatch"
        '
        'edtIQTooLight
        '
        Me.edtIQTooLight.Location = New System.Drawing.Point(207, 167)
        Me.edtIQTooLight.Name = "edtIQTooLight"
        Me.edtIQTooLight.ReadOnly = True
        Me.edtIQTooLight.Size = New System.Drawing.Size(100, 19)
        Me.edtIQTooLight.TabIndex = 17
        '
        'stIQTooLight
        '
        Me.stIQTooLight.AutoSize = True
        Me.stIQTooLight.Location = New System.Drawing.Point(8, 170)
        Me.stIQTooLight.Name = "stIQTooLight"
        Me.stIQTooLight.Size = New System.Drawing.Size(65, 12)
        Me.stIQTooLight.TabIndex = 16
        Me.stIQTooLight.Text = "6. Too Light"
        '
        'edtIQTooDark
        '
        Me.edtIQTooDark.Location = New System.Drawing.Point(207, 188)
        Me.edtIQTooDark.Name = "edtIQTooDark"
        Me.edtIQTooDark.ReadOnly = True
        Me.edtIQTooDark.Size = New System.Drawing.Size(100, 19)
        Me.edtIQTooDark.TabIndex = 19
        '
        'stIQTooDark
        '
        Me.stIQTooDark.AutoSize = True
        Me.stIQTooDark.Location = New System.Drawing.Point(8, 191)
        Me.stIQTooDark.Name = "stIQTooDark"
        Me.stIQTooDark.Size = New System.Drawing.Size(64, 12)
        Me.stIQTooDark.TabIndex = 18
        Me.stIQTooDark.Text = "7. Too Dark"
        '
        'edtIQHorizontalStreaks
        '
        Me.edtIQHorizontalStreaks.Location = New System.Drawing.Point(207, 209)
        Me.edtIQHorizontalStreaks.Name = "edtIQHorizontalStreaks"
        Me.edtIQHorizontalStreaks.ReadOnly = True
        Me.edtIQHorizontalStreaks.Size = New System.Drawing.Size(100, 19)
        Me.edtIQHorizontalStreaks.TabIndex = 21
        '
        'stIQHorizontalStreaks
        '
        Me.stIQHorizontalStreaks.AutoSize = True
        Me.stIQHorizontalStreaks.Location = New System.Drawing.Point(8, 211)
        Me.stIQHorizontalStreaks.Name = "stIQHorizontalStreaks"
        Me.stIQHorizontalStreaks.Size = New System.Drawing.Size(111, 12)
        Me.stIQHorizontalStreaks.TabIndex = 20
        Me.stIQHorizontalStreaks.Text = "8. Horizontal Streaks"
        '
        'edtIQSpotNoise
        '
        Me.edtIQSpotNoise.Location = New System.Drawing.Point(207, 230)
        Me.edtIQSpotNoise.Name = "edtIQSpotNoise"
        Me.edtIQSpotNoise.ReadOnly = True
        Me.edtIQSpotNoise.Size = New System.Drawing.Size(100, 19)
        Me.edtIQSpotNoise.TabIndex = 23
        '
        'stIQSpotNoise
        '
        Me.stIQSpotNoise.AutoSize = True
        Me.stIQSpotNoise.Location = New System.Drawing.Point(8, 233)
        Me.stIQSpotNoise.Name = "stIQSpotNoise"
        Me.stIQSpotNoise.Size = New System.Drawing.Size(69, 12)
        Me.stIQSpotNoise.TabIndex = 22
        Me.stIQSpotNoise.Text = "9. SpotNoise"
        '
        'edtIQOutOfFocus
        '
        Me.edtIQOutOfFocus.Location = New System.Drawing.Point(207, 252)
        Me.edtIQOutOfFocus.Name = "edtIQOutOfFocus"
        Me.edtIQOutOfFocus.ReadOnly = True
        Me.edtIQOutOfFocus.Size = New System.Drawing.Size(100, 19)
        Me.edtIQOutOfFocus.TabIndex = 25
        '
        'stIQOutOfFocus
        '
        Me.stIQOutOfFocus.AutoSize = True
        Me.stIQOutOfFocus.Location = New System.Drawing.Point(8, 255)
        Me.stIQOutOfFocus.Name = "stIQOutOfFocus"
        Me.stIQOutOfFocus.Size = New System.Drawing.Size(92, 12)
        Me.stIQOutOfFocus.TabIndex = 24
        Me.stIQOutOfFocus.Text = "10. Out Of Focus"
        '
        'edtIQDocCornersFolded
        '
        Me.edtIQDocCornersFolded.Location = New System.Drawing.Point(207, 273)
        Me.edtIQDocCornersFolded.Name = "edtIQDocCornersFolded"
        Me.edtIQDocCornersFolded.ReadOnly = True
        Me.edtIQDocCornersFolded.Size = New System.Drawing.Size(100, 19)
        Me.edtIQDocCornersFolded.TabIndex = 27
        '
        'stIQDocCornersFolded
        '
        Me.stIQDocCornersFolded.AutoSize = True
        Me.stIQDocCornersFolded.Location = New System.Drawing.Point(8, 276)
        Me.stIQDocCornersFolded.Name = "stIQDocCornersFolded"
        Me.stIQDocCornersFolded.Size = New System.Drawing.Size(91, 12)
        Me.stIQDocCornersFolded.TabIndex = 26
        Me.stIQDocCornersFolded.Text = "11a. Bent Corner"
        '
        'edtIQDocCornersTorn
        '
        Me.edtIQDocCornersTorn.Location = New System.Drawing.Point(207, 292)
        Me.edtIQDocCornersTorn.Name = "edtIQDocCornersTorn"
        Me.edtIQDocCornersTorn.ReadOnly = True
        Me.edtIQDocCornersTorn.Size = New System.Drawing.Size(100, 19)
        Me.edtIQDocCornersTorn.TabIndex = 29
        '
        'stIQDocCornersTorn
        '
        Me.stIQDocCornersTorn.AutoSize = True
        Me.stIQDocCornersTorn.Location = New System.Drawing.Point(8, 295)
        Me.stIQDocCornersTorn.Name = "stIQDocCornersTorn"
        Me.stIQDocCornersTorn.Size = New System.Drawing.Size(90, 12)
        Me.stIQDocCornersTorn.TabIndex = 28
        Me.stIQDocCornersTorn.Text = "11b. Torn Corner"
        '
        'edtIQDocEdges
        '
        Me.edtIQDocEdges.Location = New System.Drawing.Point(207, 313)
        Me.edtIQDocEdges.Name = "edtIQDocEdges"
        Me.edtIQDocEdges.ReadOnly = True
        Me.edtIQDocEdges.Size = New System.Drawing.Size(100, 19)
        Me.edtIQDocEdges.TabIndex = 31
        '
        'stIQDocEdges
        '
        Me.stIQDocEdges.AutoSize = True
        Me.stIQDocEdges.Location = New System.Drawing.Point(8, 316)
        Me.stIQDocEdges.Name = "stIQDocEdges"
        Me.stIQDocEdges.Size = New System.Drawing.Size(78, 12)
        Me.stIQDocEdges.TabIndex = 30
        Me.stIQDocEdges.Text = "12. Doc Edges"
        '
        'edtIQFramingError
        '
        Me.edtIQFramingError.Location = New System.Drawing.Point(207, 334)
        Me.edtIQFramingError.Name = "edtIQFramingError"
        Me.edtIQFramingError.ReadOnly = True
        Me.edtIQFramingError.Size = New System.Drawing.Size(100, 19)
        Me.edtIQFramingError.TabIndex = 33
        '
        'stIQFramingError
        '
        Me.stIQFramingError.AutoSize = True
        Me.stIQFramingError.Location = New System.Drawing.Point(8, 337)
        Me.stIQFramingError.Name = "stIQFramingError"
        Me.stIQFramingError.Size = New System.Drawing.Size(93, 12)
        Me.stIQFramingError.TabIndex = 32
        Me.stIQFramingError.Text = "13. Framing Error"
        '
        'edtIQSkew
        '
        Me.edtIQSkew.Location = New System.Drawing.Point(207, 355)
        Me.edtIQSkew.Name = "edtIQSkew"
        Me.edtIQSkew.ReadOnly = True
        Me.edtIQSkew.Size = New System.Drawing.Size(100, 19)
        Me.edtIQSkew.TabIndex = 35
        '
        'stIQSkew
        '
        Me.stIQSkew.AutoSize = True
        Me.stIQSkew.Location = New System.Drawing.Point(8, 358)
        Me.stIQSkew.Name = "stIQSkew"
        Me.stIQSkew.Size = New System.Drawing.Size(50, 12)
        Me.stIQSkew.TabIndex = 34
        Me.stIQSkew.Text = "14. Skew"
        '
        'edtIQCarbonStrip
        '
        Me.edtIQCarbonStrip.Location = New System.Drawing.Point(207, 377)
        Me.edtIQCarbonStrip.Name = "edtIQCarbonStrip"
        Me.edtIQCarbonStrip.ReadOnly = True
        Me.edtIQCarbonStrip.Size = New System.Drawing.Size(100, 19)
        Me.edtIQCarbonStrip.TabIndex = 37
        '
        'stIQCarbonStrip
        '
        Me.stIQCarbonStrip.AutoSize = True
        Me.stIQCarbonStrip.Location = New System.Drawing.Point(8, 380)
        Me.stIQCarbonStrip.Name = "stIQCarbonStrip"
        Me.stIQCarbonStrip.Size = New System.Drawing.Size(87, 12)
        Me.stIQCarbonStrip.TabIndex = 36
        Me.stIQCarbonStrip.Text = "15. Carbon Strip"
        '
        'edtIQPiggyback
        '
        Me.edtIQPiggyback.Location = New System.Drawing.Point(207, 398)
        Me.edtIQPiggyback.Name = "edtIQPiggyback"
        Me.edtIQPiggyback.ReadOnly = True
        Me.edtIQPiggyback.Size = New System.Drawing.Size(100, 19)
        Me.edtIQPiggyback.TabIndex = 39
        '
        'stIQPiggyback
        '
        Me.stIQPiggyback.AutoSize = True
        Me.stIQPiggyback.Location = New System.Drawing.Point(8, 401)
        Me.stIQPiggyback.Name = "stIQPiggyback"
        Me.stIQPiggyback.Size = New System.Drawing.Size(75, 12)
        Me.stIQPiggyback.TabIndex = 38
        Me.stIQPiggyback.Text = "16. Piggyback"
        '
        'edtIQPartialImage
        '
        Me.edtIQPartialImage.Location = New System.Drawing.Point(207, 420)
        Me.edtIQPartialImage.Name = "edtIQPartialImage"
        Me.edtIQPartialImage.ReadOnly = True
        Me.edtIQPartialImage.Size = New System.Drawing.Size(100, 19)
        Me.edtIQPartialImage.TabIndex = 41
        '
        'stIQPartialImage
        '
        Me.stIQPartialImage.AutoSize = True
        Me.stIQPartialImage.Location = New System.Drawing.Point(8, 423)
        Me.stIQPartialImage.Name = "stIQPartialImage"
        Me.stIQPartialImage.Size = New System.Drawing.Size(90, 12)
        Me.stIQPartialImage.TabIndex = 40
        Me.stIQPartialImage.Text = "17. Partial Image"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(120, 443)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 42
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        AddHandler Me.btnClose.Click, New System.EventHandler(AddressOf Me.btnClose_Click)
        '
        'IqaResultForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 469)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.edtIQPartialImage)
        Me.Controls.Add(Me.stIQPartialImage)
        Me.Controls.Add(Me.edtIQPiggyback)
        Me.Controls.Add(Me.stIQPiggyback)
        Me.Controls.Add(Me.edtIQCarbonStrip)
        Me.Controls.Add(Me.stIQCarbonStrip)
        Me.Controls.Add(Me.edtIQSkew)
        Me.Controls.Add(Me.stIQSkew)
        Me.Controls.Add(Me.edtIQFramingError)
        Me.Controls.Add(Me.stIQFramingError)
        Me.Controls.Add(Me.edtIQDocEdges)
        Me.Controls.Add(Me.stIQDocEdges)
        Me.Controls.Add(Me.edtIQDocCornersTorn)
        Me.Controls.Add(Me.stIQDocCornersTorn)
        Me.Controls.Add(Me.edtIQDocCornersFolded)
        Me.Controls.Add(Me.stIQDocCornersFolded)
        Me.Controls.Add(Me.edtIQOutOfFocus)
        Me.Controls.Add(Me.stIQOutOfFocus)
        Me.Controls.Add(Me.edtIQSpotNoise)
        Me.Controls.Add(Me.stIQSpotNoise)
        Me.Controls.Add(Me.edtIQHorizontalStreaks)
        Me.Controls.Add(Me.stIQHorizontalStreaks)
        Me.Controls.Add(Me.edtIQTooDark)
        Me.Controls.Add(Me.stIQTooDark)
        Me.Controls.Add(Me.edtIQTooLight)
        Me.Controls.Add(Me.stIQTooLight)
        Me.Controls.Add(Me.edtIQFrontRearMismatchV)
        Me.Controls.Add(Me.stIQFrontRearMismatchV)
        Me.Controls.Add(Me.edtIQFrontRearMismatchH)
        Me.Controls.Add(Me.stIQFrontRearMismatchH)
        Me.Controls.Add(Me.edtIQMaxCompressed)
        Me.Controls.Add(Me.stIQMaxCompressed)
        Me.Controls.Add(Me.edtIQMinCompressed)
        Me.Controls.Add(Me.stIQMinCompressed)
        Me.Controls.Add(Me.edtIQOverSizeV)
        Me.Controls.Add(Me.stIQOverSizeV)
        Me.Controls.Add(Me.edtIQOverSizeH)
        Me.Controls.Add(Me.stIQOverSizeH)
        Me.Controls.Add(Me.edtIQUnderSizeV)
        Me.Controls.Add(Me.stIQUnderSizeV)
        Me.Controls.Add(Me.edtIQUnderSizeH)
        Me.Controls.Add(Me.stIQUnderSizeH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IqaResultForm"
        Me.Text = "IqaResultDlg"
        AddHandler Load, New System.EventHandler(AddressOf Me.IqaResultForm_Load)
        AddHandler FormClosing, New System.Windows.Forms.FormClosingEventHandler(AddressOf Me.IqaResultForm_FormClosing)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private stIQUnderSizeH As System.Windows.Forms.Label
    Private edtIQUnderSizeH As System.Windows.Forms.TextBox
    Private edtIQUnderSizeV As System.Windows.Forms.TextBox
    Private stIQUnderSizeV As System.Windows.Forms.Label
    Private edtIQOverSizeH As System.Windows.Forms.TextBox
    Private stIQOverSizeH As System.Windows.Forms.Label
    Private edtIQOverSizeV As System.Windows.Forms.TextBox
    Private stIQOverSizeV As System.Windows.Forms.Label
    Private edtIQMinCompressed As System.Windows.Forms.TextBox
    Private stIQMinCompressed As System.Windows.Forms.Label
    Private edtIQMaxCompressed As System.Windows.Forms.TextBox
    Private stIQMaxCompressed As System.Windows.Forms.Label
    Private edtIQFrontRearMismatchH As System.Windows.Forms.TextBox
    Private stIQFrontRearMismatchH As System.Windows.Forms.Label
    Private edtIQFrontRearMismatchV As System.Windows.Forms.TextBox
    Private stIQFrontRearMismatchV As System.Windows.Forms.Label
    Private edtIQTooLight As System.Windows.Forms.TextBox
    Private stIQTooLight As System.Windows.Forms.Label
    Private edtIQTooDark As System.Windows.Forms.TextBox
    Private stIQTooDark As System.Windows.Forms.Label
    Private edtIQHorizontalStreaks As System.Windows.Forms.TextBox
    Private stIQHorizontalStreaks As System.Windows.Forms.Label
    Private edtIQSpotNoise As System.Windows.Forms.TextBox
    Private stIQSpotNoise As System.Windows.Forms.Label
    Private edtIQOutOfFocus As System.Windows.Forms.TextBox
    Private stIQOutOfFocus As System.Windows.Forms.Label
    Private edtIQDocCornersFolded As System.Windows.Forms.TextBox
    Private stIQDocCornersFolded As System.Windows.Forms.Label
    Private edtIQDocCornersTorn As System.Windows.Forms.TextBox
    Private stIQDocCornersTorn As System.Windows.Forms.Label
    Private edtIQDocEdges As System.Windows.Forms.TextBox
    Private stIQDocEdges As System.Windows.Forms.Label
    Private edtIQFramingError As System.Windows.Forms.TextBox
    Private stIQFramingError As System.Windows.Forms.Label
    Private edtIQSkew As System.Windows.Forms.TextBox
    Private stIQSkew As System.Windows.Forms.Label
    Private edtIQCarbonStrip As System.Windows.Forms.TextBox
    Private stIQCarbonStrip As System.Windows.Forms.Label
    Private edtIQPiggyback As System.Windows.Forms.TextBox
    Private stIQPiggyback As System.Windows.Forms.Label
    Private edtIQPartialImage As System.Windows.Forms.TextBox
    Private stIQPartialImage As System.Windows.Forms.Label
    Private btnClose As System.Windows.Forms.Button
End Class
End Namespace
