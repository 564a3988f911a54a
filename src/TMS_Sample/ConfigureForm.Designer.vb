Namespace TMS_Sample.TMS_Sample
Partial Class ConfigureForm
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
    Private Sub InitializeComponent()
        Me.stGroupScanning = New System.Windows.Forms.GroupBox
        Me.udNumberOfDocuments = New System.Windows.Forms.NumericUpDown
        Me.label1 = New System.Windows.Forms.Label
        Me.stMergeUV = New System.Windows.Forms.Label
        Me.cmbSCMergeUV = New System.Windows.Forms.ComboBox
        Me.btnCheckSCSaveFile = New System.Windows.Forms.CheckBox
        Me.stGroupScanningMedia = New System.Windows.Forms.GroupBox
        Me.btnRadioSMCard = New System.Windows.Forms.RadioButton
        Me.btnRadioSMCheckPaper = New System.Windows.Forms.RadioButton
        Me.stGroupMICR = New System.Windows.Forms.GroupBox
        Me.btnCheckMISaveFile = New System.Windows.Forms.CheckBox
        Me.btnCheckMIClearSpace = New System.Windows.Forms.CheckBox
        Me.stGroupMICRFont = New System.Windows.Forms.GroupBox
        Me.btnRadioMFCMC7 = New System.Windows.Forms.RadioButton
        Me.btnRadioMFE13B = New System.Windows.Forms.RadioButton
        Me.stGroupEndorsement = New System.Windows.Forms.GroupBox
        Me.btnCheckENPrnDataReceiveCancel = New System.Windows.Forms.CheckBox
        Me.stGroupPrintMode = New System.Windows.Forms.GroupBox
        Me.btnRadioPMDataWaiting = New System.Windows.Forms.RadioButton
        Me.btnRadioPMHighSpeed = New System.Windows.Forms.RadioButton
        Me.stGroupPrintType = New System.Windows.Forms.GroupBox
        Me.btnRadioPTPhysicalPayee = New System.Windows.Forms.RadioButton
        Me.btnRadioPTNone = New System.Windows.Forms.RadioButton
        Me.btnRadioPTElectronic = New System.Windows.Forms.RadioButton
        Me.btnRadioPTPhysical = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.stGroupIQA = New System.Windows.Forms.GroupBox
        Me.cmbEjectPocket = New System.Windows.Forms.ComboBox
        Me.stEjectPocket = New System.Windows.Forms.Label
        Me.btnCheckIQPiggyback = New System.Windows.Forms.CheckBox
        Me.btnCheckIQCarbonStrip = New System.Windows.Forms.CheckBox
        Me.btnCheckIQSkew = New System.Windows.Forms.CheckBox
        Me.btnCheckIQFramingError = New System.Windows.Forms.CheckBox
        Me.btnCheckIQDocEdges = New System.Windows.Forms.CheckBox
        Me.btnCheckIQDocCorners = New System.Windows.Forms.CheckBox
        Me.btnCheckIQOutOfFocus = New System.Windows.Forms.CheckBox
        Me.btnCheckIQHorizontalStreaks = New System.Windows.Forms.CheckBox
        Me.btnCheckIQSpotNoise = New System.Windows.Forms.CheckBox
        Me.btnCheckIQTooDark = New System.Windows.Forms.CheckBox
        Me.btnCheckIQTooLight = New System.Windows.Forms.CheckBox
        Me.btnCheckIQFrontRearMismatch = New System.Windows.Forms.CheckBox
        Me.btnCheckIQMaxCompressed = New System.Windows.Forms.CheckBox
        Me.btnCheckIQPartialImage = New System.Windows.Forms.CheckBox
        Me.btnCheckIQMinCompressed = New System.Windows.Forms.CheckBox
        Me.btnCheckIQOverSize = New System.Windows.Forms.CheckBox
        Me.btnCheckIQUnderSize = New System.Windows.Forms.CheckBox
        Me.btnCheckIQCancel = New System.Windows.Forms.CheckBox
        Me.btnCheckIQADetect = New System.Windows.Forms.CheckBox
        Me.stGroupActivation = New System.Windows.Forms.GroupBox
        Me.btnCheckACConfirmationByUser = New System.Windows.Forms.CheckBox
        Me.stGroupACActivation = New System.Windows.Forms.GroupBox
        Me.btnRadioAMConfirmation = New System.Windows.Forms.RadioButton
        Me.btnRadioAMHighSpeed = New System.Windows.Forms.RadioButton
        Me.stGroupScanning.SuspendLayout()
        CType(Me.udNumberOfDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stGroupScanningMedia.SuspendLayout()
        Me.stGroupMICR.SuspendLayout()
        Me.stGroupMICRFont.SuspendLayout()
        Me.stGroupEndorsement.SuspendLayout()
        Me.stGroupPrintMode.SuspendLayout()
        Me.stGroupPrintType.SuspendLayout()
        Me.stGroupIQA.SuspendLayout()
        Me.stGroupActivation.SuspendLayout()
        Me.stGroupACActivation.SuspendLayout()
        Me.SuspendLayout()
        '
        'stGroupScanning
        '
        Me.stGroupScanning.Controls.Add(Me.udNumberOfDocuments)
        Me.stGroupScanning.Controls.Add(Me.label1)
        Me.stGroupScanning.Controls.Add(Me.stMergeUV)
        Me.stGroupScanning.Controls.Add(Me.cmbSCMergeUV)
        Me.stGroupScanning.Controls.Add(Me.btnCheckSCSaveFile)
        Me.stGroupScanning.Controls.Add(Me.stGroupScanningMedia)
        Me.stGroupScanning.Location = New System.Drawing.Point(10, 10)
        Me.stGroupScanning.Name = "stGroupScanning"
        Me.stGroupScanning.Size = New System.Drawing.Size(250, 147)
        Me.stGroupScanning.TabIndex = 0
        Me.stGroupScanning.TabStop = False
        Me.stGroupScanning.Text = "Scanning"
        '
        'udNumberOfDocuments
        '
        Me.udNumberOfDocuments.Location = New System.Drawing.Point(155, 99)
        Me.udNumberOfDocuments.Name = "udNumberOfDocuments"
        Me.udNumberOfDocuments.Size = New System.Drawing.Size(75, 20)
        Me.udNumberOfDocuments.TabIndex = 10
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(15, 100)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(113, 13)
        Me.label1.TabIndex = 9
        Me.label1.Text = "Number of Documents"
        '
        'stMergeUV
        '
        Me.stMergeUV.AutoSize = True
        Me.stMergeUV.Location = New System.Drawing.Point(15, 75)
        Me.stMergeUV.Name = "stMergeUV"
        Me.stMergeUV.Size = New System.Drawing.Size(58, 13)
        Me.stMergeUV.TabIndex = 3
        Me.stMergeUV.Text = "Merge UV:"
        '
        'cmbSCMergeUV
        '
        Me.cmbSCMergeUV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSCMergeUV.FormattingEnabled = True
        Me.cmbSCMergeUV.Location = New System.Drawing.Point(90, 70)
        Me.cmbSCMergeUV.Name = "cmbSCMergeUV"
        Me.cmbSCMergeUV.Size = New System.Drawing.Size(150, 21)
        Me.cmbSCMergeUV.TabIndex = 2
        '
        'btnCheckSCSaveFile
        '
        Me.btnCheckSCSaveFile.AutoSize = True
        Me.btnCheckSCSaveFile.Location = New System.Drawing.Point(15, 125)
        Me.btnCheckSCSaveFile.Name = "btnCheckSCSaveFile"
        Me.btnCheckSCSaveFile.Size = New System.Drawing.Size(106, 17)
        Me.btnCheckSCSaveFile.TabIndex = 0
        Me.btnCheckSCSaveFile.Text = "Save to harddisk"
        Me.btnCheckSCSaveFile.UseVisualStyleBackColor = True
        '
        'stGroupScanningMedia
        '
        Me.stGroupScanningMedia.Controls.Add(Me.btnRadioSMCard)
        Me.stGroupScanningMedia.Controls.Add(Me.btnRadioSMCheckPaper)
        Me.stGroupScanningMedia.Location = New System.Drawing.Point(6, 20)
        Me.stGroupScanningMedia.Name = "stGroupScanningMedia"
        Me.stGroupScanningMedia.Size = New System.Drawing.Size(230, 45)
        Me.stGroupScanningMedia.TabIndex = 1
        Me.stGroupScanningMedia.TabStop = False
        Me.stGroupScanningMedia.Text = "Scanning Media"
        '
        'btnRadioSMCard
        '
        Me.btnRadioSMCard.AutoSize = True
        Me.btnRadioSMCard.Location = New System.Drawing.Point(125, 20)
        Me.btnRadioSMCard.Name = "btnRadioSMCard"
        Me.btnRadioSMCard.Size = New System.Drawing.Size(47, 17)
        Me.btnRadioSMCard.TabIndex = 1
        Me.btnRadioSMCard.TabStop = True
        Me.btnRadioSMCard.Text = "Card"
        Me.btnRadioSMCard.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioSMCard.Click, AddressOf Me.OnChangeRadioScanningMedia
        '
        'btnRadioSMCheckPaper
        '
        Me.btnRadioSMCheckPaper.AutoSize = True
        Me.btnRadioSMCheckPaper.Location = New System.Drawing.Point(10, 20)
        Me.btnRadioSMCheckPaper.Name = "btnRadioSMCheckPaper"
        Me.btnRadioSMCheckPaper.Size = New System.Drawing.Size(84, 17)
        Me.btnRadioSMCheckPaper.TabIndex = 0
        Me.btnRadioSMCheckPaper.TabStop = True
        Me.btnRadioSMCheckPaper.Text = "CheckPaper"
        Me.btnRadioSMCheckPaper.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioSMCheckPaper.Click, AddressOf Me.OnChangeRadioScanningMedia
        '
        'stGroupMICR
        '
        Me.stGroupMICR.Controls.Add(Me.btnCheckMISaveFile)
        Me.stGroupMICR.Controls.Add(Me.btnCheckMIClearSpace)
        Me.stGroupMICR.Controls.Add(Me.stGroupMICRFont)
        Me.stGroupMICR.Location = New System.Drawing.Point(10, 170)
        Me.stGroupMICR.Name = "stGroupMICR"
        Me.stGroupMICR.Size = New System.Drawing.Size(249, 124)
        Me.stGroupMICR.TabIndex = 1
        Me.stGroupMICR.TabStop = False
        Me.stGroupMICR.Text = "MICR"
        '
        'btnCheckMISaveFile
        '
        Me.btnCheckMISaveFile.AutoSize = True
        Me.btnCheckMISaveFile.Location = New System.Drawing.Point(15, 100)
        Me.btnCheckMISaveFile.Name = "btnCheckMISaveFile"
        Me.btnCheckMISaveFile.Size = New System.Drawing.Size(106, 17)
        Me.btnCheckMISaveFile.TabIndex = 2
        Me.btnCheckMISaveFile.Text = "Save to harddisk"
        Me.btnCheckMISaveFile.UseVisualStyleBackColor = True
        '
        'btnCheckMIClearSpace
        '
        Me.btnCheckMIClearSpace.AutoSize = True
        Me.btnCheckMIClearSpace.Location = New System.Drawing.Point(15, 75)
        Me.btnCheckMIClearSpace.Name = "btnCheckMIClearSpace"
        Me.btnCheckMIClearSpace.Size = New System.Drawing.Size(84, 17)
        Me.btnCheckMIClearSpace.TabIndex = 1
        Me.btnCheckMIClearSpace.Text = "Clear Space"
        Me.btnCheckMIClearSpace.UseVisualStyleBackColor = True
        '
        'stGroupMICRFont
        '
        Me.stGroupMICRFont.Controls.Add(Me.btnRadioMFCMC7)
        Me.stGroupMICRFont.Controls.Add(Me.btnRadioMFE13B)
        Me.stGroupMICRFont.Location = New System.Drawing.Point(10, 20)
        Me.stGroupMICRFont.Name = "stGroupMICRFont"
        Me.stGroupMICRFont.Size = New System.Drawing.Size(230, 45)
        Me.stGroupMICRFont.TabIndex = 0
        Me.stGroupMICRFont.TabStop = False
        Me.stGroupMICRFont.Text = "MICR Font"
        '
        'btnRadioMFCMC7
        '
        Me.btnRadioMFCMC7.AutoSize = True
        Me.btnRadioMFCMC7.Location = New System.Drawing.Point(125, 20)
        Me.btnRadioMFCMC7.Name = "btnRadioMFCMC7"
        Me.btnRadioMFCMC7.Size = New System.Drawing.Size(54, 17)
        Me.btnRadioMFCMC7.TabIndex = 1
        Me.btnRadioMFCMC7.TabStop = True
        Me.btnRadioMFCMC7.Text = "CMC7"
        Me.btnRadioMFCMC7.UseVisualStyleBackColor = True
        '
        'btnRadioMFE13B
        '
        Me.btnRadioMFE13B.AutoSize = True
        Me.btnRadioMFE13B.Location = New System.Drawing.Point(10, 20)
        Me.btnRadioMFE13B.Name = "btnRadioMFE13B"
        Me.btnRadioMFE13B.Size = New System.Drawing.Size(51, 17)
        Me.btnRadioMFE13B.TabIndex = 0
        Me.btnRadioMFE13B.TabStop = True
        Me.btnRadioMFE13B.Text = "E13B"
        Me.btnRadioMFE13B.UseVisualStyleBackColor = True
        '
        'stGroupEndorsement
        '
        Me.stGroupEndorsement.Controls.Add(Me.btnCheckENPrnDataReceiveCancel)
        Me.stGroupEndorsement.Controls.Add(Me.stGroupPrintMode)
        Me.stGroupEndorsement.Controls.Add(Me.stGroupPrintType)
        Me.stGroupEndorsement.Location = New System.Drawing.Point(10, 305)
        Me.stGroupEndorsement.Name = "stGroupEndorsement"
        Me.stGroupEndorsement.Size = New System.Drawing.Size(249, 253)
        Me.stGroupEndorsement.TabIndex = 2
        Me.stGroupEndorsement.TabStop = False
        Me.stGroupEndorsement.Text = "Endorsement"
        '
        'btnCheckENPrnDataReceiveCancel
        '
        Me.btnCheckENPrnDataReceiveCancel.AutoSize = True
        Me.btnCheckENPrnDataReceiveCancel.Location = New System.Drawing.Point(10, 208)
        Me.btnCheckENPrnDataReceiveCancel.Name = "btnCheckENPrnDataReceiveCancel"
        Me.btnCheckENPrnDataReceiveCancel.Size = New System.Drawing.Size(233, 17)
        Me.btnCheckENPrnDataReceiveCancel.TabIndex = 4
        Me.btnCheckENPrnDataReceiveCancel.Text = "Cancel scanning after unreceived data error"
        Me.btnCheckENPrnDataReceiveCancel.UseVisualStyleBackColor = True
        '
        'stGroupPrintMode
        '
        Me.stGroupPrintMode.Controls.Add(Me.btnRadioPMDataWaiting)
        Me.stGroupPrintMode.Controls.Add(Me.btnRadioPMHighSpeed)
        Me.stGroupPrintMode.Location = New System.Drawing.Point(10, 138)
        Me.stGroupPrintMode.Name = "stGroupPrintMode"
        Me.stGroupPrintMode.Size = New System.Drawing.Size(230, 65)
        Me.stGroupPrintMode.TabIndex = 3
        Me.stGroupPrintMode.TabStop = False
        Me.stGroupPrintMode.Text = "Print Mode"
        '
        'btnRadioPMDataWaiting
        '
        Me.btnRadioPMDataWaiting.AutoSize = True
        Me.btnRadioPMDataWaiting.Location = New System.Drawing.Point(10, 40)
        Me.btnRadioPMDataWaiting.Name = "btnRadioPMDataWaiting"
        Me.btnRadioPMDataWaiting.Size = New System.Drawing.Size(117, 17)
        Me.btnRadioPMDataWaiting.TabIndex = 1
        Me.btnRadioPMDataWaiting.TabStop = True
        Me.btnRadioPMDataWaiting.Text = "Data Waiting Mode"
        Me.btnRadioPMDataWaiting.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioPMDataWaiting.CheckedChanged, AddressOf Me.btnRadioPM_CheckedChanged
        '
        'btnRadioPMHighSpeed
        '
        Me.btnRadioPMHighSpeed.AutoSize = True
        Me.btnRadioPMHighSpeed.Location = New System.Drawing.Point(10, 20)
        Me.btnRadioPMHighSpeed.Name = "btnRadioPMHighSpeed"
        Me.btnRadioPMHighSpeed.Size = New System.Drawing.Size(111, 17)
        Me.btnRadioPMHighSpeed.TabIndex = 0
        Me.btnRadioPMHighSpeed.TabStop = True
        Me.btnRadioPMHighSpeed.Text = "High Speed Mode"
        Me.btnRadioPMHighSpeed.UseVisualStyleBackColor = True
        '
        'stGroupPrintType
        '
        Me.stGroupPrintType.Controls.Add(Me.btnRadioPTPhysicalPayee)
        Me.stGroupPrintType.Controls.Add(Me.btnRadioPTNone)
        Me.stGroupPrintType.Controls.Add(Me.btnRadioPTElectronic)
        Me.stGroupPrintType.Controls.Add(Me.btnRadioPTPhysical)
        Me.stGroupPrintType.Location = New System.Drawing.Point(10, 19)
        Me.stGroupPrintType.Name = "stGroupPrintType"
        Me.stGroupPrintType.Size = New System.Drawing.Size(230, 110)
        Me.stGroupPrintType.TabIndex = 0
        Me.stGroupPrintType.TabStop = False
        Me.stGroupPrintType.Text = "Type"
        '
        'btnRadioPTPhysicalPayee
        '
        Me.btnRadioPTPhysicalPayee.AutoSize = True
        Me.btnRadioPTPhysicalPayee.Location = New System.Drawing.Point(10, 60)
        Me.btnRadioPTPhysicalPayee.Name = "btnRadioPTPhysicalPayee"
        Me.btnRadioPTPhysicalPayee.Size = New System.Drawing.Size(168, 17)
        Me.btnRadioPTPhysicalPayee.TabIndex = 2
        Me.btnRadioPTPhysicalPayee.TabStop = True
        Me.btnRadioPTPhysicalPayee.Text = "Physical (Payee Endorsement)"
        Me.btnRadioPTPhysicalPayee.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioPTPhysicalPayee.CheckedChanged, AddressOf Me.btnRadioPT_CheckedChanged
        '
        'btnRadioPTNone
        '
        Me.btnRadioPTNone.AutoSize = True
        Me.btnRadioPTNone.Location = New System.Drawing.Point(10, 20)
        Me.btnRadioPTNone.Name = "btnRadioPTNone"
        Me.btnRadioPTNone.Size = New System.Drawing.Size(118, 17)
        Me.btnRadioPTNone.TabIndex = 0
        Me.btnRadioPTNone.TabStop = True
        Me.btnRadioPTNone.Text = "No Endorse printing"
        Me.btnRadioPTNone.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioPTNone.CheckedChanged, AddressOf Me.btnRadioPT_CheckedChanged
        '
        'btnRadioPTElectronic
        '
        Me.btnRadioPTElectronic.AutoSize = True
        Me.btnRadioPTElectronic.Location = New System.Drawing.Point(10, 80)
        Me.btnRadioPTElectronic.Name = "btnRadioPTElectronic"
        Me.btnRadioPTElectronic.Size = New System.Drawing.Size(72, 17)
        Me.btnRadioPTElectronic.TabIndex = 3
        Me.btnRadioPTElectronic.TabStop = True
        Me.btnRadioPTElectronic.Text = "Electronic"
        Me.btnRadioPTElectronic.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioPTElectronic.CheckedChanged, AddressOf Me.btnRadioPT_CheckedChanged
        '
        'btnRadioPTPhysical
        '
        Me.btnRadioPTPhysical.AutoSize = True
        Me.btnRadioPTPhysical.Location = New System.Drawing.Point(10, 40)
        Me.btnRadioPTPhysical.Name = "btnRadioPTPhysical"
        Me.btnRadioPTPhysical.Size = New System.Drawing.Size(64, 17)
        Me.btnRadioPTPhysical.TabIndex = 1
        Me.btnRadioPTPhysical.TabStop = True
        Me.btnRadioPTPhysical.Text = "Physical"
        Me.btnRadioPTPhysical.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioPTPhysical.CheckedChanged, AddressOf Me.btnRadioPT_CheckedChanged
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(364, 506)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(73, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        AddHandler Me.btnOK.Click, AddressOf Me.btnOK_Click
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(443, 506)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(73, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        AddHandler Me.btnCancel.Click, AddressOf Me.btnCancel_Click
        '
        'stGroupIQA
        '
        Me.stGroupIQA.Controls.Add(Me.cmbEjectPocket)
        Me.stGroupIQA.Controls.Add(Me.stEjectPocket)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQPiggyback)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQCarbonStrip)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQSkew)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQFramingError)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQDocEdges)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQDocCorners)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQOutOfFocus)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQHorizontalStreaks)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQSpotNoise)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQTooDark)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQTooLight)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQFrontRearMismatch)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQMaxCompressed)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQPartialImage)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQMinCompressed)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQOverSize)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQUnderSize)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQCancel)
        Me.stGroupIQA.Controls.Add(Me.btnCheckIQADetect)
        Me.stGroupIQA.Location = New System.Drawing.Point(270, 10)
        Me.stGroupIQA.Name = "stGroupIQA"
        Me.stGroupIQA.Size = New System.Drawing.Size(290, 323)
        Me.stGroupIQA.TabIndex = 3
        Me.stGroupIQA.TabStop = False
        Me.stGroupIQA.Text = "IQA"
        '
        'cmbEjectPocket
        '
        Me.cmbEjectPocket.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEjectPocket.FormattingEnabled = True
        Me.cmbEjectPocket.Location = New System.Drawing.Point(120, 67)
        Me.cmbEjectPocket.Name = "cmbEjectPocket"
        Me.cmbEjectPocket.Size = New System.Drawing.Size(150, 21)
        Me.cmbEjectPocket.TabIndex = 3
        '
        'stEjectPocket
        '
        Me.stEjectPocket.AutoSize = True
        Me.stEjectPocket.Location = New System.Drawing.Point(14, 73)
        Me.stEjectPocket.Name = "stEjectPocket"
        Me.stEjectPocket.Size = New System.Drawing.Size(68, 13)
        Me.stEjectPocket.TabIndex = 2
        Me.stEjectPocket.Text = "Eject Pocket"
        '
        'btnCheckIQPiggyback
        '
        Me.btnCheckIQPiggyback.AutoSize = True
        Me.btnCheckIQPiggyback.Location = New System.Drawing.Point(157, 269)
        Me.btnCheckIQPiggyback.Name = "btnCheckIQPiggyback"
        Me.btnCheckIQPiggyback.Size = New System.Drawing.Size(94, 17)
        Me.btnCheckIQPiggyback.TabIndex = 19
        Me.btnCheckIQPiggyback.Text = "16. Pigg&yback"
        Me.btnCheckIQPiggyback.UseVisualStyleBackColor = True
        '
        'btnCheckIQCarbonStrip
        '
        Me.btnCheckIQCarbonStrip.AutoSize = True
        Me.btnCheckIQCarbonStrip.Location = New System.Drawing.Point(17, 269)
        Me.btnCheckIQCarbonStrip.Name = "btnCheckIQCarbonStrip"
        Me.btnCheckIQCarbonStrip.Size = New System.Drawing.Size(102, 17)
        Me.btnCheckIQCarbonStrip.TabIndex = 18
        Me.btnCheckIQCarbonStrip.Text = "15. Carbon Strip"
        Me.btnCheckIQCarbonStrip.UseVisualStyleBackColor = True
        '
        'btnCheckIQSkew
        '
        Me.btnCheckIQSkew.AutoSize = True
        Me.btnCheckIQSkew.Location = New System.Drawing.Point(157, 246)
        Me.btnCheckIQSkew.Name = "btnCheckIQSkew"
        Me.btnCheckIQSkew.Size = New System.Drawing.Size(71, 17)
        Me.btnCheckIQSkew.TabIndex = 17
        Me.btnCheckIQSkew.Text = "14. Ske&w"
        Me.btnCheckIQSkew.UseVisualStyleBackColor = True
        '
        'btnCheckIQFramingError
        '
        Me.btnCheckIQFramingError.AutoSize = True
        Me.btnCheckIQFramingError.Location = New System.Drawing.Point(17, 246)
        Me.btnCheckIQFramingError.Name = "btnCheckIQFramingError"
        Me.btnCheckIQFramingError.Size = New System.Drawing.Size(106, 17)
        Me.btnCheckIQFramingError.TabIndex = 16
        Me.btnCheckIQFramingError.Text = "13. Fra&ming Error"
        Me.btnCheckIQFramingError.UseVisualStyleBackColor = True
        '
        'btnCheckIQDocEdges
        '
        Me.btnCheckIQDocEdges.AutoSize = True
        Me.btnCheckIQDocEdges.Location = New System.Drawing.Point(157, 223)
        Me.btnCheckIQDocEdges.Name = "btnCheckIQDocEdges"
        Me.btnCheckIQDocEdges.Size = New System.Drawing.Size(97, 17)
        Me.btnCheckIQDocEdges.TabIndex = 15
        Me.btnCheckIQDocEdges.Text = "12. Doc &Edges"
        Me.btnCheckIQDocEdges.UseVisualStyleBackColor = True
        '
        'btnCheckIQDocCorners
        '
        Me.btnCheckIQDocCorners.AutoSize = True
        Me.btnCheckIQDocCorners.Location = New System.Drawing.Point(17, 223)
        Me.btnCheckIQDocCorners.Name = "btnCheckIQDocCorners"
        Me.btnCheckIQDocCorners.Size = New System.Drawing.Size(103, 17)
        Me.btnCheckIQDocCorners.TabIndex = 14
        Me.btnCheckIQDocCorners.Text = "11. D&oc Corners"
        Me.btnCheckIQDocCorners.UseVisualStyleBackColor = True
        '
        'btnCheckIQOutOfFocus
        '
        Me.btnCheckIQOutOfFocus.AutoSize = True
        Me.btnCheckIQOutOfFocus.Location = New System.Drawing.Point(157, 200)
        Me.btnCheckIQOutOfFocus.Name = "btnCheckIQOutOfFocus"
        Me.btnCheckIQOutOfFocus.Size = New System.Drawing.Size(105, 17)
        Me.btnCheckIQOutOfFocus.TabIndex = 13
        Me.btnCheckIQOutOfFocus.Text = "10. O&ut of Focus"
        Me.btnCheckIQOutOfFocus.UseVisualStyleBackColor = True
        '
        'btnCheckIQHorizontalStreaks
        '
        Me.btnCheckIQHorizontalStreaks.AutoSize = True
        Me.btnCheckIQHorizontalStreaks.Location = New System.Drawing.Point(157, 177)
        Me.btnCheckIQHorizontalStreaks.Name = "btnCheckIQHorizontalStreaks"
        Me.btnCheckIQHorizontalStreaks.Size = New System.Drawing.Size(124, 17)
        Me.btnCheckIQHorizontalStreaks.TabIndex = 11
        Me.btnCheckIQHorizontalStreaks.Text = "8. Horizontal Strea&ks"
        Me.btnCheckIQHorizontalStreaks.UseVisualStyleBackColor = True
        '
        'btnCheckIQSpotNoise
        '
        Me.btnCheckIQSpotNoise.AutoSize = True
        Me.btnCheckIQSpotNoise.Location = New System.Drawing.Point(17, 200)
        Me.btnCheckIQSpotNoise.Name = "btnCheckIQSpotNoise"
        Me.btnCheckIQSpotNoise.Size = New System.Drawing.Size(90, 17)
        Me.btnCheckIQSpotNoise.TabIndex = 12
        Me.btnCheckIQSpotNoise.Text = "9. Spot No&ise"
        Me.btnCheckIQSpotNoise.UseVisualStyleBackColor = True
        '
        'btnCheckIQTooDark
        '
        Me.btnCheckIQTooDark.AutoSize = True
        Me.btnCheckIQTooDark.Location = New System.Drawing.Point(17, 177)
        Me.btnCheckIQTooDark.Name = "btnCheckIQTooDark"
        Me.btnCheckIQTooDark.Size = New System.Drawing.Size(83, 17)
        Me.btnCheckIQTooDark.TabIndex = 10
        Me.btnCheckIQTooDark.Text = "7. &Too Dark"
        Me.btnCheckIQTooDark.UseVisualStyleBackColor = True
        '
        'btnCheckIQTooLight
        '
        Me.btnCheckIQTooLight.AutoSize = True
        Me.btnCheckIQTooLight.Location = New System.Drawing.Point(157, 154)
        Me.btnCheckIQTooLight.Name = "btnCheckIQTooLight"
        Me.btnCheckIQTooLight.Size = New System.Drawing.Size(83, 17)
        Me.btnCheckIQTooLight.TabIndex = 9
        Me.btnCheckIQTooLight.Text = "6. Too Light"
        Me.btnCheckIQTooLight.UseVisualStyleBackColor = True
        '
        'btnCheckIQFrontRearMismatch
        '
        Me.btnCheckIQFrontRearMismatch.AutoSize = True
        Me.btnCheckIQFrontRearMismatch.Location = New System.Drawing.Point(17, 154)
        Me.btnCheckIQFrontRearMismatch.Name = "btnCheckIQFrontRearMismatch"
        Me.btnCheckIQFrontRearMismatch.Size = New System.Drawing.Size(136, 17)
        Me.btnCheckIQFrontRearMismatch.TabIndex = 8
        Me.btnCheckIQFrontRearMismatch.Text = "5. &Front Rear Mismatch"
        Me.btnCheckIQFrontRearMismatch.UseVisualStyleBackColor = True
        '
        'btnCheckIQMaxCompressed
        '
        Me.btnCheckIQMaxCompressed.AutoSize = True
        Me.btnCheckIQMaxCompressed.Location = New System.Drawing.Point(157, 131)
        Me.btnCheckIQMaxCompressed.Name = "btnCheckIQMaxCompressed"
        Me.btnCheckIQMaxCompressed.Size = New System.Drawing.Size(119, 17)
        Me.btnCheckIQMaxCompressed.TabIndex = 7
        Me.btnCheckIQMaxCompressed.Text = "4. Ma&x Compressed"
        Me.btnCheckIQMaxCompressed.UseVisualStyleBackColor = True
        '
        'btnCheckIQPartialImage
        '
        Me.btnCheckIQPartialImage.AutoSize = True
        Me.btnCheckIQPartialImage.Location = New System.Drawing.Point(17, 292)
        Me.btnCheckIQPartialImage.Name = "btnCheckIQPartialImage"
        Me.btnCheckIQPartialImage.Size = New System.Drawing.Size(105, 17)
        Me.btnCheckIQPartialImage.TabIndex = 20
        Me.btnCheckIQPartialImage.Text = "17. Partial Image"
        Me.btnCheckIQPartialImage.UseVisualStyleBackColor = True
        '
        'btnCheckIQMinCompressed
        '
        Me.btnCheckIQMinCompressed.AutoSize = True
        Me.btnCheckIQMinCompressed.Location = New System.Drawing.Point(17, 131)
        Me.btnCheckIQMinCompressed.Name = "btnCheckIQMinCompressed"
        Me.btnCheckIQMinCompressed.Size = New System.Drawing.Size(116, 17)
        Me.btnCheckIQMinCompressed.TabIndex = 6
        Me.btnCheckIQMinCompressed.Text = "3. Min Compressed"
        Me.btnCheckIQMinCompressed.UseVisualStyleBackColor = True
        '
        'btnCheckIQOverSize
        '
        Me.btnCheckIQOverSize.AutoSize = True
        Me.btnCheckIQOverSize.Location = New System.Drawing.Point(157, 108)
        Me.btnCheckIQOverSize.Name = "btnCheckIQOverSize"
        Me.btnCheckIQOverSize.Size = New System.Drawing.Size(84, 17)
        Me.btnCheckIQOverSize.TabIndex = 5
        Me.btnCheckIQOverSize.Text = "2. Over Si&ze"
        Me.btnCheckIQOverSize.UseVisualStyleBackColor = True
        '
        'btnCheckIQUnderSize
        '
        Me.btnCheckIQUnderSize.AutoSize = True
        Me.btnCheckIQUnderSize.Location = New System.Drawing.Point(17, 108)
        Me.btnCheckIQUnderSize.Name = "btnCheckIQUnderSize"
        Me.btnCheckIQUnderSize.Size = New System.Drawing.Size(90, 17)
        Me.btnCheckIQUnderSize.TabIndex = 4
        Me.btnCheckIQUnderSize.Text = "1. &Under Size"
        Me.btnCheckIQUnderSize.UseVisualStyleBackColor = True
        '
        'btnCheckIQCancel
        '
        Me.btnCheckIQCancel.AutoSize = True
        Me.btnCheckIQCancel.Location = New System.Drawing.Point(10, 46)
        Me.btnCheckIQCancel.Name = "btnCheckIQCancel"
        Me.btnCheckIQCancel.Size = New System.Drawing.Size(59, 17)
        Me.btnCheckIQCancel.TabIndex = 1
        Me.btnCheckIQCancel.Text = "Cancel"
        Me.btnCheckIQCancel.UseVisualStyleBackColor = True
        '
        'btnCheckIQADetect
        '
        Me.btnCheckIQADetect.AutoSize = True
        Me.btnCheckIQADetect.Location = New System.Drawing.Point(10, 21)
        Me.btnCheckIQADetect.Name = "btnCheckIQADetect"
        Me.btnCheckIQADetect.Size = New System.Drawing.Size(58, 17)
        Me.btnCheckIQADetect.TabIndex = 0
        Me.btnCheckIQADetect.Text = "Detect"
        Me.btnCheckIQADetect.UseVisualStyleBackColor = True
        AddHandler Me.btnCheckIQADetect.Click, AddressOf Me.btnCheckIQDetect_Click
        '
        'stGroupActivation
        '
        Me.stGroupActivation.Controls.Add(Me.btnCheckACConfirmationByUser)
        Me.stGroupActivation.Controls.Add(Me.stGroupACActivation)
        Me.stGroupActivation.Location = New System.Drawing.Point(267, 351)
        Me.stGroupActivation.Name = "stGroupActivation"
        Me.stGroupActivation.Size = New System.Drawing.Size(290, 133)
        Me.stGroupActivation.TabIndex = 4
        Me.stGroupActivation.TabStop = False
        Me.stGroupActivation.Text = "Activation Mode"
        '
        'btnCheckACConfirmationByUser
        '
        Me.btnCheckACConfirmationByUser.AutoSize = True
        Me.btnCheckACConfirmationByUser.Location = New System.Drawing.Point(10, 86)
        Me.btnCheckACConfirmationByUser.Name = "btnCheckACConfirmationByUser"
        Me.btnCheckACConfirmationByUser.Size = New System.Drawing.Size(171, 17)
        Me.btnCheckACConfirmationByUser.TabIndex = 1
        Me.btnCheckACConfirmationByUser.Text = "Select Exit Pocket by Operator"
        Me.btnCheckACConfirmationByUser.UseVisualStyleBackColor = True
        '
        'stGroupACActivation
        '
        Me.stGroupACActivation.Controls.Add(Me.btnRadioAMConfirmation)
        Me.stGroupACActivation.Controls.Add(Me.btnRadioAMHighSpeed)
        Me.stGroupACActivation.Location = New System.Drawing.Point(10, 20)
        Me.stGroupACActivation.Name = "stGroupACActivation"
        Me.stGroupACActivation.Size = New System.Drawing.Size(270, 45)
        Me.stGroupACActivation.TabIndex = 0
        Me.stGroupACActivation.TabStop = False
        Me.stGroupACActivation.Text = "Activation Mode"
        '
        'btnRadioAMConfirmation
        '
        Me.btnRadioAMConfirmation.AutoSize = True
        Me.btnRadioAMConfirmation.Location = New System.Drawing.Point(135, 20)
        Me.btnRadioAMConfirmation.Name = "btnRadioAMConfirmation"
        Me.btnRadioAMConfirmation.Size = New System.Drawing.Size(113, 17)
        Me.btnRadioAMConfirmation.TabIndex = 1
        Me.btnRadioAMConfirmation.TabStop = True
        Me.btnRadioAMConfirmation.Text = "Confirmation Mode"
        Me.btnRadioAMConfirmation.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioAMConfirmation.CheckedChanged, AddressOf Me.btnRadioPM_CheckedChanged
        '
        'btnRadioAMHighSpeed
        '
        Me.btnRadioAMHighSpeed.AutoSize = True
        Me.btnRadioAMHighSpeed.Location = New System.Drawing.Point(10, 20)
        Me.btnRadioAMHighSpeed.Name = "btnRadioAMHighSpeed"
        Me.btnRadioAMHighSpeed.Size = New System.Drawing.Size(111, 17)
        Me.btnRadioAMHighSpeed.TabIndex = 0
        Me.btnRadioAMHighSpeed.TabStop = True
        Me.btnRadioAMHighSpeed.Text = "High Speed Mode"
        Me.btnRadioAMHighSpeed.UseVisualStyleBackColor = True
        AddHandler Me.btnRadioAMHighSpeed.CheckedChanged, AddressOf Me.btnRadioPM_CheckedChanged
        '
        'ConfigureForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(569, 572)
        Me.Controls.Add(Me.stGroupActivation)
        Me.Controls.Add(Me.stGroupIQA)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.stGroupEndorsement)
        Me.Controls.Add(Me.stGroupMICR)
        Me.Controls.Add(Me.stGroupScanning)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigureForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure"
        AddHandler Me.Load, AddressOf Me.ConfigureForm_Load
        Me.stGroupScanning.ResumeLayout(False)
        Me.stGroupScanning.PerformLayout()
        CType(Me.udNumberOfDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stGroupScanningMedia.ResumeLayout(False)
        Me.stGroupScanningMedia.PerformLayout()
        Me.stGroupMICR.ResumeLayout(False)
        Me.stGroupMICR.PerformLayout()
        Me.stGroupMICRFont.ResumeLayout(False)
        Me.stGroupMICRFont.PerformLayout()
        Me.stGroupEndorsement.ResumeLayout(False)
        Me.stGroupEndorsement.PerformLayout()
        Me.stGroupPrintMode.ResumeLayout(False)
        Me.stGroupPrintMode.PerformLayout()
        Me.stGroupPrintType.ResumeLayout(False)
        Me.stGroupPrintType.PerformLayout()
        Me.stGroupIQA.ResumeLayout(False)
        Me.stGroupIQA.PerformLayout()
        Me.stGroupActivation.ResumeLayout(False)
        Me.stGroupActivation.PerformLayout()
        Me.stGroupACActivation.ResumeLayout(False)
        Me.stGroupACActivation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#Region "Variable"
    Private stGroupScanning As System.Windows.Forms.GroupBox
    Private stGroupScanningMedia As System.Windows.Forms.GroupBox
    Private btnRadioSMCard As System.Windows.Forms.RadioButton
    Private btnRadioSMCheckPaper As System.Windows.Forms.RadioButton
    Private btnCheckSCSaveFile As System.Windows.Forms.CheckBox
    Private stGroupMICR As System.Windows.Forms.GroupBox
    Private stGroupMICRFont As System.Windows.Forms.GroupBox
    Private btnCheckMISaveFile As System.Windows.Forms.CheckBox
    Private btnCheckMIClearSpace As System.Windows.Forms.CheckBox
    Private btnRadioMFCMC7 As System.Windows.Forms.RadioButton
    Private btnRadioMFE13B As System.Windows.Forms.RadioButton
    Private stGroupEndorsement As System.Windows.Forms.GroupBox
    Private stGroupPrintType As System.Windows.Forms.GroupBox
    Private btnRadioPTNone As System.Windows.Forms.RadioButton
    Private btnRadioPTPhysical As System.Windows.Forms.RadioButton
    Private btnRadioPTPhysicalPayee As System.Windows.Forms.RadioButton
    Private btnRadioPTElectronic As System.Windows.Forms.RadioButton
    Private btnOK As System.Windows.Forms.Button
    Private btnCancel As System.Windows.Forms.Button
    Private stGroupPrintMode As System.Windows.Forms.GroupBox
    Private btnRadioPMDataWaiting As System.Windows.Forms.RadioButton
    Private btnRadioPMHighSpeed As System.Windows.Forms.RadioButton
    Private btnCheckENPrnDataReceiveCancel As System.Windows.Forms.CheckBox
    Private stGroupIQA As System.Windows.Forms.GroupBox
    Private cmbEjectPocket As System.Windows.Forms.ComboBox
    Private stEjectPocket As System.Windows.Forms.Label
    Private btnCheckIQPiggyback As System.Windows.Forms.CheckBox
    Private btnCheckIQCarbonStrip As System.Windows.Forms.CheckBox
    Private btnCheckIQSkew As System.Windows.Forms.CheckBox
    Private btnCheckIQFramingError As System.Windows.Forms.CheckBox
    Private btnCheckIQDocEdges As System.Windows.Forms.CheckBox
    Private btnCheckIQDocCorners As System.Windows.Forms.CheckBox
    Private btnCheckIQOutOfFocus As System.Windows.Forms.CheckBox
    Private btnCheckIQHorizontalStreaks As System.Windows.Forms.CheckBox
    Private btnCheckIQSpotNoise As System.Windows.Forms.CheckBox
    Private btnCheckIQTooDark As System.Windows.Forms.CheckBox
    Private btnCheckIQTooLight As System.Windows.Forms.CheckBox
    Private btnCheckIQFrontRearMismatch As System.Windows.Forms.CheckBox
    Private btnCheckIQMaxCompressed As System.Windows.Forms.CheckBox
    Private btnCheckIQPartialImage As System.Windows.Forms.CheckBox
    Private btnCheckIQMinCompressed As System.Windows.Forms.CheckBox
    Private btnCheckIQOverSize As System.Windows.Forms.CheckBox
    Private btnCheckIQUnderSize As System.Windows.Forms.CheckBox
    Private btnCheckIQCancel As System.Windows.Forms.CheckBox
    Private btnCheckIQADetect As System.Windows.Forms.CheckBox
    Private stGroupActivation As System.Windows.Forms.GroupBox
    Private stGroupACActivation As System.Windows.Forms.GroupBox
    Private btnRadioAMConfirmation As System.Windows.Forms.RadioButton
    Private btnRadioAMHighSpeed As System.Windows.Forms.RadioButton
    Private btnCheckACConfirmationByUser As System.Windows.Forms.CheckBox
    Private stMergeUV As System.Windows.Forms.Label
    Private cmbSCMergeUV As System.Windows.Forms.ComboBox
    Private udNumberOfDocuments As System.Windows.Forms.NumericUpDown
    Private label1 As System.Windows.Forms.Label
#End Region

End Class
End Namespace
