' Stand-in for the check and card scanner and its driver (namespace com.epson.bank.driver). Neither
' the device nor its driver can be had here; this class plays both from the documents in a feeder
' folder, and writes what the device does physically (ejecting, endorsing, cleaning, cancelling)
' as one line each to standard output: the stand-in's print-out.
'
' Settings (environment variables, read by InitDevice):
' - SCANNER_FEED: the feeder folder. The device is present only when it names an existing folder.
' - SCANNER_UV: 0 describes a model without UV light (and without one-pass IR for cards).
'
' A document is an image file in the feeder (png, bmp, jpg or tif), taken as scanned at 300 dpi,
' with optional files of the same name beside it: NAME.back.png (its back; absent: a white page),
' NAME.uv.png (its image under UV light; absent: a black page) and NAME.micr.txt (its MICR line).
' Documents are taken in name order, and each one scanned or used leaves the feeder for the rest
' of the run. A document whose file name contains "jam" jams.
'
' IQA limits of the stand-in: under size when shorter than 4.0 in or lower than 2.0 in; over size
' when longer than 9.5 in or higher than 4.5 in; front/rear mismatch when front and back differ by
' more than 0.1 in in length (H) or height (V); too light when the front's mean brightness is above
' 245 of 255, too dark when it is below 80. Other enabled tests are not computed: NOT_TESTED.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports TMS_Sample.TMS_Sample

Namespace com.epson.bank.driver
Public Delegate Sub DeviceCallback()
Public Delegate Sub ProcessErrorCallback(ByVal errResult As ErrorCode)
Public Delegate Sub EndorseCallback(ByVal unTransactionNumber As UInteger)

