<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConnect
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
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents txtConnect As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdConnect As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnect))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtConnect = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.txtRobotIP = New System.Windows.Forms.TextBox()
        Me.lblRobotIP = New System.Windows.Forms.Label()
        Me.lblSAIP = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'txtConnect
        '
        Me.txtConnect.AcceptsReturn = True
        Me.txtConnect.BackColor = System.Drawing.SystemColors.Window
        Me.txtConnect.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConnect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConnect.Location = New System.Drawing.Point(100, 73)
        Me.txtConnect.MaxLength = 0
        Me.txtConnect.Name = "txtConnect"
        Me.txtConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConnect.Size = New System.Drawing.Size(200, 20)
        Me.txtConnect.TabIndex = 2
        Me.txtConnect.TabStop = False
        Me.txtConnect.Text = "0.0.0.0"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(329, 65)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 37)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdConnect
        '
        Me.cmdConnect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConnect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConnect.Location = New System.Drawing.Point(329, 22)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConnect.Size = New System.Drawing.Size(73, 37)
        Me.cmdConnect.TabIndex = 0
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = False
        '
        'txtRobotIP
        '
        Me.txtRobotIP.AcceptsReturn = True
        Me.txtRobotIP.BackColor = System.Drawing.SystemColors.Window
        Me.txtRobotIP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRobotIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRobotIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRobotIP.Location = New System.Drawing.Point(100, 30)
        Me.txtRobotIP.MaxLength = 0
        Me.txtRobotIP.Name = "txtRobotIP"
        Me.txtRobotIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRobotIP.Size = New System.Drawing.Size(200, 20)
        Me.txtRobotIP.TabIndex = 2
        Me.txtRobotIP.TabStop = False
        Me.txtRobotIP.Text = "0.0.0.0"
        '
        'lblRobotIP
        '
        Me.lblRobotIP.AutoSize = True
        Me.lblRobotIP.Location = New System.Drawing.Point(12, 33)
        Me.lblRobotIP.Name = "lblRobotIP"
        Me.lblRobotIP.Size = New System.Drawing.Size(72, 14)
        Me.lblRobotIP.TabIndex = 4
        Me.lblRobotIP.Text = "Robot IP Addr"
        Me.lblRobotIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSAIP
        '
        Me.lblSAIP.AutoSize = True
        Me.lblSAIP.Location = New System.Drawing.Point(24, 75)
        Me.lblSAIP.Name = "lblSAIP"
        Me.lblSAIP.Size = New System.Drawing.Size(58, 14)
        Me.lblSAIP.TabIndex = 5
        Me.lblSAIP.Text = "SA IP Addr"
        Me.lblSAIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(436, 132)
        Me.Controls.Add(Me.lblSAIP)
        Me.Controls.Add(Me.lblRobotIP)
        Me.Controls.Add(Me.txtRobotIP)
        Me.Controls.Add(Me.txtConnect)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdConnect)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 30)
        Me.Name = "frmConnect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "ZENRONEX Robot Signature Calibration Tool: Connect"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtRobotIP As System.Windows.Forms.TextBox
	Friend WithEvents lblRobotIP As System.Windows.Forms.Label
    Friend WithEvents lblSAIP As Windows.Forms.Label
#End Region
End Class
