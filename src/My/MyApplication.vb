Namespace My
    
    Partial Friend Class MyApplication

        Private Const LF As Char = ChrW(10) 'as long as this is just one character, we don't need vbCr + vbLf, which makes it two characters

        ''' <summary>
        ''' This runs for exceptions no handler caught. Setting ExitApplication closes EOL once the
        ''' message is dismissed, rather than letting it run on.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox("An unexpected error has occurred: " & LF & e.Exception.Message & LF & LF & "EOL will close now.", MsgBoxStyle.Critical, "EOL")
            e.ExitApplication = True
        End Sub

    End Class


End Namespace
