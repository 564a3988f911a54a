' Stand-in for the check and card scanner and its driver (namespace com.epson.bank.driver): the
' MICR reading of one document. The stand-in reads the line printed on a document from the
' NAME.micr.txt file beside its image, as the MICR head would.
'
' Reading: no file, or an empty line: ERR_MICR_NODATA. A character that is not one of the font's
' characters ('?' marks one that the head could not read): ERR_MICR_BADDATA. E13B has the digits,
' space and the symbols T (transit), U (on-us), A (amount) and D (dash); CMC7 the digits, space and
' the symbols A to E. With ClearSpace the spaces are removed from GetMicrStr. GetStatus is the
' number of characters read, GetDetail the number of those that the head could not read.
'
' Parsing (with Parsing on, E13B lines only; otherwise the fields stay Nothing):
' - transit number: the text between the first two T symbols, without spaces.
' - bank number: from the transit number: a 9-digit (US) transit number gives its digits 5 to 8,
'   a Canadian one (5 digits, D, 3 digits) the 3 digits after the D.
' - country code: US for a 9-digit transit number, Canada for the Canadian form, else unknown.
' - auxiliary on-us field: the text between the two U symbols left of the transit field.
' - EPC: a single digit standing just before the transit field, right of any auxiliary on-us field.
' - on-us field: the text right of the transit field up to the first A (or the end of the line).
' - account number: the on-us field's text before its U, without spaces.
' - serial number: the auxiliary on-us field where there is one, else the on-us field's text after
'   its U, without spaces.
' - amount: the text between the two A symbols right of the transit field.
' - check type: business where an auxiliary on-us field stands, else personal.
Namespace com.epson.bank.driver
Public Enum MfCheckType
    CHECK_TYPE_UNKNOWN
    CHECK_TYPE_PERSONAL
    CHECK_TYPE_BUSINESS
End Enum

Public Enum MfCountryCode
    COUNTRY_UNKNOWN
    COUNTRY_USA
    COUNTRY_CANADA
End Enum

