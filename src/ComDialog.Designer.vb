<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComDialog
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents ComText As System.Windows.Forms.TextBox
    Public WithEvents CancelDialogButton As System.Windows.Forms.Button
    Public WithEvents OKButton As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComDialog))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.ComText = New System.Windows.Forms.TextBox
        Me.CancelDialogButton = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Change COM port"
        Me.ClientSize = New System.Drawing.Size(209, 141)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Icon = CType(resources.GetObject("ComDialog.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "ComDialog"
        Me.ComText.AutoSize = False
        Me.ComText.Size = New System.Drawing.Size(25, 19)
        Me.ComText.Location = New System.Drawing.Point(176, 4)
        Me.ComText.MaxLength = 1
        Me.ComText.TabIndex = 3
        Me.ComText.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComText.AcceptsReturn = True
        Me.ComText.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.ComText.BackColor = System.Drawing.SystemColors.Window
        Me.ComText.CausesValidation = True
        Me.ComText.Enabled = True
        Me.ComText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComText.HideSelection = True
        Me.ComText.ReadOnly = False
        Me.ComText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ComText.MultiLine = False
        Me.ComText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComText.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ComText.TabStop = True
        Me.ComText.Visible = True
        Me.ComText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ComText.Name = "ComText"
        Me.CancelDialogButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelDialogButton.Text = "Cancel"
        Me.CancelDialogButton.Size = New System.Drawing.Size(65, 25)
        Me.CancelDialogButton.Location = New System.Drawing.Point(104, 112)
        Me.CancelDialogButton.TabIndex = 1
        Me.CancelDialogButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelDialogButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelDialogButton.CausesValidation = True
        Me.CancelDialogButton.Enabled = True
        Me.CancelDialogButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelDialogButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelDialogButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelDialogButton.TabStop = True
        Me.CancelDialogButton.Name = "CancelDialogButton"
        Me.OKButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OKButton.Text = "OK"
        Me.OKButton.Size = New System.Drawing.Size(65, 25)
        Me.OKButton.Location = New System.Drawing.Point(24, 112)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.CausesValidation = True
        Me.OKButton.Enabled = True
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.TabStop = True
        Me.OKButton.Name = "OKButton"
        Me.Label2.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
        Me.Label2.Text = "Please note: it sometimes takes 30 seconds until data is received from the weath" & _
            "er station so the application may not update right away."
        Me.Label2.Size = New System.Drawing.Size(193, 73)
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.TabIndex = 4
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
        Me.Label1.Text = "Resync with COM port:"
        Me.Label1.Size = New System.Drawing.Size(161, 17)
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.TabIndex = 2
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Controls.Add(ComText)
        Me.Controls.Add(CancelDialogButton)
        Me.Controls.Add(OKButton)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
    End Sub
#End Region 
End Class
