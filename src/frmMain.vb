' Lets the user pick a drive or the My Documents folder, browse its folders in a tree, and select
' files in a list to convert their line endings to Windows, Unix or old Mac format. Choosing a
' combo entry sets selectedDrive and rebuilds the tree. Clicking a folder sets selectedDirPath,
' reloads its subfolders and lists its visible files, and a wildcard box selects the matching
' names. Convert passes each selected file and the chosen format to changeEOL, then relists the
' folder and reselects the same names. Options and window placement are kept with
' GetSetting/SaveSetting under the application title and the "Startup" section.
Imports System.IO

Public Class frmMain
    Const eMail As String = "eol.support@mail.example"
    Private selectedDirPath As String
    ''' <summary>
    ''' Set when the wildcard text is typed in, and cleared when the timer applies the filter or the
    ''' box is entered; Leave uses it to apply a change that is still pending.
    ''' </summary>
    Private boolWildTextChanged As Boolean
    ''' <summary>
    ''' Root path for the tree, such as DriveInfo.Name for the first drive or myDocumentsPath;
    ''' PopulateTreeView reads it.
    ''' </summary>
    Private selectedDrive As String
    ''' <summary>
    ''' -1 means no column has been clicked yet, which ListViewColumnClick uses to pick the first
    ''' sort direction.
    ''' </summary>
    Private sortColumn As Integer = -1
    ''' <summary>
    ''' Combo entry text that cboDrives_SelectedIndexChanged compares against to use myDocumentsPath
    ''' as the root instead of a drive.
    ''' </summary>
    Private myDocumentsName As String = "My Documents"
    Private myDocumentsPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub


    ''' <summary>
    ''' Restores options and window placement, fills the drive list, builds the tree for the first
    ''' drive, then shows the form and calls myMain.
    ''' </summary>
    Private Sub EOL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " v. " & MyRev()
        ' GetSetting returns text, so the stored "True" or "False" is converted implicitly to
        ' Checked; the default turns tooltips on.
        mnuShowTooltips.Checked = GetSetting(My.Application.Info.Title, "Startup", "showToolTips", CStr(True))
        showToolTips(mnuShowTooltips.Checked)
        ' The stored key is the inverse of the menu check, so the default SuppressWarning of
        ' "False" leaves the item checked.
        ShowStartupWarningToolStripMenuItem.Checked = Not CBool(GetSetting(My.Application.Info.Title, "Startup", "SuppressWarning", CStr(False)))

        chkMakeBackupCopies.Checked = GetSetting(My.Application.Info.Title, "Startup", "BackupOriginals", CStr(True))
        ' While the form is hidden, cboDrives_SelectedIndexChanged exits early, so setting
        ' cboDrives.Text below doesn't rebuild the tree. PopulateTreeView is then run once, explicitly.
        Me.Visible = False

        Me.WindowState = GetSetting(My.Application.Info.Title, "Startup", "WindowState", 0)
        Me.Top = GetSetting(My.Application.Info.Title, "Startup", "formTop", 30)
        Me.Left = GetSetting(My.Application.Info.Title, "Startup", "formLeft", 30)
        Me.Width = GetSetting(My.Application.Info.Title, "Startup", "formWidth", 710)
        Me.Height = GetSetting(My.Application.Info.Title, "Startup", "formHeight", 532)
        ' DropDownList limits the text to the added items, so assigning cboDrives.Text below
        ' selects the matching entry.
        Me.cboDrives.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ListView1.Sorting = SortOrder.None
        ' Populate drop-down drives list
        Dim allDrives() As System.IO.DriveInfo
        Dim thisDrive As System.IO.DriveInfo
        Dim textDrives As String
        Dim first As Boolean = True

        allDrives = System.IO.DriveInfo.GetDrives()
        For Each thisDrive In allDrives
            ' VolumeLabel fails on a drive that is not ready, so such drives are listed with the
            ' letter alone.
            If thisDrive.IsReady = True Then
                ' Name is like "C:\"; the first two characters give "C:". The combo text becomes
                ' "Label   (C:)", the form cboDrives_SelectedIndexChanged parses back.
                textDrives = thisDrive.VolumeLabel & "   (" & Strings.Left(thisDrive.Name, 2) & ")"
            Else
                textDrives = "   (" & Strings.Left(thisDrive.Name, 2) & ")"
            End If
            cboDrives.Items.Add(textDrives)

            ' Only the first drive returned by GetDrives becomes the starting selection and tree
            ' root.
            If first = True Then
                cboDrives.Text = textDrives
                selectedDrive = thisDrive.Name
                first = False
            End If
        Next thisDrive
        '  Finally, add "My Documents
        cboDrives.Items.Add(myDocumentsName)

        PopulateTreeView()
        Me.Visible = True
        myMain()
    End Sub

    Private Sub EOL_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A failing SaveSetting is skipped, so the remaining values are still saved and the form
        ' still closes.
        On Error Resume Next

        ' save settings and main form position/size
        SaveSetting(My.Application.Info.Title, "Startup", "showToolTips", CStr(mnuShowTooltips.Checked))
        SaveSetting(My.Application.Info.Title, "Startup", "SuppressWarning", CStr(Not ShowStartupWarningToolStripMenuItem.Checked))
        SaveSetting(My.Application.Info.Title, "Startup", "BackupOriginals", CStr(chkMakeBackupCopies.Checked))
        SaveSetting(My.Application.Info.Title, "Startup", "WindowState", CStr(Me.WindowState))
        ' Bounds are saved only in the Normal state, so closing while maximized or minimized keeps
        ' the previous normal bounds for the next Load.
        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting(My.Application.Info.Title, "Startup", "formTop", CStr(Me.Top))
            SaveSetting(My.Application.Info.Title, "Startup", "formLeft", CStr(Me.Left))
            SaveSetting(My.Application.Info.Title, "Startup", "formWidth", CStr(Me.Width))
            SaveSetting(My.Application.Info.Title, "Startup", "formHeight", CStr(Me.Height))
        End If

    End Sub
    ''' <summary>
    ''' Clears the tree and the file list so nothing from the previous root remains; if
    ''' selectedDrive doesn't exist, for example a drive that is not ready, the tree stays empty.
    ''' </summary>
    Private Sub PopulateTreeView()
        ' Used to populate the TreeView with the initial nodes.
        '  call this from form load, and combo box chagned events
        Dim DirInfo As System.IO.DirectoryInfo
        Dim RootNode As CMyTreeNode
        With TreeView1
            .SuspendLayout()
            .Nodes.Clear()
        End With
        Me.ListView1.Items.Clear()
        DirInfo = New System.IO.DirectoryInfo(selectedDrive)

        If DirInfo.Exists Then
            RootNode = New CMyTreeNode(DirInfo.FullName, True)
            ' Every node's Tag holds its DirectoryInfo, which treeView1_NodeMouseClick reads back
            ' to list files and reload subfolders.
            RootNode.Tag = DirInfo
            ' Call the GetDirectories function.
            GetDirectories(DirInfo.GetDirectories(), RootNode, 0)
            ' Add the root node to the treeview.
            TreeView1.Nodes.Add(RootNode)
        End If
        TreeView1.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Adds one node per folder in subDirs under nodeToAddTo and recurses only while depth &lt; 1,
    ''' so a call with depth 0 fills exactly two levels. The second level gives folders that have
    ''' subfolders an expand glyph before they are clicked.
    ''' </summary>
    Private Sub GetDirectories(ByVal subDirs() As System.IO.DirectoryInfo, ByVal nodeToAddTo As CMyTreeNode, ByVal depth As Integer)
        '  This function is called to document the tree control.  Sets up node and provide folder image
        Dim aNode As CMyTreeNode
        Dim subSubDirs() As System.IO.DirectoryInfo
        Dim subDir As System.IO.DirectoryInfo
        For Each subDir In subDirs
            aNode = New CMyTreeNode(subDir.FullName, False)
            aNode.Tag = subDir
            aNode.ImageKey = "folder"
            Try
                ' A folder whose subfolders can't be read is skipped entirely: Continue For jumps
                ' past Nodes.Add, so it never appears in the tree.
                subSubDirs = subDir.GetDirectories()
            Catch ex As Exception
                Continue For
            End Try
            ' Example: the root call at depth 0 recurses for each child with depth 1;
            ' grandchildren are added, but 1 < 1 fails, so nothing deeper is loaded.
            If depth < 1 Then ' allow up to two deep to preload
                If subSubDirs.Length <> 0 Then
                    GetDirectories(subSubDirs, aNode, depth + 1)
                End If
            End If
            ' Add this node to its parent
            nodeToAddTo.Nodes.Add(aNode)            '  (add node with reference to full path, displayed name)
        Next
    End Sub


    ''' <summary>
    ''' Maps the combo text to a root path and rebuilds the tree.
    ''' </summary>
    Private Sub cboDrives_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDrives.SelectedIndexChanged
        If Me.Visible = False Then Exit Sub
        If cboDrives.Text = myDocumentsName Then
            selectedDrive = myDocumentsPath
        Else
            ' Drive entries end in ":)", so ":\" is appended to what extractDriveLetter returns to
            ' form a root path; other text gets nothing appended.
            selectedDrive = extractDriveLetter(cboDrives.Text) & If(cboDrives.Text.EndsWith(":)"), ":\", "")
        End If
        PopulateTreeView()
    End Sub

    ''' <summary>
    ''' Makes the clicked folder current: stores its path for conversion, reloads its subfolders two
    ''' levels deep, lists its files with their modified times, and reapplies the wildcard filter.
    ''' </summary>
    Private Sub treeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim fi As System.IO.FileInfo
        Dim item As ListViewItem
        Dim thisNode As CMyTreeNode
        thisNode = e.Node

        Me.ListView1.Items.Clear()

        ' Set by PopulateTreeView or GetDirectories when the node was created.
        Dim dirInfo As System.IO.DirectoryInfo = thisNode.Tag
        item = Nothing
        selectedDirPath = thisNode.FilePath   ' for filename building

        ' Refresh the subfolders, then list the folder's files in the Listview
        TreeView1.SuspendLayout()
        ' Clearing first stops the reload from duplicating nodes and picks up folders created or
        ' removed since the tree was built.
        thisNode.Nodes.Clear()
        GetDirectories(dirInfo.GetDirectories(), thisNode, 0)
        TreeView1.ResumeLayout()
        For Each fi In dirInfo.GetFiles
            ' Hidden files are never listed, so they can't be selected for conversion.
            If (fi.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
            Else
                ' The file name is column 0, shown with image index 1.
                item = New ListViewItem(fi.Name, 1)
                ' Column 1 holds the short date plus the long time; ListViewItemComparer parses
                ' this text back with CDate when sorting by that column.
                item.SubItems.AddRange(New ListViewItem.ListViewSubItem() {New ListViewItem.ListViewSubItem(item, fi.LastWriteTime.ToShortDateString & " " & fi.LastWriteTime.ToLongTimeString)})
                Me.ListView1.Items.Add(item)
            End If
        Next
        Me.ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        ' Selection follows the filter text, so a newly opened folder already has its matching
        ' files selected.
        updateFileListPerWildcards()
    End Sub


    Private Sub cmdConvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConvert.Click
        DoConversion()
    End Sub


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub hlpHelpContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hlpHelpContents.Click
        Dim helpCommand As String
        ' The path is quoted so that a folder containing spaces is passed to hh.exe as one
        ' argument; EOL.chm is looked for in the application folder.
        helpCommand = "hh.exe """ & My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "EOL.chm") & """"
        Dim sError As String

        Try
            ' If hh.exe can't be started, Shell throws and a message is shown instead.
            Shell(helpCommand, AppWinStyle.NormalFocus)
        Catch ex As Exception
            sError = "Error: Cannot run HTML Help program 'hh.exe':" & vbLf & ex.Message
            MsgBox(sError, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub


    Private Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        Dim strAbout As String

        ' The version comes from MyRev, the same value shown in the title bar.
        strAbout = My.Application.Info.Title & " version " & MyRev() & vbLf & My.Application.Info.Copyright & vbLf & vbLf & eMail
        MsgBox(strAbout, MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub mnuSelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectAll.Click
        ' Selecting each item raises ItemSelectionChanged, which enables Convert.
        if Me.ListView1.Items.Count >0 Then
            Dim i As Integer
            For i = 0 To Me.ListView1.Items.Count - 1
                Me.ListView1.Items(i).Selected = True
            Next
        end if
    End Sub
    Private Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click

        Me.Close()
    End Sub

    Private Sub mnuConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConvert.Click
        ' The menu reuses the button handler, so both start the same conversion.
        cmdConvert_Click(cmdConvert, New System.EventArgs())
    End Sub

    Private Sub ShowStartupWarningToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowStartupWarningToolStripMenuItem.Click
        ' Toggled and saved at once, and saved again on close; the value is stored inverted as
        ' SuppressWarning.
        ShowStartupWarningToolStripMenuItem.Checked = Not ShowStartupWarningToolStripMenuItem.Checked
        On Error Resume Next
        SaveSetting(My.Application.Info.Title, "Startup", "SuppressWarning", CStr(Not ShowStartupWarningToolStripMenuItem.Checked))

    End Sub

    Private Sub mnuShowTooltips_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuShowTooltips.Click

        mnuShowTooltips.Checked = Not mnuShowTooltips.Checked
        showToolTips(mnuShowTooltips.Checked)

    End Sub

    ''' <summary>
    ''' First click on any column sorts descending; clicking a different column starts it ascending;
    ''' clicking the same column again flips the direction.
    ''' </summary>
    Private Sub ListViewColumnClick(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        If Me.sortColumn = -1 Then
            sortColumn = e.Column
            ListView1.Sorting = SortOrder.Descending
        Else
            If (e.Column <> sortColumn) Then
                sortColumn = e.Column
                ListView1.Sorting = SortOrder.Ascending
            Else
                If (ListView1.Sorting = SortOrder.Ascending) Then
                    ListView1.Sorting = SortOrder.Descending
                Else
                    ListView1.Sorting = SortOrder.Ascending
                End If
            End If
        End If
        ' Assigning a new comparer makes the ListView re-sort at once with the current column and
        ' direction.
        ListView1.ListViewItemSorter =
            New ListViewItemComparer(sortColumn, ListView1.Sorting)
    End Sub

    ''' <summary>
    ''' Turning tooltips off only deactivates ToolTip1 and keeps their texts; turning them on sets
    ''' each control's text again.
    ''' </summary>
    Private Sub showToolTips(ByRef boolShowToolTips As Boolean)
        If boolShowToolTips Then
            ToolTip1.Active = True
            ToolTip1.SetToolTip(chkMakeBackupCopies, "Back up converted file(s) with '.BAK' extension added?")
            ToolTip1.SetToolTip(optPC, "Converts to Windows text file format")
            ToolTip1.SetToolTip(optUnix, "Converts to Unix/OSX text file format")
            ToolTip1.SetToolTip(optMAC, "Converts to old Mac text file format")
            ToolTip1.SetToolTip(Picture1, "End-Of-Line Converter Logo")
            ToolTip1.SetToolTip(cmdConvert, "Convert the selected files to the specified type")
            ToolTip1.SetToolTip(cmdExit, "Close (end) EOL")

            ToolTip1.SetToolTip(cboDrives, "Select a drive from the drop-down list.")
            ToolTip1.SetToolTip(txtWildText, "Use wildcards (*?) to select one or more files to convert.")
            ToolTip1.SetToolTip(TreeView1, "Select a folder whose files you wish to convert.")
            ToolTip1.SetToolTip(ListView1, "Click to select one or more files to convert.")

            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Sub

    Private Sub listview1_ItemSelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.ItemSelectionChanged
        ' Convert is enabled only while at least one file is selected, and the menu item mirrors
        ' the button.
        cmdConvert.Enabled = (ListView1.SelectedItems.Count > 0)
        mnuConvert.Enabled = cmdConvert.Enabled
    End Sub
    Private Sub tmrWildTextChange_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrWildTextChange.Tick
        ' The timer disables itself, so the filter runs once per pause in typing.
        tmrWildTextChange.Enabled = False
        boolWildTextChanged = False
        updateFileListPerWildcards()
    End Sub

    Private Sub txtWildText_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWildText.TextChanged
        ' Disabling and then enabling restarts the interval, so each keystroke postpones the
        ' filter.
        tmrWildTextChange.Enabled = False
        tmrWildTextChange.Enabled = True
        boolWildTextChanged = True
    End Sub

    Private Sub txtWildText_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWildText.Enter
        ' Selecting all of the text lets typing replace the old pattern; clearing the flag means
        ' that leaving without typing doesn't refilter.
        txtWildText.SelectionStart = 0
        txtWildText.SelectionLength = txtWildText.Text.Length
        boolWildTextChanged = False
    End Sub

    Private Sub txtWildText_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWildText.Leave
        ' Applies a change still waiting on the timer, so the selection matches the typed pattern
        ' when focus moves away before the tick.
        If boolWildTextChanged Then
            updateFileListPerWildcards()
        End If
    End Sub

    Private Sub txtWildText_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWildText.KeyPress

        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        ' Keys.Return is 13, the same code as the carriage return that Enter produces.
        If KeyAscii = Keys.Return Then
            updateFileListPerWildcards()
            txtWildText.SelectionStart = 0
            txtWildText.SelectionLength = txtWildText.Text.Length
            ' Zeroing marks the key as consumed: KeyChar becomes Chr(0) and Handled is set, so the
            ' box never receives the Enter; other keys are passed back unchanged.
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets each item's Selected to whether its name matches the pattern, which deselects
    ''' non-matches, and scrolls the first match to the top. An empty pattern selects nothing,
    ''' because wildiCmp matches it only against empty text.
    ''' </summary>
    Private Sub updateFileListPerWildcards()
        Dim i As Integer
        Dim first As Boolean = True
        For i = 0 To Me.ListView1.Items.Count - 1
            Me.ListView1.Items(i).Selected = wildiCmp(Me.ListView1.Items(i).Text, Me.txtWildText.Text)
            If first Then
                If Me.ListView1.Items(i).Selected Then
                    Me.ListView1.TopItem = Me.ListView1.Items(i)
                    first = False
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Converts the selected files one at a time to the chosen format, with the main form disabled
    ''' and frmProgress showing the current file. The batch stops early on a No answer, on a
    ''' read-only prompt answered otherwise than Yes, or when userCanceled is set. Afterwards the
    ''' folder is relisted and the same names are reselected.
    ''' </summary>
    Private Sub DoConversion()
        Dim outType As outTypes
        If Me.optPC.Checked = True Then
            outType = outTypes.PC
            frmProgress.lblToType.Text = "To File Type: Windows (CRLF)"
        ElseIf Me.optUnix.Checked = True Then
            outType = outTypes.UNIX
            frmProgress.lblToType.Text = "To File Type: Unix (LF)"
        ElseIf Me.optMAC.Checked = True Then
            outType = outTypes.MAC
            frmProgress.lblToType.Text = "To File Type: Mac (CR)"
        End If
        Dim sError As String

        ' Disabling the form keeps the user from changing the selection or the folder while the
        ' loop reads ListView1.SelectedItems and selectedDirPath.
        Me.Enabled = False
        frmProgress.Visible = True
        ' Reset for each batch; userCanceled is read after every file.
        userCanceled = False
        processBinary = pbr.unknown
        Dim i As Integer
        Dim strErr As String
        Dim fi As System.IO.FileInfo
        Dim strFILENAME As String
        Dim allNames() As String
        Dim dirInfo As System.IO.DirectoryInfo
        Dim firstOne As Boolean = True
        Dim item As ListViewItem
        Dim listItem As String
        Dim strFullFilename As String
        Dim systemErrDesc As String
        For Each item In ListView1.SelectedItems
            ' firstOne stays True only when the loop body never runs, that is when no file is
            ' selected, which triggers the prompt below.
            firstOne = False

            strFILENAME = item.Text

            ' Names are joined to the folder last clicked in the tree.
            strFullFilename = My.Computer.FileSystem.CombinePath(selectedDirPath, strFILENAME)
            frmProgress.lblFilename.Text = strFILENAME
            frmProgress.lblLineData.Text = "1"
            frmProgress.lblFromType.Text = "From File Type:"
            frmProgress.BringToFront()
            ' DoEvents lets the progress form repaint its labels before the conversion holds the
            ' UI thread.
            System.Windows.Forms.Application.DoEvents()
            ' Can we write to it?
            Dim thisFileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strFullFilename)
            ' Read-only files are skipped without calling changeEOL, and any answer other than Yes
            ' ends the batch.
            If thisFileInfo.IsReadOnly Then
                Dim response As Integer = MsgBox("File """ & strFILENAME & """ is Read Only." & vbLf & "Continue with other files?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                If response <> MsgBoxResult.Yes Then Exit For
            Else
                ' i is zeroed before the call and read afterwards; a value above 0 is treated as
                ' an error, and strErr and systemErrDesc are shown in the message.
                i = 0

                strErr = "No Error"
                systemErrDesc = ""
                changeEOL(strFullFilename, outType, i, strErr, systemErrDesc)
                If i > 0 Then
                    sError = "An error occurred on file" & vbLf & "'" & strFILENAME & "':" & vbLf & strErr & vbLf & systemErrDesc & vbLf & "Continue with other files?"
                    Dim iResponse As MsgBoxResult = MsgBox(sError, MsgBoxStyle.YesNo, Me.Text)
                    If iResponse = MsgBoxResult.No Then
                        Exit For
                    End If
                End If
                ' Checked after each file, so a cancel stops the batch before the next one.
                If EOL_bas.userCanceled Then Exit For
            End If
        Next
        frmProgress.Visible = False
        If firstOne Then
            MsgBox("Please select a file or files" & vbLf & "to be converted.", MsgBoxStyle.Information, Nothing)
        End If
        ' Slot i holds the name of selected item i; all other slots stay Nothing and match no file
        ' name.
        ReDim allNames(Me.ListView1.Items.Count * 10)
        For Each i In Me.ListView1.SelectedIndices
            allNames(i) = ListView1.Items(i).Text
        Next
        ' The scroll position is kept by index and restored after the rebuild.
        Dim topItem As Integer = ListView1.TopItem.Index
        Me.ListView1.Items.Clear()

        ' The listing is rebuilt the same way as in NodeMouseClick, skipping hidden files, so
        ' converted files show their new modified times. The folder is the one last clicked,
        ' which an expand-glyph click leaves unselected.
        dirInfo = New System.IO.DirectoryInfo(selectedDirPath)
        item = Nothing
        For Each fi In dirInfo.GetFiles
            If (fi.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
            Else
                item = New ListViewItem(fi.Name, 1)
                item.SubItems.AddRange(New ListViewItem.ListViewSubItem() {New ListViewItem.ListViewSubItem(item, fi.LastWriteTime.ToShortDateString & " " & fi.LastWriteTime.ToLongTimeString)})
                Me.ListView1.Items.Add(item)
            End If
        Next
        Me.ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        '  Reselect originally selected files.
        For i = 0 To Me.ListView1.Items.Count - 1
            For Each listItem In allNames
                If ListView1.Items(i).Text = listItem Then ListView1.Items(i).Selected = True
            Next
        Next i
        If Me.ListView1.Items.Count > 0 Then
            ListView1.TopItem = ListView1.Items(topItem)
        End If
        Me.Enabled = True
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Case-insensitive wildcard match: * matches any run of characters, including none, and ?
    ''' matches exactly one. Indexes are 1-based for Mid, and Mid past the end returns "", so a
    ''' literal against exhausted text, or text against an exhausted pattern, counts as a mismatch.
    ''' On a mismatch, the most recent star that can still take a character takes one more, and
    ''' matching resumes after that star.
    ''' </summary>
    Private Function wildiCmp(ByRef text As String, ByRef wild As String) As Boolean
        ' Match the pattern of the wildcards (* or ?) against text ignoring case; returns true if match.
        Dim cp(8, 2) As Integer
        Dim pp As Integer = 0
        Dim textIndex As Integer
        Dim wildIndex As Integer
        textIndex = 1
        wildIndex = 1
        Dim wildLen As Integer = wild.Length
        Dim textLen As Integer = text.Length

        Dim wildChar As String
        ' The loop ends, returning True, only when both the pattern and the text are used up.
        Do While wildIndex <= wildLen Or textIndex <= textLen
            wildChar = Mid(wild, wildIndex, 1)
            If wildChar = "*" Then
                If pp = 8 Then Return False
                cp(pp, 0) = wildIndex
                cp(pp, 1) = textIndex
                pp += 1
                wildIndex += 1
            Else
                If wildChar = "?" Then
                    ' ? needs a character, so at the end of the text it fails like a mismatch.
                    If textIndex > textLen Then
                        If pp <> 0 Then
                            ' backtrack
                            For pp = pp - 1 To 0 Step -1
                                If cp(pp, 1) <= textLen Then Exit For
                            Next
                            If pp < 0 Then Return False

                            ' Example, "abc.txt" against "*.txt": the star saves (1, 1); "." fails
                            ' on "a", so the star resumes the text at 2, then 3, then 4, where "."
                            ' matches. "txt" follows, both indexes pass their ends, and the result
                            ' is True.
                            wildIndex = cp(pp, 0) + 1
                            cp(pp, 1) += 1
                            textIndex = cp(pp, 1)
                            ' The star stays on the stack, so a later mismatch can extend it
                            ' again.
                            pp += 1
                            GoTo ContinueMatching
                        End If
                        Return False
                    End If
                Else
                    If Mid(text, textIndex, 1).ToLower <> Mid(wild, wildIndex, 1).ToLower Then
                        If pp <> 0 Then
                            ' backtrack
                            For pp = pp - 1 To 0 Step -1
                                If cp(pp, 1) <= textLen Then Exit For
                            Next
                            If pp < 0 Then Return False

                            wildIndex = cp(pp, 0) + 1
                            cp(pp, 1) += 1
                            textIndex = cp(pp, 1)
                            pp += 1
                            GoTo ContinueMatching
                        End If
                        Return False
                    End If
                End If
                ' Each index advances only while it is inside its string, so the loop condition
                ' can become false.
                If textIndex <= textLen Then textIndex += 1
                If wildIndex <= wildLen Then wildIndex += 1
            End If
ContinueMatching:
        Loop
        Return True

    End Function

#Region "listview item comparer class"
    '---------------------------
    Private Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' col indexes SubItems, where 0 is the file name and 1 is the modified time.
        ''' </summary>
        Private col As Integer
        Private order As SortOrder

        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub

        Public Sub New(ByVal column As Integer,
        ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub

        ''' <summary>
        ''' The date column is parsed with CDate because its text order isn't chronological; other
        ''' columns use culture-sensitive String.Compare, and Descending negates the result.
        ''' </summary>
        Public Function Compare(ByVal x As Object,
                ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = -1
            If col = 1 Then
                ' The date column is compared as dates, not as text.
                returnVal = Date.Compare(CDate(CType(x, ListViewItem).SubItems(col).Text),
                                  CDate(CType(y, ListViewItem).SubItems(col).Text))
            Else
                returnVal = String.Compare(CType(x, ListViewItem).SubItems(col).Text,
                                  CType(y, ListViewItem).SubItems(col).Text)
            End If

            If (Me.order = SortOrder.Descending) Then
                returnVal *= -1
            End If

            Return returnVal
        End Function

    End Class
    '---------------------------
#End Region
End Class
