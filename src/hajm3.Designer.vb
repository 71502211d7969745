<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class hajm3
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = main
		main.Show()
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command7 As System.Windows.Forms.Button
	Public WithEvents txten As System.Windows.Forms.TextBox
	Public WithEvents Command6 As System.Windows.Forms.Button
	Public WithEvents Txtclip As System.Windows.Forms.TextBox
	Public WithEvents txt2 As System.Windows.Forms.TextBox
	Public WithEvents txt1 As System.Windows.Forms.TextBox
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents cmd3 As System.Windows.Forms.Button
	Public WithEvents txtn As System.Windows.Forms.TextBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Combo2 As System.Windows.Forms.ComboBox
	Public WithEvents msf1 As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents c As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents aaa As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Sd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents gfhf As System.Windows.Forms.ToolStripSeparator
	Public WithEvents fg As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents sdf As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(hajm3))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.txten = New System.Windows.Forms.TextBox
        Me.Command6 = New System.Windows.Forms.Button
        Me.Txtclip = New System.Windows.Forms.TextBox
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.Command5 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.txtn = New System.Windows.Forms.TextBox
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.msf1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.aaa = New System.Windows.Forms.ToolStripMenuItem
        Me.c = New System.Windows.Forms.ToolStripMenuItem
        Me.sdf = New System.Windows.Forms.ToolStripMenuItem
        Me.Sd = New System.Windows.Forms.ToolStripMenuItem
        Me.gfhf = New System.Windows.Forms.ToolStripSeparator
        Me.fg = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(201, 73)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(86, 23)
        Me.Command1.TabIndex = 17
        Me.Command1.Text = " منحنی بروکنر "
        Me.ToolTip1.SetToolTip(Me.Command1, "ترسیم منحنی بروکنر")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(162, 54)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(40, 20)
        Me.Command7.TabIndex = 16
        Me.Command7.Text = "sam"
        Me.Command7.UseVisualStyleBackColor = False
        Me.Command7.Visible = False
        '
        'txten
        '
        Me.txten.AcceptsReturn = True
        Me.txten.BackColor = System.Drawing.SystemColors.Window
        Me.txten.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txten.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txten.Location = New System.Drawing.Point(365, 68)
        Me.txten.MaxLength = 0
        Me.txten.Name = "txten"
        Me.txten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txten.Size = New System.Drawing.Size(25, 20)
        Me.txten.TabIndex = 14
        Me.txten.Text = "20"
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(106, 54)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(50, 19)
        Me.Command6.TabIndex = 12
        Me.Command6.Text = "brukner"
        Me.Command6.UseVisualStyleBackColor = False
        Me.Command6.Visible = False
        '
        'Txtclip
        '
        Me.Txtclip.AcceptsReturn = True
        Me.Txtclip.BackColor = System.Drawing.SystemColors.Window
        Me.Txtclip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtclip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtclip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtclip.Location = New System.Drawing.Point(177, 112)
        Me.Txtclip.MaxLength = 0
        Me.Txtclip.Multiline = True
        Me.Txtclip.Name = "Txtclip"
        Me.Txtclip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtclip.Size = New System.Drawing.Size(25, 25)
        Me.Txtclip.TabIndex = 11
        Me.Txtclip.Visible = False
        '
        'txt2
        '
        Me.txt2.AcceptsReturn = True
        Me.txt2.BackColor = System.Drawing.SystemColors.Window
        Me.txt2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt2.Location = New System.Drawing.Point(296, 48)
        Me.txt2.MaxLength = 0
        Me.txt2.Name = "txt2"
        Me.txt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt2.Size = New System.Drawing.Size(25, 20)
        Me.txt2.TabIndex = 10
        Me.txt2.Visible = False
        '
        'txt1
        '
        Me.txt1.AcceptsReturn = True
        Me.txt1.BackColor = System.Drawing.SystemColors.Window
        Me.txt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt1.Location = New System.Drawing.Point(272, 48)
        Me.txt1.MaxLength = 0
        Me.txt1.Name = "txt1"
        Me.txt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt1.Size = New System.Drawing.Size(25, 20)
        Me.txt1.TabIndex = 9
        Me.txt1.Visible = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(103, 73)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(92, 23)
        Me.Command5.TabIndex = 8
        Me.Command5.Text = "محاسبه حجم"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd3.Location = New System.Drawing.Point(-8, 48)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd3.Size = New System.Drawing.Size(57, 25)
        Me.cmd3.TabIndex = 7
        Me.cmd3.Text = "محاسبه"
        Me.cmd3.UseVisualStyleBackColor = False
        Me.cmd3.Visible = False
        '
        'txtn
        '
        Me.txtn.AcceptsReturn = True
        Me.txtn.BackColor = System.Drawing.SystemColors.Window
        Me.txtn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtn.Location = New System.Drawing.Point(365, 27)
        Me.txtn.MaxLength = 0
        Me.txtn.Name = "txtn"
        Me.txtn.ReadOnly = True
        Me.txtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtn.Size = New System.Drawing.Size(25, 21)
        Me.txtn.TabIndex = 5
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(72, 32)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(97, 21)
        Me.Combo1.TabIndex = 2
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Location = New System.Drawing.Point(248, 32)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(97, 21)
        Me.Combo2.TabIndex = 1
        '
        'msf1
        '
        Me.msf1.Location = New System.Drawing.Point(18, 102)
        Me.msf1.Name = "msf1"
        Me.msf1.OcxState = CType(resources.GetObject("msf1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.msf1.Size = New System.Drawing.Size(153, 81)
        Me.msf1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(396, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "(%)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(424, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "اثر انقباض  "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(396, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "تعداد مقاطع"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(188, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "مقطع آخر"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "مقطع اول"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.aaa, Me.sdf})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(792, 24)
        Me.MainMenu1.TabIndex = 18
        '
        'aaa
        '
        Me.aaa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.c})
        Me.aaa.Name = "aaa"
        Me.aaa.Size = New System.Drawing.Size(39, 20)
        Me.aaa.Text = "Edit"
        Me.aaa.Visible = False
        '
        'c
        '
        Me.c.Name = "c"
        Me.c.Size = New System.Drawing.Size(102, 22)
        Me.c.Text = "Copy"
        '
        'sdf
        '
        Me.sdf.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sd, Me.gfhf, Me.fg})
        Me.sdf.Name = "sdf"
        Me.sdf.Size = New System.Drawing.Size(48, 20)
        Me.sdf.Text = "Tools"
        Me.sdf.Visible = False
        '
        'Sd
        '
        Me.Sd.Name = "Sd"
        Me.Sd.Size = New System.Drawing.Size(201, 22)
        Me.Sd.Text = " محاسبه حجم عمليات خاکي "
        '
        'gfhf
        '
        Me.gfhf.Name = "gfhf"
        Me.gfhf.Size = New System.Drawing.Size(198, 6)
        '
        'fg
        '
        Me.fg.Name = "fg"
        Me.fg.Size = New System.Drawing.Size(201, 22)
        Me.fg.Text = "ترسيم منحني بروکنر"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(12, 73)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "copy"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'hajm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 466)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.txten)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Txtclip)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.txtn)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Combo2)
        Me.Controls.Add(Me.msf1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "hajm3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "کل حجم عملیات خاکی"
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
#End Region 
End Class
