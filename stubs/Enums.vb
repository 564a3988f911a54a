' Stand-in for the check and card scanner and its driver (namespace com.epson.bank.driver): the
' enumerations that the program names. Neither the device nor its driver can be had here; the
' values are the stand-in's own, except the error codes, which keep the numbers that the
' program's own messages give.
Namespace com.epson.bank.driver
Public Enum ErrorCode
    ERR_SUCCESS = 0
    ERR_TYPE = -10
    ERR_OPENED = -20
    ERR_NO_PRINTER = -30
    ERR_NO_TARGET = -40
    ERR_NO_MEMORY = -50
    ERR_HANDLE = -60
    ERR_TIMEOUT = -70
    ERR_ACCESS = -80
    ERR_PARAM = -90
    ERR_NOT_SUPPORT = -100
    ERR_OFFLINE = -110
    ERR_NOT_EPSON = -120
    ERR_WITHOUT_CB = -130
    ERR_BUFFER_OVER_FLOW = -140
    ERR_REGISTRY = -150
    ERR_DLL_NOT_FOUND = -160
    ERR_NOT_FOUND = -220
    ERR_IMAGE_FILEOPEN = -230
    ERR_IMAGE_UNKNOWNFORMAT = -240
    ERR_IMAGE_FILEREAD = -290
    ERR_PAPERINSERT_TIMEOUT = -300
    ERR_EXEC_FUNCTION = -310
    ERR_EXEC_MICR = -320
    ERR_EXEC_SCAN = -330
    ERR_RESET = -400
    ERR_THREAD = -420
    ERR_ABORT = -430
    ERR_MICR = -440
    ERR_SCAN = -450
    ERR_LINE_OVERFLOW = -460
    ERR_NOT_EXEC = -470
    ERR_SIZE = -1000
    ERR_PAPER_PILED = -1010
    ERR_PAPER_JAM = -1020
    ERR_COVER_OPEN = -1030
    ERR_MICR_NODATA = -1040
    ERR_MICR_BADDATA = -1050
    ERR_MICR_PARSE = -1060
    ERR_MICR_NOISE = -1070
    ERR_SCN_COMPRESS = -1080
    ERR_PAPER_EXIST = -1090
    ERR_PAPER_INSERT = -1100
    ERR_SCN_IQA = -1120
    ERR_BARCODE_NODATA = -1130
    ERR_PRINT_DATA_LENGTH_EXCEED = -1180
    ERR_PRINT_DATA_UNRECEIVE = -1190
    ERR_INK_STATUS = -1200
    ERR_EXEC_SCAN_CHECK_CONTINUOUS = -2000
    ERR_EXEC_SCAN_CHECK_ONEBYONE = -2010
    ERR_EXEC_SCAN_IDCARD = -2020
    ERR_EXEC_PRINT_ROLLPAPER = -2030
    ERR_EXEC_PRINT_VALIDATION = -2040
End Enum

<Flags()> Public Enum ASB
    ASB_SCAN_READY = &H1
    ASB_PAPER_JAM = &H2
    ASB_SCAN_OPERATION_FAILED = &H4
    ASB_COVER_OPEN = &H8
End Enum

Public Enum ScanSide
    SCAN_SIDE_FRONT
    SCAN_SIDE_BACK
End Enum

Public Enum ImageType
    IMAGETYPE_GRAYSCALE
    IMAGETYPE_INFRARED
    IMAGETYPE_ULTRAVIOLET
    IMAGETYPE_ULTRAVIOLET_MERGE
End Enum

Public Enum MfScanDpi
    DPI100 = 100
    DPI200 = 200
    DPI300 = 300
End Enum

Public Enum ColorDepth
    COLORDEPTH_BLACKWHITE = 1
    COLORDEPTH_GRAYSCALE = 8
    COLORDEPTH_FULLCOLOR = 24
End Enum

Public Enum Format
    BIFORMAT_BITMAP
    BIFORMAT_TIFF_BW_NO_COMP
    BIFORMAT_JFIF
End Enum

<Flags()> Public Enum ImageTypeOption
    ASB_SC_FLAG_DEFAULT = 0
    ASB_SC_FLAG_GRAYSCALE = &H1
    ASB_SC_FLAG_IR = &H2
    ASB_SC_FLAG_RGB_COLOR = &H4
    ASB_SC_FLAG_KEY_COLOR = &H8
End Enum

Public Enum ScanUnit
    SCAN_ACTION_CHECK
    SCAN_ACTION_CARD
End Enum

Public Enum MfMicrFont
    MICR_E13B
    MICR_CMC7
End Enum

Public Enum PrintingStation
    PRINT_STATION_VALIDATION
    PRINT_STATION_ROLLPAPER
End Enum

Public Enum MfEndorsePrintMode
    ENDORSE_PRINTMODE_FULL
    ENDORSE_PRINTMODE_ONCE
End Enum

Public Enum MfCancel
    OPT_NG_DISABLED = 0
    OPT_NG_ENABLED = 1
End Enum

Public Enum MfActivateMode
    OPT_ACTIVATION_TEST
    OPT_ACTIVATION_INVOICE
End Enum

Public Enum MfErrorSelect
    ERROR_NO = 0
    ERROR_YES = 1
End Enum

Public Enum MfEject
    OPT_COLLECT_POCKET = 34
    OPT_REVERFLECT_FRONT = 35
    OPT_REVERFLECT_REAR = 36
End Enum

Public Enum MfProcessContinue
    CONFIRMATION_VALUE_NG_DOCODE
    CONFIRMATION_VALUE_RESCAN
End Enum

' The program sets a test under one name and reads it under another: each pair is one value.
Public Enum MfIqaTest
    IQA_VALUE_DISABLED = 0
    MF_IQA_TEST_NOCHECK = 0
    IQA_VALUE_ENABLED = 1
    TEST_ENABLE = 1
End Enum

Public Enum MfIqaResultValue
    NOT_PERFORMED
    NOT_TESTED
    PASSED
    NOT_PASS
End Enum
End Namespace
