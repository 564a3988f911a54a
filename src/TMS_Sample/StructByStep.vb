Namespace TMS_Sample.TMS_Sample
''' <summary>
''' The configuration that the main form keeps and ConfigureForm edits. Each field stands for one
''' control of ConfigureForm: n... fields hold the index of a radio group or combo box, b... fields
''' the state of a check box, and by... the number of documents.
''' </summary>
Public Class StructByStep
    'Scan
    Public nRadio_ScanningMedia As Integer = 0          '0: check, 1: card
    Public byNumeric_NumberOfDocuments As Byte = 1
    Public bCheck_Scan_SaveFile As Boolean = False
    Public nCombo_Scan_MergeUV As Integer = 0           'combo index -1 to 2

    'MICR
    Public nRadio_MICRFont As Integer = 0               '0: E13B, 1: CMC7
    Public bCheck_MICR_ClearSpace As Boolean = False
    Public bCheck_MICR_SaveFile As Boolean = False

    'Endorsement
    Public nRadio_PrintType As Integer = 0              '0: none, 1: physical, 2: physical (payee), 3: electronic
    Public nRadio_PrintMode As Integer = 0              '0: high speed, 1: data waiting
    Public bCheck_Endorsement_PrnDataUnreceiveCancel As Boolean = False

    'Activation mode
    Public nRadio_ActivationMode As Integer = 0         '0: high speed, 1: confirmation
    Public bCheck_ConfirmationByUser As Boolean = False

    'IQA
    Public bCheck_IQA_Detect As Boolean = False
    Public bCheck_IQA_Cancel As Boolean = False
    Public nCombo_IqaEjectPocket As Integer = 0         'combo index -1 to 2
    Public bCheck_IQA_UnderSize As Boolean = False
    Public bCheck_IQA_OverSize As Boolean = False
    Public bCheck_IQA_MinCompressed As Boolean = False
    Public bCheck_IQA_MaxCompressed As Boolean = False
    Public bCheck_IQA_FrontRearMismatch As Boolean = False
    Public bCheck_IQA_TooLight As Boolean = False
    Public bCheck_IQA_TooDark As Boolean = False
    Public bCheck_IQA_HorizontalStreaks As Boolean = False
    Public bCheck_IQA_SpotNoise As Boolean = False
    Public bCheck_IQA_OutOfFocus As Boolean = False
    Public bCheck_IQA_DocCorners As Boolean = False
    Public bCheck_IQA_DocEdges As Boolean = False
    Public bCheck_IQA_FramingError As Boolean = False
    Public bCheck_IQA_Skew As Boolean = False
    Public bCheck_IQA_CarbonStrip As Boolean = False
    Public bCheck_IQA_Piggyback As Boolean = False
    Public bCheck_IQA_PartialImage As Boolean = False

    'Device capabilities
    Public bIsUVLightSupported As Boolean = False
    Public bIsScanningCardIR1PassSupported As Boolean = False

    ''' <summary>
    ''' Copies every field of objSrc into this instance. ConfigureForm passes data in and out only
    ''' through this method, so a field left out here is lost when the user presses OK.
    ''' </summary>
    Public Sub Copy(ByVal objSrc As StructByStep)
        If objSrc Is Nothing Then
            Exit Sub
        End If

        nRadio_ScanningMedia = objSrc.nRadio_ScanningMedia
        byNumeric_NumberOfDocuments = objSrc.byNumeric_NumberOfDocuments
        bCheck_Scan_SaveFile = objSrc.bCheck_Scan_SaveFile
        nCombo_Scan_MergeUV = objSrc.nCombo_Scan_MergeUV

        nRadio_MICRFont = objSrc.nRadio_MICRFont
        bCheck_MICR_ClearSpace = objSrc.bCheck_MICR_ClearSpace
        bCheck_MICR_SaveFile = objSrc.bCheck_MICR_SaveFile

        nRadio_PrintType = objSrc.nRadio_PrintType
        nRadio_PrintMode = objSrc.nRadio_PrintMode
        bCheck_Endorsement_PrnDataUnreceiveCancel = objSrc.bCheck_Endorsement_PrnDataUnreceiveCancel

        nRadio_ActivationMode = objSrc.nRadio_ActivationMode
        bCheck_ConfirmationByUser = objSrc.bCheck_ConfirmationByUser

        bCheck_IQA_Detect = objSrc.bCheck_IQA_Detect
        bCheck_IQA_Cancel = objSrc.bCheck_IQA_Cancel
        nCombo_IqaEjectPocket = objSrc.nCombo_IqaEjectPocket
        bCheck_IQA_UnderSize = objSrc.bCheck_IQA_UnderSize
        bCheck_IQA_OverSize = objSrc.bCheck_IQA_OverSize
        bCheck_IQA_MinCompressed = objSrc.bCheck_IQA_MinCompressed
        bCheck_IQA_MaxCompressed = objSrc.bCheck_IQA_MaxCompressed
        bCheck_IQA_FrontRearMismatch = objSrc.bCheck_IQA_FrontRearMismatch
        bCheck_IQA_TooLight = objSrc.bCheck_IQA_TooLight
        bCheck_IQA_TooDark = objSrc.bCheck_IQA_TooDark
        bCheck_IQA_HorizontalStreaks = objSrc.bCheck_IQA_HorizontalStreaks
        bCheck_IQA_SpotNoise = objSrc.bCheck_IQA_SpotNoise
        bCheck_IQA_OutOfFocus = objSrc.bCheck_IQA_OutOfFocus
        bCheck_IQA_DocCorners = objSrc.bCheck_IQA_DocCorners
        bCheck_IQA_DocEdges = objSrc.bCheck_IQA_DocEdges
        bCheck_IQA_FramingError = objSrc.bCheck_IQA_FramingError
        bCheck_IQA_Skew = objSrc.bCheck_IQA_Skew
        bCheck_IQA_CarbonStrip = objSrc.bCheck_IQA_CarbonStrip
        bCheck_IQA_Piggyback = objSrc.bCheck_IQA_Piggyback
        bCheck_IQA_PartialImage = objSrc.bCheck_IQA_PartialImage

        bIsUVLightSupported = objSrc.bIsUVLightSupported
        bIsScanningCardIR1PassSupported = objSrc.bIsScanningCardIR1PassSupported
    End Sub
End Class
End Namespace
