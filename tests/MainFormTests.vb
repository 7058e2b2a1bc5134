''' <summary>
''' Works frmMain the way a user would on folders made by OpenFolder, and checks which files are
''' listed, selected and rewritten. The wildcard box, list sorting, Select All, Convert, the tooltip
''' menu and the window title are each exercised. SelectByWildcard sets the pattern, raises Enter,
''' and reads the selection back sorted ordinally.
''' </summary>
Public Class MainFormTests
    Inherits MainFormTestBase

    Private Function SelectByWildcard(pattern As String) As String()
        Main.txtWildText.Text = pattern
        ' Character 13 is Enter, which applies the typed pattern to the file list.
        Raise(Main.txtWildText, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Return SelectedNames()
    End Function

    <Fact>
    Public Sub EnterInTheWildcardBoxSelectsTheMatchingFiles()
        OpenFolder("a.txt", "abc", "ac", "b.log", "Notes.TXT", "x.txt", "y.txt", "z.txt")
        ' Matching ignores case, since Notes.TXT matches *.txt; ? stands for exactly one character
        ' and * for any run, including none, since ac matches a*c.
        Assert.Equal({"Notes.TXT", "a.txt", "x.txt", "y.txt", "z.txt"}, SelectByWildcard("*.txt"))
        Assert.Equal({"abc"}, SelectByWildcard("A?C"))
        Assert.Equal({"abc", "ac"}, SelectByWildcard("a*c"))
        Assert.Equal({"b.log"}, SelectByWildcard("*.*g"))
        ' An empty pattern selects nothing.
        Assert.Empty(SelectByWildcard(""))
        ' Eight stars still match all eight files, while nine match none.
        Assert.Equal(8, SelectByWildcard("********").Length)
        Assert.Empty(SelectByWildcard("*********"))
    End Sub

    <Fact>
    Public Sub TheFirstMatchIsScrolledToTheTop()
        ' Sixty files, f10.txt to f69.txt; entry 20 is chosen so that a match in mid-list must be
        ' scrolled to the top.
        OpenFolder(Enumerable.Range(10, 60).Select(Function(i) "f" & i & ".txt").ToArray())
        Dim target As String = ListedNames()(20)
        SelectByWildcard(target)
        Assert.Equal(target, Main.ListView1.TopItem.Text)
    End Sub

    <Fact>
    Public Sub ConvertRewritesTheSelectedFilesAndSelectsThemAgain()
        OpenFolder("a.txt", "b.txt")
        ' The folder was opened by its expand glyph, so another folder stays selected.
        Main.TreeView1.SelectedNode = Main.TreeView1.Nodes(0)
        SelectByWildcard("a*")
        Main.optUnix.Checked = True
        Main.cmdConvert.PerformClick()
        ' Only the selected a.txt is converted to LF; b.txt keeps its CRLF.
        Assert.Equal("text" & vbLf, File.ReadAllText(Path.Combine(folder, "a.txt")))
        Assert.Equal("text" & vbCrLf, File.ReadAllText(Path.Combine(folder, "b.txt")))
        Assert.Equal({"a.txt"}, SelectedNames())
        ' After the run, the converted file is selected again and the form is left enabled.
        Assert.True(Main.Enabled)
    End Sub

    <Fact>
    Public Sub SelectAllSelectsEveryFileAndEnablesConvert()
        OpenFolder("a.txt", "b.txt")
        ' Convert is enabled only while files are selected: it is off after opening and again
        ' after the selection is cleared.
        Assert.False(Main.cmdConvert.Enabled)
        Main.mnuSelectAll.PerformClick()
        Assert.Equal({"a.txt", "b.txt"}, SelectedNames())
        Assert.True(Main.cmdConvert.Enabled)
        Main.ListView1.SelectedItems.Clear()
        Assert.False(Main.cmdConvert.Enabled)
    End Sub

    <Fact>
    Public Sub ColumnClicksSortTheFileList()
        OpenFolder("b.txt", "c.txt", "a.txt")
        ' OpenFolder dated b, c and a a day apart, oldest first, so a first click on column 1
        ' lists newest first, a second click on it reverses that, and column 0 orders by name.
        Raise(Main.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal({"a.txt", "c.txt", "b.txt"}, ListedNames())
        Raise(Main.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal({"b.txt", "c.txt", "a.txt"}, ListedNames())
        Raise(Main.ListView1, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal({"a.txt", "b.txt", "c.txt"}, ListedNames())
    End Sub

    <Fact>
    Public Sub ShowToolTipsTurnsTheToolTipsOffAndOn()
        ' Tooltips start out active, and each menu click toggles them.
        Assert.True(Main.ToolTip1.Active)
        Main.mnuShowTooltips.PerformClick()
        Assert.False(Main.ToolTip1.Active)
        Main.mnuShowTooltips.PerformClick()
        Assert.True(Main.ToolTip1.Active)
    End Sub

    <Fact>
    Public Sub TheTitleShowsMajorAndMinorVersion()
        Dim version As Version = EOL.My.MyProject.Application.Info.Version
        ' MyRev gives major and minor only, so version 2.5 gives "2.5" and the title "<Title> v.
        ' 2.5".
        Assert.Equal(version.Major & "." & version.Minor, EOL_bas.MyRev())
        Assert.Equal(Title & " v. " & EOL_bas.MyRev(), Main.Text)
    End Sub
End Class
