' Edits a StructByStep that holds scanning, MICR, endorsement, activation and IQA settings through
' a dialog. The caller hands settings in with SetConfigData, which copies them into the form's own
' instance. On load the form sets its captions and combo items, pushes the stored values into the
' controls, then enables or disables dependent controls. OK copies the control states back into
' the private instance before closing, and Cancel closes without doing so; the caller then reads
' the result with GetConfigData. SetConfigData must run before the form loads, because Load reads
' the private instance once.
Namespace TMS_Sample.TMS_Sample
Public Class ConfigureForm

    ''' <summary>
    ''' The form's own settings object, separate from any caller's instance; values move in and out
    ''' only through Copy, so edits on screen never touch the caller's object until GetConfigData is
    ''' called.
    ''' </summary>
    Private m_objConfigData As StructByStep
#Region "Public function"
    Public Sub New()
        InitializeComponent()
        ' Created here so SetConfigData and GetConfigData always have a target; calling Copy on
        ' Nothing would raise a NullReferenceException.
        m_objConfigData = New StructByStep
    End Sub

    ''' <summary>
    ''' Order matters: combo items are added in LoadResourceString before SetControlData assigns
    ''' SelectedIndex, because an index beyond the item count throws ArgumentOutOfRangeException,
    ''' and UpdateControls runs last because it reads the Checked states that SetControlData has
    ''' just set.
    ''' </summary>
    Private Sub ConfigureForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Initialize form data
        LoadResourceString()
        SetControlData()
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Takes effect on screen only if called before the form loads, since SetControlData reads the
    ''' private copy only during Load.
    ''' </summary>
    Public Sub SetConfigData(ByVal objConfigData As StructByStep)
        m_objConfigData.Copy(objConfigData)
    End Sub

    ''' <summary>
    ''' The caller must pass an existing instance, which is filled in place; with Nothing the method
    ''' returns silently and the argument stays Nothing.
    ''' </summary>
    Public Sub GetConfigData(ByRef objConfigData As StructByStep)

        If objConfigData Is Nothing Then
            Exit Sub
        End If
        objConfigData.Copy(m_objConfigData)
    End Sub
#End Region


#Region "Initialize application procedure"


    ''' <summary>
    ''' Besides captions, this adds the combo items, so calling it a second time would duplicate
    ''' every entry in both combo boxes.
    ''' </summary>
    Private Sub LoadResourceString()

        'Load text of each controls
        btnOK.Text = "OK"
        btnCancel.Text = "Cancel"

        stGroupScanning.Text = "Scan"
        stGroupScanningMedia.Text = "Media"
        btnRadioSMCheckPaper.Text = "Check"
        btnRadioSMCard.Text = "Card"
        btnCheckSCSaveFile.Text = "Save to harddisk"

        stGroupMICR.Text = "MICR"
        stGroupMICRFont.Text = "MICR Font"
        btnRadioMFE13B.Text = "E13B"
        btnRadioMFCMC7.Text = "CMC7"
        btnCheckMIClearSpace.Text = "Clear Spaces"
        btnCheckMISaveFile.Text = "Save to harddisk"

        stGroupEndorsement.Text = "Endorsement"
        stGroupPrintType.Text = "Type"
        stGroupPrintMode.Text = "Print Mode"
        btnRadioPTNone.Text = "No endorse printing"
        btnRadioPTPhysical.Text = "Physical"
        btnRadioPTPhysicalPayee.Text = "Physical (Payee Endorsement)"
        btnRadioPTElectronic.Text = "Electronic"
        btnRadioPMHighSpeed.Text = "High Speed Mode"
        btnRadioPMDataWaiting.Text = "Data Waiting Mode"
        btnCheckENPrnDataReceiveCancel.Text = "Cancel scanning after unreceived data error"
        stGroupActivation.Text = "Activation Mode"
        stGroupACActivation.Text = "Activation Mode"
        btnRadioAMHighSpeed.Text = "High Speed Mode"
        btnRadioAMConfirmation.Text = "Confirmation Mode"
        btnCheckACConfirmationByUser.Text = "Select Exit Pocket by Operator"

        stGroupIQA.Text = "IQA"
        stEjectPocket.Text = "Eject Pocket"
        btnCheckIQADetect.Text = "Enable"
        btnCheckIQCancel.Text = "Cancel Scanning"
        ' An ampersand in a caption marks the following letter as the keyboard access key and is
        ' not shown as text.
        btnCheckIQUnderSize.Text = "1. &Under Size"
        btnCheckIQOverSize.Text = "2. Over Si&ze"
        btnCheckIQMinCompressed.Text = "3. Min Compressed"
        btnCheckIQMaxCompressed.Text = "4. Ma&x Compressed"
        btnCheckIQFrontRearMismatch.Text = "5. &Front Rear Mismatch"
        btnCheckIQTooLight.Text = "6. Too Light"
        btnCheckIQTooDark.Text = "7. &Too Dark"
        btnCheckIQHorizontalStreaks.Text = "8. Horizontal Strea&ks"
        btnCheckIQSpotNoise.Text = "9. Spot No&ise"
        btnCheckIQOutOfFocus.Text = "10. O&ut of Focus"
        btnCheckIQDocCorners.Text = "11. D&oc Corners"
        btnCheckIQDocEdges.Text = "12. Doc &Edges"
        btnCheckIQFramingError.Text = "13. Fra&ming Error"
        btnCheckIQSkew.Text = "14. Ske&w"
        btnCheckIQCarbonStrip.Text = "15. Carbon Strip"
        btnCheckIQPiggyback.Text = "16. Pigg&yback"
        btnCheckIQPartialImage.Text = "17. Partial Image"
        ' Item positions are the stored codes: nCombo_IqaEjectPocket 0 is Main Pocket, 1 Sub
        ' Pocket, 2 No Eject, because the field is copied straight to and from SelectedIndex.
        cmbEjectPocket.Items.Add("Main Pocket")
        cmbEjectPocket.Items.Add("Sub Pocket")
        cmbEjectPocket.Items.Add("No Eject")
        stMergeUV.Text = "Merge UV Channel"

        ' Likewise nCombo_Scan_MergeUV 0 means none, 1 and 2 the two merge types.
        cmbSCMergeUV.Items.Add("none")
        cmbSCMergeUV.Items.Add("Merge type 1")
        cmbSCMergeUV.Items.Add("Merge type 2")
    End Sub

    ''' <summary>
    ''' Maps each integer code onto its radio group; for example nRadio_PrintType 2 checks only
    ''' Physical (Payee Endorsement). A code outside the listed cases matches no Case, so that group
    ''' keeps whatever state the controls already had.
    ''' </summary>
    Private Sub SetControlData()

        'Initialize controls data
        Select Case m_objConfigData.nRadio_ScanningMedia
            Case 0
                btnRadioSMCheckPaper.Checked = True
                btnRadioSMCard.Checked = False
            Case 1
                btnRadioSMCheckPaper.Checked = False
                btnRadioSMCard.Checked = True
        End Select

        ' The 0 to 255 range matches the Byte field, so the stored value always fits; Minimum and
        ' Maximum are set before Value so the assignment is checked against this range.
        udNumberOfDocuments.Minimum = 0
        udNumberOfDocuments.Maximum = 255
        udNumberOfDocuments.Value = m_objConfigData.byNumeric_NumberOfDocuments
        btnCheckSCSaveFile.Checked = m_objConfigData.bCheck_Scan_SaveFile
        ' An index of -1 clears the selection, while any value above 2 throws because only three
        ' items exist.
        cmbSCMergeUV.SelectedIndex = m_objConfigData.nCombo_Scan_MergeUV


        Select Case m_objConfigData.nRadio_MICRFont
            Case 0
                btnRadioMFE13B.Checked = True
                btnRadioMFCMC7.Checked = False
            Case 1
                btnRadioMFE13B.Checked = False
                btnRadioMFCMC7.Checked = True
        End Select
        btnCheckMIClearSpace.Checked = m_objConfigData.bCheck_MICR_ClearSpace
        btnCheckMISaveFile.Checked = m_objConfigData.bCheck_MICR_SaveFile

        Select Case m_objConfigData.nRadio_PrintType
            Case 0
                btnRadioPTNone.Checked = True
                btnRadioPTPhysical.Checked = False
                btnRadioPTPhysicalPayee.Checked = False
                btnRadioPTElectronic.Checked = False
            Case 1
                btnRadioPTNone.Checked = False
                btnRadioPTPhysical.Checked = True
                btnRadioPTPhysicalPayee.Checked = False
                btnRadioPTElectronic.Checked = False
            Case 2
                btnRadioPTNone.Checked = False
                btnRadioPTPhysical.Checked = False
                btnRadioPTPhysicalPayee.Checked = True
                btnRadioPTElectronic.Checked = False
            Case 3
                btnRadioPTNone.Checked = False
                btnRadioPTPhysical.Checked = False
                btnRadioPTPhysicalPayee.Checked = False
                btnRadioPTElectronic.Checked = True
        End Select

        Select Case m_objConfigData.nRadio_PrintMode
            Case 0
                btnRadioPMHighSpeed.Checked = True
                btnRadioPMDataWaiting.Checked = False
            Case 1
                btnRadioPMHighSpeed.Checked = False
                btnRadioPMDataWaiting.Checked = True
        End Select
        btnCheckENPrnDataReceiveCancel.Checked = m_objConfigData.bCheck_Endorsement_PrnDataUnreceiveCancel

        Select Case m_objConfigData.nRadio_ActivationMode
            Case 0
                btnRadioAMHighSpeed.Checked = True
                btnRadioAMConfirmation.Checked = False
            Case 1
                btnRadioAMHighSpeed.Checked = False
                btnRadioAMConfirmation.Checked = True
        End Select
        btnCheckACConfirmationByUser.Checked = m_objConfigData.bCheck_ConfirmationByUser

        btnCheckIQADetect.Checked = m_objConfigData.bCheck_IQA_Detect
        btnCheckIQCancel.Checked = m_objConfigData.bCheck_IQA_Cancel
        cmbEjectPocket.SelectedIndex = m_objConfigData.nCombo_IqaEjectPocket
        btnCheckIQUnderSize.Checked = m_objConfigData.bCheck_IQA_UnderSize
        btnCheckIQOverSize.Checked = m_objConfigData.bCheck_IQA_OverSize
        btnCheckIQMinCompressed.Checked = m_objConfigData.bCheck_IQA_MinCompressed
        btnCheckIQMaxCompressed.Checked = m_objConfigData.bCheck_IQA_MaxCompressed
        btnCheckIQFrontRearMismatch.Checked = m_objConfigData.bCheck_IQA_FrontRearMismatch
        btnCheckIQTooLight.Checked = m_objConfigData.bCheck_IQA_TooLight
        btnCheckIQTooDark.Checked = m_objConfigData.bCheck_IQA_TooDark
        btnCheckIQHorizontalStreaks.Checked = m_objConfigData.bCheck_IQA_HorizontalStreaks
        btnCheckIQSpotNoise.Checked = m_objConfigData.bCheck_IQA_SpotNoise
        btnCheckIQOutOfFocus.Checked = m_objConfigData.bCheck_IQA_OutOfFocus
        btnCheckIQDocCorners.Checked = m_objConfigData.bCheck_IQA_DocCorners
        btnCheckIQDocEdges.Checked = m_objConfigData.bCheck_IQA_DocEdges
        btnCheckIQFramingError.Checked = m_objConfigData.bCheck_IQA_FramingError
        btnCheckIQSkew.Checked = m_objConfigData.bCheck_IQA_Skew
        btnCheckIQCarbonStrip.Checked = m_objConfigData.bCheck_IQA_CarbonStrip
        btnCheckIQPiggyback.Checked = m_objConfigData.bCheck_IQA_Piggyback
        btnCheckIQPartialImage.Checked = m_objConfigData.bCheck_IQA_PartialImage
    End Sub

    ''' <summary>
    ''' Reverse of SetControlData, run only from OK. If no radio in a group is checked, no branch
    ''' matches and that field keeps its earlier value rather than being reset.
    ''' </summary>
    Private Sub GetControlData()

        'Save settings of Scanning Media
        If (btnRadioSMCheckPaper.Checked = True) Then
            m_objConfigData.nRadio_ScanningMedia = 0
        ElseIf (btnRadioSMCard.Checked = True) Then
            m_objConfigData.nRadio_ScanningMedia = 1
        End If
        ' The up-down range of 0 to 255 keeps the converted value inside Byte range, so CByte does
        ' not overflow here.
        m_objConfigData.byNumeric_NumberOfDocuments = CByte(udNumberOfDocuments.Value)
        m_objConfigData.bCheck_Scan_SaveFile = btnCheckSCSaveFile.Checked
        ' When nothing is selected SelectedIndex is -1, and that -1 is stored as is.
        m_objConfigData.nCombo_Scan_MergeUV = cmbSCMergeUV.SelectedIndex

        'Save setting of MICR 
        If (btnRadioMFE13B.Checked = True) Then
            m_objConfigData.nRadio_MICRFont = 0
        ElseIf (btnRadioMFCMC7.Checked = True) Then
            m_objConfigData.nRadio_MICRFont = 1
        End If
        m_objConfigData.bCheck_MICR_ClearSpace = btnCheckMIClearSpace.Checked
        m_objConfigData.bCheck_MICR_SaveFile = btnCheckMISaveFile.Checked

        'Saving setting of Endorsement
        If (btnRadioPTNone.Checked = True) Then
            m_objConfigData.nRadio_PrintType = 0
        ElseIf (btnRadioPTPhysical.Checked = True) Then
            m_objConfigData.nRadio_PrintType = 1
        ElseIf (btnRadioPTPhysicalPayee.Checked = True) Then
            m_objConfigData.nRadio_PrintType = 2
        ElseIf (btnRadioPTElectronic.Checked = True) Then
            m_objConfigData.nRadio_PrintType = 3
        End If

        If (btnRadioPMHighSpeed.Checked = True) Then
            m_objConfigData.nRadio_PrintMode = 0
        ElseIf (btnRadioPMDataWaiting.Checked = True) Then
            m_objConfigData.nRadio_PrintMode = 1
        End If
        m_objConfigData.bCheck_Endorsement_PrnDataUnreceiveCancel = btnCheckENPrnDataReceiveCancel.Checked

        'Save settings of Activation Mode box
        If (btnRadioAMHighSpeed.Checked = True) Then
            m_objConfigData.nRadio_ActivationMode = 0
        ElseIf (btnRadioAMConfirmation.Checked = True) Then
            m_objConfigData.nRadio_ActivationMode = 1
        End If
        m_objConfigData.bCheck_ConfirmationByUser = btnCheckACConfirmationByUser.Checked

        'Save settings of  IQA 
        m_objConfigData.bCheck_IQA_Detect = btnCheckIQADetect.Checked
        m_objConfigData.bCheck_IQA_Cancel = btnCheckIQCancel.Checked
        m_objConfigData.nCombo_IqaEjectPocket = cmbEjectPocket.SelectedIndex
        m_objConfigData.bCheck_IQA_UnderSize = btnCheckIQUnderSize.Checked
        m_objConfigData.bCheck_IQA_OverSize = btnCheckIQOverSize.Checked
        m_objConfigData.bCheck_IQA_MinCompressed = btnCheckIQMinCompressed.Checked
        m_objConfigData.bCheck_IQA_MaxCompressed = btnCheckIQMaxCompressed.Checked
        m_objConfigData.bCheck_IQA_FrontRearMismatch = btnCheckIQFrontRearMismatch.Checked
        m_objConfigData.bCheck_IQA_TooLight = btnCheckIQTooLight.Checked
        m_objConfigData.bCheck_IQA_TooDark = btnCheckIQTooDark.Checked
        m_objConfigData.bCheck_IQA_HorizontalStreaks = btnCheckIQHorizontalStreaks.Checked
        m_objConfigData.bCheck_IQA_SpotNoise = btnCheckIQSpotNoise.Checked
        m_objConfigData.bCheck_IQA_OutOfFocus = btnCheckIQOutOfFocus.Checked
        m_objConfigData.bCheck_IQA_DocCorners = btnCheckIQDocCorners.Checked
        m_objConfigData.bCheck_IQA_DocEdges = btnCheckIQDocEdges.Checked
        m_objConfigData.bCheck_IQA_FramingError = btnCheckIQFramingError.Checked
        m_objConfigData.bCheck_IQA_Skew = btnCheckIQSkew.Checked
        m_objConfigData.bCheck_IQA_CarbonStrip = btnCheckIQCarbonStrip.Checked
        m_objConfigData.bCheck_IQA_Piggyback = btnCheckIQPiggyback.Checked
        m_objConfigData.bCheck_IQA_PartialImage = btnCheckIQPartialImage.Checked
    End Sub
