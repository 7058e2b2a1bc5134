Public Class CMyTreeNode
    Inherits TreeNode
    Public FilePath As String       'Full path to the file or folder
    Public Sub New(ByVal fp As String, ByVal isRoot As Boolean)
        FilePath = fp
        Dim lastBackslashPos As Integer = fp.LastIndexOf("\")
        ' Roots, paths without a backslash, or ending in one keep the full path; "C:\docs\a.txt"
        ' shows "a.txt".
        If isRoot = False AndAlso lastBackslashPos > -1 AndAlso _
            fp.Length - 1 > lastBackslashPos Then
            Me.Text = fp.Substring(lastBackslashPos + 1) 'The text after the last backslash.
        Else
            Me.Text = fp                         'The full path.
        End If
    End Sub
End Class
