<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
	Public WithEvents txt4 As System.Windows.Forms.TextBox
	Public WithEvents txtn As System.Windows.Forms.TextBox
	Public WithEvents tmasir1 As System.Windows.Forms.TextBox
	Public com1Open As System.Windows.Forms.OpenFileDialog
	Public WithEvents _Label3_3 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txt4 = New System.Windows.Forms.TextBox
		Me.txtn = New System.Windows.Forms.TextBox
		Me.tmasir1 = New System.Windows.Forms.TextBox
		Me.com1Open = New System.Windows.Forms.OpenFileDialog
		Me._Label3_3 = New System.Windows.Forms.Label
		Me._Label3_0 = New System.Windows.Forms.Label
		Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.cmd2 = New System.Windows.Forms.Button
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Button1 = New System.Windows.Forms.Button
		Me.List1 = New System.Windows.Forms.ListBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Command11 = New System.Windows.Forms.Button
		Me.Command22 = New System.Windows.Forms.Button
		Me.Command33 = New System.Windows.Forms.Button
		Me.Command66 = New System.Windows.Forms.Button
		Me.Command99 = New System.Windows.Forms.Button
		Me.Command12 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.txt3 = New System.Windows.Forms.TextBox
		Me.chk1 = New System.Windows.Forms.CheckBox
		Me.txt2 = New System.Windows.Forms.TextBox
		Me.cmd1 = New System.Windows.Forms.Button
		Me.txt1 = New System.Windows.Forms.TextBox
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lbl7 = New System.Windows.Forms.Label
		Me.chdraw = New System.Windows.Forms.CheckBox
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.txt4.AcceptsReturn = True
		Me.txt4.BackColor = System.Drawing.SystemColors.Window
		Me.txt4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt4.Location = New System.Drawing.Point(523, 62)
		Me.txt4.MaxLength = 0
		Me.txt4.Name = "txt4"
		Me.txt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt4.Size = New System.Drawing.Size(41, 20)
		Me.txt4.TabIndex = 21
		Me.txt4.Visible = False
		Me.txtn.AcceptsReturn = True
		Me.txtn.BackColor = System.Drawing.SystemColors.Window
		Me.txtn.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtn.Location = New System.Drawing.Point(275, 7)
		Me.txtn.MaxLength = 0
		Me.txtn.Name = "txtn"
		Me.txtn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtn.Size = New System.Drawing.Size(25, 20)
		Me.txtn.TabIndex = 19
		Me.txtn.Visible = False
		Me.tmasir1.AcceptsReturn = True
		Me.tmasir1.BackColor = System.Drawing.SystemColors.Window
		Me.tmasir1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tmasir1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tmasir1.Location = New System.Drawing.Point(110, 0)
		Me.tmasir1.MaxLength = 0
		Me.tmasir1.Name = "tmasir1"
		Me.tmasir1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tmasir1.Size = New System.Drawing.Size(97, 20)
		Me.tmasir1.TabIndex = 18
		Me.tmasir1.Visible = False
		Me.com1Open.FileName = "sytalin"
		Me.com1Open.Filter = "sytalin Fils(*.kam)|*.kam"
		Me.com1Open.Title = "sytalin"
		Me._Label3_3.AutoSize = True
		Me._Label3_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(Me._Label3_3, CType(3, Short))
		Me._Label3_3.Location = New System.Drawing.Point(206, 7)
		Me._Label3_3.Name = "_Label3_3"
		Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_3.Size = New System.Drawing.Size(63, 13)
		Me._Label3_3.TabIndex = 20
		Me._Label3_3.Text = "تعداد قوسها"
		Me._Label3_3.Visible = False
		Me._Label3_0.AutoSize = True
		Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
		Me._Label3_0.Location = New System.Drawing.Point(12, 7)
		Me._Label3_0.Name = "_Label3_0"
		Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_0.Size = New System.Drawing.Size(57, 13)
		Me._Label3_0.TabIndex = 10
		Me._Label3_0.Text = "قوس ساده"
		Me.GroupBox1.Controls.Add(Me.cmd2)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Button1)
		Me.GroupBox1.Controls.Add(Me.List1)
		Me.GroupBox1.Controls.Add(Me.Combo1)
		Me.GroupBox1.Controls.Add(Me.Command11)
		Me.GroupBox1.Controls.Add(Me.Command22)
		Me.GroupBox1.Controls.Add(Me.Command33)
		Me.GroupBox1.Controls.Add(Me.Command66)
		Me.GroupBox1.Controls.Add(Me.Command99)
		Me.GroupBox1.Controls.Add(Me.Command12)
		Me.GroupBox1.Controls.Add(Me.Command1)
		Me.GroupBox1.Controls.Add(Me.txt3)
		Me.GroupBox1.Controls.Add(Me.chk1)
		Me.GroupBox1.Controls.Add(Me.txt2)
		Me.GroupBox1.Controls.Add(Me.cmd1)
		Me.GroupBox1.Controls.Add(Me.txt1)
		Me.GroupBox1.Controls.Add(Me.Image1)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.lbl7)
		Me.GroupBox1.Location = New System.Drawing.Point(7, 23)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(547, 338)
		Me.GroupBox1.TabIndex = 30
		Me.GroupBox1.TabStop = False
		Me.cmd2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmd2.Location = New System.Drawing.Point(445, 84)
		Me.cmd2.Name = "cmd2"
		Me.cmd2.Size = New System.Drawing.Size(75, 21)
		Me.cmd2.TabIndex = 54
		Me.cmd2.Text = "محاسبه"
		Me.cmd2.UseVisualStyleBackColor = True
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.White
		Me.Label8.Location = New System.Drawing.Point(173, 134)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(14, 13)
		Me.Label8.TabIndex = 53
		Me.Label8.Text = "∆"
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(155, 251)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(14, 13)
		Me.Label7.TabIndex = 52
		Me.Label7.Text = "∆"
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(94, 218)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(31, 13)
		Me.Label6.TabIndex = 51
		Me.Label6.Text = "Rmin"
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.White
		Me.Label4.Location = New System.Drawing.Point(122, 142)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(14, 13)
		Me.Label4.TabIndex = 50
		Me.Label4.Text = "T"
		Me.Button1.Location = New System.Drawing.Point(187, 86)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 21)
		Me.Button1.TabIndex = 49
		Me.Button1.Text = "Draw"
		Me.Button1.UseVisualStyleBackColor = True
		Me.Button1.Visible = False
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.Location = New System.Drawing.Point(367, 122)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(153, 160)
		Me.List1.TabIndex = 47
		Me.Combo1.BackColor = System.Drawing.SystemColors.Window
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Location = New System.Drawing.Point(63, 58)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(96, 21)
		Me.Combo1.TabIndex = 46
		Me.Command11.BackColor = System.Drawing.SystemColors.Control
		Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command11.Location = New System.Drawing.Point(190, 298)
		Me.Command11.Name = "Command11"
		Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command11.Size = New System.Drawing.Size(57, 25)
		Me.Command11.TabIndex = 45
		Me.Command11.Text = "Save "
		Me.Command11.UseVisualStyleBackColor = False
		Me.Command22.BackColor = System.Drawing.SystemColors.Control
		Me.Command22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command22.Location = New System.Drawing.Point(134, 298)
		Me.Command22.Name = "Command22"
		Me.Command22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command22.Size = New System.Drawing.Size(57, 25)
		Me.Command22.TabIndex = 44
		Me.Command22.Text = "New "
		Me.Command22.UseVisualStyleBackColor = False
		Me.Command33.BackColor = System.Drawing.SystemColors.Control
		Me.Command33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command33.Location = New System.Drawing.Point(247, 298)
		Me.Command33.Name = "Command33"
		Me.Command33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command33.Size = New System.Drawing.Size(57, 25)
		Me.Command33.TabIndex = 43
		Me.Command33.Text = "Edit data"
		Me.Command33.UseVisualStyleBackColor = False
		Me.Command66.BackColor = System.Drawing.SystemColors.Control
		Me.Command66.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command66.Location = New System.Drawing.Point(362, 298)
		Me.Command66.Name = "Command66"
		Me.Command66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command66.Size = New System.Drawing.Size(57, 25)
		Me.Command66.TabIndex = 42
		Me.Command66.Text = "All"
		Me.Command66.UseVisualStyleBackColor = False
		Me.Command99.BackColor = System.Drawing.SystemColors.Control
		Me.Command99.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command99.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command99.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command99.Location = New System.Drawing.Point(304, 298)
		Me.Command99.Name = "Command99"
		Me.Command99.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command99.Size = New System.Drawing.Size(57, 25)
		Me.Command99.TabIndex = 41
		Me.Command99.Text = "Delete"
		Me.Command99.UseVisualStyleBackColor = False
		Me.Command12.BackColor = System.Drawing.SystemColors.Control
		Me.Command12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command12.Location = New System.Drawing.Point(47, 298)
		Me.Command12.Name = "Command12"
		Me.Command12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command12.Size = New System.Drawing.Size(81, 25)
		Me.Command12.TabIndex = 40
		Me.Command12.Text = "نمايش نتايج"
		Me.Command12.UseVisualStyleBackColor = False
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(439, 298)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(81, 25)
		Me.Command1.TabIndex = 39
		Me.Command1.Text = "خروج"
		Me.Command1.UseVisualStyleBackColor = False
		Me.txt3.AcceptsReturn = True
		Me.txt3.BackColor = System.Drawing.SystemColors.Window
		Me.txt3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txt3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt3.Location = New System.Drawing.Point(62, 86)
		Me.txt3.MaxLength = 0
		Me.txt3.Name = "txt3"
		Me.txt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt3.Size = New System.Drawing.Size(97, 21)
		Me.txt3.TabIndex = 37
		Me.chk1.BackColor = System.Drawing.SystemColors.Control
		Me.chk1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.chk1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk1.Location = New System.Drawing.Point(387, 16)
		Me.chk1.Name = "chk1"
		Me.chk1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chk1.Size = New System.Drawing.Size(142, 25)
		Me.chk1.TabIndex = 35
		Me.chk1.Text = "مشخصات کامل قوس"
		Me.chk1.UseVisualStyleBackColor = False
		Me.txt2.AcceptsReturn = True
		Me.txt2.BackColor = System.Drawing.SystemColors.Window
		Me.txt2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt2.Location = New System.Drawing.Point(268, 52)
		Me.txt2.MaxLength = 0
		Me.txt2.Name = "txt2"
		Me.txt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt2.Size = New System.Drawing.Size(57, 20)
		Me.txt2.TabIndex = 33
		Me.cmd1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmd1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd1.Location = New System.Drawing.Point(62, 20)
		Me.cmd1.Name = "cmd1"
		Me.cmd1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd1.Size = New System.Drawing.Size(97, 25)
		Me.cmd1.TabIndex = 32
		Me.cmd1.Text = "محاسبه شعاع"
		Me.cmd1.UseVisualStyleBackColor = False
		Me.txt1.AcceptsReturn = True
		Me.txt1.BackColor = System.Drawing.SystemColors.Window
		Me.txt1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt1.Location = New System.Drawing.Point(268, 20)
		Me.txt1.MaxLength = 0
		Me.txt1.Name = "txt1"
		Me.txt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt1.Size = New System.Drawing.Size(57, 20)
		Me.txt1.TabIndex = 31
		Me.Image1.BackColor = System.Drawing.Color.White
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(62, 122)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(200, 170)
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.Image1.TabIndex = 48
		Me.Image1.TabStop = False
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(11, 86)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(46, 16)
		Me.Label2.TabIndex = 38
		Me.Label2.Text = "Name:"
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(166, 52)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(96, 16)
		Me.Label1.TabIndex = 34
		Me.Label1.Text = "Delta(degree)="
		Me.lbl7.AutoSize = True
		Me.lbl7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lbl7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl7.Location = New System.Drawing.Point(191, 20)
		Me.lbl7.Name = "lbl7"
		Me.lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl7.Size = New System.Drawing.Size(71, 16)
		Me.lbl7.TabIndex = 30
		Me.lbl7.Text = "R min(m)="
		Me.chdraw.BackColor = System.Drawing.SystemColors.Control
		Me.chdraw.Cursor = System.Windows.Forms.Cursors.Default
		Me.chdraw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.chdraw.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chdraw.Location = New System.Drawing.Point(395, 1)
		Me.chdraw.Name = "chdraw"
		Me.chdraw.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chdraw.Size = New System.Drawing.Size(142, 25)
		Me.chdraw.TabIndex = 55
		Me.chdraw.Text = "ترسیم قوس"
		Me.chdraw.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(566, 373)
		Me.Controls.Add(Me.chdraw)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.txt4)
		Me.Controls.Add(Me.txtn)
		Me.Controls.Add(Me.tmasir1)
		Me.Controls.Add(Me._Label3_3)
		Me.Controls.Add(Me._Label3_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "Form3"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "قوس ساده"
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents cmd2 As System.Windows.Forms.Button
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Command11 As System.Windows.Forms.Button
	Public WithEvents Command22 As System.Windows.Forms.Button
	Public WithEvents Command33 As System.Windows.Forms.Button
	Public WithEvents Command66 As System.Windows.Forms.Button
	Public WithEvents Command99 As System.Windows.Forms.Button
	Public WithEvents Command12 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents txt3 As System.Windows.Forms.TextBox
	Public WithEvents chk1 As System.Windows.Forms.CheckBox
	Public WithEvents txt2 As System.Windows.Forms.TextBox
	Public WithEvents cmd1 As System.Windows.Forms.Button
	Public WithEvents txt1 As System.Windows.Forms.TextBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl7 As System.Windows.Forms.Label
	Public WithEvents chdraw As System.Windows.Forms.CheckBox
#End Region
End Class
