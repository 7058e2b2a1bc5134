<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents tmrWildTextChange As System.Windows.Forms.Timer
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdConvert As System.Windows.Forms.Button
    Public WithEvents optMAC As System.Windows.Forms.RadioButton
    Public WithEvents optUnix As System.Windows.Forms.RadioButton
    Public WithEvents optPC As System.Windows.Forms.RadioButton
    Public WithEvents frmConvertTo As System.Windows.Forms.GroupBox
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShowTooltips As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hlpHelpContents As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tmrWildTextChange = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdConvert = New System.Windows.Forms.Button()
        Me.frmConvertTo = New System.Windows.Forms.GroupBox()
        Me.optMAC = New System.Windows.Forms.RadioButton()
        Me.optUnix = New System.Windows.Forms.RadioButton()
        Me.optPC = New System.Windows.Forms.RadioButton()
        Me.chkMakeBackupCopies = New System.Windows.Forms.CheckBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowTooltips = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowStartupWarningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.hlpHelpContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.myErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtWildText = New System.Windows.Forms.TextBox()
        Me.cboDrives = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmConvertTo.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        CType(Me.myErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrWildTextChange
        '
        Me.tmrWildTextChange.Interval = 1500
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 65)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(522, 413)
        Me.SplitContainer1.SplitterDistance = 166
        Me.SplitContainer1.TabIndex = 0
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(166, 413)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FOLDER.ICO")
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(352, 413)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 136
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Date Modified"
        Me.ColumnHeader2.Width = 102
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(3, 3)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(79, 37)
        Me.Picture1.TabIndex = 15
        Me.Picture1.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(3, 136)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(136, 25)
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdConvert
        '
        Me.cmdConvert.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConvert.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConvert.Enabled = False
        Me.cmdConvert.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConvert.Location = New System.Drawing.Point(3, 105)
        Me.cmdConvert.Name = "cmdConvert"
        Me.cmdConvert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConvert.Size = New System.Drawing.Size(136, 25)
        Me.cmdConvert.TabIndex = 8
        Me.cmdConvert.Text = "&Convert"
        Me.cmdConvert.UseVisualStyleBackColor = False
        '
        'frmConvertTo
        '
        Me.frmConvertTo.BackColor = System.Drawing.SystemColors.Control
        Me.frmConvertTo.Controls.Add(Me.optMAC)
        Me.frmConvertTo.Controls.Add(Me.optUnix)
        Me.frmConvertTo.Controls.Add(Me.optPC)
        Me.frmConvertTo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmConvertTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmConvertTo.Location = New System.Drawing.Point(3, 26)
        Me.frmConvertTo.Name = "frmConvertTo"
        Me.frmConvertTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmConvertTo.Size = New System.Drawing.Size(136, 73)
        Me.frmConvertTo.TabIndex = 7
        Me.frmConvertTo.TabStop = False
        Me.frmConvertTo.Text = "Convert To"
        '
        'optMAC
        '
        Me.optMAC.BackColor = System.Drawing.SystemColors.Control
        Me.optMAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMAC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMAC.Location = New System.Drawing.Point(8, 48)
        Me.optMAC.Name = "optMAC"
        Me.optMAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMAC.Size = New System.Drawing.Size(97, 17)
        Me.optMAC.TabIndex = 9
        Me.optMAC.TabStop = True
        Me.optMAC.Text = "Old Mac (CR)"
        Me.optMAC.UseVisualStyleBackColor = False
        '
        'optUnix
        '
        Me.optUnix.BackColor = System.Drawing.SystemColors.Control
        Me.optUnix.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnix.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnix.Location = New System.Drawing.Point(8, 32)
        Me.optUnix.Name = "optUnix"
        Me.optUnix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnix.Size = New System.Drawing.Size(111, 17)
        Me.optUnix.TabIndex = 8
        Me.optUnix.TabStop = True
        Me.optUnix.Text = "Unix/MacOS  (LF)"
        Me.optUnix.UseVisualStyleBackColor = False
        '
        'optPC
        '
        Me.optPC.BackColor = System.Drawing.SystemColors.Control
        Me.optPC.Checked = True
        Me.optPC.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPC.Location = New System.Drawing.Point(8, 16)
        Me.optPC.Name = "optPC"
        Me.optPC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPC.Size = New System.Drawing.Size(122, 17)
        Me.optPC.TabIndex = 7
        Me.optPC.TabStop = True
        Me.optPC.Text = "Windows (CRLF)"
        Me.optPC.UseVisualStyleBackColor = False
        '
        'chkMakeBackupCopies
        '
        Me.chkMakeBackupCopies.AutoSize = True
        Me.chkMakeBackupCopies.Checked = True
        Me.chkMakeBackupCopies.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMakeBackupCopies.Location = New System.Drawing.Point(3, 3)
        Me.chkMakeBackupCopies.Name = "chkMakeBackupCopies"
        Me.chkMakeBackupCopies.Size = New System.Drawing.Size(128, 17)
        Me.chkMakeBackupCopies.TabIndex = 6
        Me.chkMakeBackupCopies.Text = "Make Backup Copies"
        Me.chkMakeBackupCopies.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.EditToolStripMenuItem, Me.mnuView, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(702, 24)
        Me.MainMenu1.TabIndex = 14
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConvert, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuConvert
        '
        Me.mnuConvert.Enabled = False
        Me.mnuConvert.Name = "mnuConvert"
        Me.mnuConvert.Size = New System.Drawing.Size(132, 22)
        Me.mnuConvert.Text = "Convert"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(129, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(132, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(156, 22)
        Me.mnuSelectAll.Text = "Select &All"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowTooltips, Me.ShowStartupWarningToolStripMenuItem})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(41, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuShowTooltips
        '
        Me.mnuShowTooltips.Name = "mnuShowTooltips"
        Me.mnuShowTooltips.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuShowTooltips.Size = New System.Drawing.Size(199, 22)
        Me.mnuShowTooltips.Text = "Show &ToolTips"
        '
        'ShowStartupWarningToolStripMenuItem
        '
        Me.ShowStartupWarningToolStripMenuItem.Name = "ShowStartupWarningToolStripMenuItem"
        Me.ShowStartupWarningToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ShowStartupWarningToolStripMenuItem.Text = "Show Warning On Startup"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hlpHelpContents, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'hlpHelpContents
        '
        Me.hlpHelpContents.Name = "hlpHelpContents"
        Me.hlpHelpContents.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.hlpHelpContents.Size = New System.Drawing.Size(161, 22)
        Me.hlpHelpContents.Text = "&Help Contents"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuAbout.Size = New System.Drawing.Size(161, 22)
        Me.mnuAbout.Text = "A&bout"
        '
        'myErrorProvider
        '
        Me.myErrorProvider.ContainerControl = Me
        '
        'txtWildText
        '
        Me.txtWildText.Location = New System.Drawing.Point(354, 3)
        Me.txtWildText.Name = "txtWildText"
        Me.txtWildText.Size = New System.Drawing.Size(172, 20)
        Me.txtWildText.TabIndex = 16
        '
        'cboDrives
        '
        Me.cboDrives.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDrives.FormattingEnabled = True
        Me.cboDrives.Location = New System.Drawing.Point(3, 3)
        Me.cboDrives.Name = "cboDrives"
        Me.cboDrives.Size = New System.Drawing.Size(200, 21)
        Me.cboDrives.TabIndex = 17
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkMakeBackupCopies)
        Me.FlowLayoutPanel1.Controls.Add(Me.frmConvertTo)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdConvert)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdExit)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(557, 317)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(145, 176)
        Me.FlowLayoutPanel1.TabIndex = 18
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.cboDrives)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtWildText)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(10, 34)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(541, 459)
        Me.FlowLayoutPanel2.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(226, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Wildcard (*?) Select Files"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel3.Controls.Add(Me.Picture1)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(604, 34)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(92, 42)
        Me.FlowLayoutPanel3.TabIndex = 20
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(702, 505)
        Me.Controls.Add(Me.FlowLayoutPanel3)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(710, 532)
        Me.Name = "frmMain"
        Me.Text = "EOL"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmConvertTo.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.myErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ShowStartupWarningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkMakeBackupCopies As System.Windows.Forms.CheckBox
    Friend WithEvents myErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtWildText As System.Windows.Forms.TextBox
    Friend WithEvents cboDrives As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem

End Class
