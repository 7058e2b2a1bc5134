<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests share EOL_bas state and the frmMain default instance, which is why the assembly
''' attribute above turns off parallel runs; each instance gets its own temporary folder, deleted
''' with its contents in Dispose.
''' </summary>
Public Class ConversionTests
    Implements IDisposable
    Private ReadOnly folder As String = MainFormTestBase.NewTempFolder()

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    ' Runs changeEOL as frmMain.DoConversion does: errorNum zeroed first.
    Private Shared Function Convert(fileName As String, outType As EOL_bas.outTypes) As Integer
        Dim errorNum As Integer = 0
        EOL_bas.changeEOL(fileName, outType, errorNum, "", "")
        Return errorNum
    End Function

    Private Function WriteFile(text As String) As String
        ' Every call writes the same a.txt, so later writes replace the text while backups of it
        ' pile up beside it.
        Dim fileName As String = Path.Combine(folder, "a.txt")
        File.WriteAllText(fileName, text)
        Return fileName
    End Function

    <Fact>
    Public Sub ConvertsBetweenAllThreeTypesWithBackups()
        ' changeEOL takes the backup choice from this check box on the frmMain default instance,
        ' so the test sets it there.
        EOL.My.MyProject.Forms.frmMain.chkMakeBackupCopies.Checked = True
        Dim fileName As String = WriteFile("one" & vbCrLf & "two" & vbCrLf)
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.UNIX))
        Assert.Equal("one" & vbLf & "two" & vbLf, File.ReadAllText(fileName))
        ' The first backup is named a.txt.BAK01 and holds the CRLF original; the second conversion
        ' below adds a.txt.BAK02 holding the LF text, so the number rises with each backup.
        Assert.Equal("one" & vbCrLf & "two" & vbCrLf, File.ReadAllText(fileName & ".BAK01"))
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.PC))
        Assert.Equal("one" & vbCrLf & "two" & vbCrLf, File.ReadAllText(fileName))
        Assert.Equal("one" & vbLf & "two" & vbLf, File.ReadAllText(fileName & ".BAK02"))
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.MAC))
        Assert.Equal("one" & vbCr & "two" & vbCr, File.ReadAllText(fileName))
        ' The file is rewritten as UTF-16 with its preamble; the expected bytes show that the
        ' preamble is kept and only the CR of the line ending is dropped.
        File.WriteAllText(fileName, "one" & vbCrLf, Text.Encoding.Unicode)
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.UNIX))
        Assert.Equal(Text.Encoding.Unicode.GetPreamble().Concat(Text.Encoding.Unicode.GetBytes("one" & vbLf)), File.ReadAllBytes(fileName))
    End Sub

    <Fact>
    Public Sub MakesNoBackupWhenBackupsAreOff()
        EOL.My.MyProject.Forms.frmMain.chkMakeBackupCopies.Checked = False
        ' The input uses a lone CR and has no final line ending; the expected output turns the CR
        ' into CRLF and adds a CRLF after "two".
        Dim fileName As String = WriteFile("one" & vbCr & "two")
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.PC))
        Assert.Equal("one" & vbCrLf & "two" & vbCrLf, File.ReadAllText(fileName))
        ' Only a.txt is left, so with backups off nothing else, backup or temporary, is written
        ' into the folder.
        Assert.Equal({"a.txt"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub ReportsAnInputFileThatCannotBeOpened()
        Dim errorNum As Integer = 0
        Dim errorText As String = ""
        ' A missing input is reported through the errorNum and errorText arguments, not by an
        ' exception: code 2 and a message starting "Cannot open input file".
        EOL_bas.changeEOL(Path.Combine(folder, "missing.txt"), EOL_bas.outTypes.UNIX, errorNum, errorText, "")
        Assert.Equal(2, errorNum)
        Assert.StartsWith("Cannot open input file", errorText)
    End Sub

    Private Function TempFileCount() As Integer
        ' Counts .tmp files in the system temp folder, so a conversion that leaves one behind
        ' changes the count.
        Return Directory.GetFiles(Path.GetTempPath(), "*.tmp").Length
    End Function

    <Fact>
    Public Sub BinaryFilesFollowTheAnswerGiven()
        ' The NUL character makes this text binary by the isBinary rule tested below.
        Dim binaryText As String = "a" & Chr(0) & "b" & vbLf
        Dim fileName As String = WriteFile(binaryText)
        Dim tempFiles As Integer = TempFileCount()
        ' With noToAll the file is left as it was, and no temporary file is left behind.
        EOL_bas.processBinary = EOL_bas.pbr.noToAll
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.PC))
        Assert.Equal(binaryText, File.ReadAllText(fileName))
        Assert.Equal(tempFiles, TempFileCount())
        ' A single no skips this file and is then reset to unknown, while yesToAll below stays in
        ' place after use.
        EOL_bas.processBinary = EOL_bas.pbr.no
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.PC))
        Assert.Equal(binaryText, File.ReadAllText(fileName))
        Assert.Equal(EOL_bas.pbr.unknown, EOL_bas.processBinary)
        EOL_bas.processBinary = EOL_bas.pbr.yesToAll
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.PC))
        Assert.Equal("a" & Chr(0) & "b" & vbCrLf, File.ReadAllText(fileName))
        Assert.Equal(EOL_bas.pbr.yesToAll, EOL_bas.processBinary)
        ' The bytes 63 E9 FF 0D 0A become 63 E9 FF 0A: only the CR is removed, and the bytes above
        ' 127 pass through unchanged.
        File.WriteAllBytes(fileName, {&H63, &HE9, &HFF, &HD, &HA})
        Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.UNIX))
        Assert.Equal(New Byte() {&H63, &HE9, &HFF, &HA}, File.ReadAllBytes(fileName))
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFileUnchanged()
        Dim fileName As String = WriteFile("one" & vbLf)
        Dim tempFiles As Integer = TempFileCount()
        ' When the flag is already set, changeEOL returns error 0, leaves the file as it was and
        ' adds no temporary file; the Finally block clears the flag even if the assertion fails.
        EOL_bas.userCanceled = True
        Try
            Assert.Equal(0, Convert(fileName, EOL_bas.outTypes.PC))
        Finally
            EOL_bas.userCanceled = False
        End Try
        Assert.Equal("one" & vbLf, File.ReadAllText(fileName))
        Assert.Equal(tempFiles, TempFileCount())
    End Sub

    <Fact>
    Public Sub IsBinaryAllowsTextAndControlCodes8To13Only()
        ' Codes 8, 9, 11, 12 and 127 count as text alongside printable characters, and an empty
        ' string is not binary.
        Assert.False(EOL_bas.isBinary("plain text ~" & Chr(8) & Chr(9) & Chr(11) & Chr(12) & Chr(127)))
        Assert.False(EOL_bas.isBinary(""))
        ' Codes 0 to 7 and 14 to 31 are checked by sample: 0, 7, 14, 27 and 31.
        For Each code In {0, 7, 14, 27, 31}
            Assert.True(EOL_bas.isBinary("a" & Chr(code)), "code " & code)
        Next
        ' A character with code 233, above the ASCII range, also makes the text binary.
        Assert.True(EOL_bas.isBinary("caf" & ChrW(233)))
    End Sub
End Class
