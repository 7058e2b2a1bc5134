' Shows EOL's main window as the program does, with the startup warning suppressed, and puts the
' saved settings back as they were once the test is done.
Public MustInherit Class MainFormTestBase
    Implements IDisposable
    Protected Shared ReadOnly Title As String = EOL.My.MyProject.Application.Info.Title
    Private ReadOnly savedSettings As String(,) = GetAllSettings(Title, "Startup")
    Friend ReadOnly Main As frmMain
    Protected folder As String

    Protected Sub New()
        SaveSetting(Title, "Startup", "SuppressWarning", "True")
        Main = EOL.My.MyProject.Forms.frmMain
        Main.Show()
    End Sub

    ' Raises a control's event as a user's action would, through its protected On... method.
    Protected Shared Sub Raise(control As Control, onMethod As String, e As EventArgs)
        control.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ' Makes a folder holding the named files, dated a day apart, and clicks it in the folder tree.
    Protected Sub OpenFolder(ParamArray names As String())
        folder = NewTempFolder()
        For i As Integer = 0 To names.Length - 1
            File.WriteAllText(Path.Combine(folder, names(i)), "text" & vbCrLf)
            File.SetLastWriteTime(Path.Combine(folder, names(i)), New Date(2019, 12, 31).AddDays(i))
        Next
        Dim node As New CMyTreeNode(folder, True) With {.Tag = New DirectoryInfo(folder)}
        Main.TreeView1.Nodes.Add(node)
        Main.TreeView1.SelectedNode = node
        Raise(Main.TreeView1, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
    End Sub

    Protected Function ListedNames() As String()
        Return Main.ListView1.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).ToArray()
    End Function

    Protected Function SelectedNames() As String()
        Return Main.ListView1.SelectedItems.Cast(Of ListViewItem)().Select(Function(item) item.Text).OrderBy(Function(name) name, StringComparer.Ordinal).ToArray()
    End Function

    Friend Shared Function NewTempFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If folder IsNot Nothing Then Directory.Delete(folder, True)
        Main.Close()
        DeleteSetting(Title, "Startup")
        If savedSettings IsNot Nothing Then
            For i As Integer = 0 To savedSettings.GetUpperBound(0)
                SaveSetting(Title, "Startup", savedSettings(i, 0), savedSettings(i, 1))
            Next
        End If
    End Sub
End Class
