Imports com.epson.bank.driver

Namespace TMS_Sample.TMS_Sample
''' <summary>
''' Settings for the image quality alarm: whether it runs, image colour depth, how a flagged item is
''' cancelled and ejected, and a check level per condition. Setters store values without checking
''' them, and getters return the last value stored.
''' </summary>
Public Class CIqaParam
    Private m_eIqaDetect As MfErrorSelect = MfErrorSelect.ERROR_NO  'Set Image Quality alarm function switch
    Private m_eColorDepth As ColorDepth = ColorDepth.COLORDEPTH_BLACKWHITE      'set image color depth
    Private m_eCancel As MfCancel = MfCancel.OPT_NG_DISABLED		'Image Quality alarm cancellation original processing setting
    Private m_eEjectPocket As MfEject = MfEject.OPT_COLLECT_POCKET			'Image Quality alarm Eject Pocket Setting
    'first define  Indivisual check level
    Private m_eUnderSize As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Under Size Classification
    ''' <summary>
    ''' This level and the under-size level above each cover both directions, while CIqaResult
    ''' reports horizontal and vertical separately. Every level here except framing error starts at
    ''' MF_IQA_TEST_NOCHECK, so a condition is not checked until its setter is called.
    ''' </summary>
    Private m_eOverSize As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Over Size Classification
    Private m_eMinCompressed As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Min Compressed Classification
    Private m_eMaxCompressed As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Max Compressed Classification
    ''' <summary>
    ''' One level for both the horizontal and the vertical mismatch results in CIqaResult.
    ''' </summary>
    Private m_eFrontRearImageMismatch As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Front/Rear Image Mismatch Classification
    Private m_eImageTooLight As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Image Too Light Classification
    Private m_eImageTooDark As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Image Too Dark Classification
    Private m_eStreaks As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Horizontal Streaks Present Classification
    Private m_eSpotNoise As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Spot Noise Classification
    Private m_eOutOfFocus As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Out Of Focus Classification
    ''' <summary>
    ''' One level for both folded and torn corners, while CIqaResult keeps separate folded-corner
    ''' and torn-corner results.
    ''' </summary>
    Private m_eFoldedTornCorner As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Folded Torn Corner Classification
    Private m_eFoldedTornEdge As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Folded Torn Edge Classification
    ''' <summary>
    ''' Has no initializer, so it holds the MfIqaTest member whose value is 0 until SetFramingError
    ''' is called.
    ''' </summary>
    Private m_eFramingError As MfIqaTest 'Alarm item settings for Framing Error Classification
    Private m_eExcessiveSkew As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Excessive Skew Classification
    Private m_eCarbon As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Carbon Strip Detection Classification
    Private m_ePiggyback As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Piggyback Classification
    Private m_ePartialImage As MfIqaTest = MfIqaTest.MF_IQA_TEST_NOCHECK 'Alarm item settings for Partial Image Indicator Classification


    Public Sub SetIqaDetect(ByVal eIqaDetect As MfErrorSelect)
        m_eIqaDetect = eIqaDetect
    End Sub

    Public Function GetIqaDetect() As MfErrorSelect
        Return m_eIqaDetect
    End Function

    Public Sub SetIqaColorDepth(ByVal eColorDepth As ColorDepth)
        m_eColorDepth = eColorDepth
    End Sub

    Public Function GetIqaColorDepth() As ColorDepth
        Return m_eColorDepth
    End Function
    Public Sub SetIqaCancel(ByVal eCancel As MfCancel)
        m_eCancel = eCancel
    End Sub

    Public Function GetIqaCancel() As MfCancel
        Return m_eCancel
    End Function

    Public Sub SetIqaEjectPocket(ByVal eEjectPocket As MfEject)
        m_eEjectPocket = eEjectPocket
    End Sub

    Public Function GetIqaEjectPocket() As MfEject
        Return m_eEjectPocket
    End Function

    Public Sub SetUnderSize(ByVal eUnderSize As MfIqaTest)
        m_eUnderSize = eUnderSize
    End Sub
    Public Function GetUnderSize() As MfIqaTest
        Return m_eUnderSize
    End Function

    Public Sub SetOverSize(ByVal eOverSize As MfIqaTest)
        m_eOverSize = eOverSize
    End Sub
    Public Function GetOverSize() As MfIqaTest
        Return m_eOverSize
    End Function

    Public Sub SetMinCompressed(ByVal eMinCompressed As MfIqaTest)
        m_eMinCompressed = eMinCompressed
    End Sub
    Public Function GetMinCompressed() As MfIqaTest
        Return m_eMinCompressed
    End Function

    Public Sub SetMaxCompressed(ByVal eMaxCompressed As MfIqaTest)
        m_eMaxCompressed = eMaxCompressed
    End Sub
    Public Function GetMaxCompressed() As MfIqaTest
        Return m_eMaxCompressed
    End Function

    Public Sub SetFrontRearImageMismatch(ByVal eFrontRearImageMismatch As MfIqaTest)
        m_eFrontRearImageMismatch = eFrontRearImageMismatch
    End Sub
    Public Function GetFrontRearImageMismatch() As MfIqaTest
        Return m_eFrontRearImageMismatch
    End Function

    Public Sub SetImageTooLight(ByVal eImageTooLight As MfIqaTest)
        m_eImageTooLight = eImageTooLight
    End Sub
    Public Function GetImageTooLight() As MfIqaTest
        Return m_eImageTooLight
    End Function

    Public Sub SetImageTooDark(ByVal eImageTooDark As MfIqaTest)
        m_eImageTooDark = eImageTooDark
    End Sub
    Public Function GetImageTooDark() As MfIqaTest
        Return m_eImageTooDark
    End Function

    ''' <summary>
    ''' Stored in m_eStreaks. The method name, not the field name, matches CIqaResult's
    ''' SetHorizontalStreaksPresent.
    ''' </summary>
    Public Sub SetHorizontalStreaksPresent(ByVal eStreaks As MfIqaTest)
        m_eStreaks = eStreaks
    End Sub

    Public Function GetHorizontalStreaksPresent() As MfIqaTest
        Return m_eStreaks
    End Function

    ''' <summary>
    ''' Named SetSpotNoise here but SetSpotNosise in CIqaResult.
    ''' </summary>
    Public Sub SetSpotNoise(ByVal eSpotNoise As MfIqaTest)
        m_eSpotNoise = eSpotNoise
    End Sub

    Public Function GetSpotNoise() As MfIqaTest
        Return m_eSpotNoise
    End Function

    Public Sub SetOutOfFocus(ByVal eOutOfFocus As MfIqaTest)
        m_eOutOfFocus = eOutOfFocus
    End Sub

    Public Function GetOutOfFocus() As MfIqaTest
        Return m_eOutOfFocus
    End Function

    Public Sub SetFoldedTornCorner(ByVal eFoldedTornCorner As MfIqaTest)
        m_eFoldedTornCorner = eFoldedTornCorner
    End Sub

    Public Function GetFoldedTornCorner() As MfIqaTest
        Return m_eFoldedTornCorner
    End Function

    Public Sub SetFoldedTornEdge(ByVal eFoldedTornEdge As MfIqaTest)
        m_eFoldedTornEdge = eFoldedTornEdge
    End Sub

    Public Function GetFoldedTornEdge() As MfIqaTest
        Return m_eFoldedTornEdge
    End Function

    Public Sub SetFramingError(ByVal eFramingError As MfIqaTest)
        m_eFramingError = eFramingError
    End Sub

    Public Function GetFramingError() As MfIqaTest
        Return m_eFramingError
    End Function

    Public Sub SetExcessiveSkew(ByVal eExcessiveSkew As MfIqaTest)
        m_eExcessiveSkew = eExcessiveSkew
    End Sub

    Public Function GetExcessiveSkew() As MfIqaTest
        Return m_eExcessiveSkew
    End Function

    Public Sub SetCarbonStripDetection(ByVal eCarbonStripDetection As MfIqaTest)
        m_eCarbon = eCarbonStripDetection
    End Sub

    Public Function GetCarbonStripDetection() As MfIqaTest
        Return m_eCarbon
    End Function

    Public Sub SetPiggyback(ByVal ePiggyback As MfIqaTest)
        m_ePiggyback = ePiggyback
    End Sub

    Public Function GetPiggyback() As MfIqaTest
        Return m_ePiggyback
    End Function

    Public Sub SetPartialImage(ByVal ePartialImage As MfIqaTest)
        m_ePartialImage = ePartialImage
    End Sub

    Public Function GetPartialImage() As MfIqaTest
        Return m_ePartialImage
    End Function

End Class
End Namespace