Public Class CMicrResult
    Private m_strMicr As String = Nothing
    Private m_unTransactionNumber As UInteger = 0
    Private m_nStatus As Integer = 0
    Private m_nDetail As Integer = 0
    Private m_eResult As ErrorCode = ErrorCode.ERR_MICR_NODATA
    Private m_strAccountNumber As String = Nothing
    Private m_strAmount As String = Nothing
    Private m_strBankNumber As String = Nothing
    Private m_strSerialNumber As String = Nothing
    Private m_strEPC As String = Nothing
    Private m_strTransitNumber As String = Nothing
    Private m_eCheckType As MfCheckType = MfCheckType.CHECK_TYPE_UNKNOWN
    Private m_eCountryCode As MfCountryCode = MfCountryCode.COUNTRY_UNKNOWN
    Private m_strOnUSField As String = Nothing
    Private m_strAuxiliaryOnUSField As String = Nothing

    ''' <summary>
    ''' Reads strLine (Nothing: the document has no MICR line) as the rules at the top of this file
    ''' say, and returns the result code.
    ''' </summary>
    Friend Function Read(ByVal strLine As String, ByVal objParam As CMicrParam, ByVal unTransactionNumber As UInteger) As ErrorCode
        m_unTransactionNumber = unTransactionNumber
        If strLine Is Nothing OrElse strLine.Trim() = "" Then
            m_eResult = ErrorCode.ERR_MICR_NODATA
            Return m_eResult
        End If

        strLine = strLine.Trim()
        Dim strValid As String = If(objParam.GetFont() = MfMicrFont.MICR_E13B, "0123456789 TUAD", "0123456789 ABCDE")
        m_nStatus = strLine.Length
        m_nDetail = strLine.Count(Function(c) strValid.IndexOf(c) < 0)
        m_strMicr = If(objParam.GetClearSpace(), strLine.Replace(" ", ""), strLine)
        m_eResult = If(m_nDetail = 0, ErrorCode.ERR_SUCCESS, ErrorCode.ERR_MICR_BADDATA)

        If m_eResult = ErrorCode.ERR_SUCCESS AndAlso objParam.GetParsing() AndAlso objParam.GetFont() = MfMicrFont.MICR_E13B Then
            Parse(strLine)
        End If
        Return m_eResult
    End Function

    Private Sub Parse(ByVal strLine As String)
        Dim nT1 As Integer = strLine.IndexOf("T"c)
        Dim nT2 As Integer = If(nT1 < 0, -1, strLine.IndexOf("T"c, nT1 + 1))
        If nT2 < 0 Then
            Exit Sub
        End If

        m_strTransitNumber = strLine.Substring(nT1 + 1, nT2 - nT1 - 1).Replace(" ", "")
        If System.Text.RegularExpressions.Regex.IsMatch(m_strTransitNumber, "^\d{9}$") Then
            m_eCountryCode = MfCountryCode.COUNTRY_USA
            m_strBankNumber = m_strTransitNumber.Substring(4, 4)
        ElseIf System.Text.RegularExpressions.Regex.IsMatch(m_strTransitNumber, "^\d{5}D\d{3}$") Then
            m_eCountryCode = MfCountryCode.COUNTRY_CANADA
            m_strBankNumber = m_strTransitNumber.Substring(6)
        End If

        ' Left of the transit field: auxiliary on-us field and EPC.
        Dim strLeft As String = strLine.Substring(0, nT1)
        Dim nU1 As Integer = strLeft.IndexOf("U"c)
        Dim nU2 As Integer = If(nU1 < 0, -1, strLeft.IndexOf("U"c, nU1 + 1))
        If nU2 >= 0 Then
            m_strAuxiliaryOnUSField = strLeft.Substring(nU1 + 1, nU2 - nU1 - 1).Trim()
        End If
        Dim strEPC As String = strLeft.Substring(nU2 + 1).Trim()
        If strEPC.Length = 1 AndAlso Char.IsDigit(strEPC(0)) Then
            m_strEPC = strEPC
        End If

        ' Right of the transit field: on-us field and amount.
        Dim strRight As String = strLine.Substring(nT2 + 1)
        Dim nA1 As Integer = strRight.IndexOf("A"c)
        Dim nA2 As Integer = If(nA1 < 0, -1, strRight.IndexOf("A"c, nA1 + 1))
        If nA2 >= 0 Then
            m_strAmount = strRight.Substring(nA1 + 1, nA2 - nA1 - 1).Trim()
        End If
        m_strOnUSField = If(nA1 < 0, strRight, strRight.Substring(0, nA1)).Trim()

        Dim nU As Integer = m_strOnUSField.IndexOf("U"c)
        m_strAccountNumber = If(nU < 0, m_strOnUSField, m_strOnUSField.Substring(0, nU)).Replace(" ", "")
        If m_strAuxiliaryOnUSField IsNot Nothing Then
            m_strSerialNumber = m_strAuxiliaryOnUSField.Replace(" ", "")
            m_eCheckType = MfCheckType.CHECK_TYPE_BUSINESS
        Else
            m_strSerialNumber = If(nU < 0, "", m_strOnUSField.Substring(nU + 1).Replace(" ", ""))
            m_eCheckType = MfCheckType.CHECK_TYPE_PERSONAL
        End If
    End Sub

    Public Function GetMicrStr() As String
        Return m_strMicr
    End Function

    Public Function GetTransactionNumber() As UInteger
        Return m_unTransactionNumber
    End Function

    Public Function GetStatus() As Integer
        Return m_nStatus
    End Function

    Public Function GetDetail() As Integer
        Return m_nDetail
    End Function

    Public Function GetResult() As ErrorCode
        Return m_eResult
    End Function

    Public Function GetAccountNumber() As String
        Return m_strAccountNumber
    End Function

    Public Function GetAmount() As String
        Return m_strAmount
    End Function

    Public Function GetBankNumber() As String
        Return m_strBankNumber
    End Function

    Public Function GetSerialNumber() As String
        Return m_strSerialNumber
    End Function

    Public Function GetEPC() As String
        Return m_strEPC
    End Function

    Public Function GetTransitNumber() As String
        Return m_strTransitNumber
    End Function

    Public Function GetCheckType() As MfCheckType
        Return m_eCheckType
    End Function

    Public Function GetCountryCode() As MfCountryCode
        Return m_eCountryCode
    End Function

    Public Function GetOnUSField() As String
        Return m_strOnUSField
    End Function

    Public Function GetAuxiliatyOnUSField() As String
        Return m_strAuxiliaryOnUSField
    End Function
End Class
End Namespace
