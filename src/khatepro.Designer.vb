<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class khatepro
	Inherits System.Windows.Forms.Form
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents txtl As System.Windows.Forms.TextBox
	Public WithEvents txtm As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents ty3 As System.Windows.Forms.TextBox
	Public WithEvents ty2 As System.Windows.Forms.TextBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents tx3 As System.Windows.Forms.TextBox
	Public WithEvents tx2 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents txt1 As System.Windows.Forms.TextBox
	Public WithEvents txt4 As System.Windows.Forms.TextBox
	Public WithEvents txt2nn As System.Windows.Forms.TextBox
	Public WithEvents Command99 As System.Windows.Forms.Button
	Public WithEvents Command66 As System.Windows.Forms.Button
	Public WithEvents Command22 As System.Windows.Forms.Button
	Public WithEvents Command11 As System.Windows.Forms.Button
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents txtn As System.Windows.Forms.TextBox
	Public WithEvents tmasir1 As System.Windows.Forms.TextBox
	Public WithEvents msf1 As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(khatepro))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command99 = New System.Windows.Forms.Button
        Me.Command22 = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me.txtl = New System.Windows.Forms.TextBox
        Me.txtm = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.ty3 = New System.Windows.Forms.TextBox
        Me.ty2 = New System.Windows.Forms.TextBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.tx3 = New System.Windows.Forms.TextBox
        Me.tx2 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.txt4 = New System.Windows.Forms.TextBox
        Me.txt2nn = New System.Windows.Forms.TextBox
        Me.Command66 = New System.Windows.Forms.Button
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.txtn = New System.Windows.Forms.TextBox
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.msf1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(304, 264)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(73, 25)
        Me.Command3.TabIndex = 29
        Me.Command3.Text = "Auto send"
        Me.ToolTip1.SetToolTip(Me.Command3, "ارسال خودکار و ذخیره به عنوان خط پروژه نهایی")
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(152, 264)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(89, 25)
        Me.Command1.TabIndex = 14
        Me.Command1.Text = "Delete last data"
        Me.ToolTip1.SetToolTip(Me.Command1, "حذف آخرین داده")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command99
        '
        Me.Command99.BackColor = System.Drawing.SystemColors.Control
        Me.Command99.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command99.Location = New System.Drawing.Point(240, 264)
        Me.Command99.Name = "Command99"
        Me.Command99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command99.Size = New System.Drawing.Size(65, 25)
        Me.Command99.TabIndex = 7
        Me.Command99.Text = "Delete All"
        Me.ToolTip1.SetToolTip(Me.Command99, "حذف تمامی نقاط")
        Me.Command99.UseVisualStyleBackColor = False
        '
        'Command22
        '
        Me.Command22.BackColor = System.Drawing.SystemColors.Control
        Me.Command22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command22.Location = New System.Drawing.Point(40, 264)
        Me.Command22.Name = "Command22"
        Me.Command22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command22.Size = New System.Drawing.Size(57, 25)
        Me.Command22.TabIndex = 5
        Me.Command22.Text = "New "
        Me.ToolTip1.SetToolTip(Me.Command22, "نقطه جدید")
        Me.Command22.UseVisualStyleBackColor = False
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.SystemColors.Control
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Location = New System.Drawing.Point(96, 264)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(57, 25)
        Me.Command11.TabIndex = 4
        Me.Command11.Text = "Save "
        Me.ToolTip1.SetToolTip(Me.Command11, "ذخیره")
        Me.Command11.UseVisualStyleBackColor = False
        '
        'txtl
        '
        Me.txtl.AcceptsReturn = True
        Me.txtl.BackColor = System.Drawing.SystemColors.Window
        Me.txtl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtl.Location = New System.Drawing.Point(320, 112)
        Me.txtl.MaxLength = 0
        Me.txtl.Name = "txtl"
        Me.txtl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtl.Size = New System.Drawing.Size(57, 20)
        Me.txtl.TabIndex = 25
        '
        'txtm
        '
        Me.txtm.AcceptsReturn = True
        Me.txtm.BackColor = System.Drawing.SystemColors.Window
        Me.txtm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtm.Location = New System.Drawing.Point(320, 88)
        Me.txtm.MaxLength = 0
        Me.txtm.Name = "txtm"
        Me.txtm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtm.Size = New System.Drawing.Size(57, 20)
        Me.txtm.TabIndex = 23
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(352, 56)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(25, 20)
        Me.Text3.TabIndex = 22
        '
        'ty3
        '
        Me.ty3.AcceptsReturn = True
        Me.ty3.BackColor = System.Drawing.SystemColors.Window
        Me.ty3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ty3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ty3.Location = New System.Drawing.Point(336, 232)
        Me.ty3.MaxLength = 0
        Me.ty3.Name = "ty3"
        Me.ty3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ty3.Size = New System.Drawing.Size(49, 20)
        Me.ty3.TabIndex = 21
        Me.ty3.Visible = False
        '
        'ty2
        '
        Me.ty2.AcceptsReturn = True
        Me.ty2.BackColor = System.Drawing.SystemColors.Window
        Me.ty2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ty2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ty2.Location = New System.Drawing.Point(336, 208)
        Me.ty2.MaxLength = 0
        Me.ty2.Name = "ty2"
        Me.ty2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ty2.Size = New System.Drawing.Size(49, 20)
        Me.ty2.TabIndex = 20
        Me.ty2.Visible = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(320, 176)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(49, 25)
        Me.Command2.TabIndex = 19
        Me.Command2.Text = "h"
        Me.Command2.UseVisualStyleBackColor = False
        Me.Command2.Visible = False
        '
        'tx3
        '
        Me.tx3.AcceptsReturn = True
        Me.tx3.BackColor = System.Drawing.SystemColors.Window
        Me.tx3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tx3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tx3.Location = New System.Drawing.Point(288, 232)
        Me.tx3.MaxLength = 0
        Me.tx3.Name = "tx3"
        Me.tx3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tx3.Size = New System.Drawing.Size(49, 20)
        Me.tx3.TabIndex = 18
        Me.tx3.Visible = False
        '
        'tx2
        '
        Me.tx2.AcceptsReturn = True
        Me.tx2.BackColor = System.Drawing.SystemColors.Window
        Me.tx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tx2.Location = New System.Drawing.Point(288, 208)
        Me.tx2.MaxLength = 0
        Me.tx2.Name = "tx2"
        Me.tx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tx2.Size = New System.Drawing.Size(49, 20)
        Me.tx2.TabIndex = 17
        Me.tx2.Visible = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(320, 56)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(25, 20)
        Me.Text2.TabIndex = 16
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(344, 272)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(41, 20)
        Me.Text1.TabIndex = 15
        Me.Text1.Visible = False
        '
        'txt1
        '
        Me.txt1.AcceptsReturn = True
        Me.txt1.BackColor = System.Drawing.SystemColors.Window
        Me.txt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt1.Location = New System.Drawing.Point(32, 32)
        Me.txt1.MaxLength = 0
        Me.txt1.Name = "txt1"
        Me.txt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt1.Size = New System.Drawing.Size(25, 20)
        Me.txt1.TabIndex = 13
        Me.txt1.Visible = False
        '
        'txt4
        '
        Me.txt4.AcceptsReturn = True
        Me.txt4.BackColor = System.Drawing.SystemColors.Window
        Me.txt4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt4.Location = New System.Drawing.Point(184, 32)
        Me.txt4.MaxLength = 0
        Me.txt4.Name = "txt4"
        Me.txt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt4.Size = New System.Drawing.Size(57, 20)
        Me.txt4.TabIndex = 9
        '
        'txt2nn
        '
        Me.txt2nn.AcceptsReturn = True
        Me.txt2nn.BackColor = System.Drawing.SystemColors.Window
        Me.txt2nn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt2nn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt2nn.Location = New System.Drawing.Point(88, 32)
        Me.txt2nn.MaxLength = 0
        Me.txt2nn.Name = "txt2nn"
        Me.txt2nn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt2nn.Size = New System.Drawing.Size(57, 20)
        Me.txt2nn.TabIndex = 8
        '
        'Command66
        '
        Me.Command66.BackColor = System.Drawing.SystemColors.Control
        Me.Command66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command66.Location = New System.Drawing.Point(200, 288)
        Me.Command66.Name = "Command66"
        Me.Command66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command66.Size = New System.Drawing.Size(57, 25)
        Me.Command66.TabIndex = 6
        Me.Command66.Text = "All"
        Me.Command66.UseVisualStyleBackColor = False
        Me.Command66.Visible = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(264, 56)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(49, 21)
        Me.Combo1.TabIndex = 3
        '
        'txtn
        '
        Me.txtn.AcceptsReturn = True
        Me.txtn.BackColor = System.Drawing.SystemColors.Window
        Me.txtn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtn.Location = New System.Drawing.Point(320, 8)
        Me.txtn.MaxLength = 0
        Me.txtn.Name = "txtn"
        Me.txtn.ReadOnly = True
        Me.txtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtn.Size = New System.Drawing.Size(33, 21)
        Me.txtn.TabIndex = 1
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tmasir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir1.Location = New System.Drawing.Point(48, 0)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir1.Size = New System.Drawing.Size(113, 20)
        Me.tmasir1.TabIndex = 0
        Me.tmasir1.Text = "d:\sytalin.txt"
        Me.tmasir1.Visible = False
        '
        'msf1
        '
        Me.msf1.Location = New System.Drawing.Point(32, 56)
        Me.msf1.Name = "msf1"
        Me.msf1.OcxState = CType(resources.GetObject("msf1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.msf1.Size = New System.Drawing.Size(217, 201)
        Me.msf1.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(360, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(328, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(296, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "L"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(296, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "m"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(168, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Y"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(72, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "X"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(359, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "تعداد "
        '
        'khatepro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(405, 338)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.txtl)
        Me.Controls.Add(Me.txtm)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.ty3)
        Me.Controls.Add(Me.ty2)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.tx3)
        Me.Controls.Add(Me.tx2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.txt2nn)
        Me.Controls.Add(Me.Command99)
        Me.Controls.Add(Me.Command66)
        Me.Controls.Add(Me.Command22)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.txtn)
        Me.Controls.Add(Me.tmasir1)
        Me.Controls.Add(Me.msf1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "khatepro"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "خط پروژه"
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
