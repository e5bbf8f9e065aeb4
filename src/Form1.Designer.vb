<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxMSChart1 = New AxMSChart20Lib.AxMSChart
        Me.AxMSComm1 = New AxMSCommLib.AxMSComm
        Me.AxMAPIMessages1 = New AxMSMAPI.AxMAPIMessages
        Me.AxMAPISession1 = New AxMSMAPI.AxMAPISession
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.AxMSChart2 = New AxMSChart20Lib.AxMSChart
        Me.AxInet1 = New AxInetCtlsObjects.AxInet
        CType(Me.AxMSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSComm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMAPIMessages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMAPISession1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxInet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxMSChart1
        '
        Me.AxMSChart1.DataSource = Nothing
        Me.AxMSChart1.Location = New System.Drawing.Point(12, 8)
        Me.AxMSChart1.Name = "AxMSChart1"
        Me.AxMSChart1.OcxState = CType(resources.GetObject("AxMSChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart1.Size = New System.Drawing.Size(26, 33)
        Me.AxMSChart1.TabIndex = 0
        '
        'AxMSComm1
        '
        Me.AxMSComm1.Enabled = True
        Me.AxMSComm1.Location = New System.Drawing.Point(64, 12)
        Me.AxMSComm1.Name = "AxMSComm1"
        Me.AxMSComm1.OcxState = CType(resources.GetObject("AxMSComm1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSComm1.Size = New System.Drawing.Size(38, 38)
        Me.AxMSComm1.TabIndex = 1
        '
        'AxMAPIMessages1
        '
        Me.AxMAPIMessages1.Enabled = True
        Me.AxMAPIMessages1.Location = New System.Drawing.Point(61, 184)
        Me.AxMAPIMessages1.Name = "AxMAPIMessages1"
        Me.AxMAPIMessages1.OcxState = CType(resources.GetObject("AxMAPIMessages1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMAPIMessages1.Size = New System.Drawing.Size(38, 38)
        Me.AxMAPIMessages1.TabIndex = 2
        '
        'AxMAPISession1
        '
        Me.AxMAPISession1.Enabled = True
        Me.AxMAPISession1.Location = New System.Drawing.Point(139, 187)
        Me.AxMAPISession1.Name = "AxMAPISession1"
        Me.AxMAPISession1.OcxState = CType(resources.GetObject("AxMAPISession1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMAPISession1.Size = New System.Drawing.Size(38, 38)
        Me.AxMAPISession1.TabIndex = 3
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(210, 184)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(44, 40)
        Me.AxWebBrowser1.TabIndex = 4
        '
        'AxMSChart2
        '
        Me.AxMSChart2.DataSource = Nothing
        Me.AxMSChart2.Location = New System.Drawing.Point(148, 36)
        Me.AxMSChart2.Name = "AxMSChart2"
        Me.AxMSChart2.OcxState = CType(resources.GetObject("AxMSChart2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart2.Size = New System.Drawing.Size(53, 35)
        Me.AxMSChart2.TabIndex = 5
        '
        'AxInet1
        '
        Me.AxInet1.Enabled = True
        Me.AxInet1.Location = New System.Drawing.Point(190, 80)
        Me.AxInet1.Name = "AxInet1"
        Me.AxInet1.OcxState = CType(resources.GetObject("AxInet1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxInet1.Size = New System.Drawing.Size(38, 38)
        Me.AxInet1.TabIndex = 6
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.Controls.Add(Me.AxInet1)
        Me.Controls.Add(Me.AxMSChart2)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Controls.Add(Me.AxMAPISession1)
        Me.Controls.Add(Me.AxMAPIMessages1)
        Me.Controls.Add(Me.AxMSComm1)
        Me.Controls.Add(Me.AxMSChart1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.AxMSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSComm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMAPIMessages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMAPISession1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxInet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxMSChart1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSComm1 As AxMSCommLib.AxMSComm
    Friend WithEvents AxMAPIMessages1 As AxMSMAPI.AxMAPIMessages
    Friend WithEvents AxMAPISession1 As AxMSMAPI.AxMAPISession
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents AxMSChart2 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxInet1 As AxInetCtlsObjects.AxInet

End Class
