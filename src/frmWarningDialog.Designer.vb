<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarningDialog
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
	Public WithEvents chkSuppressWarning As System.Windows.Forms.CheckBox
	Public WithEvents OKButton As System.Windows.Forms.Button
	Public WithEvents lblWarningText As System.Windows.Forms.Label
	Public WithEvents lblSuppressWarning As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuppressWarning = New System.Windows.Forms.CheckBox
        Me.OKButton = New System.Windows.Forms.Button
        Me.lblWarningText = New System.Windows.Forms.Label
        Me.lblSuppressWarning = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'chkSuppressWarning
        '
        Me.chkSuppressWarning.BackColor = System.Drawing.SystemColors.Control
        Me.chkSuppressWarning.CausesValidation = False
        Me.chkSuppressWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSuppressWarning.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuppressWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSuppressWarning.Location = New System.Drawing.Point(24, 136)
        Me.chkSuppressWarning.Name = "chkSuppressWarning"
        Me.chkSuppressWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSuppressWarning.Size = New System.Drawing.Size(17, 20)
        Me.chkSuppressWarning.TabIndex = 1
        Me.chkSuppressWarning.Text = "Check1"
        Me.chkSuppressWarning.UseVisualStyleBackColor = False
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(304, 136)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(81, 25)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'lblWarningText
        '
        Me.lblWarningText.BackColor = System.Drawing.SystemColors.Control
        Me.lblWarningText.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarningText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWarningText.Location = New System.Drawing.Point(16, 8)
        Me.lblWarningText.Name = "lblWarningText"
        Me.lblWarningText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarningText.Size = New System.Drawing.Size(369, 105)
        Me.lblWarningText.TabIndex = 3
        Me.lblWarningText.Text = "WARNING: Do not use EOL on binary files. It will damage them beyond repair. Befor" & _
            "e using EOL, read the warning about binary files in EOL's help, in the 'General'" & _
            " topic under 'Using EOL'."
        '
        'lblSuppressWarning
        '
        Me.lblSuppressWarning.BackColor = System.Drawing.SystemColors.Control
        Me.lblSuppressWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSuppressWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppressWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSuppressWarning.Location = New System.Drawing.Point(48, 136)
        Me.lblSuppressWarning.Name = "lblSuppressWarning"
        Me.lblSuppressWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSuppressWarning.Size = New System.Drawing.Size(201, 25)
        Me.lblSuppressWarning.TabIndex = 2
        Me.lblSuppressWarning.Text = "Don't show this warning again"
        '
        'frmWarningDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(402, 179)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkSuppressWarning)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.lblWarningText)
        Me.Controls.Add(Me.lblSuppressWarning)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWarningDialog"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EOL - Warning"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
