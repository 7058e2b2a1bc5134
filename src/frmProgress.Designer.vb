<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgress
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblToType As System.Windows.Forms.Label
	Public WithEvents lblFromType As System.Windows.Forms.Label
	Public WithEvents lblFilename As System.Windows.Forms.Label
	Public WithEvents lblLineData As System.Windows.Forms.Label
	Public WithEvents lblLineNum As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblToType = New System.Windows.Forms.Label
        Me.lblFromType = New System.Windows.Forms.Label
        Me.lblFilename = New System.Windows.Forms.Label
        Me.lblLineData = New System.Windows.Forms.Label
        Me.lblLineNum = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(371, 32)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(49, 25)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'lblToType
        '
        Me.lblToType.BackColor = System.Drawing.SystemColors.Control
        Me.lblToType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToType.Location = New System.Drawing.Point(224, 66)
        Me.lblToType.Name = "lblToType"
        Me.lblToType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToType.Size = New System.Drawing.Size(196, 17)
        Me.lblToType.TabIndex = 5
        '
        'lblFromType
        '
        Me.lblFromType.BackColor = System.Drawing.SystemColors.Control
        Me.lblFromType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFromType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromType.Location = New System.Drawing.Point(12, 66)
        Me.lblFromType.Name = "lblFromType"
        Me.lblFromType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFromType.Size = New System.Drawing.Size(186, 17)
        Me.lblFromType.TabIndex = 4
        '
        'lblFilename
        '
        Me.lblFilename.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilename.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilename.Location = New System.Drawing.Point(16, 8)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilename.Size = New System.Drawing.Size(345, 17)
        Me.lblFilename.TabIndex = 3
        Me.lblFilename.Text = "lblFilename"
        '
        'lblLineData
        '
        Me.lblLineData.BackColor = System.Drawing.SystemColors.Control
        Me.lblLineData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineData.Location = New System.Drawing.Point(99, 32)
        Me.lblLineData.Name = "lblLineData"
        Me.lblLineData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineData.Size = New System.Drawing.Size(177, 17)
        Me.lblLineData.TabIndex = 2
        Me.lblLineData.Text = "0"
        '
        'lblLineNum
        '
        Me.lblLineNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblLineNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineNum.Location = New System.Drawing.Point(16, 32)
        Me.lblLineNum.Name = "lblLineNum"
        Me.lblLineNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineNum.Size = New System.Drawing.Size(77, 17)
        Me.lblLineNum.TabIndex = 1
        Me.lblLineNum.Text = "Line Number:"
        '
        'frmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(432, 97)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblToType)
        Me.Controls.Add(Me.lblFromType)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.lblLineData)
        Me.Controls.Add(Me.lblLineNum)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(129, 104)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgress"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "EOL: Converting File(s)"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
