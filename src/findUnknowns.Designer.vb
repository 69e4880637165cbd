<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class findUnknowns
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(findUnknowns))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tbr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nops = New System.Windows.Forms.TextBox()
        Me.nupdates = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.stst = New System.Windows.Forms.TextBox()
        Me.btBD = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.bpTool = New System.Windows.Forms.TextBox()
        Me.cbx = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 21)
        Me.Label1.MaximumSize = New System.Drawing.Size(303, 18)
        Me.Label1.MinimumSize = New System.Drawing.Size(303, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(303, 18)
        Me.Label1.TabIndex = 16
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 5
        '
        'tbr
        '
        Me.tbr.BackColor = System.Drawing.SystemColors.Window
        Me.tbr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbr.Location = New System.Drawing.Point(12, 74)
        Me.tbr.MaxLength = 0
        Me.tbr.Name = "tbr"
        Me.tbr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbr.Size = New System.Drawing.Size(84, 26)
        Me.tbr.TabIndex = 17
        Me.tbr.TabStop = False
        Me.tbr.Text = "0.0.0.0"
        Me.tbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "TBR"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(104, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "no. Points"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(196, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "no. Updates"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nops
        '
        Me.nops.BackColor = System.Drawing.SystemColors.Window
        Me.nops.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nops.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nops.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nops.Location = New System.Drawing.Point(104, 74)
        Me.nops.MaxLength = 0
        Me.nops.Name = "nops"
        Me.nops.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nops.Size = New System.Drawing.Size(84, 26)
        Me.nops.TabIndex = 22
        Me.nops.TabStop = False
        Me.nops.Text = "0.0.0.0"
        Me.nops.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nupdates
        '
        Me.nupdates.BackColor = System.Drawing.SystemColors.Window
        Me.nupdates.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nupdates.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nupdates.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nupdates.Location = New System.Drawing.Point(195, 74)
        Me.nupdates.MaxLength = 0
        Me.nupdates.Name = "nupdates"
        Me.nupdates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nupdates.Size = New System.Drawing.Size(85, 26)
        Me.nupdates.TabIndex = 23
        Me.nupdates.TabStop = False
        Me.nupdates.Text = "0.0.0.0"
        '
        'OK_Button
        '
        Me.OK_Button.BackColor = System.Drawing.SystemColors.Control
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Default
        Me.OK_Button.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OK_Button.Location = New System.Drawing.Point(287, 42)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OK_Button.Size = New System.Drawing.Size(67, 26)
        Me.OK_Button.TabIndex = 24
        Me.OK_Button.Text = "Save"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.Control
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cancel_Button.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cancel_Button.Location = New System.Drawing.Point(287, 74)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 26)
        Me.Cancel_Button.TabIndex = 25
        Me.Cancel_Button.Text = "Exit"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(15, 168)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(11, 20)
        Me.TextBox3.TabIndex = 26
        Me.TextBox3.TabStop = False
        '
        'stst
        '
        Me.stst.BackColor = System.Drawing.SystemColors.Window
        Me.stst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.stst.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.stst.Location = New System.Drawing.Point(12, 122)
        Me.stst.MaxLength = 0
        Me.stst.Name = "stst"
        Me.stst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.stst.Size = New System.Drawing.Size(342, 26)
        Me.stst.TabIndex = 27
        Me.stst.TabStop = False
        Me.stst.Text = "0.0.0.0"
        Me.stst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btBD
        '
        Me.btBD.BackColor = System.Drawing.SystemColors.Window
        Me.btBD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.btBD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btBD.Location = New System.Drawing.Point(286, 74)
        Me.btBD.MaxLength = 0
        Me.btBD.Name = "btBD"
        Me.btBD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btBD.Size = New System.Drawing.Size(67, 26)
        Me.btBD.TabIndex = 28
        Me.btBD.TabStop = False
        Me.btBD.Text = "0.0.0.0"
        Me.btBD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(342, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "status during calibration"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(287, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Bad Data"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bpTool
        '
        Me.bpTool.BackColor = System.Drawing.SystemColors.Window
        Me.bpTool.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bpTool.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bpTool.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bpTool.Location = New System.Drawing.Point(25, 168)
        Me.bpTool.MaxLength = 0
        Me.bpTool.Name = "bpTool"
        Me.bpTool.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bpTool.Size = New System.Drawing.Size(13, 20)
        Me.bpTool.TabIndex = 31
        Me.bpTool.TabStop = False
        '
        'cbx
        '
        Me.cbx.BackColor = System.Drawing.SystemColors.Window
        Me.cbx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cbx.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbx.Location = New System.Drawing.Point(42, 168)
        Me.cbx.MaxLength = 0
        Me.cbx.Name = "cbx"
        Me.cbx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbx.Size = New System.Drawing.Size(303, 20)
        Me.cbx.TabIndex = 32
        Me.cbx.TabStop = False
        '
        'findUnknowns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(373, 153)
        Me.Controls.Add(Me.cbx)
        Me.Controls.Add(Me.bpTool)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btBD)
        Me.Controls.Add(Me.stst)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.nupdates)
        Me.Controls.Add(Me.nops)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbr)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 30)
        Me.Name = "findUnknowns"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents tbr As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents nops As System.Windows.Forms.TextBox
    Public WithEvents nupdates As System.Windows.Forms.TextBox
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents stst As System.Windows.Forms.TextBox
    Public WithEvents btBD As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents bpTool As System.Windows.Forms.TextBox
    Public WithEvents cbx As System.Windows.Forms.TextBox
End Class
