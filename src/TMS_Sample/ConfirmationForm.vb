Namespace TMS_Sample.TMS_Sample
''' <summary>
''' Asks the operator, in confirmation mode, where the scanned document goes and whether it is
''' scanned again. TMS_SampleForm opens it from the driver's confirmation callback.
''' </summary>
Public Class ConfirmationForm

    Private Sub ConfirmationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Initialize form data
        LoadResourceString()
        btnRadioEPMainPocket.Checked = True
    End Sub

    ''' <summary>
    ''' Fills the argument from the controls. If it is Nothing, nothing happens.
    ''' </summary>
    Public Sub GetConfirmationData(ByRef objConfirmationData As ConfirmationData)
        If objConfirmationData Is Nothing Then
            Exit Sub
        End If

        If (btnRadioEPMainPocket.Checked = True) Then
            objConfirmationData.nRadio_Confirmation_EjectPocket = 0
        ElseIf (btnRadioEPSubPocket.Checked = True) Then
            objConfirmationData.nRadio_Confirmation_EjectPocket = 1
        End If
        objConfirmationData.bCheck_Confirmation_Cancel = btnCheckCancel.Checked
    End Sub

    Private Sub LoadResourceString()
        Me.Text = "Confirmation of the Scanned Document"
        stGroupEjectPocket.Text = "Eject Pocket"
        btnRadioEPMainPocket.Text = "Main Pocket"
        btnRadioEPSubPocket.Text = "Sub Pocket"
        btnCheckCancel.Text = "Cancel and rescan the document"
        btnOK.Text = "OK"
        btnCancel.Text = "Cancel"
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
End Namespace
