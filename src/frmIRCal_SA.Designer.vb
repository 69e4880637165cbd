<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIRCal_SA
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
	Public WithEvents txtDXYZ As System.Windows.Forms.TextBox
	Public WithEvents txtDZ As System.Windows.Forms.TextBox
	Public WithEvents txtDY As System.Windows.Forms.TextBox
	Public WithEvents txtDX As System.Windows.Forms.TextBox
	Public WithEvents txtPLX As System.Windows.Forms.TextBox
	Public WithEvents txtPLY As System.Windows.Forms.TextBox
	Public WithEvents txtPLZ As System.Windows.Forms.TextBox
	Public WithEvents txtLX As System.Windows.Forms.TextBox
	Public WithEvents txtLY As System.Windows.Forms.TextBox
	Public WithEvents txtLZ As System.Windows.Forms.TextBox
	Public WithEvents tmMeasure As System.Windows.Forms.Timer
	Public WithEvents txtPoints As System.Windows.Forms.TextBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents ZCoord As System.Windows.Forms.TextBox
	Public WithEvents YCoord As System.Windows.Forms.TextBox
	Public WithEvents XCoord As System.Windows.Forms.TextBox
	Public WithEvents StatusText As System.Windows.Forms.TextBox
	Public WithEvents lblTotalErr As System.Windows.Forms.Label
	Public WithEvents lblErrXYZ As System.Windows.Forms.Label
	Public WithEvents lblPrevMeasPos As System.Windows.Forms.Label
	Public WithEvents lblMeasPos As System.Windows.Forms.Label
	Public WithEvents lblCmdPos As System.Windows.Forms.Label
	Public WithEvents lblXYZValue As System.Windows.Forms.Label
	Public WithEvents txtMaxDev As System.Windows.Forms.TextBox
	Public WithEvents lblMaxDev As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIRCal_SA))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtDXYZ = New System.Windows.Forms.TextBox()
		Me.txtDZ = New System.Windows.Forms.TextBox()
		Me.txtDY = New System.Windows.Forms.TextBox()
		Me.txtDX = New System.Windows.Forms.TextBox()
		Me.txtPLX = New System.Windows.Forms.TextBox()
		Me.txtPLY = New System.Windows.Forms.TextBox()
		Me.txtPLZ = New System.Windows.Forms.TextBox()
		Me.txtLX = New System.Windows.Forms.TextBox()
		Me.txtLY = New System.Windows.Forms.TextBox()
		Me.txtLZ = New System.Windows.Forms.TextBox()
		Me.tmMeasure = New System.Windows.Forms.Timer(components)
		Me.txtPoints = New System.Windows.Forms.TextBox()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.ZCoord = New System.Windows.Forms.TextBox()
		Me.YCoord = New System.Windows.Forms.TextBox()
		Me.XCoord = New System.Windows.Forms.TextBox()
		Me.StatusText = New System.Windows.Forms.TextBox()
		Me.lblTotalErr = New System.Windows.Forms.Label()
		Me.lblErrXYZ = New System.Windows.Forms.Label()
		Me.lblPrevMeasPos = New System.Windows.Forms.Label()
		Me.lblMeasPos = New System.Windows.Forms.Label()
		Me.lblCmdPos = New System.Windows.Forms.Label()
		Me.lblXYZValue = New System.Windows.Forms.Label()
		Me.txtMaxDev = New System.Windows.Forms.TextBox()
		Me.lblMaxDev = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'txtDXYZ
		'
		Me.txtDXYZ.AcceptsReturn = True
		Me.txtDXYZ.BackColor = System.Drawing.SystemColors.Window
		Me.txtDXYZ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDXYZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDXYZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDXYZ.Location = New System.Drawing.Point(836, 115)
		Me.txtDXYZ.MaxLength = 0
		Me.txtDXYZ.Name = "txtDXYZ"
		Me.txtDXYZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDXYZ.Size = New System.Drawing.Size(70, 20)
		Me.txtDXYZ.TabIndex = 20
		Me.txtDXYZ.Text = "0"
		'
		'txtDZ
		'
		Me.txtDZ.AcceptsReturn = True
		Me.txtDZ.BackColor = System.Drawing.SystemColors.Window
		Me.txtDZ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.Location = New System.Drawing.Point(836, 89)
		Me.txtDZ.MaxLength = 0
		Me.txtDZ.Name = "txtDZ"
		Me.txtDZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDZ.Size = New System.Drawing.Size(70, 20)
		Me.txtDZ.TabIndex = 18
		Me.txtDZ.Text = "0"
		'
		'txtDY
		'
		Me.txtDY.AcceptsReturn = True
		Me.txtDY.BackColor = System.Drawing.SystemColors.Window
		Me.txtDY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDY.Location = New System.Drawing.Point(765, 89)
		Me.txtDY.MaxLength = 0
		Me.txtDY.Name = "txtDY"
		Me.txtDY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDY.Size = New System.Drawing.Size(72, 20)
		Me.txtDY.TabIndex = 17
		Me.txtDY.Text = "0"
		'
		'txtDX
		'
		Me.txtDX.AcceptsReturn = True
		Me.txtDX.BackColor = System.Drawing.SystemColors.Window
		Me.txtDX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.Location = New System.Drawing.Point(694, 89)
		Me.txtDX.MaxLength = 0
		Me.txtDX.Name = "txtDX"
		Me.txtDX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDX.Size = New System.Drawing.Size(72, 20)
		Me.txtDX.TabIndex = 16
		Me.txtDX.Text = "0"
		'
		'txtPLX
		'
		Me.txtPLX.AcceptsReturn = True
		Me.txtPLX.BackColor = System.Drawing.SystemColors.Window
		Me.txtPLX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPLX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPLX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPLX.Location = New System.Drawing.Point(694, 70)
		Me.txtPLX.MaxLength = 0
		Me.txtPLX.Name = "txtPLX"
		Me.txtPLX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPLX.Size = New System.Drawing.Size(72, 20)
		Me.txtPLX.TabIndex = 12
		Me.txtPLX.Text = "0"
		'
		'txtPLY
		'
		Me.txtPLY.AcceptsReturn = True
		Me.txtPLY.BackColor = System.Drawing.SystemColors.Window
		Me.txtPLY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPLY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPLY.Location = New System.Drawing.Point(765, 70)
		Me.txtPLY.MaxLength = 0
		Me.txtPLY.Name = "txtPLY"
		Me.txtPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPLY.Size = New System.Drawing.Size(72, 20)
		Me.txtPLY.TabIndex = 11
		Me.txtPLY.Text = "0"
		'
		'txtPLZ
		'
		Me.txtPLZ.AcceptsReturn = True
		Me.txtPLZ.BackColor = System.Drawing.SystemColors.Window
		Me.txtPLZ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPLZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPLZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPLZ.Location = New System.Drawing.Point(836, 70)
		Me.txtPLZ.MaxLength = 0
		Me.txtPLZ.Name = "txtPLZ"
		Me.txtPLZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPLZ.Size = New System.Drawing.Size(70, 20)
		Me.txtPLZ.TabIndex = 10
		Me.txtPLZ.Text = "0"
		'
		'txtLX
		'
		Me.txtLX.AcceptsReturn = True
		Me.txtLX.BackColor = System.Drawing.SystemColors.Window
		Me.txtLX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLX.Location = New System.Drawing.Point(694, 51)
		Me.txtLX.MaxLength = 0
		Me.txtLX.Name = "txtLX"
		Me.txtLX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLX.Size = New System.Drawing.Size(72, 20)
		Me.txtLX.TabIndex = 9
		Me.txtLX.Text = "0"
		'
		'txtLY
		'
		Me.txtLY.AcceptsReturn = True
		Me.txtLY.BackColor = System.Drawing.SystemColors.Window
		Me.txtLY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLY.Location = New System.Drawing.Point(765, 51)
		Me.txtLY.MaxLength = 0
		Me.txtLY.Name = "txtLY"
		Me.txtLY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLY.Size = New System.Drawing.Size(72, 20)
		Me.txtLY.TabIndex = 8
		Me.txtLY.Text = "0"
		'
		'txtLZ
		'
		Me.txtLZ.AcceptsReturn = True
		Me.txtLZ.BackColor = System.Drawing.SystemColors.Window
		Me.txtLZ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLZ.Location = New System.Drawing.Point(836, 51)
		Me.txtLZ.MaxLength = 0
		Me.txtLZ.Name = "txtLZ"
		Me.txtLZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLZ.Size = New System.Drawing.Size(70, 20)
		Me.txtLZ.TabIndex = 7
		Me.txtLZ.Text = "0"
		'
		'tmMeasure
		'
		Me.tmMeasure.Interval = 500
		'
		'txtPoints
		'
		Me.txtPoints.AcceptsReturn = True
		Me.txtPoints.BackColor = System.Drawing.SystemColors.Window
		Me.txtPoints.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPoints.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPoints.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPoints.Location = New System.Drawing.Point(7, 23)
		Me.txtPoints.MaxLength = 0
		Me.txtPoints.Multiline = True
		Me.txtPoints.Name = "txtPoints"
		Me.txtPoints.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPoints.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.txtPoints.Size = New System.Drawing.Size(537, 177)
		Me.txtPoints.TabIndex = 5
		Me.txtPoints.WordWrap = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(796, 203)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(97, 33)
		Me.cmdExit.TabIndex = 4
		Me.cmdExit.Text = "Exit"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'ZCoord
		'
		Me.ZCoord.AcceptsReturn = True
		Me.ZCoord.BackColor = System.Drawing.SystemColors.Window
		Me.ZCoord.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ZCoord.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ZCoord.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ZCoord.Location = New System.Drawing.Point(836, 32)
		Me.ZCoord.MaxLength = 0
		Me.ZCoord.Name = "ZCoord"
		Me.ZCoord.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ZCoord.Size = New System.Drawing.Size(70, 20)
		Me.ZCoord.TabIndex = 3
		Me.ZCoord.Text = "0"
		'
		'YCoord
		'
		Me.YCoord.AcceptsReturn = True
		Me.YCoord.BackColor = System.Drawing.SystemColors.Window
		Me.YCoord.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.YCoord.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.YCoord.ForeColor = System.Drawing.SystemColors.WindowText
		Me.YCoord.Location = New System.Drawing.Point(765, 32)
		Me.YCoord.MaxLength = 0
		Me.YCoord.Name = "YCoord"
		Me.YCoord.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.YCoord.Size = New System.Drawing.Size(72, 20)
		Me.YCoord.TabIndex = 2
		Me.YCoord.Text = "0"
		'
		'XCoord
		'
		Me.XCoord.AcceptsReturn = True
		Me.XCoord.BackColor = System.Drawing.SystemColors.Window
		Me.XCoord.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.XCoord.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.XCoord.ForeColor = System.Drawing.SystemColors.WindowText
		Me.XCoord.Location = New System.Drawing.Point(694, 32)
		Me.XCoord.MaxLength = 0
		Me.XCoord.Name = "XCoord"
		Me.XCoord.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XCoord.Size = New System.Drawing.Size(72, 20)
		Me.XCoord.TabIndex = 1
		Me.XCoord.Text = "0"
		'
		'StatusText
		'
		Me.StatusText.AcceptsReturn = True
		Me.StatusText.BackColor = System.Drawing.SystemColors.Window
		Me.StatusText.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.StatusText.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusText.ForeColor = System.Drawing.SystemColors.WindowText
		Me.StatusText.Location = New System.Drawing.Point(7, 216)
		Me.StatusText.MaxLength = 0
		Me.StatusText.Name = "StatusText"
		Me.StatusText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StatusText.Size = New System.Drawing.Size(289, 20)
		Me.StatusText.TabIndex = 0
		'
		'lblTotalErr
		'
		Me.lblTotalErr.BackColor = System.Drawing.SystemColors.Control
		Me.lblTotalErr.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotalErr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotalErr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotalErr.Location = New System.Drawing.Point(762, 118)
		Me.lblTotalErr.Name = "lblTotalErr"
		Me.lblTotalErr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotalErr.Size = New System.Drawing.Size(57, 17)
		Me.lblTotalErr.TabIndex = 21
		Me.lblTotalErr.Text = "Total Error"
		'
		'lblErrXYZ
		'
		Me.lblErrXYZ.BackColor = System.Drawing.SystemColors.Control
		Me.lblErrXYZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblErrXYZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblErrXYZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblErrXYZ.Location = New System.Drawing.Point(597, 93)
		Me.lblErrXYZ.Name = "lblErrXYZ"
		Me.lblErrXYZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblErrXYZ.Size = New System.Drawing.Size(63, 16)
		Me.lblErrXYZ.TabIndex = 19
		Me.lblErrXYZ.Text = "Error XYZ"
		'
		'lblPrevMeasPos
		'
		Me.lblPrevMeasPos.BackColor = System.Drawing.SystemColors.Control
		Me.lblPrevMeasPos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrevMeasPos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrevMeasPos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrevMeasPos.Location = New System.Drawing.Point(552, 73)
		Me.lblPrevMeasPos.Name = "lblPrevMeasPos"
		Me.lblPrevMeasPos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrevMeasPos.Size = New System.Drawing.Size(185, 17)
		Me.lblPrevMeasPos.TabIndex = 15
		Me.lblPrevMeasPos.Text = "Previous Measured Position"
		'
		'lblMeasPos
		'
		Me.lblMeasPos.BackColor = System.Drawing.SystemColors.Control
		Me.lblMeasPos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMeasPos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMeasPos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMeasPos.Location = New System.Drawing.Point(597, 54)
		Me.lblMeasPos.Name = "lblMeasPos"
		Me.lblMeasPos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMeasPos.Size = New System.Drawing.Size(161, 17)
		Me.lblMeasPos.TabIndex = 14
		Me.lblMeasPos.Text = "Measured Position"
		'
		'lblCmdPos
		'
		Me.lblCmdPos.BackColor = System.Drawing.SystemColors.Control
		Me.lblCmdPos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCmdPos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCmdPos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCmdPos.Location = New System.Drawing.Point(597, 35)
		Me.lblCmdPos.Name = "lblCmdPos"
		Me.lblCmdPos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCmdPos.Size = New System.Drawing.Size(169, 17)
		Me.lblCmdPos.TabIndex = 13
		Me.lblCmdPos.Text = "Command Position"
		'
		'lblXYZValue
		'
		Me.lblXYZValue.BackColor = System.Drawing.SystemColors.Control
		Me.lblXYZValue.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblXYZValue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblXYZValue.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblXYZValue.Location = New System.Drawing.Point(724, 12)
		Me.lblXYZValue.Name = "lblXYZValue"
		Me.lblXYZValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblXYZValue.Size = New System.Drawing.Size(169, 17)
		Me.lblXYZValue.TabIndex = 22
		Me.lblXYZValue.Text = "X                 Y                 Z"
		Me.lblXYZValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtMaxDev
		'
		Me.txtMaxDev.AcceptsReturn = True
		Me.txtMaxDev.BackColor = System.Drawing.SystemColors.Window
		Me.txtMaxDev.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMaxDev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMaxDev.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMaxDev.Location = New System.Drawing.Point(836, 141)
		Me.txtMaxDev.MaxLength = 0
		Me.txtMaxDev.Name = "txtMaxDev"
		Me.txtMaxDev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMaxDev.Size = New System.Drawing.Size(70, 20)
		Me.txtMaxDev.TabIndex = 23
		Me.txtMaxDev.Text = "0"
		'
		'lblMaxDev
		'
		Me.lblMaxDev.BackColor = System.Drawing.SystemColors.Control
		Me.lblMaxDev.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMaxDev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMaxDev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMaxDev.Location = New System.Drawing.Point(762, 144)
		Me.lblMaxDev.Name = "lblMaxDev"
		Me.lblMaxDev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMaxDev.Size = New System.Drawing.Size(57, 17)
		Me.lblMaxDev.TabIndex = 24
		Me.lblMaxDev.Text = "Max Dev"
		'
		'frmIRCal_SA
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(918, 250)
		Me.Controls.Add(Me.txtMaxDev)
		Me.Controls.Add(Me.lblMaxDev)
		Me.Controls.Add(Me.lblXYZValue)
		Me.Controls.Add(Me.txtDXYZ)
		Me.Controls.Add(Me.txtDZ)
		Me.Controls.Add(Me.txtDY)
		Me.Controls.Add(Me.txtDX)
		Me.Controls.Add(Me.txtPLX)
		Me.Controls.Add(Me.txtPLY)
		Me.Controls.Add(Me.txtPLZ)
		Me.Controls.Add(Me.txtLX)
		Me.Controls.Add(Me.txtLY)
		Me.Controls.Add(Me.txtLZ)
		Me.Controls.Add(Me.txtPoints)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.ZCoord)
		Me.Controls.Add(Me.YCoord)
		Me.Controls.Add(Me.XCoord)
		Me.Controls.Add(Me.StatusText)
		Me.Controls.Add(Me.lblTotalErr)
		Me.Controls.Add(Me.lblErrXYZ)
		Me.Controls.Add(Me.lblPrevMeasPos)
		Me.Controls.Add(Me.lblMeasPos)
		Me.Controls.Add(Me.lblCmdPos)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmIRCal_SA"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "FANUC Robot Signature Calibration Tool"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
