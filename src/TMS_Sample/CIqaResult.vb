Imports com.epson.bank.driver
Namespace TMS_Sample.TMS_Sample
''' <summary>
''' One result per quality condition for a single scanned item. Every field starts at NOT_PERFORMED,
''' so a getter whose setter was never called reports the condition as not performed, not as passed
''' or failed. Setters store any MfIqaResultValue without checking it.
''' </summary>
Public Class CIqaResult
    ''' <summary>
    ''' In these trailing comments the second bit number is twice the first. Bit 3 maps to b6, and
    ''' from bit 16 the letter changes to c, so bit 16 is c0, which is bit 32. Horizontal and
    ''' vertical results are stored separately, while CIqaParam holds one check level that covers
    ''' both.
    ''' </summary>
    Private m_eUndersizeH As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  0: [b0]　Bit  0: Condition IQ18 - Undersized Item (Horizontal)
    Private m_eUndersizeV As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  1: [b2]　Bit  2: Condition IQ19 - Undersized Item (Vertical)
    Private m_eOversizeH As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  2: [b4]　Bit  4: Condition IQ20 - Oversized Item (Horizontal)
    Private m_eOversizeV As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  3: [b6]　Bit  6: Condition IQ21 - Oversized Item (Vertical)
    Private m_eMinCompressed As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  4: [b8]　Bit  8: Condition IQ26 - Compressed Image Size is less than Minimum Threshold
    Private m_eMaxCompressed As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  5: [b10]　Bit 10: Condition IQ27 - Compressed Image Size is greater than Maximum Threshold
    ''' <summary>
    ''' Mismatch is also reported per direction, but CIqaParam.SetFrontRearImageMismatch sets a
    ''' single level for both.
    ''' </summary>
    Private m_eFrontRearImageMismatchH As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  6: [b12]　Bit 12: Condition IQ28 - Front/Rear Image Mismatch Item (Horizontal)
    Private m_eFrontRearImageMismatchV As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  7: [b14]　Bit 14: Condition IQ29 - Front/Rear Image Mismatch Item (Vertical)
    Private m_eImageTooLight As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  8: [b16]　Bit 16: Condition IQ30 - Image Too Light
    Private m_eImageTooDark As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit  9: [b18]　Bit 18: Condition IQ31 - Image Too Dark
    Private m_eHorizontalStreaksPresent As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 10: [b20]　Bit 20: Condition IQ32 - Horizontal Streaks Present
    Private m_eSpotNoise As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 11: [b22]　Bit 22: Condition IQ33 - Spot Noise
    Private m_eOutOfFocus As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 12: [b24]　Bit 24: Condition IQ34 - Out Of Focus Item
    Private m_eFoldedCorner As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 13: [b26]　Bit 26: Condition IQ35 - Folded Corner Item
    ''' <summary>
    ''' Stored apart from m_eFoldedCorner even though both are listed under bit 13 and IQ35. Setting
    ''' one never changes the other.
    ''' </summary>
    Private m_eTornCorner As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED    '      Bit 13: Condition IQ35 - Torn Corner Item
    Private m_eFoldedTornEdge As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 14: [b28]　Bit 28: Condition IQ36 - Folded/Torn Edge Item
    Private m_eFramingError As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED  '[R] Bit 15: [b30]　Bit 30: Condition IQ37 - Framing Error
    Private m_eExcessiveSkew As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 16: [c0]　Bit 32: Condition IQ38 - Excessive Skew
    Private m_eCarbonStripDetection As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[R] Bit 17: [c2]　Bit 34: Condition IQ39 - Carbon Strip Detection
    Private m_ePiggyback As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[g] Bit 18: [c4]　Bit 36: Condition IQ40 - Piggyback
    Private m_ePartialImage As MfIqaResultValue = MfIqaResultValue.NOT_PERFORMED '[g] Bit 19: [c6]　Bit 38: Condition IQ41 - Partial Image Indicator

    '* Bit  0: Condition IQ18 - Undersized Item (Horizontal) [R] [b0]
    '* Bit  1: Condition IQ19 - Undersized Item (Vertical) [R] [b2]
    '* Bit  2: Condition IQ20 - Oversized Item (Horizontal) [R] [b4]
    '* Bit  3: Condition IQ21 - Oversized Item (Vertical) [R] [b6]
    '* Bit  4: Condition IQ26 - Compressed Image Size is less than Minimum Threshold [R] [b8]
    '* Bit  5: Condition IQ27 - Compressed Image Size is greater than Maximum Threshold [R] [b10]
    '* Bit  6: Condition IQ28 - Front/Rear Image Mismatch Item (Horizontal) [R] [b12]
    '* Bit  7: Condition IQ29 - Front/Rear Image Mismatch Item (Vertical) [R] [b14]
    '* Bit  8: Condition IQ30 - Image Too Light [R] [b16]
    '* Bit  9: Condition IQ31 - Image Too Dark [R] [b18]
    '* Bit 10: Condition IQ32 - Horizontal Streaks Present [R] [b20]
    '* Bit 11: Condition IQ33 - Spot Noise [R] [b22]
    '* Bit 12: Condition IQ34 - Out Of Focus Item [R] [b24]
    '* Bit 13: Condition IQ35 - Folded Corner Item [R] [b26]
    '* Bit 13: Condition IQ35 - Torn Corner Item 
    '* Bit 14: Condition IQ36 - Folded/Torn Edge Item [R] [b28]
    '* Bit 15: Condition IQ37 - Framing Error [R] [b30]
    '* Bit 16: Condition IQ38 - Excessive Skew [R] [c0]
    '* Bit 17: Condition IQ39 - Carbon Strip Detection [R] [c2]
    '* Bit 18: Condition IQ40 - Piggyback [R] [c4]
    '* Bit 19: Condition IQ41 - Partial Image Indicator [R] [c6]

   
    Public Sub SetUnderSizeH(ByVal eUndersizeH As MfIqaResultValue)
        m_eUndersizeH = eUndersizeH
    End Sub
    Public Function GetUnderSizeH() As MfIqaResultValue
        Return m_eUndersizeH
    End Function

    Public Sub SetUnderSizeV(ByVal eUndersizeV As MfIqaResultValue)
        m_eUndersizeV = eUndersizeV
    End Sub
    Public Function GetUnderSizeV() As MfIqaResultValue
        Return m_eUndersizeV
    End Function

    Public Sub SetOverSizeH(ByVal eOversizeH As MfIqaResultValue)
        m_eOversizeH = eOversizeH
    End Sub
    Public Function GetOverSizeH() As MfIqaResultValue
        Return m_eOversizeH
    End Function

    Public Sub SetOverSizeV(ByVal eOversizeV As MfIqaResultValue)
        m_eOversizeV = eOversizeV
    End Sub
    Public Function GetOverSizeV() As MfIqaResultValue
        Return m_eOversizeV
    End Function

    Public Sub SetMinCompressed(ByVal eMinCompressed As MfIqaResultValue)
        m_eMinCompressed = eMinCompressed
    End Sub
    Public Function GetMinCompressed() As MfIqaResultValue
        Return m_eMinCompressed
    End Function

    Public Sub SetMaxCompressed(ByVal eMaxCompressed As MfIqaResultValue)
        m_eMaxCompressed = eMaxCompressed
    End Sub
    Public Function GetMaxCompressed() As MfIqaResultValue
        Return m_eMaxCompressed
    End Function

    Public Sub SetFrontRearImageMismatchH(ByVal eFrontRearImageMismatchH As MfIqaResultValue)
        m_eFrontRearImageMismatchH = eFrontRearImageMismatchH
    End Sub
    Public Function GetFrontRearImageMismatchH() As MfIqaResultValue
        Return m_eFrontRearImageMismatchH
    End Function

    Public Sub SetFrontRearImageMismatchV(ByVal eFrontRearImageMismatchV As MfIqaResultValue)
        m_eFrontRearImageMismatchV = eFrontRearImageMismatchV
    End Sub
    Public Function GetFrontRearImageMismatchV() As MfIqaResultValue
        Return m_eFrontRearImageMismatchV
    End Function

    Public Sub SetImageTooLight(ByVal eImageTooLight As MfIqaResultValue)
        m_eImageTooLight = eImageTooLight
    End Sub
    Public Function GetImageTooLight() As MfIqaResultValue
        Return m_eImageTooLight
    End Function

    Public Sub SetImageTooDark(ByVal eImageTooDark As MfIqaResultValue)
        m_eImageTooDark = eImageTooDark
    End Sub
    Public Function GetImageTooDark() As MfIqaResultValue
        Return m_eImageTooDark
    End Function

    Public Sub SetHorizontalStreaksPresent(ByVal eHorizontalStreaksPresent As MfIqaResultValue)
        m_eHorizontalStreaksPresent = eHorizontalStreaksPresent
    End Sub

    Public Function GetHorizontalStreaksPresent() As MfIqaResultValue
        Return m_eHorizontalStreaksPresent
    End Function

    ''' <summary>
    ''' This class names it SetSpotNosise while CIqaParam uses SetSpotNoise, so code that copies
    ''' between the two classes must use each spelling as it stands.
    ''' </summary>
    Public Sub SetSpotNosise(ByVal eSpotNoise As MfIqaResultValue)
        m_eSpotNoise = eSpotNoise
    End Sub

    Public Function GetSpotNosise() As MfIqaResultValue
        Return m_eSpotNoise
    End Function

    Public Sub SetOutOfFocus(ByVal eOutOfFocus As MfIqaResultValue)
        m_eOutOfFocus = eOutOfFocus
    End Sub

    Public Function GetOutOfFocus() As MfIqaResultValue
        Return m_eOutOfFocus
    End Function

    ''' <summary>
    ''' Writes only the folded-corner result. The torn-corner result goes through SetTornCorner.
    ''' CIqaParam's single FoldedTornCorner level applies to both results.
    ''' </summary>
    Public Sub SetFoldedCorner(ByVal eFoldedCorner As MfIqaResultValue)
        m_eFoldedCorner = eFoldedCorner
    End Sub

    Public Function GetFoldedCorner() As MfIqaResultValue
        Return m_eFoldedCorner
    End Function

    Public Sub SetTornCorner(ByVal eTornCorner As MfIqaResultValue)
        m_eTornCorner = eTornCorner
    End Sub

    Public Function GetTornCorner() As MfIqaResultValue
        Return m_eTornCorner
    End Function


    ''' <summary>
    ''' Folded and torn edges share one field here, unlike the separate corner pair above.
    ''' </summary>
    Public Sub SetFoldedTornEdge(ByVal eFoldedTornEdge As MfIqaResultValue)
        m_eFoldedTornEdge = eFoldedTornEdge
    End Sub

    Public Function GetFoldedTornEdge() As MfIqaResultValue
        Return m_eFoldedTornEdge
    End Function

    Public Sub SetFramingError(ByVal eFramingError As MfIqaResultValue)
        m_eFramingError = eFramingError
    End Sub

    Public Function GetFramingError() As MfIqaResultValue
        Return m_eFramingError
    End Function

    Public Sub SetExcessiveSkew(ByVal eExcessiveSkew As MfIqaResultValue)
        m_eExcessiveSkew = eExcessiveSkew
    End Sub

    Public Function GetExcessiveSkew() As MfIqaResultValue
        Return m_eExcessiveSkew
    End Function

    Public Sub SetCarbonStripDetection(ByVal eCarbonStripDetection As MfIqaResultValue)
        m_eCarbonStripDetection = eCarbonStripDetection
    End Sub

    Public Function GetCarbonStripDetection() As MfIqaResultValue
        Return m_eCarbonStripDetection
    End Function

    Public Sub SetPiggyback(ByVal ePiggyback As MfIqaResultValue)
        m_ePiggyback = ePiggyback
    End Sub

    Public Function GetPiggyback() As MfIqaResultValue
        Return m_ePiggyback
    End Function

    Public Sub SetPartialImage(ByVal ePartialImage As MfIqaResultValue)
        m_ePartialImage = ePartialImage
    End Sub

    Public Function GetPartialImage() As MfIqaResultValue
        Return m_ePartialImage
    End Function

End Class
End Namespace
