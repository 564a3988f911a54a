Imports com

Namespace TMS_Sample.TMS_Sample
    Partial Public Class TMS_SampleForm

#Region "Delegate declarations, etc. "

        '-------------------------------------------------------------------------
        '   Delegate declarations, etc.
        '-------------------------------------------------------------------------
        '/// 
        '/// This type of delegate inserts the process to
        '/// display a message.
        '/// 
        Private Delegate Function ShowMessageType(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        ''' <summary>
        ''' These delegate types let driver callbacks hand their typed arguments to Invoke or
        ''' BeginInvoke, so the work runs on the UI thread.
        ''' </summary>
        Private Delegate Sub ShowErrorMessageType(ByVal errResult As Epson.Bank.Driver.ErrorCode)
        Private Delegate Sub DisplayMicrTextType(ByVal errResult As Epson.Bank.Driver.ErrorCode, ByVal objMicrResult As CMicrResult)
        Private Delegate Sub DisplayImageDataType()
        Private Delegate Sub DisplayConfirmationDialogType()

#End Region

        '/// 
        '/// This variable has the instance of a
        '/// "Epson.Bank.Driver.CApp" object.
        '/// 
        Private m_objDriverControl As CApp = Nothing

        '/// 
        '/// This variable has the instance of a "StructByStep" object.
        '/// A controlof the each form corresponds to the each item of it.
        '/// 
        Private m_objConfigData As StructByStep = Nothing

        '/// 
        '/// This variable has the instance of ShowMessage() method.
        '/// 
        Private ShowMessage As ShowMessageType = Nothing
        '/// 
        '/// This variable has the instance of ShowErrorMessage() method.
        '/// 
        Private ShowErrorMessage As ShowErrorMessageType = Nothing
        '/// 
        '/// This variable has the instance of DisplayImageData() method.
        '/// 
        Private DisplayImageData As DisplayImageDataType = Nothing
        '/// 
        '/// This variable has the instance of DisplayMicrText() method.
        '/// 
        Private DisplayMicrText As DisplayMicrTextType = Nothing

        ''' <summary>
        ''' This delegate is invoked with Invoke rather than BeginInvoke, so the confirmation
        ''' callback waits for the dialog to close.
        ''' </summary>
        Private DisplayConfirmationDialog As DisplayConfirmationDialogType = Nothing

        '/// 
        '/// This flag has whether a cancel error is occurred.
        '/// 
        Private m_bScanCancelError As Boolean = False

        '/// 
        '/// This variable has 200bpi black-and-white image on the front image.
        '/// 
        Private m_Image4Front200BW As Bitmap = Nothing
        '/// 
        '/// This variable has 200bpi black-and-white image on the back image.
        '/// 
        Private m_Image4Back200BW As Bitmap = Nothing
        '/// 
        '/// This variable has 100bpi grayscale image on the front image.
        '/// 
        Private m_Image4Front100GS As Bitmap = Nothing
        '/// 
        '/// This variable has 100bpi ultraviolet image on the front image.
        '/// 
        Private m_Image4Front100UV As Bitmap = Nothing

        '/// 
        '/// This variable has the dialog that shows the IQA result.
        '/// 
        Private m_IqaResultDlg As IqaResultForm

#Region " Constructors "
        '-------------------------------------------------------------------------
        '   Constructors
        '-------------------------------------------------------------------------
        Public Sub New()
            InitializeComponent()
        End Sub
#End Region

#Region " Control events "
        '-------------------------------------------------------------------------
        '   Control events
        '-------------------------------------------------------------------------
        '/// 
        '/// This function is called when this application is opened.
        '/// 
        '/// "sender" object.
        '/// "e" object.
        Private Sub TMS_SampleForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The delegates are assigned before anything else because InitializeDriver and the
            ' Catch below both call ShowMessage. An unassigned delegate would throw
            ' NullReferenceException there.
            Try
                ' Create delegate
                ShowMessage = AddressOf ShowMessageImpl
                ShowErrorMessage = AddressOf ShowErrorMessageImpl
                DisplayImageData = AddressOf DisplayImageDataImpl
                DisplayMicrText = AddressOf DisplayMicrTextImpl
                DisplayConfirmationDialog = AddressOf Me.DisplayConfirmationDialogImpl

                ' Instances are created for the inner class.
                m_objDriverControl = New CApp
                ' The configuration object must exist before InitializeDriver runs, because that
                ' method stores the UV light and card IR capability flags in it.
                m_objConfigData = New StructByStep

                '/// initialize the driver
                If InitializeDriver() = False Then
                    ' Load stops here when the user cancels the connection retries or the endorse
                    ' file fails to load. Nothing below may run without a started driver.
                    Me.Close()
                    Exit Sub
                End If

                '/// get the information of the device
                InitializeConfigData()

                '/// read the application information(form title, control name, etc.)
                LoadResourceString()

                ' show the dialog of IQA result
                m_IqaResultDlg = New IqaResultForm
                ' Owner keeps the IQA dialog in front of this form and closes it along with the
                ' form. Show followed by Hide creates its window but leaves it hidden. The dialog
                ' must exist before UpdateControls, which passes it the IQA settings.
                m_IqaResultDlg.Owner = Me
                m_IqaResultDlg.Show()
                m_IqaResultDlg.Hide()

                ' reflect Model Information
                UpdateControls()
            Catch ex As Exception
                ShowMessage(ex.Message, "Fail to Load Module", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
            End Try
        End Sub

        '/// <summary>
        '/// This callback procedure should be an error information notice.
        '/// </summary>
        '/// <param name="errResult">error information</param>
        '/// <remarks>
        '/// This callback procedure should be an error information notice.
        '/// </remarks>
        Private Sub CallbackProcProcessError(ByVal errResult As Epson.Bank.Driver.ErrorCode)
            ' Callbacks may arrive while no driver object is set, so each one checks for it before
            ' use.
            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            ' Status is filled by GetDeviceStatus and then tested one ASB flag at a time with And.
            Dim Status As Epson.Bank.Driver.ASB = 0

            Select Case errResult
                'CoverOpen
                Case Epson.Bank.Driver.ErrorCode.ERR_COVER_OPEN
                    ' Each pass blocks on a modal message and then reads the status again. The
                    ' loop ends only when the cover-open bit is clear, and CancelError is sent
                    ' only after that.
                    While True
                        ShowMessage("Cover is open." & vbCrLf & _
                        "Close the cover and then click OK.", "Cover Open", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        m_objDriverControl.GetDeviceStatus(Status)
                        ' Check the cover status.
                        If (Status And Epson.Bank.Driver.ASB.ASB_COVER_OPEN) = Epson.Bank.Driver.ASB.ASB_COVER_OPEN Then
                            Continue While
                        Else
                            Exit While
                        End If
                    End While
                    m_objDriverControl.CancelError()
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_JAM
                    ' For checks, the message repeats until the status shows paper jam, scan
                    ' operation failed and scan ready all set at once. Only then is the error
                    ' cleared. For cards, the message is shown once and the error is cleared right
                    ' after it.
                    If m_objConfigData.nRadio_ScanningMedia = 0 Then
                        ' Repeat the message until the device status allows to continue.
                        While True
                            ShowMessage("Paper jam occurred." & vbCrLf & _
                            "Remove jammed paper and then click OK.", "Paper Jam Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            m_objDriverControl.GetDeviceStatus(Status)
                            If (Status And Epson.Bank.Driver.ASB.ASB_PAPER_JAM) = Epson.Bank.Driver.ASB.ASB_PAPER_JAM AndAlso _
                                 ((Status And Epson.Bank.Driver.ASB.ASB_SCAN_OPERATION_FAILED) = _
                                            Epson.Bank.Driver.ASB.ASB_SCAN_OPERATION_FAILED) AndAlso _
                               ((Status And Epson.Bank.Driver.ASB.ASB_SCAN_READY) = Epson.Bank.Driver.ASB.ASB_SCAN_READY) Then
                                Exit While
                            Else
                                Continue While
                            End If
                        End While
                        m_objDriverControl.CancelError()
                    Else
                        ShowMessage("Paper jam occurred." & vbCrLf & _
                        "Remove jammed paper and then click OK.", "Paper Jam Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        m_objDriverControl.CancelError()
                    End If
                Case Epson.Bank.Driver.ErrorCode.ERR_ACCESS
                    ShowErrorMessage(errResult)
                    m_objDriverControl.CancelError()
                ' No message and no CancelError are given here. CallbackProcMicr reports the MICR
                ' error in the MICR text box through DisplayMicrText.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_NODATA
                    'This error is displayed by CallbackProcMicr()
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_BADDATA
                    'This error is displayed by CallbackProcMicr()
                Case Epson.Bank.Driver.ErrorCode.ERR_SCN_IQA
                    ' This branch shows its own text and does not call CancelError. The IQA
                    ' details are fetched by CallbackProcIqa when IQA detection is on.
                    ShowMessage("It did not pass in IQA test.", "ERR_SCN_IQA(-1120)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case Else
                    ShowErrorMessage(errResult)
                    m_objDriverControl.CancelError()
            End Select
        End Sub

        '-------------------------------------------------------------------------
        '   Callback procedures
        '-------------------------------------------------------------------------
        '/// <summary>
        '/// This callback procedure displays the 
        '/// m_Image4Front200BW, m_Image4Back200BW, m_Image4Front100GS and m_Image4Front100UV.
        '/// </summary>
        '/// <remarks>
        '/// This callback procedure displays the 
        '/// m_Image4Front200BW, m_Image4Back200BW, m_Image4Front100GS and m_Image4Front100UV.
        '/// This callback is called when the image of the document is acquired.
        '/// </remarks>
        Private Sub DisplayImageDataImpl()
            If Me.InvokeRequired Then
                ' BeginInvoke only posts the redraw and returns at once, so painting never holds
                ' up the driver thread. The bitmap fields are read when the UI thread handles the
                ' message, and by then a later callback may have replaced them.
                Me.BeginInvoke(DisplayImageData)
                Exit Sub
            End If
            ' Front200BW
            DrawImage(stImage4Front200BW, m_Image4Front200BW)
            ' Front100UV
            DrawImage(stImage4Front100UV, m_Image4Front100UV)
            ' Back200BW
            DrawImage(stImage4Back200BW, m_Image4Back200BW)
            ' Front100GS
            DrawImage(stImage4Front100GS, m_Image4Front100GS)

            ' Refresh paints all four boxes at once instead of waiting for a later paint.
            Me.Refresh()
        End Sub

        '/// <summary>
        '/// This callback procedure acquires the front 200BW image,
        '/// the front 100GS image, and the back 200BW image.
        '/// Besides, In order to display this application, this function calls 
        '/// DisplayImageData().
        '/// </summary>
        Private Sub CallbackProcImage1()
            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            ' The save setting is read once, so every image in this callback is either saved or
            ' skipped together.
            Dim bSave As Boolean = m_objConfigData.bCheck_Scan_SaveFile

            ' For checks, the front and back are fetched at 200 dpi black-and-white and the third
            ' image at 100 dpi. For cards, 300 dpi full-color images go into the same fields, and
            ' UpdateControls relabels the boxes to match the media.
            If m_objConfigData.nRadio_ScanningMedia = 0 Then
                UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_GRAYSCALE, Epson.Bank.Driver.MfScanDpi.DPI200, Epson.Bank.Driver.ColorDepth.COLORDEPTH_BLACKWHITE, m_Image4Front200BW, bSave)
                UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_BACK, Epson.Bank.Driver.ImageType.IMAGETYPE_GRAYSCALE, Epson.Bank.Driver.MfScanDpi.DPI200, Epson.Bank.Driver.ColorDepth.COLORDEPTH_BLACKWHITE, m_Image4Back200BW, bSave)
                ' MergeUV 1 stores an infrared image in the grayscale slot and MergeUV 2 stores a
                ' UV-merged image, both only when UV light is supported. In every other case plain
                ' grayscale is fetched.
                If (m_objConfigData.nCombo_Scan_MergeUV = 1) AndAlso (m_objConfigData.bIsUVLightSupported = True) Then
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_INFRARED, Epson.Bank.Driver.MfScanDpi.DPI100, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100GS, bSave)
                ElseIf (m_objConfigData.nCombo_Scan_MergeUV = 2) AndAlso (m_objConfigData.bIsUVLightSupported = True) Then
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_ULTRAVIOLET_MERGE, Epson.Bank.Driver.MfScanDpi.DPI100, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100GS, bSave)
                Else
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_GRAYSCALE, Epson.Bank.Driver.MfScanDpi.DPI100, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100GS, bSave)
                End If
            Else
                UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_GRAYSCALE, Epson.Bank.Driver.MfScanDpi.DPI300, Epson.Bank.Driver.ColorDepth.COLORDEPTH_FULLCOLOR, m_Image4Front200BW, bSave)
                UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_BACK, Epson.Bank.Driver.ImageType.IMAGETYPE_GRAYSCALE, Epson.Bank.Driver.MfScanDpi.DPI300, Epson.Bank.Driver.ColorDepth.COLORDEPTH_FULLCOLOR, m_Image4Back200BW, bSave)
                ' The card branch has no case for MergeUV 2, so that value fetches plain grayscale
                ' here.
                If (m_objConfigData.nCombo_Scan_MergeUV = 1) AndAlso (m_objConfigData.bIsUVLightSupported = True) Then
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_INFRARED, Epson.Bank.Driver.MfScanDpi.DPI300, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100GS, bSave)
                Else
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_GRAYSCALE, Epson.Bank.Driver.MfScanDpi.DPI300, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100GS, bSave)
                End If
            End If

            ' This runs even when some fetches failed. A failed fetch leaves its field unchanged,
            ' and UpdateImageData has already shown the error.
            DisplayImageData()
        End Sub
        '/// <summary>
        '/// This callback procedure acquires the front 100UV image.
        '/// Besides, In order to display this application, this function calls 
        '/// DisplayImageData().
        '/// </summary>
        Private Sub CallbackProcImage2()
            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            Dim bSave As Boolean = m_objConfigData.bCheck_Scan_SaveFile

            If m_objConfigData.nRadio_ScanningMedia = 0 Then
                ' The UV image is fetched only when UV light is supported. Without it, the field
                ' keeps its cleared value and UpdateControls hides the UV box.
                If (m_objConfigData.bIsUVLightSupported = True) Then
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_ULTRAVIOLET, Epson.Bank.Driver.MfScanDpi.DPI100, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100UV, bSave)
                End If
            Else
                If (m_objConfigData.bIsUVLightSupported = True) Then
                    UpdateImageData(Epson.Bank.Driver.ScanSide.SCAN_SIDE_FRONT, Epson.Bank.Driver.ImageType.IMAGETYPE_ULTRAVIOLET, Epson.Bank.Driver.MfScanDpi.DPI100, Epson.Bank.Driver.ColorDepth.COLORDEPTH_GRAYSCALE, m_Image4Front100UV, bSave)
                End If
            End If

            DisplayImageData()
        End Sub

        '/// <summary>
        '/// This callback procedure dislays the MICR text data in case of successing to
        '/// acquire the MICR text.
        '/// </summary>
        '/// <remarks>
        '/// This callback procedure displays the MICR text, which is acquired by the
        '/// callback function GetMicr(), in the MICR text edit box.
        '/// </remarks>
        Private Sub CallbackProcMicr()
            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            Dim objMicrResult As New CMicrResult

            Dim errResult As Epson.Bank.Driver.ErrorCode = m_objDriverControl.GetMicr(objMicrResult)

            ' Display is posted to the UI thread, while the saving below runs on this callback
            ' thread. SaveMicrData writes nothing unless errResult is ERR_SUCCESS.
            DisplayMicrText(errResult, objMicrResult)

            ' Write files, when you check the SaveFile on the configuration and you can succeed in acquiring MICR data.
            If m_objConfigData.bCheck_MICR_SaveFile Then
                SaveMicrData(errResult, objMicrResult)
            End If
        End Sub

        Private Sub DisplayMicrTextImpl(ByVal errResult As Epson.Bank.Driver.ErrorCode, ByVal objMicrResult As CMicrResult)
            If Me.InvokeRequired Then
                ' The argument array must follow the order of DisplayMicrTextType: the error code
                ' first, then the MICR result. This call returns before the text box changes.
                Me.BeginInvoke(DisplayMicrText, New Object() {errResult, objMicrResult})
                Exit Sub
            End If

            ' On failure the box shows the label from GetErrorString, for example
            ' "ERR_MICR_NODATA(-1040)".
            If errResult = Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then

                edtMicrText.Text = objMicrResult.GetMicrStr()
            Else
                edtMicrText.Text = GetErrorString(errResult)
            End If
        End Sub

        '/// <summary>
        '/// This callback procedure monitors current status of device during his printing.
        '/// </summary>
        '/// <param name="unTransactionNumber">transaction number</param>
        '/// <remarks>
        '/// This callback procedure monitors current status of device during his printing.
        '/// </remarks>

        Private Sub CallbackProcPhysicalEndorse(ByVal unTransactionNumber As UInteger)
            If (m_objDriverControl Is Nothing) Then
                Exit Sub
            End If

            ' The transaction number from the driver is passed straight back. Failures are shown
            ' but not cleared with CancelError.
            Dim res As Epson.Bank.Driver.ErrorCode = m_objDriverControl.PhysicalEndorseFunction(unTransactionNumber)
            If res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                ShowErrorMessage(res)
            End If

        End Sub


        '/// <summary>
        '/// This callback procedure monitors current status of device during his endorsing.
        '/// </summary>
        '/// <param name="unTransactionNumber">transaction number</param>
        '/// <remarks>
        '/// This callback procedure monitors current status of device during his endorsing.
        '/// </remarks>
        Private Sub CallbackProcElectronicEndorse(ByVal unTransactionNumber As UInteger)
            If (m_objDriverControl Is Nothing) Then
                Exit Sub
            End If

            Dim res As Epson.Bank.Driver.ErrorCode = Epson.Bank.Driver.ErrorCode.ERR_SUCCESS
            ' As with the physical endorsement, a failure is shown but not cleared.
            res = m_objDriverControl.ElectronicEndorseFunction(unTransactionNumber)
            If res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                ShowErrorMessage(res)
            End If
        End Sub

        Private Sub CallbackProcIqa()
            Dim res As Epson.Bank.Driver.ErrorCode = Epson.Bank.Driver.ErrorCode.ERR_SUCCESS

            ' The IQA result is fetched only when IQA detection is turned on in the configuration.
            If Not m_objDriverControl Is Nothing AndAlso m_objConfigData.bCheck_IQA_Detect Then
                ' Define Iqa results from device

                Dim objIqaResult As New CIqaResult
                res = m_objDriverControl.GetIqaResult(objIqaResult)
                If res = Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then ' if the device does reply soon an answer of problem Iqa
                    ' This call runs on the thread that raised the callback; no Invoke is done
                    ' here.
                    m_IqaResultDlg.DisplayIqaResult(objIqaResult)
                Else
                    ShowErrorMessage(res)
                End If
            End If

        End Sub

        Private Sub CallbackProcConfirmation()
            DisplayConfirmationDialog()
        End Sub

        Private Sub DisplayConfirmationDialogImpl()
            If Me.InvokeRequired Then
                ' Invoke rather than BeginInvoke keeps the driver's confirmation callback blocked
                ' until the user closes the dialog and ConfirmationFunction returns. The driver
                ' therefore waits for the user's decision before it goes on with the document.
                Me.Invoke(DisplayConfirmationDialog)
                Exit Sub
            End If

            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            If m_objConfigData.bCheck_ConfirmationByUser Then
                Dim frmConfirmation As New ConfirmationForm

                frmConfirmation.StartPosition = FormStartPosition.CenterParent
                Dim res As DialogResult = frmConfirmation.ShowDialog(Me)
                ' If the user does not press OK, no confirmation parameters are sent and
                ' ConfirmationFunction is not called.
                If res = DialogResult.OK Then
                    Dim objOptionParam As New COptionParam

                    ' Default values 
                    objOptionParam.SetConfirmationEject(Epson.Bank.Driver.MfEject.OPT_COLLECT_POCKET)
                    objOptionParam.SetConfirmationCancel(Epson.Bank.Driver.MfProcessContinue.CONFIRMATION_VALUE_NG_DOCODE)


                    ' Converts ConfirmationData into COptionParam
                    Dim objConfirmationData As ConfirmationData = New ConfirmationData
                    frmConfirmation.GetConfirmationData(objConfirmationData)
                    ConvertConfirmationDataToOptionParam(objConfirmationData, objOptionParam)

                    Dim err As Epson.Bank.Driver.ErrorCode

                    ' The parameters must be set before ConfirmationFunction, which acts on them.
                    ' The result of SetConfirmationParam is not checked.
                    m_objDriverControl.SetConfirmationParam(objOptionParam)
                    err = m_objDriverControl.ConfirmationFunction()
                    If err <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                        ShowErrorMessage(err)
                    End If
                End If
                frmConfirmation.Dispose()
            End If
        End Sub

        '/// <summary>
        '/// This event procedure scans a check or a card according to the configuration.
        '/// </summary>
        '/// <param name="sender">Source control type object</param>
        '/// <param name="e">Supplementary information about the event</param>
        '/// <remarks>
        '/// This event procedure scans a check or a card according to the configuration.
        '/// </remarks>
        Private Sub btnScan_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            If (m_objDriverControl Is Nothing) Then
                Exit Sub
            End If

            ' Old pictures and MICR text are cleared first, so images from the previous document
            ' are not shown next to the new ones.
            ClearImage()
            edtMicrText.Text = ""

            ' A media index other than 0 or 1 starts nothing.
            If m_objConfigData.nRadio_ScanningMedia = 0 Then
                ' Images and MICR text are not read from this call. They arrive later through the
                ' callbacks registered in InitializeDriver.
                Dim err As Epson.Bank.Driver.ErrorCode = m_objDriverControl.ScanCheck()

                If err <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                    ShowErrorMessage(err)
                    ' The error is cleared only after the user closes the message, because
                    ' ShowErrorMessage waits for that.
                    m_objDriverControl.CancelError()
                    'User cancels
                    Exit Sub
                End If
            ElseIf m_objConfigData.nRadio_ScanningMedia = 1 Then
                Dim err As Epson.Bank.Driver.ErrorCode = m_objDriverControl.ScanCard()

                If err <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                    ShowErrorMessage(err)
                    m_objDriverControl.CancelError()
                    'User cancels
                    Exit Sub
                End If

            End If
        End Sub

        '/// <summary>
        '/// This event procedure closes the form and frees the resource.
        '/// </summary>
        '/// <param name="sender">Source control type object</param>
        '/// <param name="e">Supplementary information about the event</param>
        '/// <remarks>
        '/// This event procedure closes the form and frees the resource.
        '/// </remarks>
        Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            If (m_objDriverControl Is Nothing) Then
                Me.Close()
                Exit Sub
            End If

            Dim res As Epson.Bank.Driver.ErrorCode = m_objDriverControl.ExitDevice()
            If res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                ShowErrorMessage(res)
            End If

            Me.Close()
        End Sub

        '/// <summary>
        '/// This event procedure cancels the scanning.
        '/// </summary>
        '/// <param name="sender">Source control type object</param>
        '/// <param name="e">Supplementary information about the event</param>
        '/// <remarks>
        '/// This event procedure cancels the scanning.
        '/// </remarks>
        Private Sub btnScanCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If (m_objDriverControl Is Nothing) Then
                Exit Sub
            End If

            Dim res As Epson.Bank.Driver.ErrorCode = m_objDriverControl.CancelScan()
            If res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                ' The flag is set before the message so that ERR_WITHOUT_CB is explained as
                ' "scanner is not in operation" rather than as a missing callback, and is reset
                ' after it whatever the code, so no later message reads it.
                m_bScanCancelError = True
                ShowErrorMessage(res)
                m_bScanCancelError = False
                m_objDriverControl.CancelError()
            End If
        End Sub

        '/// <summary>
        '/// This event procedure manages a "ConfigureForm" object and acquires the 
        '/// configuration data after terminating the form.
        '/// </summary>
        '/// <param name="sender">Source control type object</param>
        '/// <param name="e">Supplementary information about the event</param>
        '/// <remarks>
        '/// This event procedure manages a "ConfigureForm" object and acquires the
        '/// configuration data after terminating the form.
        '/// </remarks>
        Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim configForm As New ConfigureForm
            configForm.SetConfigData(m_objConfigData)

            Dim res As DialogResult = configForm.ShowDialog(Me)
            ' Nothing below runs unless the dialog returns OK.
            If res = DialogResult.OK Then
                ' Gets configuration data from configuration parameters.
                configForm.GetConfigData(m_objConfigData)

                ' Sets the scan parameter from "m_objConfigdata".
                Dim objScanParam As New CScanParam
                ' Each parameter object starts fresh, so only the fields its converter sets come
                ' from the configuration; the rest keep the new object's defaults. m_objConfigData
                ' is updated above even when there is no driver object.
                ConvertConfigDataToScanParam(m_objConfigData, objScanParam)
                ' Set scan parameter.
                If m_objDriverControl IsNot Nothing Then
                    m_objDriverControl.SetScanParam(objScanParam)
                End If

                ' Set micr parameter.
                Dim objMicrParam As New CMicrParam
                ConvertConfigDataToMicrParam(m_objConfigData, objMicrParam)
                ' Set MICR Magnetic Code reader parameter.
                If m_objDriverControl IsNot Nothing Then
                    m_objDriverControl.SetMicrParam(objMicrParam)
                End If

                ' Converts configuration data into CEndorseParam object.
                Dim objEndorseParam As New CEndorseParam
                ConvertConfigDataToEndorseParam(m_objConfigData, objEndorseParam)
                ' Set Endorse parameters.
                If m_objDriverControl IsNot Nothing Then
                    m_objDriverControl.SetEndorseParam(objEndorseParam)
                End If

                ' Set Option parameters.
                Dim objOptionParam As New COptionParam
                ' The confirmation eject and cancel values are not set here.
                ' DisplayConfirmationDialogImpl sends them for each document.
                ConvertConfigDataToOptionParam(m_objConfigData, objOptionParam)
                If m_objDriverControl IsNot Nothing Then
                    m_objDriverControl.SetOptionParam(objOptionParam)
                End If

                ' Set IQA parameters.
                Dim objIqaParam As New CIqaParam
                ConvertConfigDataToIqaParam(m_objConfigData, objIqaParam)
                If m_objDriverControl IsNot Nothing Then
                    m_objDriverControl.SetIqaParam(objIqaParam)
                End If

                ' This relabels the image boxes for the new media and MergeUV setting, and passes
                ' the driver's IQA settings to the IQA dialog.
                UpdateControls()
            End If
            configForm.Dispose()
        End Sub

        '/// <summary>
        '/// This event procedure executes the MICR cleaning.
        '/// </summary>
        '/// <param name="sender">Source control type object</param>
        '/// <param name="e">Supplementary information about the event</param>
        '/// <remarks>
        '/// This event procedure executes the MICR cleaning.
        '/// </remarks>
        Private Sub btnMicrCleaning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            Dim res As Epson.Bank.Driver.ErrorCode = m_objDriverControl.CleaningMicr()

            If res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                ShowErrorMessage(res)
                m_objDriverControl.CancelError()
            End If
        End Sub

        Private Sub btnIqaResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The dialog is Nothing when Load ended before it was created.
            If m_IqaResultDlg Is Nothing Then
                Exit Sub
            End If

            ' Show the corresponding IQA error dialog.
            If m_IqaResultDlg.Visible = False Then
                m_IqaResultDlg.StartPosition = FormStartPosition.Manual
                m_IqaResultDlg.Left = Me.Right
                ' The dialog is placed against the right edge of this form and centred vertically
                ' on it, using integer division. Example: Top 100, Height 430 and dialog Height
                ' 300 give Top = 100 + 130 \ 2 = 165.
                m_IqaResultDlg.Top = Me.Top + (Me.Height - m_IqaResultDlg.Height) \ 2
                m_IqaResultDlg.Show()
            Else
                m_IqaResultDlg.Hide()
            End If
        End Sub
