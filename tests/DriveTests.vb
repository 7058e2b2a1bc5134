''' <summary>
''' Checks that choosing an entry in the drive box re-roots the folder tree at that location, and
''' how a drive letter is read from an entry's text.
''' </summary>
Public Class DriveTests
    Inherits MainFormTestBase

    Private Function RootPath() As String
        Return CType(Main.TreeView1.Nodes(0), CMyTreeNode).FilePath
    End Function

    <Fact>
    Public Sub ChoosingAnEntryShowsItsFolderAsTheTreeRoot()
        Main.cboDrives.SelectedItem = "My Documents"
        Assert.Equal(New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments).FullName, RootPath())
        Main.cboDrives.SelectedIndex = 0
        ' Index 0 is expected to be the first drive returned by DriveInfo.GetDrives, so the box
        ' lists drives in that order.
        Assert.Equal(IO.DriveInfo.GetDrives()(0).RootDirectory.FullName, RootPath())
    End Sub

    <Fact>
    Public Sub ExtractDriveLetterReadsTheLetterInParenthesesOrTheFirstCharacter()
        ' "Data   (D:)" yields the letter in the parentheses; "My Documents" has none, so its
        ' first character M is used.
        Assert.Equal("D", EOL_bas.extractDriveLetter("Data   (D:)"))
        Assert.Equal("M", EOL_bas.extractDriveLetter("My Documents"))
    End Sub
End Class
