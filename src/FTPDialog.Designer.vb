Partial Class FTPDialog
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	Public WithEvents SaveDataToCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents SendDataToLocationTextBox As System.Windows.Forms.TextBox
	Public WithEvents SendDataToUserTextBox As System.Windows.Forms.TextBox
	Public WithEvents SendDataToPasswordTextBox As System.Windows.Forms.TextBox
	Public WithEvents FTPSaveLocationLabel As System.Windows.Forms.Label
	Public WithEvents SendDataToUserLabel As System.Windows.Forms.Label
	Public WithEvents SendDataToPasswordLabel As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents FTPLocationRadioBox As System.Windows.Forms.RadioButton
	Public WithEvents WMRDeviceRadioBox As System.Windows.Forms.RadioButton
	Public WithEvents GetDataFromPasswordTextBox As System.Windows.Forms.TextBox
	Public WithEvents GetDataFromUserTextBox As System.Windows.Forms.TextBox
	Public WithEvents GetDataFromLocationTextBox As System.Windows.Forms.TextBox
	Public WithEvents FTPGetLocationLabel As System.Windows.Forms.Label
	Public WithEvents GetDataFromPasswordLabel As System.Windows.Forms.Label
	Public WithEvents GetDataFromUserLabel As System.Windows.Forms.Label
	Public WithEvents GetDataFromFrame As System.Windows.Forms.GroupBox
	Public WithEvents CancelDialogButton As System.Windows.Forms.Button
    Friend WithEvents FTPSaveDIRLocationLabel As System.Windows.Forms.Label
    Friend WithEvents SendDataToDIRLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GetDataFromDIRLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FTPGetDIRLocationLabel As System.Windows.Forms.Label
    Friend WithEvents FTPServer As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents OKButton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTPDialog))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.FTPSaveDIRLocationLabel = New System.Windows.Forms.Label
        Me.SendDataToDIRLocationTextBox = New System.Windows.Forms.TextBox
        Me.SaveDataToCheckBox = New System.Windows.Forms.CheckBox
        Me.SendDataToLocationTextBox = New System.Windows.Forms.TextBox
        Me.SendDataToUserTextBox = New System.Windows.Forms.TextBox
        Me.SendDataToPasswordTextBox = New System.Windows.Forms.TextBox
        Me.FTPSaveLocationLabel = New System.Windows.Forms.Label
        Me.SendDataToUserLabel = New System.Windows.Forms.Label
        Me.SendDataToPasswordLabel = New System.Windows.Forms.Label
        Me.GetDataFromFrame = New System.Windows.Forms.GroupBox
        Me.FTPServer = New System.Windows.Forms.Label
        Me.GetDataFromDIRLocationTextBox = New System.Windows.Forms.TextBox
        Me.FTPGetDIRLocationLabel = New System.Windows.Forms.Label
        Me.FTPLocationRadioBox = New System.Windows.Forms.RadioButton
        Me.WMRDeviceRadioBox = New System.Windows.Forms.RadioButton
        Me.GetDataFromPasswordTextBox = New System.Windows.Forms.TextBox
        Me.GetDataFromUserTextBox = New System.Windows.Forms.TextBox
        Me.GetDataFromLocationTextBox = New System.Windows.Forms.TextBox
        Me.FTPGetLocationLabel = New System.Windows.Forms.Label
        Me.GetDataFromPasswordLabel = New System.Windows.Forms.Label
        Me.GetDataFromUserLabel = New System.Windows.Forms.Label
        Me.CancelDialogButton = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.GetDataFromFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.FTPSaveDIRLocationLabel)
        Me.Frame1.Controls.Add(Me.SendDataToDIRLocationTextBox)
        Me.Frame1.Controls.Add(Me.SaveDataToCheckBox)
        Me.Frame1.Controls.Add(Me.SendDataToLocationTextBox)
        Me.Frame1.Controls.Add(Me.SendDataToUserTextBox)
        Me.Frame1.Controls.Add(Me.SendDataToPasswordTextBox)
        Me.Frame1.Controls.Add(Me.FTPSaveLocationLabel)
        Me.Frame1.Controls.Add(Me.SendDataToUserLabel)
        Me.Frame1.Controls.Add(Me.SendDataToPasswordLabel)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 212)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(425, 175)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        '
        'FTPSaveDIRLocationLabel
        '
        Me.FTPSaveDIRLocationLabel.AutoSize = True
        Me.FTPSaveDIRLocationLabel.Location = New System.Drawing.Point(2, 80)
        Me.FTPSaveDIRLocationLabel.Name = "FTPSaveDIRLocationLabel"
        Me.FTPSaveDIRLocationLabel.Size = New System.Drawing.Size(75, 14)
        Me.FTPSaveDIRLocationLabel.TabIndex = 20
        Me.FTPSaveDIRLocationLabel.Text = "FTP Directory:"
        Me.FTPSaveDIRLocationLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SendDataToDIRLocationTextBox
        '
        Me.SendDataToDIRLocationTextBox.Location = New System.Drawing.Point(88, 77)
        Me.SendDataToDIRLocationTextBox.Name = "SendDataToDIRLocationTextBox"
        Me.SendDataToDIRLocationTextBox.Size = New System.Drawing.Size(234, 20)
        Me.SendDataToDIRLocationTextBox.TabIndex = 8
        Me.SendDataToDIRLocationTextBox.Text = "SendDataToDIRLocationTextBox"
        '
        'SaveDataToCheckBox
        '
        Me.SaveDataToCheckBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SaveDataToCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveDataToCheckBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveDataToCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveDataToCheckBox.Location = New System.Drawing.Point(24, 24)
        Me.SaveDataToCheckBox.Name = "SaveDataToCheckBox"
        Me.SaveDataToCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveDataToCheckBox.Size = New System.Drawing.Size(385, 17)
        Me.SaveDataToCheckBox.TabIndex = 6
        Me.SaveDataToCheckBox.Text = "Save data to FTP site every five minutes"
        Me.SaveDataToCheckBox.UseVisualStyleBackColor = False
        '
        'SendDataToLocationTextBox
        '
        Me.SendDataToLocationTextBox.AcceptsReturn = True
        Me.SendDataToLocationTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SendDataToLocationTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SendDataToLocationTextBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataToLocationTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SendDataToLocationTextBox.Location = New System.Drawing.Point(88, 47)
        Me.SendDataToLocationTextBox.MaxLength = 0
        Me.SendDataToLocationTextBox.Name = "SendDataToLocationTextBox"
        Me.SendDataToLocationTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataToLocationTextBox.Size = New System.Drawing.Size(234, 20)
        Me.SendDataToLocationTextBox.TabIndex = 7
        Me.SendDataToLocationTextBox.Text = "SendDataToLocationTextBox"
        '
        'SendDataToUserTextBox
        '
        Me.SendDataToUserTextBox.AcceptsReturn = True
        Me.SendDataToUserTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SendDataToUserTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SendDataToUserTextBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataToUserTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SendDataToUserTextBox.Location = New System.Drawing.Point(224, 108)
        Me.SendDataToUserTextBox.MaxLength = 0
        Me.SendDataToUserTextBox.Name = "SendDataToUserTextBox"
        Me.SendDataToUserTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataToUserTextBox.Size = New System.Drawing.Size(161, 20)
        Me.SendDataToUserTextBox.TabIndex = 9
        Me.SendDataToUserTextBox.Text = "SendDataToUserTextBox"
        '
        'SendDataToPasswordTextBox
        '
        Me.SendDataToPasswordTextBox.AcceptsReturn = True
        Me.SendDataToPasswordTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SendDataToPasswordTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SendDataToPasswordTextBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataToPasswordTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SendDataToPasswordTextBox.Location = New System.Drawing.Point(224, 141)
        Me.SendDataToPasswordTextBox.MaxLength = 0
        Me.SendDataToPasswordTextBox.Name = "SendDataToPasswordTextBox"
        Me.SendDataToPasswordTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataToPasswordTextBox.Size = New System.Drawing.Size(161, 20)
        Me.SendDataToPasswordTextBox.TabIndex = 10
        Me.SendDataToPasswordTextBox.Text = "SendDataToPasswordTextBox"
        '
        'FTPSaveLocationLabel
        '
        Me.FTPSaveLocationLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FTPSaveLocationLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FTPSaveLocationLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTPSaveLocationLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FTPSaveLocationLabel.Location = New System.Drawing.Point(8, 50)
        Me.FTPSaveLocationLabel.Name = "FTPSaveLocationLabel"
        Me.FTPSaveLocationLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FTPSaveLocationLabel.Size = New System.Drawing.Size(81, 16)
        Me.FTPSaveLocationLabel.TabIndex = 18
        Me.FTPSaveLocationLabel.Text = "FTP Server: "
        Me.FTPSaveLocationLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SendDataToUserLabel
        '
        Me.SendDataToUserLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SendDataToUserLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendDataToUserLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataToUserLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendDataToUserLabel.Location = New System.Drawing.Point(104, 108)
        Me.SendDataToUserLabel.Name = "SendDataToUserLabel"
        Me.SendDataToUserLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataToUserLabel.Size = New System.Drawing.Size(121, 17)
        Me.SendDataToUserLabel.TabIndex = 13
        Me.SendDataToUserLabel.Text = "Username: "
        Me.SendDataToUserLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SendDataToPasswordLabel
        '
        Me.SendDataToPasswordLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SendDataToPasswordLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendDataToPasswordLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataToPasswordLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendDataToPasswordLabel.Location = New System.Drawing.Point(104, 141)
        Me.SendDataToPasswordLabel.Name = "SendDataToPasswordLabel"
        Me.SendDataToPasswordLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataToPasswordLabel.Size = New System.Drawing.Size(121, 17)
        Me.SendDataToPasswordLabel.TabIndex = 12
        Me.SendDataToPasswordLabel.Text = "Password: "
        Me.SendDataToPasswordLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GetDataFromFrame
        '
        Me.GetDataFromFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GetDataFromFrame.Controls.Add(Me.Label2)
        Me.GetDataFromFrame.Controls.Add(Me.FTPServer)
        Me.GetDataFromFrame.Controls.Add(Me.GetDataFromDIRLocationTextBox)
        Me.GetDataFromFrame.Controls.Add(Me.FTPGetDIRLocationLabel)
        Me.GetDataFromFrame.Controls.Add(Me.FTPLocationRadioBox)
        Me.GetDataFromFrame.Controls.Add(Me.WMRDeviceRadioBox)
        Me.GetDataFromFrame.Controls.Add(Me.GetDataFromPasswordTextBox)
        Me.GetDataFromFrame.Controls.Add(Me.GetDataFromUserTextBox)
        Me.GetDataFromFrame.Controls.Add(Me.GetDataFromLocationTextBox)
        Me.GetDataFromFrame.Controls.Add(Me.FTPGetLocationLabel)
        Me.GetDataFromFrame.Controls.Add(Me.GetDataFromPasswordLabel)
        Me.GetDataFromFrame.Controls.Add(Me.GetDataFromUserLabel)
        Me.GetDataFromFrame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDataFromFrame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GetDataFromFrame.Location = New System.Drawing.Point(8, 8)
        Me.GetDataFromFrame.Name = "GetDataFromFrame"
        Me.GetDataFromFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetDataFromFrame.Size = New System.Drawing.Size(425, 199)
        Me.GetDataFromFrame.TabIndex = 2
        Me.GetDataFromFrame.TabStop = False
        Me.GetDataFromFrame.Text = "Get data from:"
        '
        'FTPServer
        '
        Me.FTPServer.AutoSize = True
        Me.FTPServer.Location = New System.Drawing.Point(328, 78)
        Me.FTPServer.Name = "FTPServer"
        Me.FTPServer.Size = New System.Drawing.Size(87, 14)
        Me.FTPServer.TabIndex = 19
        Me.FTPServer.Text = "ftp://servername"
        '
        'GetDataFromDIRLocationTextBox
        '
        Me.GetDataFromDIRLocationTextBox.Location = New System.Drawing.Point(88, 98)
        Me.GetDataFromDIRLocationTextBox.Name = "GetDataFromDIRLocationTextBox"
        Me.GetDataFromDIRLocationTextBox.Size = New System.Drawing.Size(234, 20)
        Me.GetDataFromDIRLocationTextBox.TabIndex = 3
        Me.GetDataFromDIRLocationTextBox.Text = "GetDataFromDIRLocationTextBox"
        '
        'FTPGetDIRLocationLabel
        '
        Me.FTPGetDIRLocationLabel.AutoSize = True
        Me.FTPGetDIRLocationLabel.Location = New System.Drawing.Point(2, 101)
        Me.FTPGetDIRLocationLabel.Name = "FTPGetDIRLocationLabel"
        Me.FTPGetDIRLocationLabel.Size = New System.Drawing.Size(75, 14)
        Me.FTPGetDIRLocationLabel.TabIndex = 18
        Me.FTPGetDIRLocationLabel.Text = "FTP Directory:"
        Me.FTPGetDIRLocationLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FTPLocationRadioBox
        '
        Me.FTPLocationRadioBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FTPLocationRadioBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FTPLocationRadioBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTPLocationRadioBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FTPLocationRadioBox.Location = New System.Drawing.Point(24, 48)
        Me.FTPLocationRadioBox.Name = "FTPLocationRadioBox"
        Me.FTPLocationRadioBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FTPLocationRadioBox.Size = New System.Drawing.Size(248, 17)
        Me.FTPLocationRadioBox.TabIndex = 2
        Me.FTPLocationRadioBox.TabStop = True
        Me.FTPLocationRadioBox.Text = "FTP location every five minutes"
        Me.FTPLocationRadioBox.UseVisualStyleBackColor = False
        '
        'WMRDeviceRadioBox
        '
        Me.WMRDeviceRadioBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WMRDeviceRadioBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.WMRDeviceRadioBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WMRDeviceRadioBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WMRDeviceRadioBox.Location = New System.Drawing.Point(24, 24)
        Me.WMRDeviceRadioBox.Name = "WMRDeviceRadioBox"
        Me.WMRDeviceRadioBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WMRDeviceRadioBox.Size = New System.Drawing.Size(240, 17)
        Me.WMRDeviceRadioBox.TabIndex = 1
        Me.WMRDeviceRadioBox.TabStop = True
        Me.WMRDeviceRadioBox.Text = "WMR-918/968 Device"
        Me.WMRDeviceRadioBox.UseVisualStyleBackColor = False
        '
        'GetDataFromPasswordTextBox
        '
        Me.GetDataFromPasswordTextBox.AcceptsReturn = True
        Me.GetDataFromPasswordTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.GetDataFromPasswordTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GetDataFromPasswordTextBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDataFromPasswordTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GetDataFromPasswordTextBox.Location = New System.Drawing.Point(224, 171)
        Me.GetDataFromPasswordTextBox.MaxLength = 0
        Me.GetDataFromPasswordTextBox.Name = "GetDataFromPasswordTextBox"
        Me.GetDataFromPasswordTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetDataFromPasswordTextBox.Size = New System.Drawing.Size(161, 20)
        Me.GetDataFromPasswordTextBox.TabIndex = 5
        Me.GetDataFromPasswordTextBox.Text = "GetDataFromPasswordTextBox"
        '
        'GetDataFromUserTextBox
        '
        Me.GetDataFromUserTextBox.AcceptsReturn = True
        Me.GetDataFromUserTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.GetDataFromUserTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GetDataFromUserTextBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDataFromUserTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GetDataFromUserTextBox.Location = New System.Drawing.Point(224, 140)
        Me.GetDataFromUserTextBox.MaxLength = 0
        Me.GetDataFromUserTextBox.Name = "GetDataFromUserTextBox"
        Me.GetDataFromUserTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetDataFromUserTextBox.Size = New System.Drawing.Size(161, 20)
        Me.GetDataFromUserTextBox.TabIndex = 4
        Me.GetDataFromUserTextBox.Text = "GetDataFromUserTextBox"
        '
        'GetDataFromLocationTextBox
        '
        Me.GetDataFromLocationTextBox.AcceptsReturn = True
        Me.GetDataFromLocationTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.GetDataFromLocationTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GetDataFromLocationTextBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDataFromLocationTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GetDataFromLocationTextBox.Location = New System.Drawing.Point(88, 72)
        Me.GetDataFromLocationTextBox.MaxLength = 0
        Me.GetDataFromLocationTextBox.Name = "GetDataFromLocationTextBox"
        Me.GetDataFromLocationTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetDataFromLocationTextBox.Size = New System.Drawing.Size(234, 20)
        Me.GetDataFromLocationTextBox.TabIndex = 2
        Me.GetDataFromLocationTextBox.Text = "GetDataFromLocationTextBox"
        '
        'FTPGetLocationLabel
        '
        Me.FTPGetLocationLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FTPGetLocationLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FTPGetLocationLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTPGetLocationLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FTPGetLocationLabel.Location = New System.Drawing.Point(8, 75)
        Me.FTPGetLocationLabel.Name = "FTPGetLocationLabel"
        Me.FTPGetLocationLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FTPGetLocationLabel.Size = New System.Drawing.Size(81, 13)
        Me.FTPGetLocationLabel.TabIndex = 17
        Me.FTPGetLocationLabel.Text = "FTP Server: "
        Me.FTPGetLocationLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GetDataFromPasswordLabel
        '
        Me.GetDataFromPasswordLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GetDataFromPasswordLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GetDataFromPasswordLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDataFromPasswordLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GetDataFromPasswordLabel.Location = New System.Drawing.Point(104, 171)
        Me.GetDataFromPasswordLabel.Name = "GetDataFromPasswordLabel"
        Me.GetDataFromPasswordLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetDataFromPasswordLabel.Size = New System.Drawing.Size(121, 17)
        Me.GetDataFromPasswordLabel.TabIndex = 7
        Me.GetDataFromPasswordLabel.Text = "Password: "
        Me.GetDataFromPasswordLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GetDataFromUserLabel
        '
        Me.GetDataFromUserLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GetDataFromUserLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GetDataFromUserLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDataFromUserLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GetDataFromUserLabel.Location = New System.Drawing.Point(104, 140)
        Me.GetDataFromUserLabel.Name = "GetDataFromUserLabel"
        Me.GetDataFromUserLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetDataFromUserLabel.Size = New System.Drawing.Size(121, 17)
        Me.GetDataFromUserLabel.TabIndex = 6
        Me.GetDataFromUserLabel.Text = "Username: "
        Me.GetDataFromUserLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelDialogButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelDialogButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelDialogButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelDialogButton.Location = New System.Drawing.Point(249, 399)
        Me.CancelDialogButton.Name = "CancelDialogButton"
        Me.CancelDialogButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelDialogButton.Size = New System.Drawing.Size(81, 25)
        Me.CancelDialogButton.TabIndex = 12
        Me.CancelDialogButton.Text = "Cancel"
        Me.CancelDialogButton.UseVisualStyleBackColor = False
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(81, 399)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(81, 25)
        Me.OKButton.TabIndex = 11
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(328, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 14)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "ftp://servername"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(328, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 14)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "directory/"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(328, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 14)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "directory/"
        '
        'FTPDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(443, 440)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.GetDataFromFrame)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.OKButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FTPDialog"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FTP Session Data"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GetDataFromFrame.ResumeLayout(False)
        Me.GetDataFromFrame.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