#End Region

#Region " General events "
        '-------------------------------------------------------------------------
        '   General events
        '-------------------------------------------------------------------------
        '/// <summary>
        '/// This callback procedure is called to initialize the driver until it
        '/// is connected to TM-S.
        '/// </summary>
        '/// <returns>"true": success, "false": failure</returns>
        '/// <remarks>
        '/// When initialization of the driver fails since TM-S is off or off-line,
        '/// this function displays the error information with the callback function
        '/// ShowMessage(), and tries to initialize the driver until it is successfully
        '/// initialized.
        '/// </remarks>
        Private Function InitializeDriver() As Boolean
            If m_objDriverControl Is Nothing Then
                Return False
            End If

            Dim errText As String = Nothing
            Dim selected As DialogResult = DialogResult.None
            Dim res As Epson.Bank.Driver.ErrorCode = Epson.Bank.Driver.ErrorCode.ERR_SUCCESS

            ' Initialize the driver.
            res = m_objDriverControl.InitDevice()

            ' Continue an initialization until it is successfully initialized or canceled.
            Do While res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS
                ' A missing driver module gets its own text. Every other code is shown as a
                ' communication problem, with the name from GetErrorString as the caption.
                If res = Epson.Bank.Driver.ErrorCode.ERR_DLL_NOT_FOUND Then
                    ' Get error info.
                    selected = ShowMessage("Failed to load a module." & vbCrLf & _
                    "Please make sure the driver is installed.", "Fail to Load Module", _
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                Else
                    ' Get error info.
                    errText = GetErrorString(res)
                    selected = ShowMessage("Cannot communicate with the scanner." & vbCrLf & _
                    "Make sure the scanner is connected and is powered on.", errText, MessageBoxButtons.OKCancel, _
                    MessageBoxIcon.Error)
                End If

                ' Any answer other than OK, including closing the box, ends the retries with
                ' False. OK calls InitDevice again, and the loop checks the new result.
                If selected = DialogResult.OK Then
                    res = m_objDriverControl.InitDevice()
                Else
                    ' User clicked "Cancel", then stop to initialize.
                    Return False
                End If
            Loop

            ' The endorse file is loaded only after InitDevice succeeds. Every outcome other than
            ' ERR_SUCCESS returns False, so Load closes the form instead of running without the
            ' file.
            res = m_objDriverControl.LoadEndorseFile()

            Select Case res
                Case Epson.Bank.Driver.ErrorCode.ERR_SUCCESS
                    ' success
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_FOUND
                    ShowMessage("Failed to open ini file. " & vbCrLf & _
                                                "Please put it in the same folder the executable file is located.", "ERR_NOT_FOUND (-220)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_FILEOPEN
                    ShowMessage("Failed to open bmp file. " & vbCrLf & _
                                                    "Please put it in the same folder the executable file is located.", "ERR_IMAGE_FILEOPEN(-230)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_FILEREAD
                    ShowMessage("Failed to open bmp file. " & vbCrLf & _
                                                                    "Please put it in the same folder the executable file is located.", "ERR_IMAGE_FILEREAD(-290)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Case Else
                    ShowErrorMessage(res)
                    Return False
            End Select


            ' Set device information.
            m_objDriverControl.SetProcessErrorCallback(AddressOf CallbackProcProcessError)
            ' Callbacks are registered only once the device and the endorse file are ready. The
            ' first image callback fills the front, back and grayscale images; the second fills
            ' only the UV image.
            m_objDriverControl.SetImageCallback(AddressOf CallbackProcImage1, AddressOf CallbackProcImage2)
            m_objDriverControl.SetMicrCallback(AddressOf CallbackProcMicr)
            m_objDriverControl.SetPhysicalEndorseCallback(AddressOf CallbackProcPhysicalEndorse)
            m_objDriverControl.SetElectronicEndorseCallback(AddressOf CallbackProcElectronicEndorse)
            m_objDriverControl.SetIqaCallback(AddressOf CallbackProcIqa)
            m_objDriverControl.SetConfirmationCallback(AddressOf CallbackProcConfirmation)

            ' The capability flags are stored before the scan parameters below are set.
            ' UpdateControls, ConvertConfigDataToScanParam and both image callbacks branch on
            ' these flags.
            m_objConfigData.bIsScanningCardIR1PassSupported = m_objDriverControl.IsScanningCardIR1PassSupported()
            m_objConfigData.bIsUVLightSupported = m_objDriverControl.IsUVLightSupported()

            Dim objScanParam As New CScanParam
            ' The driver's current scan parameters are read first and only the light source is
            ' changed. SetScanParam below therefore sends the other settings back as they were
            ' read. Without UV light, the grayscale and IR flags are combined with Or.
            m_objDriverControl.GetScanParam(objScanParam)
            If m_objConfigData.bIsUVLightSupported Then
                objScanParam.SetLightSourceToScan(Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_DEFAULT)
            Else
                objScanParam.SetLightSourceToScan(Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_GRAYSCALE Or _
                                                  Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_IR)
            End If

            m_objDriverControl.SetScanParam(objScanParam)

            Return True
        End Function

        '/// <summary>
        '/// This callback procedure is called to terminate the driver when the
        '/// driver is successfully initialized.
        '/// </summary>
        '/// <returns>"Epson.Bank.Driver.ErrorCode" object</returns>
        '/// <remarks>
        '/// When termination of the driver fails for some reason, the error
        '/// information is passed to the caller.
        '/// </remarks>
        Private Function TerminateDriver() As Epson.Bank.Driver.ErrorCode
            ' With no driver object there is nothing to exit, so ERR_NO_MEMORY is returned and the
            ' caller shows it as an error.
            If m_objDriverControl Is Nothing Then
                Return Epson.Bank.Driver.ErrorCode.ERR_NO_MEMORY
            End If

            Dim errResult As Epson.Bank.Driver.ErrorCode

            ' Terminate the driver.
            errResult = m_objDriverControl.ExitDevice()
            If errResult <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                Return errResult
            End If

            Return errResult
        End Function

        '/// <summary>
        '/// This callback procedure display a message dialog box.
        '/// </summary>
        '/// <param name="text">Message string to be displayed in the dialog box </param>
        '/// <param name="caption">Dialog box title</param>
        '/// <param name="buttons">Dialog box style</param>
        '/// <param name="icon">icons</param>
        '/// <returns>Combination of dialog buttons and user action</returns>
        '/// <remarks>
        '/// This callback procedure forward a message string to 
        '/// "System.Windows.Forms.MessageBox.Show()",
        '/// and display a dialog box.
        '/// </remarks>
        Private Function ShowMessageImpl(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            If Me.InvokeRequired Then
                ' Invoke runs this same method again on the UI thread, where InvokeRequired is
                ' False, and returns its DialogResult to the worker thread. The retry loop in
                ' InitializeDriver depends on getting the button that was actually pressed.
                Return CType(Me.Invoke(ShowMessage, New Object() {text, caption, buttons, icon}), DialogResult)
            End If
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        '/// <summary>
        '/// This callback procedure display a error informaiton dialog box.
        '/// </summary>
        '/// <param name="errResult">error information</param>
        '/// <remarks>
        '/// This callback procedure display a error informaiton dialog box.
        '/// Please cancel the error information by CancelError, if it calls
        '/// this callback procedure.
        '/// </remarks>
        Private Sub ShowErrorMessageImpl(ByVal errResult As Epson.Bank.Driver.ErrorCode)
            If Me.InvokeRequired Then
                ' Invoke waits until the user closes the message box. A caller on a driver thread
                ' therefore runs its following CancelError only after the error has been seen.
                Me.Invoke(ShowErrorMessage, New Object() {errResult})
                Exit Sub
            End If
            Select Case errResult
                ' Undefined parameter
                Case Epson.Bank.Driver.ErrorCode.ERR_TYPE
                    MessageBox.Show("Undefined parameter.", "ERR_TYPE (-10)", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The port is already used.
                Case Epson.Bank.Driver.ErrorCode.ERR_OPENED
                    MessageBox.Show("The port is already used by the other application." & vbCrLf & " Close the application.", _
                                "ERR_OPENED (-20)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'The device is off or not connected.
                Case Epson.Bank.Driver.ErrorCode.ERR_NO_PRINTER
                    MessageBox.Show("Device is powered off or is not connected.." & vbCrLf & " Check the device status.", _
                                    "ERR_NO_PRINTER (-30)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The USB driver is not compatible.
                Case Epson.Bank.Driver.ErrorCode.ERR_NO_TARGET
                    MessageBox.Show("The installed USB driver is not supported." & vbCrLf & "Install the correct driver.", _
                                    "ERR_NO_TARGET(-40)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Memory is insufficient.
                Case Epson.Bank.Driver.ErrorCode.ERR_NO_MEMORY
                    MessageBox.Show("Insufficient memory." & vbCrLf & " Close other applications or add more memory.", _
                                    "ERR_NO_MEMORY (-50)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The handle is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_HANDLE
                    MessageBox.Show("The handle parameter is incorrect." & vbCrLf & " Ensure the handle parameter is the return value of BiOpenMonPrinter.", _
                                    "ERR_HANDLE (-60)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Timeout
                Case Epson.Bank.Driver.ErrorCode.ERR_TIMEOUT
                    MessageBox.Show("API is not finished correctly." & vbCrLf & " Check the device status.", _
                                    "ERR_TIMEOUT (-70)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Cannot access to the device.
                Case Epson.Bank.Driver.ErrorCode.ERR_ACCESS
                    MessageBox.Show("Accessing device is not possible." & vbCrLf & " The device is used by another application." & vbCrLf & "Close other applications and try again.", _
                                    "ERR_ACCESS (-80)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Parameter is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_PARAM
                    MessageBox.Show("Incorrect parameter.", "ERR_PARAM (-90)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' NOT supported.
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_SUPPORT
                    MessageBox.Show("This API is not available." & vbCrLf & " Ensure BiESCNEnable is called.", _
                                    "ERR_NOT_SUPPORT (-100)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The device is offline.
                Case Epson.Bank.Driver.ErrorCode.ERR_OFFLINE
                    MessageBox.Show("The device is offline." & vbCrLf & " Check the device status and try again.", _
                                    "ERR_OFFLINE (-110)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The device is not EPSON device.
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_EPSON
                    MessageBox.Show("The device is not EPSON product.", "ERR_NOT_EPSON (-120)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The callback is not registered.
                Case Epson.Bank.Driver.ErrorCode.ERR_WITHOUT_CB
                    ' This code has two meanings here. After a failed CancelScan it means no scan
                    ' was running; otherwise it means no callback is registered.
                    If m_bScanCancelError Then
                        ' display ErrorMessage for ScanCancel
                        MessageBox.Show("The scanner is not in operation." & vbCrLf & " Call it while the scanner is scanning.", "ERR_WITHOUT_CB (-130)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        m_bScanCancelError = False
                    Else
                        MessageBox.Show("The callback is not registered.", "ERR_WITHOUT_CB (-130)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    ' Buffer is insufficient.
                Case Epson.Bank.Driver.ErrorCode.ERR_BUFFER_OVER_FLOW
                    MessageBox.Show("Insufficient memory.", "ERR_BUFFER_OVER_FLOW (-140)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Registry information is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_REGISTRY
                    MessageBox.Show("Incorrect registry information.. " & vbCrLf & "Reinstall the driver.", "ERR_REGISTRY (-150)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Paper insertion is timeout.
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPERINSERT_TIMEOUT
                    MessageBox.Show("Paper insertion timeout." & vbCrLf & "Insert the paper and try again.", "ERR_PAPERINSERT_TIMEOUT (-300)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Other API is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_FUNCTION
                    MessageBox.Show("Another API is running." & vbCrLf & " Retry after it completed.", "ERR_EXEC_FUNCTION (-310) ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' MICR reading is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_MICR
                    MessageBox.Show("Cannot execute because MICR reading is in progress." & vbCrLf & "Try again when it is completed.", "ERR_EXEC_MICR (-320)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Image scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN
                    MessageBox.Show("Cannot execute because scanning is in progress." & vbCrLf & "Try again when it is completed.", "ERR_EXEC_SCAN (-330)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Device is resetting.
                Case Epson.Bank.Driver.ErrorCode.ERR_RESET
                    MessageBox.Show("The device is being reset." & vbCrLf & " Try again after the reset is completed.", "ERR_RESET(-400)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Reading operation was cancelled.
                Case Epson.Bank.Driver.ErrorCode.ERR_ABORT
                    MessageBox.Show("Reading operation is canceled.", "ERR_ABORT (-430)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' MICR reading failed.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR
                    MessageBox.Show("MICR reading failed.", "ERR_MICR (-440)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Image scanning failed.
                Case Epson.Bank.Driver.ErrorCode.ERR_SCAN
                    MessageBox.Show("Image scanning failed.", "ERR_SCAN (-450)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Too many lines to print.
                Case Epson.Bank.Driver.ErrorCode.ERR_LINE_OVERFLOW
                    MessageBox.Show("Too many lines to print. " & vbCrLf & " Reduce the lines.", "ERR_LINE_OVERFLOW (-460)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Double feed is detected.
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_PILED
                    MessageBox.Show("Double feed is detected.", "ERR_PAPER_PILED(-1010)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Document jam occurs.
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_JAM
                    MessageBox.Show("Paper jam occurred." & vbCrLf & " Operation is canceled.", "ERR_PAPER_JAM(-1020)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Cover open
                Case Epson.Bank.Driver.ErrorCode.ERR_COVER_OPEN
                    MessageBox.Show("Cover open." & vbCrLf & " Operation is canceled.", "ERR_COVER_OPEN(-1030)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' MICR data does not exist.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_NODATA
                    MessageBox.Show("No MICR data.", "ERR_MICR_NODATA(-1040)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' MICR data is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_BADDATA
                    MessageBox.Show("MICR data is incorrect.", "ERR_MICR_BADDATA(-1050)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'Signal noise error
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_NOISE
                    MessageBox.Show("External noise error.", "ERR_MICR_NOISE(-1070)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Compression error
                Case Epson.Bank.Driver.ErrorCode.ERR_SCN_COMPRESS
                    MessageBox.Show("Image compressing error." & vbCrLf & "Processing is canceled.", "ERR_SCN_COMPRESS(-1080)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'Paper exists
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_EXIST
                    MessageBox.Show("Paper exists on the feed path. " & vbCrLf & "Remove the paper.", "ERR_PAPER_EXIST(-1090)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Paper insert error
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_INSERT
                    MessageBox.Show("Paper insertion error.", "ERR_PAPER_INSERT(-1100)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Continuous scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN_CHECK_CONTINUOUS
                    MessageBox.Show("Cannot execute because continuous scanning is in progress." & vbCrLf & " Try again when it is completed.", "ERR_EXEC_SCAN_CHECK_CONTINUOUS (-2000)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' One by one scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN_CHECK_ONEBYONE
                    MessageBox.Show("Cannot execute because one by one scanning is in progress." & vbCrLf & "Try again when it is completed.", "ERR_EXEC_SCAN_CHECK_ONEBYONE (-2010)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' ID card scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN_IDCARD
                    MessageBox.Show("Cannot execute because card scanning is in progress." & vbCrLf & " Try again when it is completed.", "ERR_EXEC_SCAN_IDCARD (-2020)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Execute printing on roll paper.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_PRINT_ROLLPAPER
                    MessageBox.Show("Cannot execute because another application is printing on roll paper." & vbCrLf & " Try again after printing is completed.", "ERR_EXEC_PRINT_ROLLPAPER (-2030)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Execute printing on cut sheet paper.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_PRINT_VALIDATION
                    MessageBox.Show("Cannot execute because another application is printing on cut sheet paper." & vbCrLf & " Try again after printing is completed.", "ERR_EXEC_PRINT_VALIDATION (-2040)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Failed to start a thread.
                Case Epson.Bank.Driver.ErrorCode.ERR_THREAD
                    MessageBox.Show("Failed to start a thread.", "ERR_THREAD (-420)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Failed to open a file.
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_FILEOPEN
                    MessageBox.Show("Failed to open a file." & vbCrLf & "Check file path or authority.", "ERR_IMAGE_FILEOPEN(-230)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Specified file format does not exist.
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_UNKNOWNFORMAT
                    MessageBox.Show("Specified file format is incorrect." & vbCrLf & "Set correct file format.", "ERR_IMAGE_UNKNOWNFORMAT(-240)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Cannot print in the specified size.
                Case Epson.Bank.Driver.ErrorCode.ERR_SIZE
                    MessageBox.Show("Cannot print in specified size." & vbCrLf & "Set printing area correctly.", "ERR_SIZE(-1000)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'Failure of a specified data access 
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_FOUND
                    MessageBox.Show("Data not found.", "ERR_NOT_FOUND (-220)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The acquisition processing of a card data was called without executing reading processing. 
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_EXEC
                    MessageBox.Show("Scanning is not started." & vbCrLf & " Try again.", "ERR_NOT_EXEC (-470)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'Failure of BARCODE reading
                Case Epson.Bank.Driver.ErrorCode.ERR_BARCODE_NODATA
                    MessageBox.Show("Failed to detect barcode.", "ERR_BARCODE_NODATA(-1130)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'Failure of parsing
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_PARSE
                    MessageBox.Show("Failed to parse the MICR strings.", "ERR_MICR_PARSE(-1060)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Epson.Bank.Driver.ErrorCode.ERR_SCN_IQA
                    MessageBox.Show("It did not pass in IQA test.", "ERR_SCN_IQA(-1120)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Epson.Bank.Driver.ErrorCode.ERR_PRINT_DATA_LENGTH_EXCEED
                    MessageBox.Show("Printing data length exceeds the paper size.", "ERR_PRINT_DATA_LENGTH_EXCEED(-1180)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Epson.Bank.Driver.ErrorCode.ERR_PRINT_DATA_UNRECEIVE
                    MessageBox.Show("Printing data is not received.", "ERR_PRINT_DATA_UNRECEIVE(-1190)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Epson.Bank.Driver.ErrorCode.ERR_INK_STATUS
                    MessageBox.Show("Ink is low." & vbLf & "Replace the ink cartridge.", "ERR_INK_STATUS(-1200)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_FILEREAD
                    MessageBox.Show("Image file read error.", "ERR_IMAGE_FILEREAD(-290)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Codes not listed are shown by enum name, or by number when the value has no
                ' name.
                Case Else
                    MessageBox.Show(errResult.ToString(), "ERR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select

            Return
        End Sub

        '/// <summary>
        '/// This function converts the error code into an error information string.
        '/// </summary>
        '/// <param name="errResultCode">error code</param>
        '/// <returns>error information string</returns>
        '/// <remarks>
        '/// This function converts the error code into an error information string.
        '/// </remarks>
        Private Function GetErrorString(ByVal errResultCode As Epson.Bank.Driver.ErrorCode) As String
            ' These labels also appear in the MICR text box and on the MicrResult line of saved
            ' files, so changing one changes that output too.
            Select Case errResultCode
                ' normal end
                Case Epson.Bank.Driver.ErrorCode.ERR_SUCCESS
                    Return "SUCCESS"
                    ' Undefined parameter
                Case Epson.Bank.Driver.ErrorCode.ERR_TYPE
                    Return "ERR_TYPE (-10)"
                    ' The port is already used.
                Case Epson.Bank.Driver.ErrorCode.ERR_OPENED
                    Return "ERR_OPENED (-20)"
                    ' The device is off or not connected.
                Case Epson.Bank.Driver.ErrorCode.ERR_NO_PRINTER
                    Return "ERR_NO_PRINTER (-30)"
                    ' The USB driver is not compatible.
                Case Epson.Bank.Driver.ErrorCode.ERR_NO_TARGET
                    Return "ERR_NO_TARGET(-40)"
                    ' Memory is insufficient.
                Case Epson.Bank.Driver.ErrorCode.ERR_NO_MEMORY
                    Return "ERR_NO_MEMORY (-50)"
                    ' The handle is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_HANDLE
                    Return "ERR_HANDLE (-60)"
                    ' Timeout
                Case Epson.Bank.Driver.ErrorCode.ERR_TIMEOUT
                    Return "ERR_TIMEOUT (-70)"
                    ' Cannot access to the device.
                Case Epson.Bank.Driver.ErrorCode.ERR_ACCESS
                    Return "ERR_ACCESS (-80)"
                    ' Parameter is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_PARAM
                    Return "ERR_PARAM (-90)"
                    ' NOT supported.
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_SUPPORT
                    Return "ERR_NOT_SUPPORT (-100)"
                    ' The device is offline.
                Case Epson.Bank.Driver.ErrorCode.ERR_OFFLINE
                    Return "ERR_OFFLINE (-110)"
                    ' The device is not EPSON device.
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_EPSON
                    Return "ERR_NOT_EPSON (-120)"
                    ' The callback is not registered.
                Case Epson.Bank.Driver.ErrorCode.ERR_WITHOUT_CB
                    Return "ERR_WITHOUT_CB (-130)"
                    ' Buffer is insufficient.
                Case Epson.Bank.Driver.ErrorCode.ERR_BUFFER_OVER_FLOW
                    Return "ERR_BUFFER_OVER_FLOW (-140)"
                    ' Registry information is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_REGISTRY
                    Return "ERR_REGISTRY (-150)"
                    ' Paper insertion is timeout.
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPERINSERT_TIMEOUT
                    Return "ERR_PAPERINSERT_TIMEOUT (-300)"
                    ' Other API is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_FUNCTION
                    Return "ERR_EXEC_FUNCTION (-310) "
                    ' MICR reading is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_MICR
                    Return "ERR_EXEC_MICR (-320)"
                    ' Image scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN
                    Return "ERR_EXEC_SCAN (-330)"
                    ' Device is resetting.
                Case Epson.Bank.Driver.ErrorCode.ERR_RESET
                    Return "ERR_RESET(-400)"
                    ' Reading operation was cancelled.
                Case Epson.Bank.Driver.ErrorCode.ERR_ABORT
                    Return "ERR_ABORT (-430)"
                    ' MICR reading failed.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR
                    Return "ERR_MICR (-440)"
                    ' Image scanning failed.
                Case Epson.Bank.Driver.ErrorCode.ERR_SCAN
                    Return "ERR_SCAN (-450)"
                    ' Too many lines to print.
                Case Epson.Bank.Driver.ErrorCode.ERR_LINE_OVERFLOW
                    Return "ERR_LINE_OVERFLOW (-460)"
                    ' Double feed is detected.
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_PILED
                    Return "ERR_PAPER_PILED(-1010)"
                    ' Document jam occurs.
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_JAM
                    Return "ERR_PAPER_JAM(-1020)"
                    ' Cover open
                Case Epson.Bank.Driver.ErrorCode.ERR_COVER_OPEN
                    Return "ERR_COVER_OPEN(-1030)"
                    ' MICR data does not exist.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_NODATA
                    Return "ERR_MICR_NODATA(-1040)"
                    ' MICR data is incorrect.
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_BADDATA
                    Return "ERR_MICR_BADDATA(-1050)"
                    'Signal noise error
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_NOISE
                    Return "ERR_MICR_NOISE(-1070)"
                    ' Compression error
                Case Epson.Bank.Driver.ErrorCode.ERR_SCN_COMPRESS
                    Return "ERR_SCN_COMPRESS(-1080)"
                    'Paper exists
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_EXIST
                    Return "ERR_PAPER_EXIST(-1090)"
                    ' Paper insert error
                Case Epson.Bank.Driver.ErrorCode.ERR_PAPER_INSERT
                    Return "ERR_PAPER_INSERT(-1100)"
                    ' Continuous scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN_CHECK_CONTINUOUS
                    Return "ERR_EXEC_SCAN_CHECK_CONTINUOUS (-2000)"
                    ' One by one scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN_CHECK_ONEBYONE
                    Return "ERR_EXEC_SCAN_CHECK_ONEBYONE (-2010)"
                    ' ID card scanning is executed.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_SCAN_IDCARD
                    Return "ERR_EXEC_SCAN_IDCARD (-2020)"
                    ' Execute printing on roll paper.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_PRINT_ROLLPAPER
                    Return "ERR_EXEC_PRINT_ROLLPAPER (-2030)"
                    ' Execute printing on cut sheet paper.
                Case Epson.Bank.Driver.ErrorCode.ERR_EXEC_PRINT_VALIDATION
                    Return "ERR_EXEC_PRINT_VALIDATION (-2040)"
                    ' Failed to start a thread.
                Case Epson.Bank.Driver.ErrorCode.ERR_THREAD
                    Return "ERR_THREAD (-420)"
                    ' Failed to open a file.
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_FILEOPEN
                    Return "ERR_IMAGE_FILEOPEN(-230)"
                    ' Specified file format does not exist.
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_UNKNOWNFORMAT
                    Return "ERR_IMAGE_UNKNOWNFORMAT(-240)"
                    ' Cannot print in the specified size.
                Case Epson.Bank.Driver.ErrorCode.ERR_SIZE
                    Return "ERR_SIZE(-1000)"
                    'Failure of a specified data access
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_FOUND
                    Return "ERR_NOT_FOUND (-220)"
                    ' The acquisition processing of a card data was called without executing reading processing. 
                Case Epson.Bank.Driver.ErrorCode.ERR_NOT_EXEC
                    Return "ERR_NOT_EXEC (-470)"
                    'Failure of BARCODE reading
                Case Epson.Bank.Driver.ErrorCode.ERR_BARCODE_NODATA
                    Return "ERR_BARCODE_NODATA(-1130)"
                    'Failure of parsing
                Case Epson.Bank.Driver.ErrorCode.ERR_MICR_PARSE
                    Return "ERR_MICR_PARSE(-1060)"
                Case Epson.Bank.Driver.ErrorCode.ERR_SCN_IQA
                    Return "ERR_SCN_IQA(-1120)"
                Case Epson.Bank.Driver.ErrorCode.ERR_PRINT_DATA_LENGTH_EXCEED
                    ' Printing data length exceeds the paper size.
                    Return "ERR_PRINT_DATA_LENGTH_EXCEED(-1180)"
                Case Epson.Bank.Driver.ErrorCode.ERR_PRINT_DATA_UNRECEIVE
                    ' Printing data is not received.
                    Return "ERR_PRINT_DATA_UNRECEIVE(-1190)"
                Case Epson.Bank.Driver.ErrorCode.ERR_INK_STATUS
                    Return "ERR_INK_STATUS(-1200)"
                Case Epson.Bank.Driver.ErrorCode.ERR_IMAGE_FILEREAD
                    Return "ERR_IMAGE_FILEREAD(-290)"
                Case Else
                    ' Codes not listed return the enum name, or the number when the value has no
                    ' name.
                    Return (errResultCode.ToString())
            End Select
        End Function

        '/// <summary>
        '/// This callback procedure reads the configuration data from the device into
        '/// the "StructByStep" object.
        '/// </summary>
        '/// <remarks>
        '/// This callback procedure reads the configuration data from the device into
        '/// the "StructByStep" object.
        '/// </remarks>
        Private Sub InitializeConfigData()
            ' This is called only from Load, after InitializeDriver has returned True.
            ' m_objDriverControl is therefore set, and the values below come from the device.
            If m_objConfigData Is Nothing Then
                Exit Sub
            End If

            ' Set for scan parameter.
            Dim objScanParam As New CScanParam
            m_objDriverControl.GetScanParam(objScanParam)
            ' Reading the device values here lets the configuration dialog start from the media
            ' and document count the driver holds.
            ConvertScanParamToConfigData(objScanParam, m_objConfigData)

            ' Set for micr parameters.
            Dim objMicrParam As New CMicrParam
            m_objDriverControl.GetMicrParam(objMicrParam)
            ConvertMicrParamToConfigData(objMicrParam, m_objConfigData)

            ' Converts the CEndorseParam object into the configuration data.
            Dim objEndorseParam As New CEndorseParam
            m_objDriverControl.GetEndorseParam(objEndorseParam)
            ConvertEndorseParamToConfigData(objEndorseParam, m_objConfigData)

            Dim objOptionParam As New COptionParam
            m_objDriverControl.GetOptionParam(objOptionParam)
            ConvertOptionParamToConfigData(objOptionParam, m_objConfigData)

            Dim objIqaParam As New CIqaParam
            m_objDriverControl.GetIqaParam(objIqaParam)
            ConvertIqaParamToConfigData(objIqaParam, m_objConfigData)
        End Sub

        '/// <summary>
        '/// This callback procedure sets the application information
        '/// (form title, control names).
        '/// </summary>
        '/// <remarks>
        '/// This callback procedure sets the application information
        '/// (form title, control names).
        '/// </remarks>
        Private Sub LoadResourceString()
            ' Set the title of this application.
            Me.Text = "TM-S Sample Program"

            ' Set the name of the button and the label on each control.
            ' Set the name of the "btnScan".
            btnScan.Text = "Scan"
            ' Set the name of the "btnScanCancel".
            btnScanCancel.Text = "Cancel"
            ' Set the name of the "btnExit".
            btnExit.Text = "Exit"
            ' Set the name of the "btnConfig".
            btnConfig.Text = "Configuration"
            ' Set the name of the "stMicrText".
            stMicrText.Text = "MICR"
            ' Set the name of the "btnMicrCleaning".
            btnMicrCleaning.Text = "MICR Cleaning"
        End Sub

        '/// <summary>
        '/// This callback procedure displays each control, which draws images 
        '/// and sets the image labels according to the scanning media.
        '/// </summary>
        '/// <remarks>
        '/// This callback procedure displays each control, which draws images 
        '/// and sets the image labels according to the scanning media.
        '/// </remarks>
        Private Sub UpdateControls()
            ' Set the visible property of the image control.
            stImage4Front200BW.Visible = True
            ' All boxes are made visible first. The UV box and its label are then shown or hidden
            ' by the UV flag below, so that flag decides their final state.
            stImage4Back200BW.Visible = True
            stImage4Front100UV.Visible = True
            stImage4Front100GS.Visible = True

            ' Set Visible property of the image text label.
            If m_objConfigData.bIsUVLightSupported = True Then
                stText4Front100UV.Show()
                stImage4Front100UV.Show()
            Else
                stText4Front100UV.Hide()
                stImage4Front100UV.Hide()
            End If

            ' The labels depend on the media. A value other than 0 or 1 leaves them as they were.
            Select Case m_objConfigData.nRadio_ScanningMedia
                Case 0
                    ' Change the name of the image text label.
                    stText4Front200BW.Text = "Front, 200DPI, B/W"
                    ' Any MergeUV value other than 0 gives the "UV merged" label.
                    If m_objConfigData.nCombo_Scan_MergeUV = 0 Then
                        stText4Front100GS.Text = "Front, 100DPI, Grayscale"
                    Else
                        ' Show the grayscale image merge into an UV or an IR image.
                        stText4Front100GS.Text = "Front, 100DPI, Grayscale, UV merged"
                    End If
                    stText4Back200BW.Text = "Back, 200DPI, B/W"
                    stText4Front100UV.Text = "Front, 100DPI, UV"
                Case 1
                    ' Change the name of the image text label.
                    stText4Front200BW.Text = "Front, 300DPI, Color"
                    If m_objConfigData.nCombo_Scan_MergeUV = 0 Then
                        stText4Front100GS.Text = "Front, 300DPI, Grayscale"
                    Else
                        ' Show the grayscale image merge into an UV or an IR image.
                        stText4Front100GS.Text = "Front, 300DPI, Grayscale, UV merged"
                    End If
                    stText4Back200BW.Text = "Back, 300DPI, Color"
                    stText4Front100UV.Text = "Front, 300DPI, UV"
            End Select


            ' The IQA settings are read back from the driver, not from m_objConfigData, so the
            ' dialog shows what the device holds. m_IqaResultDlg must already exist at this point.
            If Not m_objDriverControl Is Nothing Then
                Dim objIqaParam As New CIqaParam
                m_objDriverControl.GetIqaParam(objIqaParam)

                m_IqaResultDlg.UpdateControls(objIqaParam)
            End If

        End Sub

        '/// <summary>
        '/// This function converts the configuration data into "CScanParam" object.
        '/// </summary>
        '/// <param name="objConfigData">configuration data</param>
        '/// <param name="objScanParam">scan parameter</param>
        '/// <remarks>
        '/// This function converts the configuration data into "CScanParam" object.
        '/// </remarks>
        Private Sub ConvertConfigDataToScanParam(ByVal objConfigData As StructByStep, ByRef objScanParam As CScanParam)
            If (objScanParam Is Nothing) Then
                Exit Sub
            End If

            If (objConfigData Is Nothing) Then
                Exit Sub
            End If

            ' The light source depends on media and device support. Checks use the default flag
            ' with UV light, otherwise grayscale plus IR. Cards use IR plus RGB color only when
            ' both UV light and one-pass card IR are supported, otherwise key color.
            Select Case objConfigData.nRadio_ScanningMedia
                Case 0
                    objScanParam.SetScanMedia(Epson.Bank.Driver.ScanUnit.SCAN_ACTION_CHECK)
                    If m_objConfigData.bIsUVLightSupported Then
                        objScanParam.SetLightSourceToScan(Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_DEFAULT)
                    Else
                        objScanParam.SetLightSourceToScan(Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_GRAYSCALE Or _
                                                          Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_IR)
                    End If
                Case 1
                    objScanParam.SetScanMedia(Epson.Bank.Driver.ScanUnit.SCAN_ACTION_CARD)
                    If m_objConfigData.bIsUVLightSupported AndAlso _
                     m_objConfigData.bIsScanningCardIR1PassSupported Then
                        objScanParam.SetLightSourceToScan(Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_IR Or _
                                                          Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_RGB_COLOR)
                    Else
                        objScanParam.SetLightSourceToScan(Epson.Bank.Driver.ImageTypeOption.ASB_SC_FLAG_KEY_COLOR)
                    End If
            End Select


            ' The document count is passed through exactly as stored.
            objScanParam.SetNumberOfDocuments(objConfigData.byNumeric_NumberOfDocuments)
        End Sub

        '/// <summary>
        '/// This function converts the configuration data into "CMicrParam" object.
        '/// </summary>
        '/// <param name="objConfigData">configuration data</param>
        '/// <param name="objMicrParam">MICR Magnetic Code reader parameter</param>
        '/// <remarks>
        '/// This function converts the configuration data into "CMicrParam" object.
        '/// </remarks>
        Private Sub ConvertConfigDataToMicrParam(ByVal objConfigData As StructByStep, ByRef objMicrParam As CMicrParam)
            If (objMicrParam Is Nothing) Then
                Exit Sub
            End If

            If (objConfigData Is Nothing) Then
                Exit Sub
            End If

            ' A font index other than 0 or 1 leaves the font of the new CMicrParam unchanged.
            Select Case objConfigData.nRadio_MICRFont
                Case 0
                    objMicrParam.SetFont(Epson.Bank.Driver.MfMicrFont.MICR_E13B)
                Case 1
                    objMicrParam.SetFont(Epson.Bank.Driver.MfMicrFont.MICR_CMC7)
            End Select

            Select Case objConfigData.bCheck_MICR_ClearSpace
                Case False
                    objMicrParam.SetClearSpace(False)
                Case True
                    objMicrParam.SetClearSpace(True)
            End Select


            ' Parsing follows the MICR SaveFile box. SaveMicrData writes the parsed fields, such
            ' as account number and amount, only when that box is on.
            Select Case objConfigData.bCheck_MICR_SaveFile
                Case False
                    objMicrParam.SetParsing(False)
                Case True
                    objMicrParam.SetParsing(True)
            End Select

        End Sub

        '/// <summary>
        '/// This function converts the configuration data into "CEndorseParam" object.
        '/// </summary>
        '/// <param name="objConfigData">configuration data</param>
        '/// <param name="objEndorseParam">endorsement parameter</param>
        '/// <remarks>
        '/// This function converts the configuration data into "CEndorseParam" object.
        '/// </remarks>
        Private Sub ConvertConfigDataToEndorseParam(ByVal objConfigData As StructByStep, ByRef objEndorseParam As CEndorseParam)
            If objEndorseParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            ' Index 0 disables endorsement. Indices 1 and 2 both use the validation station and
            ' differ only in the payee flag. Index 3 selects roll paper and does not call
            ' SetEnableEndorsePrint.
            Select Case objConfigData.nRadio_PrintType
                ' No endorsement
                Case 0
                    objEndorseParam.SetEnableEndorsePrint(False)
                    objEndorseParam.SetEndorseType(Epson.Bank.Driver.PrintingStation.PRINT_STATION_VALIDATION)
                    ' Set the endorsement (Front)
                Case 1
                    objEndorseParam.SetEnableEndorsePrint(True)
                    objEndorseParam.SetEndorseType(Epson.Bank.Driver.PrintingStation.PRINT_STATION_VALIDATION)
                    objEndorseParam.SetPayeeEndorse(False)
                    ' Set the endorsement (back)
                Case 2
                    objEndorseParam.SetEnableEndorsePrint(True)
                    objEndorseParam.SetEndorseType(Epson.Bank.Driver.PrintingStation.PRINT_STATION_VALIDATION)
                    objEndorseParam.SetPayeeEndorse(True)
                ' ConvertEndorseParamToConfigData reads 3 back only when the enable flag is True.
                ' When the flag is False, any station reads back as 0.
                Case 3
                    objEndorseParam.SetEndorseType(Epson.Bank.Driver.PrintingStation.PRINT_STATION_ROLLPAPER)
            End Select
        End Sub

        '/// <summary>
        '/// This function converts the configuration data into "COptionParam" object.
        '/// </summary>
        '/// <param name="objConfigData">configuration data</param>
        '/// <param name="objOptionParam">option parameter</param>
        '/// <remarks>
        '/// This function converts the configuration data into "COptionParam" object.
        '/// </remarks>
        Private Sub ConvertConfigDataToOptionParam(ByVal objConfigData As StructByStep, ByRef objOptionParam As COptionParam)
            If (objOptionParam Is Nothing) Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            ' Sets the "EndorsePrintMode".
            Select Case objConfigData.nRadio_PrintMode
                Case 0
                    objOptionParam.SetEndorsePrintMode(Epson.Bank.Driver.MfEndorsePrintMode.ENDORSE_PRINTMODE_FULL)
                Case 1
                    objOptionParam.SetEndorsePrintMode(Epson.Bank.Driver.MfEndorsePrintMode.ENDORSE_PRINTMODE_ONCE)
            End Select

            Select Case objConfigData.bCheck_Endorsement_PrnDataUnreceiveCancel
                Case False
                    objOptionParam.SetPrnDataUnreceiveCancel(Epson.Bank.Driver.MfCancel.OPT_NG_DISABLED)
                Case True
                    objOptionParam.SetPrnDataUnreceiveCancel(Epson.Bank.Driver.MfCancel.OPT_NG_ENABLED)
            End Select

            ' Sets the "ActivationMode".
            Select Case objConfigData.nRadio_ActivationMode
                Case 0
                    objOptionParam.SetActivation(Epson.Bank.Driver.MfActivateMode.OPT_ACTIVATION_TEST)
                Case 1
                    objOptionParam.SetActivation(Epson.Bank.Driver.MfActivateMode.OPT_ACTIVATION_INVOICE)
            End Select

        End Sub

        '/// <summary>
        '/// This function converts the "CScanParam" object into the configuration data.
        '/// </summary>
        '/// <param name="objScanParam">scan parameter</param>
        '/// <param name="objConfigData">configuration data</param>
        '/// <remarks>
        '/// This function converts the "CScanParam" object into the configuration data.
        '/// </remarks>
        Private Sub ConvertScanParamToConfigData(ByVal objScanParam As CScanParam, ByRef objConfigData As StructByStep)
            If objScanParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If


            ' Sets the "ScanMedia".
            Select Case objScanParam.GetScanMedia()
                ' This is the inverse of the mapping in ConvertConfigDataToScanParam. Any other
                ' media value leaves the index unchanged.
                Case Epson.Bank.Driver.ScanUnit.SCAN_ACTION_CHECK
                    objConfigData.nRadio_ScanningMedia = 0
                Case Epson.Bank.Driver.ScanUnit.SCAN_ACTION_CARD
                    objConfigData.nRadio_ScanningMedia = 1
            End Select

            ' Sets the "NumberofDocuments".
            objConfigData.byNumeric_NumberOfDocuments = objScanParam.GetNumberOfDocuments()
        End Sub

        '/// <summary>
        '/// This function converts the "CMicrParam" object into the configuration data.
        '/// </summary>
        '/// <param name="objMicrParam">MICR Magnetic Code reader parameter</param>
        '/// <param name="objConfigData">configuration data</param>
        '/// <remarks>
        '/// This function converts the "CMicrParam" object into the configuration data.
        '/// </remarks>
        Private Sub ConvertMicrParamToConfigData(ByVal objMicrParam As CMicrParam, ByRef objConfigData As StructByStep)
            If objMicrParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            Select Case objMicrParam.GetFont()
                Case Epson.Bank.Driver.MfMicrFont.MICR_E13B
                    objConfigData.nRadio_MICRFont = 0
                Case Epson.Bank.Driver.MfMicrFont.MICR_CMC7
                    objConfigData.nRadio_MICRFont = 1
            End Select

            If objMicrParam.GetClearSpace() = True Then
                objConfigData.bCheck_MICR_ClearSpace = True
            Else
                objConfigData.bCheck_MICR_ClearSpace = False
            End If

        End Sub

        '/// <summary>
        '/// This function converts the "CEndorseParam" object into the configuration data.
        '/// </summary>
        '/// <param name="objEndorseParam">Endorse parameter</param>
        '/// <param name="objConfigData">configuration data</param>
        '/// <remarks>
        '/// This function converts the "CEndorseParam" object into the configuration data.
        '/// </remarks>
        Private Sub ConvertEndorseParamToConfigData(ByVal objEndorseParam As CEndorseParam, ByRef objConfigData As StructByStep)
            If objEndorseParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            ' When printing is disabled the index becomes 0 whatever the station is. An enabled
            ' station other than validation or roll paper leaves the index unchanged.
            If (objEndorseParam.GetEnableEndorsePrint()) Then
                Select Case objEndorseParam.GetEndorseType()
                    Case Epson.Bank.Driver.PrintingStation.PRINT_STATION_VALIDATION
                        If (objEndorseParam.GetPayeeEndorse()) Then
                            objConfigData.nRadio_PrintType = 2
                        Else
                            objConfigData.nRadio_PrintType = 1
                        End If
                    Case Epson.Bank.Driver.PrintingStation.PRINT_STATION_ROLLPAPER
                        objConfigData.nRadio_PrintType = 3
                End Select
            Else
                objConfigData.nRadio_PrintType = 0
            End If
        End Sub

        '/// <summary>
        '/// This function converts the "COptionParam" object into the configuration data.
        '/// </summary>
        '/// <param name="objOptionParam">Option parameter</param>
        '/// <param name="objConfigData">configuration data</param>
        '/// <remarks>
        '/// This function converts the "COptionParam" object into the configuration data.
        '/// </remarks>
        Private Sub ConvertOptionParamToConfigData(ByVal objOptionParam As COptionParam, ByRef objConfigData As StructByStep)
            If objOptionParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            Select Case objOptionParam.GetEndorsePrintMode()
                Case Epson.Bank.Driver.MfEndorsePrintMode.ENDORSE_PRINTMODE_FULL
                    objConfigData.nRadio_PrintMode = 0
                Case Epson.Bank.Driver.MfEndorsePrintMode.ENDORSE_PRINTMODE_ONCE
                    objConfigData.nRadio_PrintMode = 1
            End Select

            Select Case objOptionParam.GetPrnDataUnreceiveCancel()
                Case Epson.Bank.Driver.MfCancel.OPT_NG_DISABLED
                    objConfigData.bCheck_Endorsement_PrnDataUnreceiveCancel = False
                Case Epson.Bank.Driver.MfCancel.OPT_NG_ENABLED
                    objConfigData.bCheck_Endorsement_PrnDataUnreceiveCancel = True
            End Select

        End Sub

        '/// <summary>
        '/// This function converts the "CIqaParam" object into the configuration data.
        '/// </summary>
        '/// <param name="objIqaParam">IQA parameter</param>
        '/// <param name="objConfigData">configuration data</param>
        '/// <remarks>
        '/// This function converts the "CIqaParam" object into the configuration data.
        '/// </remarks>
        Private Sub ConvertIqaParamToConfigData(ByVal objIqaParam As CIqaParam, ByRef objConfigData As StructByStep)

            If objIqaParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            ' Sets the "IqaDetect".
            Select Case objIqaParam.GetIqaDetect()
                Case Epson.Bank.Driver.MfErrorSelect.ERROR_NO
                    objConfigData.bCheck_IQA_Detect = False
                Case Epson.Bank.Driver.MfErrorSelect.ERROR_YES
                    objConfigData.bCheck_IQA_Detect = True
            End Select

            ' Sets the "IqaCancel".
            Select Case objIqaParam.GetIqaCancel()
                Case Epson.Bank.Driver.MfCancel.OPT_NG_DISABLED
                    objConfigData.bCheck_IQA_Cancel = False
                Case Epson.Bank.Driver.MfCancel.OPT_NG_ENABLED
                    objConfigData.bCheck_IQA_Cancel = True
            End Select

            ' Sets the "IqaEjectPocket".
            Select Case objIqaParam.GetIqaEjectPocket()
                ' The indices 0, 1 and 2 must stay in step with ConvertConfigDataToIqaParam.
                Case Epson.Bank.Driver.MfEject.OPT_COLLECT_POCKET
                    objConfigData.nCombo_IqaEjectPocket = 0
                Case Epson.Bank.Driver.MfEject.OPT_REVERFLECT_FRONT
                    objConfigData.nCombo_IqaEjectPocket = 1
                Case Epson.Bank.Driver.MfEject.OPT_REVERFLECT_REAR
                    objConfigData.nCombo_IqaEjectPocket = 2
            End Select

            ' Sets the "UnderSize".
            Select Case objIqaParam.GetUnderSize()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_UnderSize = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_UnderSize = True
            End Select

            ' Sets the "OverSize".
            Select Case objIqaParam.GetOverSize()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_OverSize = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_OverSize = True
            End Select

            ' Sets the "MinCompressed".
            Select Case objIqaParam.GetMinCompressed()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_MinCompressed = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_MinCompressed = True
            End Select

            ' Sets the "MaxCompressed".
            Select Case objIqaParam.GetMaxCompressed()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_MaxCompressed = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_MaxCompressed = True
            End Select

            ' Sets the "FrontRearImageMismatch".
            Select Case objIqaParam.GetFrontRearImageMismatch()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_FrontRearMismatch = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_FrontRearMismatch = True
            End Select

            ' Sets the "ImageTooLight".
            Select Case objIqaParam.GetImageTooLight()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_TooLight = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_TooLight = True
            End Select

            ' Sets the "ImageTooDark".
            Select Case objIqaParam.GetImageTooDark()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_TooDark = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_TooDark = True
            End Select

            ' Sets the "HorizontalStreaks".
            Select Case objIqaParam.GetHorizontalStreaksPresent()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_HorizontalStreaks = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_HorizontalStreaks = True
            End Select

            ' Sets the "SpotNoise".
            Select Case objIqaParam.GetSpotNoise()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_SpotNoise = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_SpotNoise = True
            End Select

            ' Sets the "OutOfFocus".
            Select Case objIqaParam.GetOutOfFocus()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_OutOfFocus = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_OutOfFocus = True
            End Select

            ' Sets the "FoldedTornCorner".
            Select Case objIqaParam.GetFoldedTornCorner()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_DocCorners = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_DocCorners = True
            End Select

            ' Sets the "FoldedTornEdge".
            Select Case objIqaParam.GetFoldedTornEdge()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_DocEdges = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_DocEdges = True
            End Select

            ' Sets the "FramingError".
            Select Case objIqaParam.GetFramingError()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_FramingError = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_FramingError = True
            End Select

            ' Sets the "ExcessiveSkew".
            Select Case objIqaParam.GetExcessiveSkew()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_Skew = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_Skew = True
            End Select

            ' Sets the "CarbonStripDetection".
            Select Case objIqaParam.GetCarbonStripDetection()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_CarbonStrip = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_CarbonStrip = True
            End Select

            ' Sets the "Piggyback".
            Select Case objIqaParam.GetPiggyback()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_Piggyback = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_Piggyback = True
            End Select

            ' Sets the "PartialImage".
            Select Case objIqaParam.GetPartialImage()
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED
                    objConfigData.bCheck_IQA_PartialImage = False
                Case Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED
                    objConfigData.bCheck_IQA_PartialImage = True
            End Select

        End Sub

        '/// <summary>
        '/// This callback procedure converts the configuration data into the "CIqaParam" object.
        '/// </summary>
        Public Sub ConvertConfigDataToIqaParam(ByVal objConfigData As StructByStep, ByRef objIqaParam As CIqaParam)
            If objIqaParam Is Nothing Then
                Exit Sub
            End If

            If objConfigData Is Nothing Then
                Exit Sub
            End If

            ' > Sets the "IqaDetect".
            Select Case objConfigData.bCheck_IQA_Detect
                Case False
                    objIqaParam.SetIqaDetect(Epson.Bank.Driver.MfErrorSelect.ERROR_NO)
                Case True
                    objIqaParam.SetIqaDetect(Epson.Bank.Driver.MfErrorSelect.ERROR_YES)
            End Select

            ' > Sets the "IqaCancel".
            Select Case objConfigData.bCheck_IQA_Cancel
                Case False
                    objIqaParam.SetIqaCancel(Epson.Bank.Driver.MfCancel.OPT_NG_DISABLED)
                Case True
                    objIqaParam.SetIqaCancel(Epson.Bank.Driver.MfCancel.OPT_NG_ENABLED)
            End Select

            ' > Sets the "IqaEjectPocket".
            Select Case objConfigData.nCombo_IqaEjectPocket
                ' This uses the same 0, 1, 2 order as ConvertIqaParamToConfigData. Other values
                ' leave the pocket unchanged.
                Case 0
                    objIqaParam.SetIqaEjectPocket(Epson.Bank.Driver.MfEject.OPT_COLLECT_POCKET)
                Case 1
                    objIqaParam.SetIqaEjectPocket(Epson.Bank.Driver.MfEject.OPT_REVERFLECT_FRONT)
                Case 2
                    objIqaParam.SetIqaEjectPocket(Epson.Bank.Driver.MfEject.OPT_REVERFLECT_REAR)
            End Select

            ' > Sets the "UnderSize".
            Select Case objConfigData.bCheck_IQA_UnderSize
                Case False
                    objIqaParam.SetUnderSize(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetUnderSize(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "OverSize".
            Select Case objConfigData.bCheck_IQA_OverSize
                Case False
                    objIqaParam.SetOverSize(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetOverSize(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "MInCompressed".
            Select Case objConfigData.bCheck_IQA_MinCompressed
                Case False
                    objIqaParam.SetMinCompressed(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetMinCompressed(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "MaxCompressed".
            Select Case objConfigData.bCheck_IQA_MaxCompressed
                Case False
                    objIqaParam.SetMaxCompressed(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetMaxCompressed(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "FrontRearImageMismatch".
            Select Case objConfigData.bCheck_IQA_FrontRearMismatch
                Case False
                    objIqaParam.SetFrontRearImageMismatch(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetFrontRearImageMismatch(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "ImageTooLight".
            Select Case objConfigData.bCheck_IQA_TooLight
                Case False
                    objIqaParam.SetImageTooLight(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetImageTooLight(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "ImageTooDark".
            Select Case objConfigData.bCheck_IQA_TooDark
                Case False
                    objIqaParam.SetImageTooDark(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetImageTooDark(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "HorizontalStreaks".
            Select Case objConfigData.bCheck_IQA_HorizontalStreaks
                Case False
                    objIqaParam.SetHorizontalStreaksPresent(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetHorizontalStreaksPresent(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "SpotNoise".
            Select Case objConfigData.bCheck_IQA_SpotNoise
                Case False
                    objIqaParam.SetSpotNoise(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetSpotNoise(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "OutOfFocus".
            Select Case objConfigData.bCheck_IQA_OutOfFocus
                Case False
                    objIqaParam.SetOutOfFocus(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetOutOfFocus(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "FoldedTornCorner".
            Select Case objConfigData.bCheck_IQA_DocCorners
                Case False
                    objIqaParam.SetFoldedTornCorner(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetFoldedTornCorner(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "FoldedTornEdge".
            Select Case objConfigData.bCheck_IQA_DocEdges
                Case False
                    objIqaParam.SetFoldedTornEdge(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetFoldedTornEdge(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "FramingError".
            Select Case objConfigData.bCheck_IQA_FramingError
                Case False
                    objIqaParam.SetFramingError(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetFramingError(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "ExcessiveSkew".
            Select Case objConfigData.bCheck_IQA_Skew
                Case False
                    objIqaParam.SetExcessiveSkew(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetExcessiveSkew(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "CarbonStripDetection".
            Select Case objConfigData.bCheck_IQA_CarbonStrip
                Case False
                    objIqaParam.SetCarbonStripDetection(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetCarbonStripDetection(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "Piggyback".
            Select Case objConfigData.bCheck_IQA_Piggyback
                Case False
                    objIqaParam.SetPiggyback(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetPiggyback(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

            ' > Sets the "PartialImage".
            Select Case objConfigData.bCheck_IQA_PartialImage
                Case False
                    objIqaParam.SetPartialImage(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_DISABLED)
                Case True
                    objIqaParam.SetPartialImage(Epson.Bank.Driver.MfIqaTest.IQA_VALUE_ENABLED)
            End Select

        End Sub

        '/// <summary>
        '/// This function converts the "ConfirmationData" object into the "COptionParam" object.
        '/// </summary>
        '/// <param name="objConfirmationData">Confirmation data</param>
        '/// <param name="objOptionParam">Option paramameters</param>
        '/// <remarks>
        '/// This function converts the "ConfirmationData" object into the "COptionParam" object.
        '/// </remarks>
        Private Sub ConvertConfirmationDataToOptionParam(ByVal objConfirmationData As ConfirmationData, ByRef objOptionParam As COptionParam)
            If (objConfirmationData Is Nothing) Then
                Exit Sub
            End If

            If (objOptionParam Is Nothing) Then
                Exit Sub
            End If

            ' Only 0 and 1 are mapped. Other values keep the collect pocket set as the default
            ' before this call.
            Select Case objConfirmationData.nRadio_Confirmation_EjectPocket
                Case 0
                    objOptionParam.SetConfirmationEject(Epson.Bank.Driver.MfEject.OPT_COLLECT_POCKET)
                Case 1
                    objOptionParam.SetConfirmationEject(Epson.Bank.Driver.MfEject.OPT_REVERFLECT_FRONT)
            End Select

            ' False keeps CONFIRMATION_VALUE_NG_DOCODE; True selects CONFIRMATION_VALUE_RESCAN.
            Select Case objConfirmationData.bCheck_Confirmation_Cancel
                Case False
                    objOptionParam.SetConfirmationCancel(Epson.Bank.Driver.MfProcessContinue.CONFIRMATION_VALUE_NG_DOCODE)
                Case True
                    objOptionParam.SetConfirmationCancel(Epson.Bank.Driver.MfProcessContinue.CONFIRMATION_VALUE_RESCAN)
            End Select
        End Sub

        '/// <summary>
        '/// This function prepares a folder for saving the sample images.
        '/// </summary>
        '/// <returns>Path of the folder</returns>
        '/// <remarks>
        '/// This function prepares a folder for saving the sample images.
        '/// </remarks>
        Private Function PrepareFolder() As String
            Dim currentDirectory As String = Nothing
            Dim folderName As String = Nothing


            ' The folder is relative to the current working directory, which may differ from the
            ' executable's folder. CreateDirectory does nothing if the folder already exists. Its
            ' exceptions go to the caller's Try block.
            currentDirectory = System.IO.Directory.GetCurrentDirectory()
            folderName = System.IO.Path.Combine(currentDirectory, "ScanResult")

            System.IO.Directory.CreateDirectory(folderName)

            Return folderName
        End Function

        '/// <summary>
        '/// This function updates the specified image (front or back) of the member variables.
        '/// </summary>
        '/// <param name="eFace">front or back</param>
        '/// <param name="eLightSource">image type</param>
        '/// <param name="eResolution">resolution (dpi)</param>
        '/// <param name="eColorDepth">color depth</param>
        '/// <param name="Image">bitmap (output) </param>
        '/// <remarks>
        '/// This function updates the specified image (front or back) of m_Image4Front200BW,
        '/// m_Image4Front100GS, m_Image4Back200BW, and m_Image4Front100UV.
        '/// </remarks>
        Private Sub UpdateImageData(ByVal eFace As Epson.Bank.Driver.ScanSide, _
                                        ByVal eLightSource As Epson.Bank.Driver.ImageType, _
                                        ByVal eResolution As Epson.Bank.Driver.MfScanDpi, _
                                        ByVal eColorDepth As Epson.Bank.Driver.ColorDepth, _
                                        ByRef Image As Bitmap, ByVal bSave As Boolean)

            If m_objDriverControl Is Nothing Then
                Exit Sub
            End If

            'CallbackProcImage Bitmap
            Dim imgResult As New CImageResult

            imgResult.SetFace(eFace)
            imgResult.SetLightSource(eLightSource)
            imgResult.SetResolution(eResolution)
            imgResult.SetColorDepth(eColorDepth)
            imgResult.SetFormat(Epson.Bank.Driver.Format.BIFORMAT_BITMAP)

            Dim err As Epson.Bank.Driver.ErrorCode = m_objDriverControl.GetScanImage(imgResult)
            If err <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                ShowErrorMessage(err)
                Exit Sub
            End If

            ' The bitmap is copied into a new Bitmap so the field owns its own image, and the
            ' driver's bitmap is disposed. DrawImage scales that copy. The bitmap it replaces is
            ' disposed on the UI thread, after any redraw posted before it that may still read it.
            Dim objPrevious As Bitmap = Image
            Using objSource As Bitmap = imgResult.GetBitmapImage()
                Image = New Bitmap(objSource)
            End Using
            If objPrevious IsNot Nothing Then
                Me.BeginInvoke(New MethodInvoker(AddressOf objPrevious.Dispose))
            End If

            If bSave Then
                'CallbackProcImage JFIF or Tag Image File
                Dim strFileExtensions As String

                ' The same request is reused with only the format changed, so side, light source,
                ' resolution and depth match the displayed bitmap. Black-and-white images go to
                ' uncompressed TIFF; everything else goes to JFIF.
                If eColorDepth = Epson.Bank.Driver.ColorDepth.COLORDEPTH_BLACKWHITE Then
                    ' Save all monochrome image
                    imgResult.SetFormat(Epson.Bank.Driver.Format.BIFORMAT_TIFF_BW_NO_COMP)
                    strFileExtensions = "tif"
                Else
                    ' Save all color image
                    imgResult.SetFormat(Epson.Bank.Driver.Format.BIFORMAT_JFIF)
                    strFileExtensions = "jpg"
                End If

                ' If this second fetch fails, the displayed image is already set; only the file is
                ' skipped.
                Dim err2 As Epson.Bank.Driver.ErrorCode = m_objDriverControl.GetScanImage(imgResult)
                If err2 <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                    ShowErrorMessage(err2)
                    Exit Sub
                End If

                Try
                    ' When there is no image data, nothing is written and no message is shown.
                    If imgResult.GetImageData() Is Nothing Then
                        Exit Try
                    End If

                    Dim ulTransactionNumber As Integer = imgResult.GetTransactionNumber()

                    ' Create the folder for saving the result files
                    Dim folderName As String = PrepareFolder()

                    ' The name is the transaction number padded to three digits, "Image", "UV_"
                    ' for UV images, "Color_" for full-color images, then the side and the
                    ' extension. Example: transaction 7 with front UV gives
                    ' "007_Image_UV_Front.jpg", a back black-and-white image gives
                    ' "007_Image_Back.tif", and a card's front color image gives
                    ' "007_Image_Color_Front.jpg", apart from its front grayscale image
                    ' "007_Image_Front.jpg". Numbers over 999 keep all their digits.
                    folderName = System.IO.Path.Combine( _
                        folderName, _
                        ulTransactionNumber.ToString("000") + "_" + _
                        "Image" + "_" + _
                        If(imgResult.GetLightSource() = Epson.Bank.Driver.ImageType.IMAGETYPE_ULTRAVIOLET, "UV_", "") + _
                        If(eColorDepth = Epson.Bank.Driver.ColorDepth.COLORDEPTH_FULLCOLOR, "Color_", "") + _
                        If(imgResult.GetFace() = Epson.Bank.Driver.ScanSide.SCAN_SIDE_BACK, "Back", "Front") + _
                        "." + _
                        strFileExtensions _
                    )

                    ' Save the scanned image
                    Using fstr As New System.IO.FileStream( _
                            folderName, _
                            System.IO.FileMode.Create _
                        )
                        ' The upper bound is size - 1 because VB array bounds are inclusive, which
                        ' gives exactly GetImageSize bytes. FileMode.Create above replaces any
                        ' file with the same name.
                        Dim buf(imgResult.GetImageSize() - 1) As Byte
                        imgResult.GetImageData().Read(buf, 0, buf.Length)
                        fstr.Write(buf, 0, buf.Length)

                        ' The image stream is closed after copying, while still inside the Using
                        ' block.
                        imgResult.GetImageData().Close()
                    End Using

                Catch
                    ' Any exception in the block lands here, including file-write and stream-read
                    ' errors, not only folder creation.
                    ShowMessage("Cannot create a folder.", _
                                    "Fail to Create Folder", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End Try
            End If
        End Sub

        '/// <summary>
        '/// This function clears the conternts of the image control.
        '/// </summary>
        '/// <remarks>
        '/// This function clears the conternts of the image control.
        '/// </remarks>
        Private Sub ClearImage()
            If stImage4Front200BW.Image IsNot Nothing Then
                stImage4Front200BW.Image.Dispose()
                stImage4Front200BW.Image = Nothing
                If m_Image4Front200BW IsNot Nothing Then m_Image4Front200BW.Dispose()
                m_Image4Front200BW = Nothing
            End If

            If stImage4Back200BW.Image IsNot Nothing Then
                stImage4Back200BW.Image.Dispose()
                stImage4Back200BW.Image = Nothing
                If m_Image4Back200BW IsNot Nothing Then m_Image4Back200BW.Dispose()
                m_Image4Back200BW = Nothing
            End If

            If stImage4Front100GS.Image IsNot Nothing Then
                stImage4Front100GS.Image.Dispose()
                stImage4Front100GS.Image = Nothing
                If m_Image4Front100GS IsNot Nothing Then m_Image4Front100GS.Dispose()
                m_Image4Front100GS = Nothing
            End If

            If stImage4Front100UV.Image IsNot Nothing Then
                stImage4Front100UV.Image.Dispose()
                stImage4Front100UV.Image = Nothing
                If m_Image4Front100UV IsNot Nothing Then m_Image4Front100UV.Dispose()
                m_Image4Front100UV = Nothing
            End If
        End Sub

        '/// <summary>
        '/// This function draws the image in a property sheet.
        '/// </summary>
        '/// <param name="stImage">"PictureBox" object</param>
        '/// <param name="biImage">Bitmap image</param>
        '/// <remarks>
        '/// This function draws the image in a property sheet with the maximized
        '/// size according to the width or height of the "stImage" object.
        '/// </remarks>
        Private Sub DrawImage(ByVal stImage As PictureBox, ByVal biImage As Bitmap)
            Dim newBitmap As Bitmap
            Dim newWidth As Integer = 0
            Dim newHeight As Integer = 0

            ' Delete the last image.
            If stImage.Image IsNot Nothing Then
                ' The previous picture is disposed before a new one is made.
                stImage.Image.Dispose()
            End If

            ' Return If parameter is NULL.
            If (biImage Is Nothing) Then
                Exit Sub
            End If

            ' Calculate image width or height to fill PictureBox.
            If ((biImage.Width * stImage.Height) < (stImage.Width * biImage.Height)) Then
                newWidth = (stImage.Height * biImage.Width) \ biImage.Height
                newBitmap = New Bitmap(biImage, newWidth, stImage.Height)
            Else
                ' Wider images fill the width instead. A 2000x700 image gives height = 330 * 700 \
                ' 2000 = 115, for a 330x115 bitmap.
                newHeight = (stImage.Width * biImage.Height) \ biImage.Width
                newBitmap = New Bitmap(biImage, stImage.Width, newHeight)
            End If

            ' Draw Image.
            stImage.Image = newBitmap
        End Sub

        '/// <summary>
        '/// This function saves MICR data into a file.
        '/// </summary>
        '/// <param name="errResult">Error code</param>
        '/// <param name="objMicrResult">MICR recognition result of the checkbook</param>
        '/// <remarks>
        '/// This function saves MICR data into a file.
        '/// </remarks>
        Private Sub SaveMicrData(ByVal errResult As Epson.Bank.Driver.ErrorCode, ByVal objMicrResult As CMicrResult)
            Dim transactionNumber As Integer
            Dim folderName As String = Nothing
            Dim fileName As String = Nothing

            ' Only successful reads are saved.
            If errResult <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                Exit Sub
            End If

            Try
                ' Prepare the folder for saving the sample files
                folderName = PrepareFolder()

                transactionNumber = objMicrResult.GetTransactionNumber()
                ' Transaction 12 gives "012.Micr.txt". The StreamWriter below overwrites an
                ' existing file with that name.
                fileName = System.IO.Path.Combine(folderName, transactionNumber.ToString("000") + "." + "Micr.txt")

                ' Create the file to save MICR raw result
                Using writer As New System.IO.StreamWriter(fileName)
                    '/**************************************************************************
                    'The following code explains how to access to data in "objMicrResult".
                    '***************************************************************************/
                    writer.WriteLine("# General Transaction Information:")
                    writer.WriteLine("TransactionNumber = " + transactionNumber.ToString())
                    writer.WriteLine("")

                    writer.WriteLine("# Magnetic Character Results:")
                    writer.WriteLine("Status = " + objMicrResult.GetStatus().ToString())
                    writer.WriteLine("Detail = " + objMicrResult.GetDetail().ToString())
                    ' The result code is written as its GetErrorString label, so that function's
                    ' text also appears in the saved file.
                    writer.WriteLine("MicrResult = " + GetErrorString(objMicrResult.GetResult()))

                    ' A missing string is written as empty, so every key line is always present in
                    ' the file.
                    writer.WriteLine("MicrString = " + If(objMicrResult.GetMicrStr() IsNot Nothing, objMicrResult.GetMicrStr(), ""))

                    '/*************************************************************************
                    'In order to get the polished result of parsing, by invoking GetMicrStr(), 
                    'In case you get the data that what is said MICR data does not exist,
                    'Please execute the cleaning for MICR. If MICR error continues to occur,
                    'Please recheck whether the MICR head is broken.
                    '/*************************************************************************
                    writer.WriteLine("MicrAccountNumber = " + If(objMicrResult.GetAccountNumber() IsNot Nothing, objMicrResult.GetAccountNumber(), ""))
                    writer.WriteLine("MicrAmount        = " + If(objMicrResult.GetAmount() IsNot Nothing, objMicrResult.GetAmount(), ""))
                    writer.WriteLine("MicrBankNumber    = " + If(objMicrResult.GetBankNumber() IsNot Nothing, objMicrResult.GetBankNumber(), ""))
                    writer.WriteLine("MicrSerialNumber  = " + If(objMicrResult.GetSerialNumber() IsNot Nothing, objMicrResult.GetSerialNumber(), ""))
                    writer.WriteLine("MicrEPC           = " + If(objMicrResult.GetEPC() IsNot Nothing, objMicrResult.GetEPC(), ""))
                    writer.WriteLine("MicrTransitNumber = " + If(objMicrResult.GetTransitNumber() IsNot Nothing, objMicrResult.GetTransitNumber(), ""))
                    writer.WriteLine("MicrCheckType     = " + objMicrResult.GetCheckType().ToString())
                    writer.WriteLine("MicrCountryCode   = " + objMicrResult.GetCountryCode().ToString())
                    writer.WriteLine("MicrOnUSField     = " + If(objMicrResult.GetOnUSField() IsNot Nothing, objMicrResult.GetOnUSField(), ""))
                    writer.WriteLine("MicrAuxiliatyOnUSField = " + If(objMicrResult.GetAuxiliatyOnUSField() IsNot Nothing, objMicrResult.GetAuxiliatyOnUSField(), ""))

                End Using
            Catch
                ' Any exception, including one from PrepareFolder, shows this message.
                ShowMessage("Cannot create a file.", _
                                "Fail to Create File", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
            End Try
        End Sub

#End Region

    End Class
End Namespace
