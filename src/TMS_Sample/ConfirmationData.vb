Namespace TMS_Sample.TMS_Sample
''' <summary>
''' The operator's choice for one document in confirmation mode, filled by ConfirmationForm and
''' converted into the driver's option parameters by TMS_SampleForm.
''' </summary>
Public Class ConfirmationData
    Public nRadio_Confirmation_EjectPocket As Integer = 0      '0: main pocket, 1: sub pocket
    Public bCheck_Confirmation_Cancel As Boolean = False       'True: rescan the document
End Class
End Namespace