Public Class CApp
    Private Const DPI As Integer = 300
    Private Shared ReadOnly s_strImageExtensions() As String = {".png", ".bmp", ".jpg", ".jpeg", ".tif", ".tiff"}

    ''' <summary>One document on its way through the device.</summary>
    Private Class Document
        Public unNumber As UInteger
        Public Front As Bitmap
        Public Back As Bitmap
        Public UV As Bitmap
        Public strMicr As String
        Public ePocket As MfEject = MfEject.OPT_COLLECT_POCKET
        Public bRescan As Boolean = False
    End Class

    Private ReadOnly m_objLock As New Object
    Private m_strFeed As String = Nothing
    Private m_bUV As Boolean = True
    Private ReadOnly m_Used As New HashSet(Of String)
    Private m_unTransaction As UInteger = 0
    Private m_bScanning As Boolean = False
    Private m_bCancel As Boolean = False
    Private m_bInConfirmation As Boolean = False
    Private m_eError As ASB = 0
    Private m_objDoc As Document = Nothing

    Private m_objScanParam As New CScanParam
    Private m_objMicrParam As New CMicrParam
    Private m_objEndorseParam As New CEndorseParam
    Private m_objOptionParam As New COptionParam
    Private m_objIqaParam As New CIqaParam
    Private m_objConfirmationParam As COptionParam = Nothing

    Private m_strEndorseText As String = ""
    Private m_objEndorseBitmap As Bitmap = Nothing

    Private m_ProcessError As ProcessErrorCallback
    Private m_Image1, m_Image2, m_Micr, m_Iqa, m_Confirmation As DeviceCallback
    Private m_PhysicalEndorse, m_ElectronicEndorse As EndorseCallback

#Region "Device"
    Public Function InitDevice() As ErrorCode
        Dim strFeed As String = Environment.GetEnvironmentVariable("SCANNER_FEED")
        If String.IsNullOrEmpty(strFeed) OrElse Not Directory.Exists(strFeed) Then
            Return ErrorCode.ERR_NO_PRINTER
        End If
        m_strFeed = Path.GetFullPath(strFeed)
        m_bUV = Environment.GetEnvironmentVariable("SCANNER_UV") <> "0"
        Return ErrorCode.ERR_SUCCESS
    End Function

    ''' <summary>
    ''' Reads Endorse.ini from the executable's folder: Text= the endorsement text, Bitmap= the
    ''' bitmap printed with it.
    ''' </summary>
    Public Function LoadEndorseFile() As ErrorCode
        Dim strIni As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Endorse.ini")
        If Not File.Exists(strIni) Then
            Return ErrorCode.ERR_NOT_FOUND
        End If
        Dim strBitmap As String = ""
        For Each strLine As String In File.ReadAllLines(strIni)
            Dim nEq As Integer = strLine.IndexOf("="c)
            If nEq < 0 Then Continue For
            Select Case strLine.Substring(0, nEq).Trim()
                Case "Text"
                    m_strEndorseText = strLine.Substring(nEq + 1).Trim()
                Case "Bitmap"
                    strBitmap = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strLine.Substring(nEq + 1).Trim())
            End Select
        Next
        If Not File.Exists(strBitmap) Then
            Return ErrorCode.ERR_IMAGE_FILEOPEN
        End If
        Try
            m_objEndorseBitmap = LoadImage(strBitmap)
        Catch ex As ArgumentException
            Return ErrorCode.ERR_IMAGE_FILEREAD
        End Try
        Return ErrorCode.ERR_SUCCESS
    End Function

    ''' <summary>Closes the device; a second call finds it closed and succeeds too.</summary>
    Public Function ExitDevice() As ErrorCode
        SyncLock m_objLock
            m_bCancel = True
            If m_strFeed IsNot Nothing Then
                m_strFeed = Nothing
                Console.WriteLine("device closed")
            End If
        End SyncLock
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function IsUVLightSupported() As Boolean
        Return m_bUV
    End Function

    Public Function IsScanningCardIR1PassSupported() As Boolean
        Return m_bUV
    End Function

    ''' <summary>ASB_SCAN_READY when idle, with the error flags of a paper jam until CancelError.</summary>
    Public Function GetDeviceStatus(ByRef eStatus As ASB) As ErrorCode
        SyncLock m_objLock
            eStatus = m_eError Or If(m_bScanning, 0, ASB.ASB_SCAN_READY)
        End SyncLock
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function CancelError() As ErrorCode
        SyncLock m_objLock
            m_eError = 0
        End SyncLock
        Return ErrorCode.ERR_SUCCESS
    End Function
#End Region

#Region "Callbacks and parameters"
    Public Sub SetProcessErrorCallback(ByVal callback As ProcessErrorCallback)
        m_ProcessError = callback
    End Sub

    Public Sub SetImageCallback(ByVal callback1 As DeviceCallback, ByVal callback2 As DeviceCallback)
        m_Image1 = callback1
        m_Image2 = callback2
    End Sub

    Public Sub SetMicrCallback(ByVal callback As DeviceCallback)
        m_Micr = callback
    End Sub

    Public Sub SetPhysicalEndorseCallback(ByVal callback As EndorseCallback)
        m_PhysicalEndorse = callback
    End Sub

    Public Sub SetElectronicEndorseCallback(ByVal callback As EndorseCallback)
        m_ElectronicEndorse = callback
    End Sub

    Public Sub SetIqaCallback(ByVal callback As DeviceCallback)
        m_Iqa = callback
    End Sub

    Public Sub SetConfirmationCallback(ByVal callback As DeviceCallback)
        m_Confirmation = callback
    End Sub

    ''' <summary>A copy, so that what the caller changes later does not reach the device.</summary>
    Private Shared Function Clone(Of T)(ByVal objParam As T) As T
        Return DirectCast(GetType(Object).GetMethod("MemberwiseClone", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objParam, Nothing), T)
    End Function

    Public Function GetScanParam(ByRef objParam As CScanParam) As ErrorCode
        objParam = Clone(m_objScanParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function SetScanParam(ByVal objParam As CScanParam) As ErrorCode
        m_objScanParam = Clone(objParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function GetMicrParam(ByRef objParam As CMicrParam) As ErrorCode
        objParam = Clone(m_objMicrParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function SetMicrParam(ByVal objParam As CMicrParam) As ErrorCode
        m_objMicrParam = Clone(objParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function GetEndorseParam(ByRef objParam As CEndorseParam) As ErrorCode
        objParam = Clone(m_objEndorseParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function SetEndorseParam(ByVal objParam As CEndorseParam) As ErrorCode
        m_objEndorseParam = Clone(objParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function GetOptionParam(ByRef objParam As COptionParam) As ErrorCode
        objParam = Clone(m_objOptionParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function SetOptionParam(ByVal objParam As COptionParam) As ErrorCode
        m_objOptionParam = Clone(objParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function GetIqaParam(ByRef objParam As CIqaParam) As ErrorCode
        objParam = Clone(m_objIqaParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function SetIqaParam(ByVal objParam As CIqaParam) As ErrorCode
        m_objIqaParam = Clone(objParam)
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function SetConfirmationParam(ByVal objParam As COptionParam) As ErrorCode
        m_objConfirmationParam = Clone(objParam)
        Return ErrorCode.ERR_SUCCESS
    End Function
#End Region

#Region "Scanning"
    Public Function ScanCheck() As ErrorCode
        Return StartScan(True)
    End Function

    Public Function ScanCard() As ErrorCode
        Return StartScan(False)
    End Function

    ''' <summary>
    ''' Starts a batch on a thread of the stand-in's own, as the device calls back from its own
    ''' thread: up to NumberOfDocuments checks (0: all that are left), or one card.
    ''' </summary>
    Private Function StartScan(ByVal bCheck As Boolean) As ErrorCode
        Dim nCount As Integer = If(bCheck, CInt(m_objScanParam.GetNumberOfDocuments()), 1)
        SyncLock m_objLock
            If m_bScanning Then
                Return ErrorCode.ERR_EXEC_SCAN
            End If
            If NextDocument() Is Nothing Then
                Return ErrorCode.ERR_PAPERINSERT_TIMEOUT
            End If
            m_bScanning = True
            m_bCancel = False
        End SyncLock
        Dim objThread As New Threading.Thread(Sub() RunBatch(bCheck, nCount))
        objThread.IsBackground = True
        objThread.Start()
        Return ErrorCode.ERR_SUCCESS
    End Function

    Private Sub RunBatch(ByVal bCheck As Boolean, ByVal nCount As Integer)
        Try
            Dim nDone As Integer = 0
            Do While nCount = 0 OrElse nDone < nCount
                Dim strFile As String
                SyncLock m_objLock
                    strFile = NextDocument()
                    If strFile Is Nothing Then
                        Exit Do
                    End If
                    If m_bCancel Then
                        Console.WriteLine("scan cancelled")
                        Exit Do
                    End If
                    m_Used.Add(strFile)
                End SyncLock
                nDone += 1
                If Not ScanDocument(strFile, bCheck) Then
                    Exit Do
                End If
            Loop
        Finally
            SyncLock m_objLock
                m_objDoc = Nothing
                m_bScanning = False
            End SyncLock
        End Try
    End Sub

    ''' <summary>
    ''' Takes one document through the device, calling back in the device's order. Returns False
    ''' when the batch stops with this document.
    ''' </summary>
    Private Function ScanDocument(ByVal strFile As String, ByVal bCheck As Boolean) As Boolean
        If Path.GetFileName(strFile).IndexOf("jam", StringComparison.OrdinalIgnoreCase) >= 0 Then
            SyncLock m_objLock
                m_eError = ASB.ASB_PAPER_JAM Or ASB.ASB_SCAN_OPERATION_FAILED Or ASB.ASB_SCAN_READY
            End SyncLock
            Console.WriteLine("paper jam: {0}", Path.GetFileName(strFile))
            Raise(m_ProcessError, ErrorCode.ERR_PAPER_JAM)
            Return False
        End If

        Dim objDoc As Document = LoadDocument(strFile)
        m_unTransaction += 1UI
        objDoc.unNumber = m_unTransaction
        SyncLock m_objLock
            m_objDoc = objDoc
        End SyncLock

        If bCheck Then
            Raise(m_Micr)
            If m_objEndorseParam.GetEndorseType() = PrintingStation.PRINT_STATION_ROLLPAPER AndAlso m_ElectronicEndorse IsNot Nothing Then
                m_ElectronicEndorse(objDoc.unNumber)
            End If
        End If
        Raise(m_Image1)
        Raise(m_Image2)

        If bCheck AndAlso m_objIqaParam.GetIqaDetect() = MfErrorSelect.ERROR_YES Then
            Raise(m_Iqa)
            Dim objIqaResult As New CIqaResult
            FillIqaResult(objDoc, objIqaResult)
            If IsIqaFailed(objIqaResult) Then
                Raise(m_ProcessError, ErrorCode.ERR_SCN_IQA)
                If m_objIqaParam.GetIqaCancel() = MfCancel.OPT_NG_ENABLED Then
                    Eject(objDoc, m_objIqaParam.GetIqaEjectPocket())
                    Return False
                End If
            End If
        End If

        If m_objOptionParam.GetActivation() = MfActivateMode.OPT_ACTIVATION_INVOICE Then
            SyncLock m_objLock
                m_bInConfirmation = True
            End SyncLock
            Try
                Raise(m_Confirmation)
            Finally
                SyncLock m_objLock
                    m_bInConfirmation = False
                End SyncLock
            End Try
            If objDoc.bRescan Then
                SyncLock m_objLock
                    m_Used.Remove(strFile)
                End SyncLock
                Console.WriteLine("document {0:000} returned to the feeder for rescanning", objDoc.unNumber)
                Return False
            End If
        End If

        If m_objEndorseParam.GetEnableEndorsePrint() AndAlso m_objEndorseParam.GetEndorseType() = PrintingStation.PRINT_STATION_VALIDATION AndAlso m_PhysicalEndorse IsNot Nothing Then
            m_PhysicalEndorse(objDoc.unNumber)
        End If
        Eject(objDoc, objDoc.ePocket)
        Return True
    End Function

    Private Sub Raise(ByVal callback As DeviceCallback)
        If callback IsNot Nothing Then
            callback()
        End If
    End Sub

    Private Sub Raise(ByVal callback As ProcessErrorCallback, ByVal errResult As ErrorCode)
        If callback IsNot Nothing Then
            callback(errResult)
        End If
    End Sub

    Private Sub Eject(ByVal objDoc As Document, ByVal ePocket As MfEject)
        Dim strPocket As String
        Select Case ePocket
            Case MfEject.OPT_COLLECT_POCKET
                strPocket = "ejected to the main pocket"
            Case MfEject.OPT_REVERFLECT_FRONT
                strPocket = "ejected to the sub pocket"
            Case Else
                strPocket = "held, not ejected"
        End Select
        Console.WriteLine("document {0:000} {1}", objDoc.unNumber, strPocket)
    End Sub

    Public Function CancelScan() As ErrorCode
        SyncLock m_objLock
            If Not m_bScanning Then
                Return ErrorCode.ERR_WITHOUT_CB
            End If
            m_bCancel = True
        End SyncLock
        Return ErrorCode.ERR_SUCCESS
    End Function

    ''' <summary>Feeds the next document of the feeder through as the cleaning sheet.</summary>
    Public Function CleaningMicr() As ErrorCode
        SyncLock m_objLock
            If m_bScanning Then
                Return ErrorCode.ERR_EXEC_SCAN
            End If
            Dim strFile As String = NextDocument()
            If strFile Is Nothing Then
                Return ErrorCode.ERR_PAPERINSERT_TIMEOUT
            End If
            m_Used.Add(strFile)
            Console.WriteLine("MICR head cleaned with {0}", Path.GetFileName(strFile))
        End SyncLock
        Return ErrorCode.ERR_SUCCESS
    End Function

    ''' <summary>Applies SetConfirmationParam to the document whose confirmation is asked.</summary>
    Public Function ConfirmationFunction() As ErrorCode
        SyncLock m_objLock
            If Not m_bInConfirmation Then
                Return ErrorCode.ERR_NOT_EXEC
            End If
            If m_objConfirmationParam IsNot Nothing Then
                m_objDoc.ePocket = m_objConfirmationParam.GetConfirmationEject()
                m_objDoc.bRescan = m_objConfirmationParam.GetConfirmationCancel() = MfProcessContinue.CONFIRMATION_VALUE_RESCAN
            End If
        End SyncLock
        Return ErrorCode.ERR_SUCCESS
    End Function
#End Region

#Region "Feeder"
    ''' <summary>The first document left in the feeder in name order, or Nothing.</summary>
    Private Function NextDocument() As String
        If m_strFeed Is Nothing Then
            Return Nothing
        End If
        Return Directory.GetFiles(m_strFeed) _
            .Where(Function(f) s_strImageExtensions.Contains(Path.GetExtension(f).ToLowerInvariant()) AndAlso _
                       Not Path.GetFileNameWithoutExtension(f).EndsWith(".back") AndAlso _
                       Not Path.GetFileNameWithoutExtension(f).EndsWith(".uv") AndAlso _
                       Not m_Used.Contains(f)) _
            .OrderBy(Function(f) f, StringComparer.Ordinal) _
            .FirstOrDefault()
    End Function

    Private Function LoadDocument(ByVal strFile As String) As Document
        Dim objDoc As New Document
        Dim strBase As String = Path.Combine(Path.GetDirectoryName(strFile), Path.GetFileNameWithoutExtension(strFile))
        objDoc.Front = LoadImage(strFile)
        objDoc.Back = If(File.Exists(strBase & ".back.png"), LoadImage(strBase & ".back.png"), Page(objDoc.Front.Size, Color.White))
        objDoc.UV = If(File.Exists(strBase & ".uv.png"), LoadImage(strBase & ".uv.png"), Page(objDoc.Front.Size, Color.Black))
        objDoc.strMicr = If(File.Exists(strBase & ".micr.txt"), File.ReadAllText(strBase & ".micr.txt"), Nothing)
        Return objDoc
    End Function

    ''' <summary>Loads an image as a 32-bit bitmap, leaving the file unlocked.</summary>
    Private Shared Function LoadImage(ByVal strFile As String) As Bitmap
        Using objImage As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(strFile)))
            Return New Bitmap(objImage)
        End Using
    End Function

    Private Shared Function Page(ByVal objSize As Size, ByVal objColor As Color) As Bitmap
        Dim objPage As New Bitmap(objSize.Width, objSize.Height)
        Using g As Graphics = Graphics.FromImage(objPage)
            g.Clear(objColor)
        End Using
        Return objPage
    End Function
#End Region

#Region "Results"
    Public Function GetMicr(ByVal objMicrResult As CMicrResult) As ErrorCode
        Dim objDoc As Document = CurrentDocument()
        If objDoc Is Nothing Then
            Return ErrorCode.ERR_NOT_EXEC
        End If
        Return objMicrResult.Read(objDoc.strMicr, m_objMicrParam, objDoc.unNumber)
    End Function

    ''' <summary>
    ''' Makes the requested image of the current document: side and light, then resolution
    ''' (scaled from 300 dpi), colour depth and format.
    ''' </summary>
    Public Function GetScanImage(ByVal objImage As CImageResult) As ErrorCode
        Dim objDoc As Document = CurrentDocument()
        If objDoc Is Nothing Then
            Return ErrorCode.ERR_NOT_EXEC
        End If

        Dim objPage As Bitmap = If(objImage.m_eFace = ScanSide.SCAN_SIDE_BACK, objDoc.Back, objDoc.Front)
        Dim eDepth As ColorDepth = objImage.m_eColorDepth
        Dim px() As Integer
        Select Case objImage.m_eLightSource
            Case ImageType.IMAGETYPE_ULTRAVIOLET
                px = Pixels(objDoc.UV)
            Case ImageType.IMAGETYPE_ULTRAVIOLET_MERGE
                Dim pxUV() As Integer = Pixels(objDoc.UV)
                px = Pixels(objPage)
                For i As Integer = 0 To px.Length - 1
                    px(i) = Gray((Luma(px(i)) + Luma(pxUV(i))) \ 2)
                Next
            Case Else
                px = Pixels(objPage)
        End Select
        If objImage.m_eLightSource <> ImageType.IMAGETYPE_GRAYSCALE AndAlso eDepth = ColorDepth.COLORDEPTH_FULLCOLOR Then
            eDepth = ColorDepth.COLORDEPTH_GRAYSCALE
        End If
        For i As Integer = 0 To px.Length - 1
            Select Case eDepth
                Case ColorDepth.COLORDEPTH_BLACKWHITE
                    px(i) = If(Luma(px(i)) < 128, Color.Black.ToArgb(), Color.White.ToArgb())
                Case ColorDepth.COLORDEPTH_GRAYSCALE
                    px(i) = Gray(Luma(px(i)))
            End Select
        Next

        Dim dScale As Double = CInt(objImage.m_eResolution) / DPI
        Dim objBitmap As New Bitmap(FromPixels(px, objPage.Width, objPage.Height), _
                                    Math.Max(1, CInt(objPage.Width * dScale)), Math.Max(1, CInt(objPage.Height * dScale)))
        objBitmap.SetResolution(CInt(objImage.m_eResolution), CInt(objImage.m_eResolution))

        objImage.m_unTransactionNumber = objDoc.unNumber
        objImage.m_objBitmap = Nothing
        objImage.m_objImageData = Nothing
        Select Case objImage.m_eFormat
            Case Format.BIFORMAT_BITMAP
                objImage.m_objBitmap = objBitmap
            Case Format.BIFORMAT_JFIF
                Dim objStream As New MemoryStream
                objBitmap.Save(objStream, ImageFormat.Jpeg)
                objStream.Position = 0
                objImage.m_objImageData = objStream
            Case Format.BIFORMAT_TIFF_BW_NO_COMP
                objImage.m_objImageData = New MemoryStream(TiffBlackWhite(objBitmap))
        End Select
        Return ErrorCode.ERR_SUCCESS
    End Function

    Public Function GetIqaResult(ByVal objIqaResult As CIqaResult) As ErrorCode
        Dim objDoc As Document = CurrentDocument()
        If objDoc Is Nothing Then
            Return ErrorCode.ERR_NOT_EXEC
        End If
        FillIqaResult(objDoc, objIqaResult)
        Return ErrorCode.ERR_SUCCESS
    End Function

    ''' <summary>Prints the endorsement of document unTransactionNumber.</summary>
    Public Function PhysicalEndorseFunction(ByVal unTransactionNumber As UInteger) As ErrorCode
        Dim objDoc As Document = CurrentDocument()
        If objDoc Is Nothing OrElse objDoc.unNumber <> unTransactionNumber Then
            Return ErrorCode.ERR_PARAM
        End If
        Console.WriteLine("document {0:000} endorsed: {1}{2}", unTransactionNumber, m_strEndorseText, _
                          If(m_objEndorseParam.GetPayeeEndorse(), " (payee endorsement)", ""))
        Return ErrorCode.ERR_SUCCESS
    End Function

    ''' <summary>Stamps the endorsement bitmap and text onto the back image of the document.</summary>
    Public Function ElectronicEndorseFunction(ByVal unTransactionNumber As UInteger) As ErrorCode
        Dim objDoc As Document = CurrentDocument()
        If objDoc Is Nothing OrElse objDoc.unNumber <> unTransactionNumber Then
            Return ErrorCode.ERR_PARAM
        End If
        Using g As Graphics = Graphics.FromImage(objDoc.Back)
            g.DrawImage(m_objEndorseBitmap, 20, 20)
            Using objFont As New Font(FontFamily.GenericSansSerif, 28.0F)
                g.DrawString(m_strEndorseText, objFont, Brushes.Black, 30.0F + m_objEndorseBitmap.Width, 20.0F)
            End Using
        End Using
        Return ErrorCode.ERR_SUCCESS
    End Function

    Private Function CurrentDocument() As Document
        SyncLock m_objLock
            Return m_objDoc
        End SyncLock
    End Function

    ''' <summary>
    ''' Sets a result for each test that the IQA parameters enable, as the limits at the top of this
    ''' file say. Disabled tests stay NOT_PERFORMED.
    ''' </summary>
    Private Sub FillIqaResult(ByVal objDoc As Document, ByVal r As CIqaResult)
        Dim p As CIqaParam = m_objIqaParam
        Dim dW As Double = objDoc.Front.Width / DPI
        Dim dH As Double = objDoc.Front.Height / DPI
        Dim dMean As Double = Pixels(objDoc.Front).Average(Function(c) Luma(c))

        If IsEnabled(p.GetUnderSize()) Then
            r.SetUnderSizeH(Result(dW < 4.0))
            r.SetUnderSizeV(Result(dH < 2.0))
        End If
        If IsEnabled(p.GetOverSize()) Then
            r.SetOverSizeH(Result(dW > 9.5))
            r.SetOverSizeV(Result(dH > 4.5))
        End If
        If IsEnabled(p.GetFrontRearImageMismatch()) Then
            r.SetFrontRearImageMismatchH(Result(Math.Abs(objDoc.Back.Width / DPI - dW) > 0.1))
            r.SetFrontRearImageMismatchV(Result(Math.Abs(objDoc.Back.Height / DPI - dH) > 0.1))
        End If
        If IsEnabled(p.GetImageTooLight()) Then r.SetImageTooLight(Result(dMean > 245))
        If IsEnabled(p.GetImageTooDark()) Then r.SetImageTooDark(Result(dMean < 80))
        If IsEnabled(p.GetMinCompressed()) Then r.SetMinCompressed(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetMaxCompressed()) Then r.SetMaxCompressed(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetHorizontalStreaksPresent()) Then r.SetHorizontalStreaksPresent(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetSpotNoise()) Then r.SetSpotNosise(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetOutOfFocus()) Then r.SetOutOfFocus(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetFoldedTornCorner()) Then
            r.SetFoldedCorner(MfIqaResultValue.NOT_TESTED)
            r.SetTornCorner(MfIqaResultValue.NOT_TESTED)
        End If
        If IsEnabled(p.GetFoldedTornEdge()) Then r.SetFoldedTornEdge(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetFramingError()) Then r.SetFramingError(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetExcessiveSkew()) Then r.SetExcessiveSkew(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetCarbonStripDetection()) Then r.SetCarbonStripDetection(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetPiggyback()) Then r.SetPiggyback(MfIqaResultValue.NOT_TESTED)
        If IsEnabled(p.GetPartialImage()) Then r.SetPartialImage(MfIqaResultValue.NOT_TESTED)
    End Sub

    Private Shared Function IsEnabled(ByVal eTest As MfIqaTest) As Boolean
        Return eTest = MfIqaTest.IQA_VALUE_ENABLED
    End Function

    Private Shared Function Result(ByVal bFailed As Boolean) As MfIqaResultValue
        Return If(bFailed, MfIqaResultValue.NOT_PASS, MfIqaResultValue.PASSED)
    End Function

    Private Shared Function IsIqaFailed(ByVal r As CIqaResult) As Boolean
        Return {r.GetUnderSizeH(), r.GetUnderSizeV(), r.GetOverSizeH(), r.GetOverSizeV(), _
                r.GetFrontRearImageMismatchH(), r.GetFrontRearImageMismatchV(), _
                r.GetImageTooLight(), r.GetImageTooDark()}.Contains(MfIqaResultValue.NOT_PASS)
    End Function
#End Region

#Region "Pixels"
    Private Shared Function Pixels(ByVal objBitmap As Bitmap) As Integer()
        Dim objData As BitmapData = objBitmap.LockBits(New Rectangle(Point.Empty, objBitmap.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim px(objBitmap.Width * objBitmap.Height - 1) As Integer
        For y As Integer = 0 To objBitmap.Height - 1
            Marshal.Copy(objData.Scan0 + y * objData.Stride, px, y * objBitmap.Width, objBitmap.Width)
        Next
        objBitmap.UnlockBits(objData)
        Return px
    End Function

    Private Shared Function FromPixels(ByVal px() As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Bitmap
        Dim objBitmap As New Bitmap(nWidth, nHeight, PixelFormat.Format32bppArgb)
        Dim objData As BitmapData = objBitmap.LockBits(New Rectangle(0, 0, nWidth, nHeight), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
        For y As Integer = 0 To nHeight - 1
            Marshal.Copy(px, y * nWidth, objData.Scan0 + y * objData.Stride, nWidth)
        Next
        objBitmap.UnlockBits(objData)
        Return objBitmap
    End Function

    Private Shared Function Luma(ByVal argb As Integer) As Integer
        Dim c As Color = Color.FromArgb(argb)
        Return (299 * c.R + 587 * c.G + 114 * c.B) \ 1000
    End Function

    Private Shared Function Gray(ByVal nLuma As Integer) As Integer
        Return Color.FromArgb(nLuma, nLuma, nLuma).ToArgb()
    End Function

    ''' <summary>
    ''' Encodes the image as an uncompressed black-and-white TIFF (one strip, 1 bit a pixel,
    ''' 0 = white), the file format that BIFORMAT_TIFF_BW_NO_COMP names.
    ''' </summary>
    Private Shared Function TiffBlackWhite(ByVal objBitmap As Bitmap) As Byte()
        Dim nW As Integer = objBitmap.Width
        Dim nH As Integer = objBitmap.Height
        Dim nRow As Integer = (nW + 7) \ 8
        Dim px() As Integer = Pixels(objBitmap)
        Dim bits(nRow * nH - 1) As Byte
        For y As Integer = 0 To nH - 1
            For x As Integer = 0 To nW - 1
                If Luma(px(y * nW + x)) < 128 Then
                    bits(y * nRow + x \ 8) = bits(y * nRow + x \ 8) Or CByte(&H80 >> (x Mod 8))
                End If
            Next
        Next

        ' Header, then the entries of the one directory, then the strip.
        Dim entries(,) As Integer = {{256, 4, nW}, {257, 4, nH}, {258, 3, 1}, {259, 3, 1}, {262, 3, 0}, _
                                     {273, 4, 0}, {277, 3, 1}, {278, 4, nH}, {279, 4, bits.Length}}
        Dim nCount As Integer = entries.GetLength(0)
        Dim nStrip As Integer = 8 + 2 + nCount * 12 + 4
        entries(5, 2) = nStrip
        Using objStream As New MemoryStream
            Using w As New BinaryWriter(objStream)
                w.Write(New Byte() {&H49, &H49, 42, 0})
                w.Write(8)
                w.Write(CShort(nCount))
                For i As Integer = 0 To nCount - 1
                    w.Write(CShort(entries(i, 0)))
                    w.Write(CShort(entries(i, 1)))
                    w.Write(1)
                    If entries(i, 1) = 3 Then
                        w.Write(CShort(entries(i, 2)))
                        w.Write(CShort(0))
                    Else
                        w.Write(entries(i, 2))
                    End If
                Next
                w.Write(0)
                w.Write(bits)
            End Using
            Return objStream.ToArray()
        End Using
    End Function
#End Region
End Class
End Namespace
