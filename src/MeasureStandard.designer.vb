Partial Class MeasureStandard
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
	Public WithEvents mmHg As System.Windows.Forms.RadioButton
	Public WithEvents inHg As System.Windows.Forms.RadioButton
	Public WithEvents hPa As System.Windows.Forms.RadioButton
	Public WithEvents mb As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents inches As System.Windows.Forms.RadioButton
	Public WithEvents cm As System.Windows.Forms.RadioButton
	Public WithEvents mm As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Celcius As System.Windows.Forms.RadioButton
	Public WithEvents Farenheit As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents ms As System.Windows.Forms.RadioButton
	Public WithEvents knots As System.Windows.Forms.RadioButton
	Public WithEvents kph As System.Windows.Forms.RadioButton
	Public WithEvents mph As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents CancelDialogButton As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As New System.Resources.ResourceManager(GetType(MeasureStandard))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ToolTip1.Active = True
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.mmHg = New System.Windows.Forms.RadioButton
		Me.inHg = New System.Windows.Forms.RadioButton
		Me.hPa = New System.Windows.Forms.RadioButton
		Me.mb = New System.Windows.Forms.RadioButton
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.inches = New System.Windows.Forms.RadioButton
		Me.cm = New System.Windows.Forms.RadioButton
		Me.mm = New System.Windows.Forms.RadioButton
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Celcius = New System.Windows.Forms.RadioButton
		Me.Farenheit = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.ms = New System.Windows.Forms.RadioButton
		Me.knots = New System.Windows.Forms.RadioButton
		Me.kph = New System.Windows.Forms.RadioButton
		Me.mph = New System.Windows.Forms.RadioButton
		Me.CancelDialogButton = New System.Windows.Forms.Button
		Me.OKButton = New System.Windows.Forms.Button
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Measure standard"
		Me.ClientSize = New System.Drawing.Size(330, 219)
		Me.Location = New System.Drawing.Point(184, 250)
		Me.Icon = CType(resources.GetObject("MeasureStandard.Icon"), System.Drawing.Icon)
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
		Me.Name = "MeasureStandard"
		Me.Frame4.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Frame4.Text = "Pressure"
		Me.Frame4.Size = New System.Drawing.Size(169, 73)
		Me.Frame4.Location = New System.Drawing.Point(8, 96)
		Me.Frame4.TabIndex = 11
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.Enabled = True
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Visible = True
		Me.Frame4.Name = "Frame4"
		Me.mmHg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mmHg.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.mmHg.Text = "mmHg"
		Me.mmHg.Size = New System.Drawing.Size(81, 13)
		Me.mmHg.Location = New System.Drawing.Point(80, 40)
		Me.mmHg.TabIndex = 18
		Me.mmHg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mmHg.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mmHg.CausesValidation = True
		Me.mmHg.Enabled = True
		Me.mmHg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.mmHg.Cursor = System.Windows.Forms.Cursors.Default
		Me.mmHg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mmHg.Appearance = System.Windows.Forms.Appearance.Normal
		Me.mmHg.TabStop = True
		Me.mmHg.Checked = False
		Me.mmHg.Visible = True
		Me.mmHg.Name = "mmHg"
		Me.inHg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.inHg.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.inHg.Text = "inHg"
		Me.inHg.Size = New System.Drawing.Size(81, 17)
		Me.inHg.Location = New System.Drawing.Point(80, 16)
		Me.inHg.TabIndex = 17
		Me.inHg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inHg.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.inHg.CausesValidation = True
		Me.inHg.Enabled = True
		Me.inHg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.inHg.Cursor = System.Windows.Forms.Cursors.Default
		Me.inHg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inHg.Appearance = System.Windows.Forms.Appearance.Normal
		Me.inHg.TabStop = True
		Me.inHg.Checked = False
		Me.inHg.Visible = True
		Me.inHg.Name = "inHg"
		Me.hPa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.hPa.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.hPa.Text = "hPa"
		Me.hPa.Size = New System.Drawing.Size(65, 17)
		Me.hPa.Location = New System.Drawing.Point(8, 40)
		Me.hPa.TabIndex = 16
		Me.hPa.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.hPa.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.hPa.CausesValidation = True
		Me.hPa.Enabled = True
		Me.hPa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.hPa.Cursor = System.Windows.Forms.Cursors.Default
		Me.hPa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.hPa.Appearance = System.Windows.Forms.Appearance.Normal
		Me.hPa.TabStop = True
		Me.hPa.Checked = False
		Me.hPa.Visible = True
		Me.hPa.Name = "hPa"
		Me.mb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mb.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.mb.Text = "mb"
		Me.mb.Size = New System.Drawing.Size(73, 17)
		Me.mb.Location = New System.Drawing.Point(8, 16)
		Me.mb.TabIndex = 15
		Me.mb.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mb.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mb.CausesValidation = True
		Me.mb.Enabled = True
		Me.mb.ForeColor = System.Drawing.SystemColors.ControlText
		Me.mb.Cursor = System.Windows.Forms.Cursors.Default
		Me.mb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mb.Appearance = System.Windows.Forms.Appearance.Normal
		Me.mb.TabStop = True
		Me.mb.Checked = False
		Me.mb.Visible = True
		Me.mb.Name = "mb"
		Me.Frame3.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Frame3.Text = "Length"
		Me.Frame3.Size = New System.Drawing.Size(129, 73)
		Me.Frame3.Location = New System.Drawing.Point(192, 96)
		Me.Frame3.TabIndex = 10
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.Enabled = True
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Visible = True
		Me.Frame3.Name = "Frame3"
		Me.inches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.inches.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.inches.Text = "inches"
		Me.inches.Size = New System.Drawing.Size(65, 17)
		Me.inches.Location = New System.Drawing.Point(56, 16)
		Me.inches.TabIndex = 14
		Me.inches.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inches.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.inches.CausesValidation = True
		Me.inches.Enabled = True
		Me.inches.ForeColor = System.Drawing.SystemColors.ControlText
		Me.inches.Cursor = System.Windows.Forms.Cursors.Default
		Me.inches.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inches.Appearance = System.Windows.Forms.Appearance.Normal
		Me.inches.TabStop = True
		Me.inches.Checked = False
		Me.inches.Visible = True
		Me.inches.Name = "inches"
		Me.cm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cm.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.cm.Text = "cm"
		Me.cm.Size = New System.Drawing.Size(49, 17)
		Me.cm.Location = New System.Drawing.Point(8, 40)
		Me.cm.TabIndex = 13
		Me.cm.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cm.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cm.CausesValidation = True
		Me.cm.Enabled = True
		Me.cm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cm.Cursor = System.Windows.Forms.Cursors.Default
		Me.cm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cm.Appearance = System.Windows.Forms.Appearance.Normal
		Me.cm.TabStop = True
		Me.cm.Checked = False
		Me.cm.Visible = True
		Me.cm.Name = "cm"
		Me.mm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mm.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.mm.Text = "mm"
		Me.mm.Size = New System.Drawing.Size(41, 17)
		Me.mm.Location = New System.Drawing.Point(8, 16)
		Me.mm.TabIndex = 12
		Me.mm.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mm.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mm.CausesValidation = True
		Me.mm.Enabled = True
		Me.mm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.mm.Cursor = System.Windows.Forms.Cursors.Default
		Me.mm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mm.Appearance = System.Windows.Forms.Appearance.Normal
		Me.mm.TabStop = True
		Me.mm.Checked = False
		Me.mm.Visible = True
		Me.mm.Name = "mm"
		Me.Frame2.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Frame2.Text = "Temperature"
		Me.Frame2.Size = New System.Drawing.Size(105, 69)
		Me.Frame2.Location = New System.Drawing.Point(192, 16)
		Me.Frame2.TabIndex = 5
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.Enabled = True
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Visible = True
		Me.Frame2.Name = "Frame2"
		Me.Celcius.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Celcius.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Celcius.Text = "celcius"
		Me.Celcius.Size = New System.Drawing.Size(72, 23)
		Me.Celcius.Location = New System.Drawing.Point(16, 40)
		Me.Celcius.TabIndex = 7
		Me.Celcius.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Celcius.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Celcius.CausesValidation = True
		Me.Celcius.Enabled = True
		Me.Celcius.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Celcius.Cursor = System.Windows.Forms.Cursors.Default
		Me.Celcius.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Celcius.Appearance = System.Windows.Forms.Appearance.Normal
		Me.Celcius.TabStop = True
		Me.Celcius.Checked = False
		Me.Celcius.Visible = True
		Me.Celcius.Name = "Celcius"
		Me.Farenheit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Farenheit.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Farenheit.Text = "farenheit"
		Me.Farenheit.Size = New System.Drawing.Size(77, 24)
		Me.Farenheit.Location = New System.Drawing.Point(16, 16)
		Me.Farenheit.TabIndex = 6
		Me.Farenheit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Farenheit.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Farenheit.CausesValidation = True
		Me.Farenheit.Enabled = True
		Me.Farenheit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Farenheit.Cursor = System.Windows.Forms.Cursors.Default
		Me.Farenheit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Farenheit.Appearance = System.Windows.Forms.Appearance.Normal
		Me.Farenheit.TabStop = True
		Me.Farenheit.Checked = False
		Me.Farenheit.Visible = True
		Me.Farenheit.Name = "Farenheit"
		Me.Frame1.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Frame1.Text = "Speed"
		Me.Frame1.Size = New System.Drawing.Size(169, 69)
		Me.Frame1.Location = New System.Drawing.Point(8, 16)
		Me.Frame1.TabIndex = 2
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.Enabled = True
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Visible = True
		Me.Frame1.Name = "Frame1"
		Me.ms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ms.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.ms.Text = "m/s"
		Me.ms.Size = New System.Drawing.Size(65, 17)
		Me.ms.Location = New System.Drawing.Point(80, 16)
		Me.ms.TabIndex = 9
		Me.ms.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ms.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ms.CausesValidation = True
		Me.ms.Enabled = True
		Me.ms.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ms.Cursor = System.Windows.Forms.Cursors.Default
		Me.ms.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ms.Appearance = System.Windows.Forms.Appearance.Normal
		Me.ms.TabStop = True
		Me.ms.Checked = False
		Me.ms.Visible = True
		Me.ms.Name = "ms"
		Me.knots.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.knots.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.knots.Text = "knots"
		Me.knots.Size = New System.Drawing.Size(65, 17)
		Me.knots.Location = New System.Drawing.Point(16, 16)
		Me.knots.TabIndex = 8
		Me.knots.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.knots.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.knots.CausesValidation = True
		Me.knots.Enabled = True
		Me.knots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.knots.Cursor = System.Windows.Forms.Cursors.Default
		Me.knots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.knots.Appearance = System.Windows.Forms.Appearance.Normal
		Me.knots.TabStop = True
		Me.knots.Checked = False
		Me.knots.Visible = True
		Me.knots.Name = "knots"
		Me.kph.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.kph.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.kph.Text = "kph"
		Me.kph.Size = New System.Drawing.Size(62, 17)
		Me.kph.Location = New System.Drawing.Point(16, 40)
		Me.kph.TabIndex = 4
		Me.kph.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.kph.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.kph.CausesValidation = True
		Me.kph.Enabled = True
		Me.kph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.kph.Cursor = System.Windows.Forms.Cursors.Default
		Me.kph.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.kph.Appearance = System.Windows.Forms.Appearance.Normal
		Me.kph.TabStop = True
		Me.kph.Checked = False
		Me.kph.Visible = True
		Me.kph.Name = "kph"
		Me.mph.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mph.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.mph.Text = "mph"
		Me.mph.Size = New System.Drawing.Size(69, 18)
		Me.mph.Location = New System.Drawing.Point(80, 40)
		Me.mph.TabIndex = 3
		Me.mph.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mph.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.mph.CausesValidation = True
		Me.mph.Enabled = True
		Me.mph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.mph.Cursor = System.Windows.Forms.Cursors.Default
		Me.mph.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mph.Appearance = System.Windows.Forms.Appearance.Normal
		Me.mph.TabStop = True
		Me.mph.Checked = False
		Me.mph.Visible = True
		Me.mph.Name = "mph"
		Me.CancelDialogButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelDialogButton.Text = "Cancel"
		Me.CancelDialogButton.Size = New System.Drawing.Size(65, 25)
		Me.CancelDialogButton.Location = New System.Drawing.Point(208, 184)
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
		Me.OKButton.Location = New System.Drawing.Point(56, 184)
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
		Me.Controls.Add(Frame4)
		Me.Controls.Add(Frame3)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(CancelDialogButton)
		Me.Controls.Add(OKButton)
		Me.Frame4.Controls.Add(mmHg)
		Me.Frame4.Controls.Add(inHg)
		Me.Frame4.Controls.Add(hPa)
		Me.Frame4.Controls.Add(mb)
		Me.Frame3.Controls.Add(inches)
		Me.Frame3.Controls.Add(cm)
		Me.Frame3.Controls.Add(mm)
		Me.Frame2.Controls.Add(Celcius)
		Me.Frame2.Controls.Add(Farenheit)
		Me.Frame1.Controls.Add(ms)
		Me.Frame1.Controls.Add(knots)
		Me.Frame1.Controls.Add(kph)
		Me.Frame1.Controls.Add(mph)
	End Sub
#End Region 
End Class
