''' <summary>
''' Puts a shell script named hh.exe first on PATH, clicks Help Contents, and checks that the one
''' argument the script records is EOL.chm beside the assembly, and that this file exists.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub HelpContentsStartsHhExeWithTheBuiltHelpFile()
        Dim folder As String = MainFormTestBase.NewTempFolder()
        Dim record As String = Path.Combine(folder, "args.txt")
        Dim hh As String = Path.Combine(folder, "hh.exe")
        ' The script writes a .part file and then renames it, so the polling loop never reads a
        ' record that is only half written.
        File.WriteAllText(hh, "#!/bin/sh" & vbLf & "printf '%s' ""$@"" > """ & record & ".part"" && mv """ & record & ".part"" """ & record & """" & vbLf)
        ' chmod and the /bin/sh script mean this test needs a Unix-like system.
        Process.Start("chmod", "+x """ & hh & """").WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & Path.PathSeparator & oldPath)
        Try
            EOL.My.MyProject.Forms.frmMain.hlpHelpContents.PerformClick()
            Dim waited As Integer = 0
            ' Polls every 100 ms for about 10 seconds; if the record never appears, ReadAllText
            ' below fails.
            Do Until File.Exists(record) OrElse waited > 10000
                Threading.Thread.Sleep(100)
                waited += 100
            Loop
            Dim chm As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "EOL.chm")
            Assert.Equal(chm, File.ReadAllText(record))
            Assert.True(File.Exists(chm))
        Finally
            ' PATH is restored and the folder removed even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
