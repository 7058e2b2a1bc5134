''' <summary>
''' Progress form whose Cancel button sets userCanceled to True; its Load handler does nothing.
''' </summary>
Friend Class frmProgress
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		userCanceled = True
	End Sub
	
	Private Sub frmProgress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
	End Sub
End Class