#End Region

#Region "Event function"


    ''' <summary>
    ''' Recomputes every enable rule from the current control states; later blocks read the Enabled
    ''' values set by earlier ones, so the blocks must stay in this order. Example: with Card media
    ''' and Physical (Payee Endorsement) checked, print mode is disabled at first, then re-enabled
    ''' by the print-type check because that radio is never disabled for Card.
    ''' </summary>
    Private Sub UpdateControls()

        'Update controls enable state' 
        If m_objConfigData.bIsUVLightSupported = True Then
            cmbSCMergeUV.Visible = True
        Else
            cmbSCMergeUV.Visible = False
        End If
        ' Card media disables the MICR options; Check Paper enables them. If neither radio is
        ' checked, both blocks leave the earlier states in place.
        If (btnRadioSMCard.Checked = True) Then
            btnRadioMFE13B.Enabled = False
            btnRadioMFCMC7.Enabled = False
            btnCheckMIClearSpace.Enabled = False
            btnCheckMISaveFile.Enabled = False
        ElseIf (btnRadioSMCheckPaper.Checked = True) Then
            btnRadioMFE13B.Enabled = True
            btnRadioMFCMC7.Enabled = True
            btnCheckMIClearSpace.Enabled = True
            btnCheckMISaveFile.Enabled = True
        End If
        ' The Print Mode radios and the receive-cancel box set here are overwritten by the two
        ' blocks below, so only the print-type radios keep these values.
        If (btnRadioSMCard.Checked = True) Then
            btnRadioPTPhysical.Enabled = False
            btnRadioPTElectronic.Enabled = False
            btnRadioPMHighSpeed.Enabled = False
            btnRadioPMDataWaiting.Enabled = False
            btnCheckENPrnDataReceiveCancel.Enabled = False
        ElseIf (btnRadioSMCheckPaper.Checked = True) Then
            btnRadioPTPhysical.Enabled = True
            btnRadioPTElectronic.Enabled = True
            btnRadioPMHighSpeed.Enabled = True
            btnRadioPMDataWaiting.Enabled = True
            btnCheckENPrnDataReceiveCancel.Enabled = True
        End If

        ' Print mode applies only to the physical print types; None or Electronic leave both mode
        ' radios disabled.
        If (btnRadioPTPhysical.Enabled AndAlso btnRadioPTPhysical.Checked) OrElse (btnRadioPTPhysicalPayee.Enabled AndAlso btnRadioPTPhysicalPayee.Checked) Then
            btnRadioPMHighSpeed.Enabled = True
            btnRadioPMDataWaiting.Enabled = True
        Else
            btnRadioPMHighSpeed.Enabled = False
            btnRadioPMDataWaiting.Enabled = False
        End If
        'Print Mode group box
        If btnRadioPMHighSpeed.Enabled AndAlso btnRadioPMHighSpeed.Checked Then
            btnCheckENPrnDataReceiveCancel.Enabled = True
        Else
            btnCheckENPrnDataReceiveCancel.Enabled = False
        End If


        ' Card media turns off the IQA group and both activation radios.
        If (btnRadioSMCard.Checked = True) Then
            stGroupIQA.Enabled = False
            btnCheckIQADetect.Enabled = False
            btnRadioAMHighSpeed.Enabled = False
            btnRadioAMConfirmation.Enabled = False
        ElseIf (btnRadioSMCheckPaper.Checked = True) Then
            stGroupIQA.Enabled = True
            btnCheckIQADetect.Enabled = True
            btnRadioAMHighSpeed.Enabled = True
            btnRadioAMConfirmation.Enabled = True
        End If

        ' This uses the media radio's Checked state rather than the IQA detect box's Enabled
        ' state, so with Card media every IQA sub-option is disabled even if detection is checked.
        If (btnCheckIQADetect.Checked = True) AndAlso (btnRadioSMCheckPaper.Checked = True) Then
            btnCheckIQCancel.Enabled = True
            stEjectPocket.Enabled = True
            cmbEjectPocket.Enabled = True
            btnCheckIQUnderSize.Enabled = True
            btnCheckIQOverSize.Enabled = True
            btnCheckIQMinCompressed.Enabled = True
            btnCheckIQMaxCompressed.Enabled = True
            btnCheckIQFrontRearMismatch.Enabled = True
            btnCheckIQTooLight.Enabled = True
            btnCheckIQTooDark.Enabled = True
            btnCheckIQHorizontalStreaks.Enabled = True
            btnCheckIQSpotNoise.Enabled = True
            btnCheckIQOutOfFocus.Enabled = True
            btnCheckIQDocCorners.Enabled = True
            btnCheckIQDocEdges.Enabled = True
            btnCheckIQFramingError.Enabled = True
            btnCheckIQSkew.Enabled = True
            btnCheckIQCarbonStrip.Enabled = True
            btnCheckIQPiggyback.Enabled = True
            btnCheckIQPartialImage.Enabled = True
        Else
            btnCheckIQCancel.Enabled = False
            stEjectPocket.Enabled = False
            cmbEjectPocket.Enabled = False
            btnCheckIQUnderSize.Enabled = False
            btnCheckIQOverSize.Enabled = False
            btnCheckIQMinCompressed.Enabled = False
            btnCheckIQMaxCompressed.Enabled = False
            btnCheckIQFrontRearMismatch.Enabled = False
            btnCheckIQTooLight.Enabled = False
            btnCheckIQTooDark.Enabled = False
            btnCheckIQHorizontalStreaks.Enabled = False
            btnCheckIQSpotNoise.Enabled = False
            btnCheckIQOutOfFocus.Enabled = False
            btnCheckIQDocCorners.Enabled = False
            btnCheckIQDocEdges.Enabled = False
            btnCheckIQFramingError.Enabled = False
            btnCheckIQSkew.Enabled = False
            btnCheckIQCarbonStrip.Enabled = False
            btnCheckIQPiggyback.Enabled = False
            btnCheckIQPartialImage.Enabled = False
        End If

        ' Operator pocket selection needs Confirmation Mode to be both checked and enabled, so
        ' Card media always disables it.
        If (True = btnRadioAMConfirmation.Checked) AndAlso (btnRadioAMConfirmation.Enabled = True) Then
            btnCheckACConfirmationByUser.Enabled = True
        Else
            btnCheckACConfirmationByUser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Control values are copied into the private settings before closing; the caller reads them
    ''' afterwards with GetConfigData.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call GetControlData()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Control edits are discarded, so GetConfigData still returns the values given to
    ''' SetConfigData.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Because UpdateControls recomputes the whole state, every change handler simply calls it,
    ''' whatever control raised the event.
    ''' </summary>
    Private Sub OnChangeRadioScanningMedia(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Print type decides whether print mode and the receive-cancel option are available.
    ''' </summary>
    Private Sub btnRadioPT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Switching print mode toggles the receive-cancel option.
    ''' </summary>
    Private Sub btnRadioPM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Leaving Confirmation Mode disables the operator pocket option.
    ''' </summary>
    Private Sub btnRadioAMHighSpeed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Entering Confirmation Mode enables the operator pocket option when the radio is enabled.
    ''' </summary>
    Private Sub btnRadioAMConfirmation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Toggling detection enables or disables all IQA sub-options and the eject pocket combo.
    ''' </summary>
    Private Sub btnCheckIQDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControls()
    End Sub
#End Region


End Class
End Namespace
