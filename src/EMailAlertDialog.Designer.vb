Partial Class EmailAlertDialog
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Public WithEvents TurnAlertsOn As System.Windows.Forms.Button
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Value1 As System.Windows.Forms.TextBox
	Public WithEvents SendTo1 As System.Windows.Forms.TextBox
	Public WithEvents EqualOption1 As System.Windows.Forms.RadioButton
	Public WithEvents LessOption1 As System.Windows.Forms.RadioButton
	Public WithEvents GreaterOption1 As System.Windows.Forms.RadioButton
	Public WithEvents GLEFrame1 As System.Windows.Forms.Panel
	Public WithEvents Or1 As System.Windows.Forms.RadioButton
	Public WithEvents And1 As System.Windows.Forms.RadioButton
	Public WithEvents AndORFrame1 As System.Windows.Forms.Panel
	Public WithEvents Once1 As System.Windows.Forms.RadioButton
	Public WithEvents Every1 As System.Windows.Forms.RadioButton
	Public WithEvents OnceEveryFrame1 As System.Windows.Forms.Panel
	Public WithEvents WhenLabel1 As System.Windows.Forms.Label
	Public WithEvents SendMailLabel1 As System.Windows.Forms.Label
	Public WithEvents BackgroundFrame1 As System.Windows.Forms.Panel
	Public WithEvents Combo2 As System.Windows.Forms.ComboBox
	Public WithEvents Value2 As System.Windows.Forms.TextBox
	Public WithEvents SendTo2 As System.Windows.Forms.TextBox
	Public WithEvents EqualOption2 As System.Windows.Forms.RadioButton
	Public WithEvents LessOption2 As System.Windows.Forms.RadioButton
	Public WithEvents GreaterOption2 As System.Windows.Forms.RadioButton
	Public WithEvents GLEFrame2 As System.Windows.Forms.Panel
	Public WithEvents Or2 As System.Windows.Forms.RadioButton
	Public WithEvents And2 As System.Windows.Forms.RadioButton
	Public WithEvents AndOrFrame2 As System.Windows.Forms.Panel
	Public WithEvents Once2 As System.Windows.Forms.RadioButton
	Public WithEvents Every2 As System.Windows.Forms.RadioButton
	Public WithEvents OnceEveryFrame2 As System.Windows.Forms.Panel
	Public WithEvents WhenLabel2 As System.Windows.Forms.Label
	Public WithEvents SendMailLabel2 As System.Windows.Forms.Label
	Public WithEvents BackgroundFrame2 As System.Windows.Forms.Panel
	Public WithEvents Combo3 As System.Windows.Forms.ComboBox
	Public WithEvents Value3 As System.Windows.Forms.TextBox
	Public WithEvents SendTo3 As System.Windows.Forms.TextBox
	Public WithEvents EqualOption3 As System.Windows.Forms.RadioButton
	Public WithEvents LessOption3 As System.Windows.Forms.RadioButton
	Public WithEvents GreaterOption3 As System.Windows.Forms.RadioButton
	Public WithEvents GLEFrame3 As System.Windows.Forms.Panel
	Public WithEvents Once3 As System.Windows.Forms.RadioButton
	Public WithEvents Every3 As System.Windows.Forms.RadioButton
	Public WithEvents OnceEveryFrame3 As System.Windows.Forms.Panel
	Public WithEvents WhenLabel3 As System.Windows.Forms.Label
	Public WithEvents SendMailLabel3 As System.Windows.Forms.Label
	Public WithEvents BackGroundFrame3 As System.Windows.Forms.Panel
	Public WithEvents CancelDialogButton As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EmailAlertDialog))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TurnAlertsOn = New System.Windows.Forms.Button
        Me.BackgroundFrame1 = New System.Windows.Forms.Panel
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Value1 = New System.Windows.Forms.TextBox
        Me.SendTo1 = New System.Windows.Forms.TextBox
        Me.GLEFrame1 = New System.Windows.Forms.Panel
        Me.EqualOption1 = New System.Windows.Forms.RadioButton
        Me.LessOption1 = New System.Windows.Forms.RadioButton
        Me.GreaterOption1 = New System.Windows.Forms.RadioButton
        Me.AndORFrame1 = New System.Windows.Forms.Panel
        Me.Or1 = New System.Windows.Forms.RadioButton
        Me.And1 = New System.Windows.Forms.RadioButton
        Me.OnceEveryFrame1 = New System.Windows.Forms.Panel
        Me.Once1 = New System.Windows.Forms.RadioButton
        Me.Every1 = New System.Windows.Forms.RadioButton
        Me.WhenLabel1 = New System.Windows.Forms.Label
        Me.SendMailLabel1 = New System.Windows.Forms.Label
        Me.BackgroundFrame2 = New System.Windows.Forms.Panel
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.Value2 = New System.Windows.Forms.TextBox
        Me.SendTo2 = New System.Windows.Forms.TextBox
        Me.GLEFrame2 = New System.Windows.Forms.Panel
        Me.EqualOption2 = New System.Windows.Forms.RadioButton
        Me.LessOption2 = New System.Windows.Forms.RadioButton
        Me.GreaterOption2 = New System.Windows.Forms.RadioButton
        Me.AndOrFrame2 = New System.Windows.Forms.Panel
        Me.Or2 = New System.Windows.Forms.RadioButton
        Me.And2 = New System.Windows.Forms.RadioButton
        Me.OnceEveryFrame2 = New System.Windows.Forms.Panel
        Me.Once2 = New System.Windows.Forms.RadioButton
        Me.Every2 = New System.Windows.Forms.RadioButton
        Me.WhenLabel2 = New System.Windows.Forms.Label
        Me.SendMailLabel2 = New System.Windows.Forms.Label
        Me.BackGroundFrame3 = New System.Windows.Forms.Panel
        Me.Combo3 = New System.Windows.Forms.ComboBox
        Me.Value3 = New System.Windows.Forms.TextBox
        Me.SendTo3 = New System.Windows.Forms.TextBox
        Me.GLEFrame3 = New System.Windows.Forms.Panel
        Me.EqualOption3 = New System.Windows.Forms.RadioButton
        Me.LessOption3 = New System.Windows.Forms.RadioButton
        Me.GreaterOption3 = New System.Windows.Forms.RadioButton
        Me.OnceEveryFrame3 = New System.Windows.Forms.Panel
        Me.Once3 = New System.Windows.Forms.RadioButton
        Me.Every3 = New System.Windows.Forms.RadioButton
        Me.WhenLabel3 = New System.Windows.Forms.Label
        Me.SendMailLabel3 = New System.Windows.Forms.Label
        Me.CancelDialogButton = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.BackgroundFrame1.SuspendLayout()
        Me.GLEFrame1.SuspendLayout()
        Me.AndORFrame1.SuspendLayout()
        Me.OnceEveryFrame1.SuspendLayout()
        Me.BackgroundFrame2.SuspendLayout()
        Me.GLEFrame2.SuspendLayout()
        Me.AndOrFrame2.SuspendLayout()
        Me.OnceEveryFrame2.SuspendLayout()
        Me.BackGroundFrame3.SuspendLayout()
        Me.GLEFrame3.SuspendLayout()
        Me.OnceEveryFrame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TurnAlertsOn
        '
        Me.TurnAlertsOn.BackColor = System.Drawing.SystemColors.Control
        Me.TurnAlertsOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.TurnAlertsOn.Enabled = False
        Me.TurnAlertsOn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TurnAlertsOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TurnAlertsOn.Location = New System.Drawing.Point(368, 296)
        Me.TurnAlertsOn.Name = "TurnAlertsOn"
        Me.TurnAlertsOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TurnAlertsOn.Size = New System.Drawing.Size(113, 25)
        Me.TurnAlertsOn.TabIndex = 47
        Me.TurnAlertsOn.Text = "Turn Alerts On"
        '
        'BackgroundFrame1
        '
        Me.BackgroundFrame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundFrame1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackgroundFrame1.Controls.Add(Me.Combo1)
        Me.BackgroundFrame1.Controls.Add(Me.Value1)
        Me.BackgroundFrame1.Controls.Add(Me.SendTo1)
        Me.BackgroundFrame1.Controls.Add(Me.GLEFrame1)
        Me.BackgroundFrame1.Controls.Add(Me.AndORFrame1)
        Me.BackgroundFrame1.Controls.Add(Me.OnceEveryFrame1)
        Me.BackgroundFrame1.Controls.Add(Me.WhenLabel1)
        Me.BackgroundFrame1.Controls.Add(Me.SendMailLabel1)
        Me.BackgroundFrame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BackgroundFrame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackgroundFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackgroundFrame1.Location = New System.Drawing.Point(8, 8)
        Me.BackgroundFrame1.Name = "BackgroundFrame1"
        Me.BackgroundFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BackgroundFrame1.Size = New System.Drawing.Size(552, 89)
        Me.BackgroundFrame1.TabIndex = 31
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(8, 32)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(137, 22)
        Me.Combo1.TabIndex = 44
        '
        'Value1
        '
        Me.Value1.AcceptsReturn = True
        Me.Value1.AutoSize = False
        Me.Value1.BackColor = System.Drawing.SystemColors.Window
        Me.Value1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Value1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Value1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Value1.Location = New System.Drawing.Point(192, 32)
        Me.Value1.MaxLength = 0
        Me.Value1.Name = "Value1"
        Me.Value1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Value1.Size = New System.Drawing.Size(49, 19)
        Me.Value1.TabIndex = 43
        Me.Value1.Text = ""
        '
        'SendTo1
        '
        Me.SendTo1.AcceptsReturn = True
        Me.SendTo1.AutoSize = False
        Me.SendTo1.BackColor = System.Drawing.SystemColors.Window
        Me.SendTo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SendTo1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendTo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SendTo1.Location = New System.Drawing.Point(256, 32)
        Me.SendTo1.MaxLength = 0
        Me.SendTo1.Name = "SendTo1"
        Me.SendTo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendTo1.Size = New System.Drawing.Size(217, 19)
        Me.SendTo1.TabIndex = 42
        Me.SendTo1.Text = ""
        '
        'GLEFrame1
        '
        Me.GLEFrame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GLEFrame1.Controls.Add(Me.EqualOption1)
        Me.GLEFrame1.Controls.Add(Me.LessOption1)
        Me.GLEFrame1.Controls.Add(Me.GreaterOption1)
        Me.GLEFrame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GLEFrame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GLEFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GLEFrame1.Location = New System.Drawing.Point(144, 8)
        Me.GLEFrame1.Name = "GLEFrame1"
        Me.GLEFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GLEFrame1.Size = New System.Drawing.Size(41, 73)
        Me.GLEFrame1.TabIndex = 38
        '
        'EqualOption1
        '
        Me.EqualOption1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EqualOption1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EqualOption1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EqualOption1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EqualOption1.Location = New System.Drawing.Point(8, 56)
        Me.EqualOption1.Name = "EqualOption1"
        Me.EqualOption1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EqualOption1.Size = New System.Drawing.Size(25, 13)
        Me.EqualOption1.TabIndex = 41
        Me.EqualOption1.TabStop = True
        Me.EqualOption1.Text = "="
        '
        'LessOption1
        '
        Me.LessOption1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LessOption1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LessOption1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LessOption1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LessOption1.Location = New System.Drawing.Point(8, 32)
        Me.LessOption1.Name = "LessOption1"
        Me.LessOption1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LessOption1.Size = New System.Drawing.Size(25, 13)
        Me.LessOption1.TabIndex = 40
        Me.LessOption1.TabStop = True
        Me.LessOption1.Text = "<"
        '
        'GreaterOption1
        '
        Me.GreaterOption1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GreaterOption1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GreaterOption1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GreaterOption1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GreaterOption1.Location = New System.Drawing.Point(8, 8)
        Me.GreaterOption1.Name = "GreaterOption1"
        Me.GreaterOption1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GreaterOption1.Size = New System.Drawing.Size(33, 13)
        Me.GreaterOption1.TabIndex = 39
        Me.GreaterOption1.TabStop = True
        Me.GreaterOption1.Text = ">"
        '
        'AndORFrame1
        '
        Me.AndORFrame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AndORFrame1.Controls.Add(Me.Or1)
        Me.AndORFrame1.Controls.Add(Me.And1)
        Me.AndORFrame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.AndORFrame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AndORFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AndORFrame1.Location = New System.Drawing.Point(496, 24)
        Me.AndORFrame1.Name = "AndORFrame1"
        Me.AndORFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AndORFrame1.Size = New System.Drawing.Size(41, 41)
        Me.AndORFrame1.TabIndex = 35
        '
        'Or1
        '
        Me.Or1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Or1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Or1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Or1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Or1.Location = New System.Drawing.Point(0, 24)
        Me.Or1.Name = "Or1"
        Me.Or1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Or1.Size = New System.Drawing.Size(41, 17)
        Me.Or1.TabIndex = 37
        Me.Or1.TabStop = True
        Me.Or1.Text = "Or"
        '
        'And1
        '
        Me.And1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.And1.Cursor = System.Windows.Forms.Cursors.Default
        Me.And1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.And1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.And1.Location = New System.Drawing.Point(0, 0)
        Me.And1.Name = "And1"
        Me.And1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.And1.Size = New System.Drawing.Size(44, 17)
        Me.And1.TabIndex = 36
        Me.And1.TabStop = True
        Me.And1.Text = "And"
        '
        'OnceEveryFrame1
        '
        Me.OnceEveryFrame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OnceEveryFrame1.Controls.Add(Me.Once1)
        Me.OnceEveryFrame1.Controls.Add(Me.Every1)
        Me.OnceEveryFrame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OnceEveryFrame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnceEveryFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OnceEveryFrame1.Location = New System.Drawing.Point(256, 56)
        Me.OnceEveryFrame1.Name = "OnceEveryFrame1"
        Me.OnceEveryFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OnceEveryFrame1.Size = New System.Drawing.Size(225, 17)
        Me.OnceEveryFrame1.TabIndex = 32
        '
        'Once1
        '
        Me.Once1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Once1.Checked = True
        Me.Once1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Once1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Once1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Once1.Location = New System.Drawing.Point(0, 0)
        Me.Once1.Name = "Once1"
        Me.Once1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Once1.Size = New System.Drawing.Size(97, 17)
        Me.Once1.TabIndex = 34
        Me.Once1.TabStop = True
        Me.Once1.Text = "Once then off"
        '
        'Every1
        '
        Me.Every1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Every1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Every1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Every1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Every1.Location = New System.Drawing.Point(128, 0)
        Me.Every1.Name = "Every1"
        Me.Every1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Every1.Size = New System.Drawing.Size(97, 17)
        Me.Every1.TabIndex = 33
        Me.Every1.TabStop = True
        Me.Every1.Text = "Every 5 minutes"
        '
        'WhenLabel1
        '
        Me.WhenLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WhenLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.WhenLabel1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WhenLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WhenLabel1.Location = New System.Drawing.Point(8, 16)
        Me.WhenLabel1.Name = "WhenLabel1"
        Me.WhenLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WhenLabel1.Size = New System.Drawing.Size(81, 17)
        Me.WhenLabel1.TabIndex = 46
        Me.WhenLabel1.Text = "When"
        '
        'SendMailLabel1
        '
        Me.SendMailLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SendMailLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendMailLabel1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendMailLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendMailLabel1.Location = New System.Drawing.Point(256, 8)
        Me.SendMailLabel1.Name = "SendMailLabel1"
        Me.SendMailLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendMailLabel1.Size = New System.Drawing.Size(137, 17)
        Me.SendMailLabel1.TabIndex = 45
        Me.SendMailLabel1.Text = "Send mail to:"
        '
        'BackgroundFrame2
        '
        Me.BackgroundFrame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundFrame2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackgroundFrame2.Controls.Add(Me.Combo2)
        Me.BackgroundFrame2.Controls.Add(Me.Value2)
        Me.BackgroundFrame2.Controls.Add(Me.SendTo2)
        Me.BackgroundFrame2.Controls.Add(Me.GLEFrame2)
        Me.BackgroundFrame2.Controls.Add(Me.AndOrFrame2)
        Me.BackgroundFrame2.Controls.Add(Me.OnceEveryFrame2)
        Me.BackgroundFrame2.Controls.Add(Me.WhenLabel2)
        Me.BackgroundFrame2.Controls.Add(Me.SendMailLabel2)
        Me.BackgroundFrame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BackgroundFrame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackgroundFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackgroundFrame2.Location = New System.Drawing.Point(8, 104)
        Me.BackgroundFrame2.Name = "BackgroundFrame2"
        Me.BackgroundFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BackgroundFrame2.Size = New System.Drawing.Size(552, 89)
        Me.BackgroundFrame2.TabIndex = 15
        Me.BackgroundFrame2.Visible = False
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Location = New System.Drawing.Point(8, 32)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(137, 22)
        Me.Combo2.TabIndex = 28
        '
        'Value2
        '
        Me.Value2.AcceptsReturn = True
        Me.Value2.AutoSize = False
        Me.Value2.BackColor = System.Drawing.SystemColors.Window
        Me.Value2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Value2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Value2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Value2.Location = New System.Drawing.Point(192, 32)
        Me.Value2.MaxLength = 0
        Me.Value2.Name = "Value2"
        Me.Value2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Value2.Size = New System.Drawing.Size(49, 19)
        Me.Value2.TabIndex = 27
        Me.Value2.Text = ""
        '
        'SendTo2
        '
        Me.SendTo2.AcceptsReturn = True
        Me.SendTo2.AutoSize = False
        Me.SendTo2.BackColor = System.Drawing.SystemColors.Window
        Me.SendTo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SendTo2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendTo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SendTo2.Location = New System.Drawing.Point(256, 32)
        Me.SendTo2.MaxLength = 0
        Me.SendTo2.Name = "SendTo2"
        Me.SendTo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendTo2.Size = New System.Drawing.Size(193, 19)
        Me.SendTo2.TabIndex = 26
        Me.SendTo2.Text = ""
        '
        'GLEFrame2
        '
        Me.GLEFrame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GLEFrame2.Controls.Add(Me.EqualOption2)
        Me.GLEFrame2.Controls.Add(Me.LessOption2)
        Me.GLEFrame2.Controls.Add(Me.GreaterOption2)
        Me.GLEFrame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.GLEFrame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GLEFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GLEFrame2.Location = New System.Drawing.Point(152, 16)
        Me.GLEFrame2.Name = "GLEFrame2"
        Me.GLEFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GLEFrame2.Size = New System.Drawing.Size(33, 65)
        Me.GLEFrame2.TabIndex = 22
        Me.GLEFrame2.Text = "Frame2"
        '
        'EqualOption2
        '
        Me.EqualOption2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EqualOption2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EqualOption2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EqualOption2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EqualOption2.Location = New System.Drawing.Point(0, 48)
        Me.EqualOption2.Name = "EqualOption2"
        Me.EqualOption2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EqualOption2.Size = New System.Drawing.Size(25, 13)
        Me.EqualOption2.TabIndex = 25
        Me.EqualOption2.TabStop = True
        Me.EqualOption2.Text = "="
        '
        'LessOption2
        '
        Me.LessOption2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LessOption2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LessOption2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LessOption2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LessOption2.Location = New System.Drawing.Point(0, 24)
        Me.LessOption2.Name = "LessOption2"
        Me.LessOption2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LessOption2.Size = New System.Drawing.Size(25, 13)
        Me.LessOption2.TabIndex = 24
        Me.LessOption2.TabStop = True
        Me.LessOption2.Text = "<"
        '
        'GreaterOption2
        '
        Me.GreaterOption2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GreaterOption2.Cursor = System.Windows.Forms.Cursors.Default
        Me.GreaterOption2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GreaterOption2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GreaterOption2.Location = New System.Drawing.Point(0, 0)
        Me.GreaterOption2.Name = "GreaterOption2"
        Me.GreaterOption2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GreaterOption2.Size = New System.Drawing.Size(33, 13)
        Me.GreaterOption2.TabIndex = 23
        Me.GreaterOption2.TabStop = True
        Me.GreaterOption2.Text = ">"
        '
        'AndOrFrame2
        '
        Me.AndOrFrame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AndOrFrame2.Controls.Add(Me.Or2)
        Me.AndOrFrame2.Controls.Add(Me.And2)
        Me.AndOrFrame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.AndOrFrame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AndOrFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AndOrFrame2.Location = New System.Drawing.Point(496, 24)
        Me.AndOrFrame2.Name = "AndOrFrame2"
        Me.AndOrFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AndOrFrame2.Size = New System.Drawing.Size(41, 41)
        Me.AndOrFrame2.TabIndex = 19
        '
        'Or2
        '
        Me.Or2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Or2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Or2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Or2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Or2.Location = New System.Drawing.Point(0, 24)
        Me.Or2.Name = "Or2"
        Me.Or2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Or2.Size = New System.Drawing.Size(41, 17)
        Me.Or2.TabIndex = 21
        Me.Or2.TabStop = True
        Me.Or2.Text = "Or"
        '
        'And2
        '
        Me.And2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.And2.Cursor = System.Windows.Forms.Cursors.Default
        Me.And2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.And2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.And2.Location = New System.Drawing.Point(0, 0)
        Me.And2.Name = "And2"
        Me.And2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.And2.Size = New System.Drawing.Size(44, 17)
        Me.And2.TabIndex = 20
        Me.And2.TabStop = True
        Me.And2.Text = "And"
        '
        'OnceEveryFrame2
        '
        Me.OnceEveryFrame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OnceEveryFrame2.Controls.Add(Me.Once2)
        Me.OnceEveryFrame2.Controls.Add(Me.Every2)
        Me.OnceEveryFrame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OnceEveryFrame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnceEveryFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OnceEveryFrame2.Location = New System.Drawing.Point(256, 48)
        Me.OnceEveryFrame2.Name = "OnceEveryFrame2"
        Me.OnceEveryFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OnceEveryFrame2.Size = New System.Drawing.Size(217, 25)
        Me.OnceEveryFrame2.TabIndex = 16
        '
        'Once2
        '
        Me.Once2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Once2.Checked = True
        Me.Once2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Once2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Once2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Once2.Location = New System.Drawing.Point(0, 8)
        Me.Once2.Name = "Once2"
        Me.Once2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Once2.Size = New System.Drawing.Size(89, 17)
        Me.Once2.TabIndex = 18
        Me.Once2.TabStop = True
        Me.Once2.Text = "Once then off"
        '
        'Every2
        '
        Me.Every2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Every2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Every2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Every2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Every2.Location = New System.Drawing.Point(120, 8)
        Me.Every2.Name = "Every2"
        Me.Every2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Every2.Size = New System.Drawing.Size(97, 17)
        Me.Every2.TabIndex = 17
        Me.Every2.TabStop = True
        Me.Every2.Text = "Every 5 minutes"
        '
        'WhenLabel2
        '
        Me.WhenLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WhenLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.WhenLabel2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WhenLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WhenLabel2.Location = New System.Drawing.Point(8, 16)
        Me.WhenLabel2.Name = "WhenLabel2"
        Me.WhenLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WhenLabel2.Size = New System.Drawing.Size(81, 17)
        Me.WhenLabel2.TabIndex = 30
        Me.WhenLabel2.Text = "When"
        '
        'SendMailLabel2
        '
        Me.SendMailLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SendMailLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendMailLabel2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendMailLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendMailLabel2.Location = New System.Drawing.Point(256, 8)
        Me.SendMailLabel2.Name = "SendMailLabel2"
        Me.SendMailLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendMailLabel2.Size = New System.Drawing.Size(137, 17)
        Me.SendMailLabel2.TabIndex = 29
        Me.SendMailLabel2.Text = "Send mail to:"
        '
        'BackGroundFrame3
        '
        Me.BackGroundFrame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackGroundFrame3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackGroundFrame3.Controls.Add(Me.Combo3)
        Me.BackGroundFrame3.Controls.Add(Me.Value3)
        Me.BackGroundFrame3.Controls.Add(Me.SendTo3)
        Me.BackGroundFrame3.Controls.Add(Me.GLEFrame3)
        Me.BackGroundFrame3.Controls.Add(Me.OnceEveryFrame3)
        Me.BackGroundFrame3.Controls.Add(Me.WhenLabel3)
        Me.BackGroundFrame3.Controls.Add(Me.SendMailLabel3)
        Me.BackGroundFrame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BackGroundFrame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackGroundFrame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundFrame3.Location = New System.Drawing.Point(8, 200)
        Me.BackGroundFrame3.Name = "BackGroundFrame3"
        Me.BackGroundFrame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BackGroundFrame3.Size = New System.Drawing.Size(552, 89)
        Me.BackGroundFrame3.TabIndex = 2
        Me.BackGroundFrame3.Visible = False
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.SystemColors.Window
        Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo3.Location = New System.Drawing.Point(8, 32)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo3.Size = New System.Drawing.Size(137, 22)
        Me.Combo3.TabIndex = 12
        '
        'Value3
        '
        Me.Value3.AcceptsReturn = True
        Me.Value3.AutoSize = False
        Me.Value3.BackColor = System.Drawing.SystemColors.Window
        Me.Value3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Value3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Value3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Value3.Location = New System.Drawing.Point(192, 32)
        Me.Value3.MaxLength = 0
        Me.Value3.Name = "Value3"
        Me.Value3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Value3.Size = New System.Drawing.Size(49, 19)
        Me.Value3.TabIndex = 11
        Me.Value3.Text = ""
        '
        'SendTo3
        '
        Me.SendTo3.AcceptsReturn = True
        Me.SendTo3.AutoSize = False
        Me.SendTo3.BackColor = System.Drawing.SystemColors.Window
        Me.SendTo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SendTo3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendTo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SendTo3.Location = New System.Drawing.Point(256, 32)
        Me.SendTo3.MaxLength = 0
        Me.SendTo3.Name = "SendTo3"
        Me.SendTo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendTo3.Size = New System.Drawing.Size(193, 19)
        Me.SendTo3.TabIndex = 10
        Me.SendTo3.Text = ""
        '
        'GLEFrame3
        '
        Me.GLEFrame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GLEFrame3.Controls.Add(Me.EqualOption3)
        Me.GLEFrame3.Controls.Add(Me.LessOption3)
        Me.GLEFrame3.Controls.Add(Me.GreaterOption3)
        Me.GLEFrame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.GLEFrame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GLEFrame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GLEFrame3.Location = New System.Drawing.Point(152, 16)
        Me.GLEFrame3.Name = "GLEFrame3"
        Me.GLEFrame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GLEFrame3.Size = New System.Drawing.Size(33, 65)
        Me.GLEFrame3.TabIndex = 6
        '
        'EqualOption3
        '
        Me.EqualOption3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EqualOption3.Cursor = System.Windows.Forms.Cursors.Default
        Me.EqualOption3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EqualOption3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EqualOption3.Location = New System.Drawing.Point(0, 48)
        Me.EqualOption3.Name = "EqualOption3"
        Me.EqualOption3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EqualOption3.Size = New System.Drawing.Size(25, 13)
        Me.EqualOption3.TabIndex = 9
        Me.EqualOption3.TabStop = True
        Me.EqualOption3.Text = "="
        '
        'LessOption3
        '
        Me.LessOption3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LessOption3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LessOption3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LessOption3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LessOption3.Location = New System.Drawing.Point(0, 24)
        Me.LessOption3.Name = "LessOption3"
        Me.LessOption3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LessOption3.Size = New System.Drawing.Size(25, 13)
        Me.LessOption3.TabIndex = 8
        Me.LessOption3.TabStop = True
        Me.LessOption3.Text = "<"
        '
        'GreaterOption3
        '
        Me.GreaterOption3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GreaterOption3.Cursor = System.Windows.Forms.Cursors.Default
        Me.GreaterOption3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GreaterOption3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GreaterOption3.Location = New System.Drawing.Point(0, 0)
        Me.GreaterOption3.Name = "GreaterOption3"
        Me.GreaterOption3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GreaterOption3.Size = New System.Drawing.Size(33, 13)
        Me.GreaterOption3.TabIndex = 7
        Me.GreaterOption3.TabStop = True
        Me.GreaterOption3.Text = ">"
        '
        'OnceEveryFrame3
        '
        Me.OnceEveryFrame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OnceEveryFrame3.Controls.Add(Me.Once3)
        Me.OnceEveryFrame3.Controls.Add(Me.Every3)
        Me.OnceEveryFrame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OnceEveryFrame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnceEveryFrame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OnceEveryFrame3.Location = New System.Drawing.Point(256, 48)
        Me.OnceEveryFrame3.Name = "OnceEveryFrame3"
        Me.OnceEveryFrame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OnceEveryFrame3.Size = New System.Drawing.Size(217, 25)
        Me.OnceEveryFrame3.TabIndex = 3
        '
        'Once3
        '
        Me.Once3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Once3.Checked = True
        Me.Once3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Once3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Once3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Once3.Location = New System.Drawing.Point(0, 8)
        Me.Once3.Name = "Once3"
        Me.Once3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Once3.Size = New System.Drawing.Size(89, 17)
        Me.Once3.TabIndex = 5
        Me.Once3.TabStop = True
        Me.Once3.Text = "Once then off"
        '
        'Every3
        '
        Me.Every3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Every3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Every3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Every3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Every3.Location = New System.Drawing.Point(120, 8)
        Me.Every3.Name = "Every3"
        Me.Every3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Every3.Size = New System.Drawing.Size(97, 17)
        Me.Every3.TabIndex = 4
        Me.Every3.TabStop = True
        Me.Every3.Text = "Every 5 minutes"
        '
        'WhenLabel3
        '
        Me.WhenLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WhenLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.WhenLabel3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WhenLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WhenLabel3.Location = New System.Drawing.Point(8, 16)
        Me.WhenLabel3.Name = "WhenLabel3"
        Me.WhenLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WhenLabel3.Size = New System.Drawing.Size(81, 17)
        Me.WhenLabel3.TabIndex = 14
        Me.WhenLabel3.Text = "When"
        '
        'SendMailLabel3
        '
        Me.SendMailLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SendMailLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendMailLabel3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendMailLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendMailLabel3.Location = New System.Drawing.Point(256, 8)
        Me.SendMailLabel3.Name = "SendMailLabel3"
        Me.SendMailLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendMailLabel3.Size = New System.Drawing.Size(137, 17)
        Me.SendMailLabel3.TabIndex = 13
        Me.SendMailLabel3.Text = "Send mail to:"
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelDialogButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelDialogButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelDialogButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelDialogButton.Location = New System.Drawing.Point(256, 296)
        Me.CancelDialogButton.Name = "CancelDialogButton"
        Me.CancelDialogButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelDialogButton.Size = New System.Drawing.Size(81, 25)
        Me.CancelDialogButton.TabIndex = 1
        Me.CancelDialogButton.Text = "Cancel"
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(144, 296)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(81, 25)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "OK"
        '
        'EmailAlertDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(578, 333)
        Me.Controls.Add(Me.TurnAlertsOn)
        Me.Controls.Add(Me.BackgroundFrame1)
        Me.Controls.Add(Me.BackgroundFrame2)
        Me.Controls.Add(Me.BackGroundFrame3)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.OKButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmailAlertDialog"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "E-Mail Alerts"
        Me.BackgroundFrame1.ResumeLayout(False)
        Me.GLEFrame1.ResumeLayout(False)
        Me.AndORFrame1.ResumeLayout(False)
        Me.OnceEveryFrame1.ResumeLayout(False)
        Me.BackgroundFrame2.ResumeLayout(False)
        Me.GLEFrame2.ResumeLayout(False)
        Me.AndOrFrame2.ResumeLayout(False)
        Me.OnceEveryFrame2.ResumeLayout(False)
        Me.BackGroundFrame3.ResumeLayout(False)
        Me.GLEFrame3.ResumeLayout(False)
        Me.OnceEveryFrame3.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
