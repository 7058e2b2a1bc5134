' Shows EOL's main window as the program does, with the startup warning suppressed, and puts the
' saved settings back as they were once the test is done.
Public MustInherit Class MainFormTestBase
    Implements IDisposable
    Protected Shared ReadOnly Title As String = EOL.My.MyProject.Application.Info.Title
    Private ReadOnly savedSettings As String(,) = GetAllSettings(Title, "Startup")
    Friend ReadOnly Main As frmMain

    Protected Sub New()
        SaveSetting(Title, "Startup", "SuppressWarning", "True")
        Main = EOL.My.MyProject.Forms.frmMain
        Main.Show()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        DeleteSetting(Title, "Startup")
        If savedSettings IsNot Nothing Then
            For i As Integer = 0 To savedSettings.GetUpperBound(0)
                SaveSetting(Title, "Startup", savedSettings(i, 0), savedSettings(i, 1))
            Next
        End If
    End Sub
End Class
