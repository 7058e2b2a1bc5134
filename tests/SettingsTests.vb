''' <summary>
''' Checks that closing frmMain writes its settings to the Startup section and that a freshly shown
''' form reads them back. It also checks that the startup-warning choice is saved both from the menu
''' item and from the warning dialog's check box. The base class restores the original settings
''' afterward.
''' </summary>
Public Class SettingsTests
    Inherits MainFormTestBase

    Private Function Saved(key As String) As String
        Return GetSetting(Title, "Startup", key, "")
    End Function

    <Fact>
    Public Sub ClosingSavesTheSettingsAndTheNextLoadRestoresThem()
        ' The form was shown while this value was True, so the "True" expected after closing shows
        ' it is written from the form's own state, not kept from the store.
        SaveSetting(Title, "Startup", "SuppressWarning", "False")
        Main.mnuShowTooltips.PerformClick()
        Main.chkMakeBackupCopies.Checked = False
        Main.Bounds = New Drawing.Rectangle(40, 50, 720, 540)
        Main.cmdExit.PerformClick()
        ' formTop is 50 and formLeft is 40, taken from Rectangle(x 40, y 50, width 720, height
        ' 540).
        Assert.Equal({"False", "True", "False", "50", "40", "720", "540"},
                     {Saved("showToolTips"), Saved("SuppressWarning"), Saved("BackupOriginals"), Saved("formTop"), Saved("formLeft"), Saved("formWidth"), Saved("formHeight")})
        ' After Close, the My.Forms default instance is a new form, so showing it runs the loading
        ' of saved settings again.
        Dim reopened As frmMain = EOL.My.MyProject.Forms.frmMain
        reopened.Show()
        Try
            Assert.False(reopened.mnuShowTooltips.Checked)
            Assert.False(reopened.ToolTip1.Active)
            ' The unchecked menu item matches the saved SuppressWarning of True.
            Assert.False(reopened.ShowStartupWarningToolStripMenuItem.Checked)
            Assert.False(reopened.chkMakeBackupCopies.Checked)
            Assert.Equal(New Drawing.Rectangle(40, 50, 720, 540), reopened.Bounds)
        Finally
            reopened.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheStartupWarningChoiceIsSaved()
        ' Clicking the menu item turns the warning back on, which saves SuppressWarning as False.
        Main.ShowStartupWarningToolStripMenuItem.PerformClick()
        Assert.Equal("False", Saved("SuppressWarning"))
        Dim warning As New frmWarningDialog
        warning.Show()
        Assert.False(warning.chkSuppressWarning.Checked)
        warning.chkSuppressWarning.Checked = True
        ' OK with the box ticked clears ContinueShowingWarningDialog and saves True, and the main
        ' form's menu item then shows unchecked.
        EOL_bas.ContinueShowingWarningDialog = True
        warning.OKButton.PerformClick()
        Assert.False(EOL_bas.ContinueShowingWarningDialog)
        warning.Close()
        Assert.Equal("True", Saved("SuppressWarning"))
        Assert.False(Main.ShowStartupWarningToolStripMenuItem.Checked)
    End Sub
End Class
