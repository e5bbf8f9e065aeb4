Option Strict Off
Option Explicit On
Partial Class ResetDialog
#Region "Windows Form Designer generated code "
    Public ToolTip1 As System.Windows.Forms.ToolTip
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
    Public WithEvents WindGustCheck As System.Windows.Forms.CheckBox
    Public WithEvents OutsideTempCheck As System.Windows.Forms.CheckBox
    Public WithEvents InsideTempCheck As System.Windows.Forms.CheckBox
    Public WithEvents CancelDialogButton As System.Windows.Forms.Button
    Public WithEvents OKButton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ResetDialog))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.WindGustCheck = New System.Windows.Forms.CheckBox
        Me.OutsideTempCheck = New System.Windows.Forms.CheckBox
        Me.InsideTempCheck = New System.Windows.Forms.CheckBox
        Me.CancelDialogButton = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Reset Data"
        Me.ClientSize = New System.Drawing.Size(320, 161)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Icon = CType(resources.GetObject("ResetDialog.Icon"), System.Drawing.Icon)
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
        Me.Name = "ResetDialog"
        Me.WindGustCheck.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.WindGustCheck.Text = "Reset maximum &wind gust"
        Me.WindGustCheck.Size = New System.Drawing.Size(295, 25)
        Me.WindGustCheck.Location = New System.Drawing.Point(7, 80)
        Me.WindGustCheck.TabIndex = 4
        Me.WindGustCheck.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindGustCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.WindGustCheck.CausesValidation = True
        Me.WindGustCheck.Enabled = True
        Me.WindGustCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WindGustCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.WindGustCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WindGustCheck.Appearance = System.Windows.Forms.Appearance.Normal
        Me.WindGustCheck.TabStop = True
        Me.WindGustCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.WindGustCheck.Visible = True
        Me.WindGustCheck.Name = "WindGustCheck"
        Me.OutsideTempCheck.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.OutsideTempCheck.Text = "Reset &outside high/low temperatures"
        Me.OutsideTempCheck.Size = New System.Drawing.Size(287, 25)
        Me.OutsideTempCheck.Location = New System.Drawing.Point(7, 48)
        Me.OutsideTempCheck.TabIndex = 3
        Me.OutsideTempCheck.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutsideTempCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OutsideTempCheck.CausesValidation = True
        Me.OutsideTempCheck.Enabled = True
        Me.OutsideTempCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutsideTempCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutsideTempCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutsideTempCheck.Appearance = System.Windows.Forms.Appearance.Normal
        Me.OutsideTempCheck.TabStop = True
        Me.OutsideTempCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.OutsideTempCheck.Visible = True
        Me.OutsideTempCheck.Name = "OutsideTempCheck"
        Me.InsideTempCheck.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.InsideTempCheck.Text = "Reset &inside high/low temperatures"
        Me.InsideTempCheck.Size = New System.Drawing.Size(289, 25)
        Me.InsideTempCheck.Location = New System.Drawing.Point(8, 16)
        Me.InsideTempCheck.TabIndex = 2
        Me.InsideTempCheck.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsideTempCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InsideTempCheck.CausesValidation = True
        Me.InsideTempCheck.Enabled = True
        Me.InsideTempCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InsideTempCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.InsideTempCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsideTempCheck.Appearance = System.Windows.Forms.Appearance.Normal
        Me.InsideTempCheck.TabStop = True
        Me.InsideTempCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.InsideTempCheck.Visible = True
        Me.InsideTempCheck.Name = "InsideTempCheck"
        Me.CancelDialogButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelDialogButton.Text = "Cancel"
        Me.CancelDialogButton.Size = New System.Drawing.Size(65, 25)
        Me.CancelDialogButton.Location = New System.Drawing.Point(184, 120)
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
        Me.OKButton.Location = New System.Drawing.Point(72, 120)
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
        Me.Controls.Add(WindGustCheck)
        Me.Controls.Add(OutsideTempCheck)
        Me.Controls.Add(InsideTempCheck)
        Me.Controls.Add(CancelDialogButton)
        Me.Controls.Add(OKButton)
    End Sub
#End Region 
End Class
