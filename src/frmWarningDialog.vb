' Startup warning dialog whose suppress checkbox is the inverse of frmMain's show-warning menu
' item. Loading copies the menu state in, and closing saves the choice under the application
' title's Startup section and writes it back to the menu.
Option Strict On
Option Explicit On

Friend Class frmWarningDialog

    Private Sub frmWarningDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        chkSuppressWarning.Checked = Not (frmMain.ShowStartupWarningToolStripMenuItem.Checked)
    End Sub
	Private Sub frmWarningDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' An error while saving the setting is skipped, so the menu item is still updated and the
        ' form still closes.
        On Error Resume Next
        SaveSetting(My.Application.Info.Title, "Startup", "SuppressWarning", CStr(chkSuppressWarning.Checked))
        frmMain.ShowStartupWarningToolStripMenuItem.Checked = Not (chkSuppressWarning.Checked)
    End Sub
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        ContinueShowingWarningDialog = False
    End Sub
End Class
