' Shows the per-test results of an image quality analysis (IQA) from the bank driver in a dialog
' made of label and text box pairs. The Load handler sets the captions and builds the
' DisplayIqaResult delegate. DisplayIqaResultImpl can be called from any thread: it re-posts
' itself to the UI thread through that delegate, then writes one status string per test through
' SetIqaResult. UpdateControls greys out each pair whose test is not enabled in a CIqaParam. When
' the user closes the window it is hidden instead of destroyed, so the same instance can be shown
' again and still take results.
Imports com.epson.bank.driver
Namespace TMS_Sample.TMS_Sample
''' -----------------------------------------------------------------------------
''' <summary>
'''   Class that display IQA results form.
''' 	<para></para>
''' </summary>
''' -----------------------------------------------------------------------------
Public Class IqaResultForm

    ''' <summary>
    ''' Has the same signature as DisplayIqaResultImpl, so that method can be wrapped and handed to
    ''' BeginInvoke with a single CIqaResult argument.
    ''' </summary>
    Public Delegate Sub DisplayIqaResultType(ByVal objIqaResult As CIqaResult)

    ''' <summary>
    ''' Stays Nothing until the Load handler assigns it. Results coming from a non-UI thread are
    ''' posted through this field, so the form must have loaded before such a call arrives.
    ''' </summary>
    Public DisplayIqaResult As DisplayIqaResultType = Nothing

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' load IQA results and set to dialog box.
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' -----------------------------------------------------------------------------
    Private Sub IqaResultForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Captions are set in code, which fixes the numbering shown to the user: H and V variants
        ' of one test share a number with suffixes a and b.
        LoadResourceString()
        ' The delegate points back at DisplayIqaResultImpl. A cross-thread call therefore
        ' re-enters that same method on the UI thread, where InvokeRequired is False and the text
        ' boxes are updated directly.
        DisplayIqaResult = New DisplayIqaResultType(AddressOf DisplayIqaResultImpl)
    End Sub

    ''' <summary>
    ''' Each st label set here sits beside the edt text box of the same suffix. DisplayIqaResultImpl
    ''' fills those boxes and UpdateControls enables them, so a renamed or added test must be
    ''' changed in all three methods.
    ''' </summary>
    Public Sub LoadResourceString()
        btnClose.Text = "Close"
        stIQUnderSizeH.Text = "1a. Below Minimum Image length"
        stIQUnderSizeV.Text = "1b. Below Minimum Height"
        stIQOverSizeH.Text = "2a. Exceeds Maximum Image length"
        stIQOverSizeV.Text = "2b. Exceeeds Maximum Height"
        stIQMinCompressed.Text = "3. Min Compressed"
        stIQMaxCompressed.Text = "4. Max Compressed"
        stIQFrontRearMismatchH.Text = "5a. Image Length Mismatch"
        stIQFrontRearMismatchV.Text = "5b. Image Height Mismatch"
        stIQTooLight.Text = "6. Too Light"
        stIQTooDark.Text = "7. Too Dark"
        stIQHorizontalStreaks.Text = "8. Horizontal Streaks"
        stIQSpotNoise.Text = "9. SpotNoise"
        stIQOutOfFocus.Text = "10. Out Of Focus"
        stIQDocCornersFolded.Text = "11a. Bent Corner"
        stIQDocCornersTorn.Text = "11b. Torn Corner"
        stIQDocEdges.Text = "12. Doc Edges"
        stIQFramingError.Text = "13. Framing Error"
        stIQSkew.Text = "14. Skew"
        stIQCarbonStrip.Text = "15. Carbon Strip"
        stIQPiggyback.Text = "16. Piggyback"
        stIQPartialImage.Text = "17. Partial Image"
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' IQA results are set by implementation for displaying dialog box.
    ''' </summary>
    ''' <param name="objIqaResult"> </param>
    ''' -----------------------------------------------------------------------------
    Public Sub DisplayIqaResultImpl(ByVal objIqaResult As CIqaResult)
        ' BeginInvoke is asynchronous, so the calling thread does not wait for the boxes to
        ' change. The object array supplies the single objIqaResult argument to the re-entered
        ' call.
        If Me.InvokeRequired Then
            Me.BeginInvoke(DisplayIqaResult, New Object() {objIqaResult})
            Exit Sub
        End If

        ' This check comes after the thread switch. A Nothing result from a worker thread is still
        ' posted and is then ignored on the UI thread, leaving every box as it was.
        If objIqaResult Is Nothing Then
            Exit Sub
        End If

        ' Each test is mapped on its own. A value other than the three handled in SetIqaResult
        ' leaves that one box with its earlier text while the others are updated. Corners use two
        ' getters (folded, torn), while GetFoldedTornEdge feeds the single edges box.
        SetIqaResult(objIqaResult.GetUnderSizeH, edtIQUnderSizeH)
        SetIqaResult(objIqaResult.GetUnderSizeV, edtIQUnderSizeV)
        SetIqaResult(objIqaResult.GetOverSizeH, edtIQOverSizeH)
        SetIqaResult(objIqaResult.GetOverSizeV, edtIQOverSizeV)
        SetIqaResult(objIqaResult.GetMinCompressed, edtIQMinCompressed)
        SetIqaResult(objIqaResult.GetMaxCompressed, edtIQMaxCompressed)
        SetIqaResult(objIqaResult.GetFrontRearImageMismatchH, edtIQFrontRearMismatchH)
        SetIqaResult(objIqaResult.GetFrontRearImageMismatchV, edtIQFrontRearMismatchV)
        SetIqaResult(objIqaResult.GetImageTooLight, edtIQTooLight)
        SetIqaResult(objIqaResult.GetImageTooDark, edtIQTooDark)
        SetIqaResult(objIqaResult.GetHorizontalStreaksPresent, edtIQHorizontalStreaks)
        SetIqaResult(objIqaResult.GetSpotNosise, edtIQSpotNoise)
        SetIqaResult(objIqaResult.GetOutOfFocus, edtIQOutOfFocus)
        SetIqaResult(objIqaResult.GetFoldedCorner, edtIQDocCornersFolded)
        SetIqaResult(objIqaResult.GetTornCorner, edtIQDocCornersTorn)
        SetIqaResult(objIqaResult.GetFoldedTornEdge, edtIQDocEdges)
        SetIqaResult(objIqaResult.GetFramingError, edtIQFramingError)
        SetIqaResult(objIqaResult.GetExcessiveSkew, edtIQSkew)
        SetIqaResult(objIqaResult.GetCarbonStripDetection, edtIQCarbonStrip)
        SetIqaResult(objIqaResult.GetPiggyback, edtIQPiggyback)
        SetIqaResult(objIqaResult.GetPartialImage, edtIQPartialImage)
    End Sub

    ''' <summary>
    ''' Turns one result value into display text. For example, PASSED writes "Pass." and NOT_PASS
    ''' writes "Not Pass.". Any other value returns before assigning, so the box keeps whatever an
    ''' earlier result put there.
    ''' </summary>
    Private Sub SetIqaResult(ByVal eIqaResult As MfIqaResultValue, ByRef edtControl As TextBox)
        Dim txtDisp As String
        ' A Nothing control is skipped quietly, so one missing box does not stop the rest of the
        ' results from being shown.
        If edtControl Is Nothing Then
            Exit Sub
        End If

        ' txtDisp is only assigned in the three matched cases. The Case Else exit is what
        ' guarantees that the assignment below never uses an unset string.
        Select Case eIqaResult
            Case MfIqaResultValue.NOT_TESTED
                txtDisp = "Not Tested."
            Case MfIqaResultValue.PASSED
                txtDisp = "Pass."
            Case MfIqaResultValue.NOT_PASS
                txtDisp = "Not Pass."
            Case Else
                Exit Sub
        End Select
        edtControl.Text = txtDisp
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Dialog box controls are redrawn using the IQA parameters.
    ''' </summary>
    ''' <param name="cIqaParam"> IQA parameters </param>
    ''' -----------------------------------------------------------------------------
    Public Sub UpdateControls(ByVal cIqaParam As CIqaParam)
        ' Every block follows one rule: TEST_ENABLE enables the pair and any other value disables
        ' it. Only Enabled changes, never Text. For example, if GetUnderSize is not TEST_ENABLE,
        ' the four under-size controls grey out but still show the text of the last result.
        If cIqaParam.GetUnderSize() = MfIqaTest.TEST_ENABLE Then
            stIQUnderSizeH.Enabled = True
            stIQUnderSizeV.Enabled = True
            edtIQUnderSizeH.Enabled = True
            edtIQUnderSizeV.Enabled = True
        Else
            stIQUnderSizeH.Enabled = False
            stIQUnderSizeV.Enabled = False
            edtIQUnderSizeH.Enabled = False
            edtIQUnderSizeV.Enabled = False
        End If

        ' A single over-size setting drives both the length (H) and height (V) pairs, just as the
        ' under-size setting does above.
        If cIqaParam.GetOverSize() = MfIqaTest.TEST_ENABLE Then
            stIQOverSizeH.Enabled = True
            stIQOverSizeV.Enabled = True
            edtIQOverSizeH.Enabled = True
            edtIQOverSizeV.Enabled = True
        Else
            stIQOverSizeH.Enabled = False
            stIQOverSizeV.Enabled = False
            edtIQOverSizeH.Enabled = False
            edtIQOverSizeV.Enabled = False
        End If

        If cIqaParam.GetMinCompressed() = MfIqaTest.TEST_ENABLE Then
            stIQMinCompressed.Enabled = True
            edtIQMinCompressed.Enabled = True
        Else
            stIQMinCompressed.Enabled = False
            edtIQMinCompressed.Enabled = False
        End If

        If cIqaParam.GetMaxCompressed() = MfIqaTest.TEST_ENABLE Then
            stIQMaxCompressed.Enabled = True
            edtIQMaxCompressed.Enabled = True
        Else
            stIQMaxCompressed.Enabled = False
            edtIQMaxCompressed.Enabled = False
        End If

        ' One mismatch setting governs both the length and height mismatch pairs, matching the two
        ' separate getters used in DisplayIqaResultImpl.
        If cIqaParam.GetFrontRearImageMismatch() = MfIqaTest.TEST_ENABLE Then
            stIQFrontRearMismatchH.Enabled = True
            stIQFrontRearMismatchV.Enabled = True
            edtIQFrontRearMismatchH.Enabled = True
            edtIQFrontRearMismatchV.Enabled = True
        Else
            stIQFrontRearMismatchH.Enabled = False
            stIQFrontRearMismatchV.Enabled = False
            edtIQFrontRearMismatchH.Enabled = False
            edtIQFrontRearMismatchV.Enabled = False
        End If

        If cIqaParam.GetImageTooLight() = MfIqaTest.TEST_ENABLE Then
            stIQTooLight.Enabled = True
            edtIQTooLight.Enabled = True
        Else
            stIQTooLight.Enabled = False
            edtIQTooLight.Enabled = False
        End If

        If cIqaParam.GetImageTooDark() = MfIqaTest.TEST_ENABLE Then
            stIQTooDark.Enabled = True
            edtIQTooDark.Enabled = True
        Else
            stIQTooDark.Enabled = False
            edtIQTooDark.Enabled = False
        End If

        If cIqaParam.GetHorizontalStreaksPresent() = MfIqaTest.TEST_ENABLE Then
            stIQHorizontalStreaks.Enabled = True
            edtIQHorizontalStreaks.Enabled = True
        Else
            stIQHorizontalStreaks.Enabled = False
            edtIQHorizontalStreaks.Enabled = False
        End If

        If cIqaParam.GetSpotNoise() = MfIqaTest.TEST_ENABLE Then
            stIQSpotNoise.Enabled = True
            edtIQSpotNoise.Enabled = True
        Else
            stIQSpotNoise.Enabled = False
            edtIQSpotNoise.Enabled = False
        End If

        If cIqaParam.GetOutOfFocus() = MfIqaTest.TEST_ENABLE Then
            stIQOutOfFocus.Enabled = True
            edtIQOutOfFocus.Enabled = True
        Else
            stIQOutOfFocus.Enabled = False
            edtIQOutOfFocus.Enabled = False
        End If

        ' The combined folded/torn corner setting enables both corner pairs together, although
        ' their results arrive through separate getters.
        If cIqaParam.GetFoldedTornCorner() = MfIqaTest.TEST_ENABLE Then
            stIQDocCornersFolded.Enabled = True
            stIQDocCornersTorn.Enabled = True
            edtIQDocCornersFolded.Enabled = True
            edtIQDocCornersTorn.Enabled = True
        Else
            stIQDocCornersFolded.Enabled = False
            stIQDocCornersTorn.Enabled = False
            edtIQDocCornersFolded.Enabled = False
            edtIQDocCornersTorn.Enabled = False
        End If

        ' Edges have their own setting apart from corners, even though GetFoldedTornEdge shares
        ' the folded/torn wording.
        If cIqaParam.GetFoldedTornEdge() = MfIqaTest.TEST_ENABLE Then
            stIQDocEdges.Enabled = True
            edtIQDocEdges.Enabled = True
        Else
            stIQDocEdges.Enabled = False
            edtIQDocEdges.Enabled = False
        End If

        If cIqaParam.GetFramingError() = MfIqaTest.TEST_ENABLE Then
            stIQFramingError.Enabled = True
            edtIQFramingError.Enabled = True
        Else
            stIQFramingError.Enabled = False
            edtIQFramingError.Enabled = False
        End If

        If cIqaParam.GetExcessiveSkew() = MfIqaTest.TEST_ENABLE Then
            stIQSkew.Enabled = True
            edtIQSkew.Enabled = True
        Else
            stIQSkew.Enabled = False
            edtIQSkew.Enabled = False
        End If


        ' The last three tests follow the same enable-or-grey rule, each controlled by its own
        ' getter on CIqaParam.
        If cIqaParam.GetCarbonStripDetection() = MfIqaTest.TEST_ENABLE Then
            stIQCarbonStrip.Enabled = True
            edtIQCarbonStrip.Enabled = True
        Else
            stIQCarbonStrip.Enabled = False
            edtIQCarbonStrip.Enabled = False
        End If

        If cIqaParam.GetPiggyback() = MfIqaTest.TEST_ENABLE Then
            stIQPiggyback.Enabled = True
            edtIQPiggyback.Enabled = True
        Else
            stIQPiggyback.Enabled = False
            edtIQPiggyback.Enabled = False
        End If

        If cIqaParam.GetPartialImage() = MfIqaTest.TEST_ENABLE Then
            stIQPartialImage.Enabled = True
            edtIQPartialImage.Enabled = True
        Else
            stIQPartialImage.Enabled = False
            edtIQPartialImage.Enabled = False
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Close the dialog with the Close button
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' -----------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hide is used instead of Close so the form and its delegate stay alive for later results
        ' and later calls to UpdateControls.
        Me.Hide()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Close the dialog.
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' -----------------------------------------------------------------------------
    Private Sub IqaResultForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Only a close started by the user is intercepted. Other close reasons, such as the owner
        ' closing or the application exiting, go ahead so shutdown is not blocked.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            ' Cancelling the close keeps the instance from being disposed. Together with Hide
            ' above, this makes the title-bar close button behave the same as the Close button.
            e.Cancel = True
        End If
    End Sub
End Class
End Namespace
