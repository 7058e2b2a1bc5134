<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAskProcBinary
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
	Public WithEvents cmdBinaryCancel As System.Windows.Forms.Button
	Public WithEvents cmdNoToAll As System.Windows.Forms.Button
	Public WithEvents cmdNo As System.Windows.Forms.Button
	Public WithEvents cmdYesToAll As System.Windows.Forms.Button
	Public WithEvents cmdYes As System.Windows.Forms.Button
	Public WithEvents lblBinaryFileName As System.Windows.Forms.Label
	Public WithEvents lblBinaryFileQuestion As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdBinaryCancel = New System.Windows.Forms.Button
		Me.cmdNoToAll = New System.Windows.Forms.Button
		Me.cmdNo = New System.Windows.Forms.Button
		Me.cmdYesToAll = New System.Windows.Forms.Button
		Me.cmdYes = New System.Windows.Forms.Button
		Me.lblBinaryFileName = New System.Windows.Forms.Label
		Me.lblBinaryFileQuestion = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdBinaryCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBinaryCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBinaryCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBinaryCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBinaryCancel.Location = New System.Drawing.Point(556, 98)
		Me.cmdBinaryCancel.Name = "cmdBinaryCancel"
		Me.cmdBinaryCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBinaryCancel.Size = New System.Drawing.Size(118, 33)
		Me.cmdBinaryCancel.TabIndex = 6
		Me.cmdBinaryCancel.Text = "Cancel"
		Me.cmdBinaryCancel.UseVisualStyleBackColor = False
		Me.cmdNoToAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNoToAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNoToAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNoToAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNoToAll.Location = New System.Drawing.Point(425, 98)
		Me.cmdNoToAll.Name = "cmdNoToAll"
		Me.cmdNoToAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNoToAll.Size = New System.Drawing.Size(118, 33)
		Me.cmdNoToAll.TabIndex = 3
		Me.cmdNoToAll.Text = "No to All Binary"
		Me.cmdNoToAll.UseVisualStyleBackColor = False
		Me.cmdNo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNo.Location = New System.Drawing.Point(294, 98)
		Me.cmdNo.Name = "cmdNo"
		Me.cmdNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNo.Size = New System.Drawing.Size(118, 33)
		Me.cmdNo.TabIndex = 2
		Me.cmdNo.Text = "No"
		Me.cmdNo.UseVisualStyleBackColor = False
		Me.cmdYesToAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdYesToAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdYesToAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdYesToAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdYesToAll.Location = New System.Drawing.Point(163, 98)
		Me.cmdYesToAll.Name = "cmdYesToAll"
		Me.cmdYesToAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdYesToAll.Size = New System.Drawing.Size(118, 33)
		Me.cmdYesToAll.TabIndex = 1
		Me.cmdYesToAll.Text = "Yes to All Binary"
		Me.cmdYesToAll.UseVisualStyleBackColor = False
		Me.cmdYes.BackColor = System.Drawing.SystemColors.Control
		Me.cmdYes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdYes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdYes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdYes.Location = New System.Drawing.Point(32, 98)
		Me.cmdYes.Name = "cmdYes"
		Me.cmdYes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdYes.Size = New System.Drawing.Size(118, 33)
		Me.cmdYes.TabIndex = 0
		Me.cmdYes.Text = "Yes"
		Me.cmdYes.UseVisualStyleBackColor = False
		Me.lblBinaryFileName.BackColor = System.Drawing.SystemColors.Control
		Me.lblBinaryFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBinaryFileName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBinaryFileName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBinaryFileName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBinaryFileName.Location = New System.Drawing.Point(16, 22)
		Me.lblBinaryFileName.Name = "lblBinaryFileName"
		Me.lblBinaryFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBinaryFileName.Size = New System.Drawing.Size(669, 25)
		Me.lblBinaryFileName.TabIndex = 5
		Me.lblBinaryFileName.Text = "1234567890123456789012345678901234567890123456789012345678901234567890123456789"
		Me.lblBinaryFileQuestion.BackColor = System.Drawing.SystemColors.Control
		Me.lblBinaryFileQuestion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBinaryFileQuestion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBinaryFileQuestion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBinaryFileQuestion.Location = New System.Drawing.Point(16, 54)
		Me.lblBinaryFileQuestion.Name = "lblBinaryFileQuestion"
		Me.lblBinaryFileQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBinaryFileQuestion.Size = New System.Drawing.Size(593, 29)
		Me.lblBinaryFileQuestion.TabIndex = 4
		Me.lblBinaryFileQuestion.Text = "This file may be a binary file. Converting it may damage it beyond repair. Do you" & _
		   " want to convert it?"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(707, 153)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdBinaryCancel)
		Me.Controls.Add(Me.cmdNoToAll)
		Me.Controls.Add(Me.cmdNo)
		Me.Controls.Add(Me.cmdYesToAll)
		Me.Controls.Add(Me.cmdYes)
		Me.Controls.Add(Me.lblBinaryFileName)
		Me.Controls.Add(Me.lblBinaryFileQuestion)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAskProcBinary"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "EOL: Convert Binary File?"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
