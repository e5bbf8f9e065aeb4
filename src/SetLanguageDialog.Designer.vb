Partial Class SetLanguageDialog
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
	Public WithEvents FrenchRadio As System.Windows.Forms.RadioButton
	Public WithEvents GermanRadio As System.Windows.Forms.RadioButton
	Public WithEvents EnglishRadio As System.Windows.Forms.RadioButton
	Public WithEvents CancelDialogButton As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SetLanguageDialog))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.FrenchRadio = New System.Windows.Forms.RadioButton
		Me.GermanRadio = New System.Windows.Forms.RadioButton
		Me.EnglishRadio = New System.Windows.Forms.RadioButton
		Me.CancelDialogButton = New System.Windows.Forms.Button
		Me.OKButton = New System.Windows.Forms.Button
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Set Language"
		Me.ClientSize = New System.Drawing.Size(170, 145)
		Me.Location = New System.Drawing.Point(184, 250)
		Me.Icon = CType(resources.GetObject("SetLanguageDialog.Icon"), System.Drawing.Icon)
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
		Me.Name = "SetLanguageDialog"
		Me.FrenchRadio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.FrenchRadio.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Me.FrenchRadio.Text = "&French"
		Me.FrenchRadio.Size = New System.Drawing.Size(81, 17)
		Me.FrenchRadio.Location = New System.Drawing.Point(48, 64)
		Me.FrenchRadio.TabIndex = 4
		Me.FrenchRadio.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrenchRadio.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.FrenchRadio.CausesValidation = True
		Me.FrenchRadio.Enabled = True
		Me.FrenchRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrenchRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.FrenchRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrenchRadio.Appearance = System.Windows.Forms.Appearance.Normal
		Me.FrenchRadio.TabStop = True
		Me.FrenchRadio.Checked = False
		Me.FrenchRadio.Visible = True
		Me.FrenchRadio.Name = "FrenchRadio"
		Me.GermanRadio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.GermanRadio.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Me.GermanRadio.Text = "&German"
		Me.GermanRadio.Size = New System.Drawing.Size(81, 17)
		Me.GermanRadio.Location = New System.Drawing.Point(48, 40)
		Me.GermanRadio.TabIndex = 3
		Me.GermanRadio.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GermanRadio.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.GermanRadio.CausesValidation = True
		Me.GermanRadio.Enabled = True
		Me.GermanRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GermanRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.GermanRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GermanRadio.Appearance = System.Windows.Forms.Appearance.Normal
		Me.GermanRadio.TabStop = True
		Me.GermanRadio.Checked = False
		Me.GermanRadio.Visible = True
		Me.GermanRadio.Name = "GermanRadio"
		Me.EnglishRadio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.EnglishRadio.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Me.EnglishRadio.Text = "&English"
		Me.EnglishRadio.Size = New System.Drawing.Size(73, 17)
		Me.EnglishRadio.Location = New System.Drawing.Point(48, 16)
		Me.EnglishRadio.TabIndex = 2
		Me.EnglishRadio.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EnglishRadio.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.EnglishRadio.CausesValidation = True
		Me.EnglishRadio.Enabled = True
		Me.EnglishRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EnglishRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.EnglishRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EnglishRadio.Appearance = System.Windows.Forms.Appearance.Normal
		Me.EnglishRadio.TabStop = True
		Me.EnglishRadio.Checked = False
		Me.EnglishRadio.Visible = True
		Me.EnglishRadio.Name = "EnglishRadio"
		Me.CancelDialogButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelDialogButton.Text = "Cancel"
		Me.CancelDialogButton.Size = New System.Drawing.Size(65, 25)
		Me.CancelDialogButton.Location = New System.Drawing.Point(96, 112)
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
		Me.OKButton.Location = New System.Drawing.Point(16, 112)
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
		Me.Controls.Add(FrenchRadio)
		Me.Controls.Add(GermanRadio)
		Me.Controls.Add(EnglishRadio)
		Me.Controls.Add(CancelDialogButton)
		Me.Controls.Add(OKButton)
	End Sub
#End Region 
End Class
