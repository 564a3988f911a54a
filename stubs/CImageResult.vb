' Stand-in for the check and card scanner and its driver (namespace com.epson.bank.driver): one
' image request and its result. The program sets what it wants (side, light, resolution, colour
' depth, format); CApp.GetScanImage makes the image from the current document and fills the rest.
Namespace com.epson.bank.driver
Public Class CImageResult
    Friend m_eFace As ScanSide = ScanSide.SCAN_SIDE_FRONT
    Friend m_eLightSource As ImageType = ImageType.IMAGETYPE_GRAYSCALE
    Friend m_eResolution As MfScanDpi = MfScanDpi.DPI200
    Friend m_eColorDepth As ColorDepth = ColorDepth.COLORDEPTH_BLACKWHITE
    Friend m_eFormat As Format = Format.BIFORMAT_BITMAP
    Friend m_objBitmap As Bitmap = Nothing
    Friend m_objImageData As System.IO.Stream = Nothing
    Friend m_unTransactionNumber As UInteger = 0

    Public Sub SetFace(ByVal eFace As ScanSide)
        m_eFace = eFace
    End Sub

    Public Function GetFace() As ScanSide
        Return m_eFace
    End Function

    Public Sub SetLightSource(ByVal eLightSource As ImageType)
        m_eLightSource = eLightSource
    End Sub

    Public Function GetLightSource() As ImageType
        Return m_eLightSource
    End Function

    Public Sub SetResolution(ByVal eResolution As MfScanDpi)
        m_eResolution = eResolution
    End Sub

    Public Sub SetColorDepth(ByVal eColorDepth As ColorDepth)
        m_eColorDepth = eColorDepth
    End Sub

    Public Sub SetFormat(ByVal eFormat As Format)
        m_eFormat = eFormat
    End Sub

    ''' <summary>The image, for BIFORMAT_BITMAP.</summary>
    Public Function GetBitmapImage() As Bitmap
        Return m_objBitmap
    End Function

    ''' <summary>The encoded file, for the other formats: the same stream on every call.</summary>
    Public Function GetImageData() As System.IO.Stream
        Return m_objImageData
    End Function

    Public Function GetImageSize() As Integer
        Return If(m_objImageData Is Nothing, 0, CInt(m_objImageData.Length))
    End Function

    Public Function GetTransactionNumber() As UInteger
        Return m_unTransactionNumber
    End Function
End Class
End Namespace
