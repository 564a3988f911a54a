' Stand-in for the check and card scanner and its driver (namespace com.epson.bank.driver): the
' parameter classes that CApp's Get.../Set...Param calls carry. A new object holds the device's
' defaults: check media, one document, E13B, no endorsement, high speed mode.
Namespace com.epson.bank.driver
Public Class CScanParam
    Private m_eScanMedia As ScanUnit = ScanUnit.SCAN_ACTION_CHECK
    Private m_eLightSource As ImageTypeOption = ImageTypeOption.ASB_SC_FLAG_DEFAULT
    Private m_byNumberOfDocuments As Byte = 1

    Public Sub SetScanMedia(ByVal eScanMedia As ScanUnit)
        m_eScanMedia = eScanMedia
    End Sub
    Public Function GetScanMedia() As ScanUnit
        Return m_eScanMedia
    End Function

    Public Sub SetLightSourceToScan(ByVal eLightSource As ImageTypeOption)
        m_eLightSource = eLightSource
    End Sub

    Public Sub SetNumberOfDocuments(ByVal byNumberOfDocuments As Byte)
        m_byNumberOfDocuments = byNumberOfDocuments
    End Sub
    Public Function GetNumberOfDocuments() As Byte
        Return m_byNumberOfDocuments
    End Function
End Class

Public Class CMicrParam
    Private m_eFont As MfMicrFont = MfMicrFont.MICR_E13B
    Private m_bClearSpace As Boolean = False
    Private m_bParsing As Boolean = False

    Public Sub SetFont(ByVal eFont As MfMicrFont)
        m_eFont = eFont
    End Sub
    Public Function GetFont() As MfMicrFont
        Return m_eFont
    End Function

    Public Sub SetClearSpace(ByVal bClearSpace As Boolean)
        m_bClearSpace = bClearSpace
    End Sub
    Public Function GetClearSpace() As Boolean
        Return m_bClearSpace
    End Function

    Public Sub SetParsing(ByVal bParsing As Boolean)
        m_bParsing = bParsing
    End Sub
    Public Function GetParsing() As Boolean
        Return m_bParsing
    End Function
End Class

Public Class CEndorseParam
    Private m_bEnableEndorsePrint As Boolean = False
    Private m_eEndorseType As PrintingStation = PrintingStation.PRINT_STATION_VALIDATION
    Private m_bPayeeEndorse As Boolean = False

    Public Sub SetEnableEndorsePrint(ByVal bEnable As Boolean)
        m_bEnableEndorsePrint = bEnable
    End Sub
    Public Function GetEnableEndorsePrint() As Boolean
        Return m_bEnableEndorsePrint
    End Function

    Public Sub SetEndorseType(ByVal eEndorseType As PrintingStation)
        m_eEndorseType = eEndorseType
    End Sub
    Public Function GetEndorseType() As PrintingStation
        Return m_eEndorseType
    End Function

    Public Sub SetPayeeEndorse(ByVal bPayeeEndorse As Boolean)
        m_bPayeeEndorse = bPayeeEndorse
    End Sub
    Public Function GetPayeeEndorse() As Boolean
        Return m_bPayeeEndorse
    End Function
End Class

Public Class COptionParam
    Private m_eEndorsePrintMode As MfEndorsePrintMode = MfEndorsePrintMode.ENDORSE_PRINTMODE_FULL
    Private m_ePrnDataUnreceiveCancel As MfCancel = MfCancel.OPT_NG_DISABLED
    Private m_eActivation As MfActivateMode = MfActivateMode.OPT_ACTIVATION_TEST
    Private m_eConfirmationEject As MfEject = MfEject.OPT_COLLECT_POCKET
    Private m_eConfirmationCancel As MfProcessContinue = MfProcessContinue.CONFIRMATION_VALUE_NG_DOCODE

    Public Sub SetEndorsePrintMode(ByVal eMode As MfEndorsePrintMode)
        m_eEndorsePrintMode = eMode
    End Sub
    Public Function GetEndorsePrintMode() As MfEndorsePrintMode
        Return m_eEndorsePrintMode
    End Function

    Public Sub SetPrnDataUnreceiveCancel(ByVal eCancel As MfCancel)
        m_ePrnDataUnreceiveCancel = eCancel
    End Sub
    Public Function GetPrnDataUnreceiveCancel() As MfCancel
        Return m_ePrnDataUnreceiveCancel
    End Function

    Public Sub SetActivation(ByVal eActivation As MfActivateMode)
        m_eActivation = eActivation
    End Sub
    Public Function GetActivation() As MfActivateMode
        Return m_eActivation
    End Function

    Public Sub SetConfirmationEject(ByVal eEject As MfEject)
        m_eConfirmationEject = eEject
    End Sub
    Public Function GetConfirmationEject() As MfEject
        Return m_eConfirmationEject
    End Function

    Public Sub SetConfirmationCancel(ByVal eCancel As MfProcessContinue)
        m_eConfirmationCancel = eCancel
    End Sub
    Public Function GetConfirmationCancel() As MfProcessContinue
        Return m_eConfirmationCancel
    End Function
End Class
End Namespace
