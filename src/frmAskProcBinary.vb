' Asks the user how to handle a binary file: each button stores its answer in processBinary, which
' is declared outside this form, then hides the form so the calling code can read the answer.
Option Strict Off
Option Explicit On
Friend Class frmAskProcBinary
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdBinaryCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBinaryCancel.Click
		' Cancel also stores the noToAll answer, so a caller reading only processBinary treats it
		' as declining every remaining file.
		userCanceled = True
		processBinary = pbr.noToAll
		finish()
	End Sub
	
    Private Sub cmdNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNo.Click
        processBinary = pbr.no
        finish()
    End Sub
	
    Private Sub cmdNoToAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNoToAll.Click
        processBinary = pbr.noToAll
        finish()
    End Sub
	
    Private Sub cmdYes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYes.Click
        processBinary = pbr.yes
        finish()
    End Sub
	
    Private Sub cmdYesToAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYesToAll.Click
        processBinary = pbr.yesToAll
        finish()
    End Sub

    ''' <summary>
    ''' Hides rather than closes, keeping this form instance for reuse.
    ''' </summary>
    Private Sub finish()
        Me.Hide()
    End Sub
End Class
