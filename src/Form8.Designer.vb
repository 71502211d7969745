Partial Class Form8
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.List1 = New System.Windows.Forms.ListBox
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.Command99 = New System.Windows.Forms.Button
        Me.Command66 = New System.Windows.Forms.Button
        Me.Command33 = New System.Windows.Forms.Button
        Me.Command22 = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.txta = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.cmd44 = New System.Windows.Forms.Button
        Me.cm15 = New System.Windows.Forms.Button
        Me.cm0 = New System.Windows.Forms.Button
        Me.cm6 = New System.Windows.Forms.Button
        Me.cm7 = New System.Windows.Forms.Button
        Me.cm8 = New System.Windows.Forms.Button
        Me.cm9 = New System.Windows.Forms.Button
        Me.cm10 = New System.Windows.Forms.Button
        Me.cm11 = New System.Windows.Forms.Button
        Me.cm12 = New System.Windows.Forms.Button
        Me.cm13 = New System.Windows.Forms.Button
        Me.cm14 = New System.Windows.Forms.Button
        Me.cm16 = New System.Windows.Forms.Button
        Me.cm4 = New System.Windows.Forms.Button
        Me.cm3 = New System.Windows.Forms.Button
        Me.cm5 = New System.Windows.Forms.Button
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.txt4 = New System.Windows.Forms.TextBox
        Me.txt3 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.Command4 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.cmd1 = New System.Windows.Forms.Button
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbl7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chdraw = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Location = New System.Drawing.Point(320, 160)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(217, 173)
        Me.List1.TabIndex = 43
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tmasir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir1.Location = New System.Drawing.Point(96, 0)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir1.Size = New System.Drawing.Size(97, 20)
        Me.tmasir1.TabIndex = 42
        Me.tmasir1.Visible = False
        '
        'Command99
        '
        Me.Command99.BackColor = System.Drawing.SystemColors.Control
        Me.Command99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command99.Location = New System.Drawing.Point(272, 344)
        Me.Command99.Name = "Command99"
        Me.Command99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command99.Size = New System.Drawing.Size(65, 25)
        Me.Command99.TabIndex = 41
        Me.Command99.Text = "Delet"
        Me.Command99.UseVisualStyleBackColor = False
        '
        'Command66
        '
        Me.Command66.BackColor = System.Drawing.SystemColors.Control
        Me.Command66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command66.Location = New System.Drawing.Point(336, 344)
        Me.Command66.Name = "Command66"
        Me.Command66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command66.Size = New System.Drawing.Size(57, 25)
        Me.Command66.TabIndex = 40
        Me.Command66.Text = "All"
        Me.Command66.UseVisualStyleBackColor = False
        '
        'Command33
        '
        Me.Command33.BackColor = System.Drawing.SystemColors.Control
        Me.Command33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command33.Location = New System.Drawing.Point(216, 344)
        Me.Command33.Name = "Command33"
        Me.Command33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command33.Size = New System.Drawing.Size(57, 25)
        Me.Command33.TabIndex = 39
        Me.Command33.Text = "Edit data"
        Me.Command33.UseVisualStyleBackColor = False
        '
        'Command22
        '
        Me.Command22.BackColor = System.Drawing.SystemColors.Control
        Me.Command22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command22.Location = New System.Drawing.Point(104, 344)
        Me.Command22.Name = "Command22"
        Me.Command22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command22.Size = New System.Drawing.Size(57, 25)
        Me.Command22.TabIndex = 38
        Me.Command22.Text = "New "
        Me.Command22.UseVisualStyleBackColor = False
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.SystemColors.Control
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Location = New System.Drawing.Point(160, 344)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(57, 25)
        Me.Command11.TabIndex = 37
        Me.Command11.Text = "Save "
        Me.Command11.UseVisualStyleBackColor = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(56, 104)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(95, 21)
        Me.Combo1.TabIndex = 36
        '
        'txta
        '
        Me.txta.AcceptsReturn = True
        Me.txta.BackColor = System.Drawing.SystemColors.Window
        Me.txta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txta.Location = New System.Drawing.Point(528, 272)
        Me.txta.MaxLength = 0
        Me.txta.Name = "txta"
        Me.txta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txta.Size = New System.Drawing.Size(26, 20)
        Me.txta.TabIndex = 35
        Me.txta.Visible = False
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(432, 74)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(57, 20)
        Me.Text3.TabIndex = 33
        Me.Text3.Text = "0.1"
        '
        'cmd44
        '
        Me.cmd44.BackColor = System.Drawing.SystemColors.Control
        Me.cmd44.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd44.Location = New System.Drawing.Point(512, 72)
        Me.cmd44.Name = "cmd44"
        Me.cmd44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd44.Size = New System.Drawing.Size(25, 33)
        Me.cmd44.TabIndex = 32
        Me.cmd44.Text = "int"
        Me.cmd44.UseVisualStyleBackColor = False
        Me.cmd44.Visible = False
        '
        'cm15
        '
        Me.cm15.BackColor = System.Drawing.SystemColors.Control
        Me.cm15.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm15.Location = New System.Drawing.Point(336, 88)
        Me.cm15.Name = "cm15"
        Me.cm15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm15.Size = New System.Drawing.Size(17, 25)
        Me.cm15.TabIndex = 31
        Me.cm15.Text = "15"
        Me.cm15.UseVisualStyleBackColor = False
        Me.cm15.Visible = False
        '
        'cm0
        '
        Me.cm0.BackColor = System.Drawing.SystemColors.Control
        Me.cm0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm0.Location = New System.Drawing.Point(120, 88)
        Me.cm0.Name = "cm0"
        Me.cm0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm0.Size = New System.Drawing.Size(17, 25)
        Me.cm0.TabIndex = 30
        Me.cm0.Text = "0"
        Me.cm0.UseVisualStyleBackColor = False
        Me.cm0.Visible = False
        '
        'cm6
        '
        Me.cm6.BackColor = System.Drawing.SystemColors.Control
        Me.cm6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm6.Location = New System.Drawing.Point(192, 88)
        Me.cm6.Name = "cm6"
        Me.cm6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm6.Size = New System.Drawing.Size(17, 25)
        Me.cm6.TabIndex = 29
        Me.cm6.Text = "6"
        Me.cm6.UseVisualStyleBackColor = False
        Me.cm6.Visible = False
        '
        'cm7
        '
        Me.cm7.BackColor = System.Drawing.SystemColors.Control
        Me.cm7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm7.Location = New System.Drawing.Point(208, 88)
        Me.cm7.Name = "cm7"
        Me.cm7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm7.Size = New System.Drawing.Size(17, 25)
        Me.cm7.TabIndex = 28
        Me.cm7.Text = "7"
        Me.cm7.UseVisualStyleBackColor = False
        Me.cm7.Visible = False
        '
        'cm8
        '
        Me.cm8.BackColor = System.Drawing.SystemColors.Control
        Me.cm8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm8.Location = New System.Drawing.Point(224, 88)
        Me.cm8.Name = "cm8"
        Me.cm8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm8.Size = New System.Drawing.Size(17, 25)
        Me.cm8.TabIndex = 27
        Me.cm8.Text = "8"
        Me.cm8.UseVisualStyleBackColor = False
        Me.cm8.Visible = False
        '
        'cm9
        '
        Me.cm9.BackColor = System.Drawing.SystemColors.Control
        Me.cm9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm9.Location = New System.Drawing.Point(240, 88)
        Me.cm9.Name = "cm9"
        Me.cm9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm9.Size = New System.Drawing.Size(17, 25)
        Me.cm9.TabIndex = 26
        Me.cm9.Text = "9"
        Me.cm9.UseVisualStyleBackColor = False
        Me.cm9.Visible = False
        '
        'cm10
        '
        Me.cm10.BackColor = System.Drawing.SystemColors.Control
        Me.cm10.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm10.Location = New System.Drawing.Point(256, 88)
        Me.cm10.Name = "cm10"
        Me.cm10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm10.Size = New System.Drawing.Size(17, 25)
        Me.cm10.TabIndex = 25
        Me.cm10.Text = "10"
        Me.cm10.UseVisualStyleBackColor = False
        Me.cm10.Visible = False
        '
        'cm11
        '
        Me.cm11.BackColor = System.Drawing.SystemColors.Control
        Me.cm11.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm11.Location = New System.Drawing.Point(272, 88)
        Me.cm11.Name = "cm11"
        Me.cm11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm11.Size = New System.Drawing.Size(17, 25)
        Me.cm11.TabIndex = 24
        Me.cm11.Text = "11"
        Me.cm11.UseVisualStyleBackColor = False
        Me.cm11.Visible = False
        '
        'cm12
        '
        Me.cm12.BackColor = System.Drawing.SystemColors.Control
        Me.cm12.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm12.Location = New System.Drawing.Point(288, 88)
        Me.cm12.Name = "cm12"
        Me.cm12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm12.Size = New System.Drawing.Size(17, 25)
        Me.cm12.TabIndex = 23
        Me.cm12.Text = "12"
        Me.cm12.UseVisualStyleBackColor = False
        Me.cm12.Visible = False
        '
        'cm13
        '
        Me.cm13.BackColor = System.Drawing.SystemColors.Control
        Me.cm13.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm13.Location = New System.Drawing.Point(304, 88)
        Me.cm13.Name = "cm13"
        Me.cm13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm13.Size = New System.Drawing.Size(17, 25)
        Me.cm13.TabIndex = 22
        Me.cm13.Text = "13"
        Me.cm13.UseVisualStyleBackColor = False
        Me.cm13.Visible = False
        '
        'cm14
        '
        Me.cm14.BackColor = System.Drawing.SystemColors.Control
        Me.cm14.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm14.Location = New System.Drawing.Point(320, 88)
        Me.cm14.Name = "cm14"
        Me.cm14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm14.Size = New System.Drawing.Size(17, 25)
        Me.cm14.TabIndex = 21
        Me.cm14.Text = "14"
        Me.cm14.UseVisualStyleBackColor = False
        Me.cm14.Visible = False
        '
        'cm16
        '
        Me.cm16.BackColor = System.Drawing.SystemColors.Control
        Me.cm16.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm16.Location = New System.Drawing.Point(104, 88)
        Me.cm16.Name = "cm16"
        Me.cm16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm16.Size = New System.Drawing.Size(17, 25)
        Me.cm16.TabIndex = 20
        Me.cm16.Text = "kk"
        Me.cm16.UseVisualStyleBackColor = False
        Me.cm16.Visible = False
        '
        'cm4
        '
        Me.cm4.BackColor = System.Drawing.SystemColors.Control
        Me.cm4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm4.Location = New System.Drawing.Point(160, 88)
        Me.cm4.Name = "cm4"
        Me.cm4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm4.Size = New System.Drawing.Size(17, 25)
        Me.cm4.TabIndex = 19
        Me.cm4.Text = "4"
        Me.cm4.UseVisualStyleBackColor = False
        Me.cm4.Visible = False
        '
        'cm3
        '
        Me.cm3.BackColor = System.Drawing.SystemColors.Control
        Me.cm3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm3.Location = New System.Drawing.Point(144, 88)
        Me.cm3.Name = "cm3"
        Me.cm3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm3.Size = New System.Drawing.Size(17, 25)
        Me.cm3.TabIndex = 18
        Me.cm3.Text = "3"
        Me.cm3.UseVisualStyleBackColor = False
        Me.cm3.Visible = False
        '
        'cm5
        '
        Me.cm5.BackColor = System.Drawing.SystemColors.Control
        Me.cm5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cm5.Location = New System.Drawing.Point(176, 88)
        Me.cm5.Name = "cm5"
        Me.cm5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm5.Size = New System.Drawing.Size(17, 25)
        Me.cm5.TabIndex = 17
        Me.cm5.Text = "5"
        Me.cm5.UseVisualStyleBackColor = False
        Me.cm5.Visible = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(432, 50)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(57, 20)
        Me.Text2.TabIndex = 15
        Me.Text2.Text = "5"
        '
        'txt4
        '
        Me.txt4.AcceptsReturn = True
        Me.txt4.BackColor = System.Drawing.SystemColors.Window
        Me.txt4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt4.Location = New System.Drawing.Point(320, 74)
        Me.txt4.MaxLength = 0
        Me.txt4.Name = "txt4"
        Me.txt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt4.Size = New System.Drawing.Size(57, 20)
        Me.txt4.TabIndex = 12
        Me.txt4.Text = "0.08"
        '
        'txt3
        '
        Me.txt3.AcceptsReturn = True
        Me.txt3.BackColor = System.Drawing.SystemColors.Window
        Me.txt3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt3.Location = New System.Drawing.Point(168, 74)
        Me.txt3.MaxLength = 0
        Me.txt3.Name = "txt3"
        Me.txt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt3.Size = New System.Drawing.Size(57, 20)
        Me.txt3.TabIndex = 11
        Me.txt3.Text = "80km/h"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(233, 124)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(0, 25)
        Me.Command1.TabIndex = 9
        Me.Command1.Text = "محاسبه "
        Me.Command1.UseVisualStyleBackColor = False
        '
        'chk1
        '
        Me.chk1.BackColor = System.Drawing.SystemColors.Control
        Me.chk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1.Location = New System.Drawing.Point(519, 344)
        Me.chk1.Name = "chk1"
        Me.chk1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk1.Size = New System.Drawing.Size(28, 25)
        Me.chk1.TabIndex = 8
        Me.chk1.Text = "مشخصات کامل قوس"
        Me.chk1.UseVisualStyleBackColor = False
        Me.chk1.Visible = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(408, 344)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(73, 25)
        Me.Command4.TabIndex = 7
        Me.Command4.Text = "خروج"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(65, 128)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(86, 21)
        Me.Text1.TabIndex = 6
        '
        'txt1
        '
        Me.txt1.AcceptsReturn = True
        Me.txt1.BackColor = System.Drawing.SystemColors.Window
        Me.txt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt1.Location = New System.Drawing.Point(168, 50)
        Me.txt1.MaxLength = 0
        Me.txt1.Name = "txt1"
        Me.txt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt1.Size = New System.Drawing.Size(57, 20)
        Me.txt1.TabIndex = 3
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd1.Location = New System.Drawing.Point(12, 44)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd1.Size = New System.Drawing.Size(102, 25)
        Me.cmd1.TabIndex = 2
        Me.cmd1.Text = "محاسبه شعاع"
        Me.cmd1.UseVisualStyleBackColor = False
        Me.cmd1.Visible = False
        '
        'txt2
        '
        Me.txt2.AcceptsReturn = True
        Me.txt2.BackColor = System.Drawing.SystemColors.Window
        Me.txt2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt2.Location = New System.Drawing.Point(320, 50)
        Me.txt2.MaxLength = 0
        Me.txt2.Name = "txt2"
        Me.txt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt2.Size = New System.Drawing.Size(57, 20)
        Me.txt2.TabIndex = 1
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.White
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(56, 160)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(233, 169)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image1.TabIndex = 44
        Me.Image1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(416, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(11, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "f"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(416, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "n"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(152, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "V"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(304, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "e"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(46, 16)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Name:"
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl7.Location = New System.Drawing.Point(120, 50)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl7.Size = New System.Drawing.Size(49, 13)
        Me.lbl7.TabIndex = 5
        Me.lbl7.Text = "R min(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(240, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Delta(degree)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "قوس دايره -کلوتوئيد- دايره"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(167, 126)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(0, 23)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(175, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Rmin"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(102, 165)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "(Xo,Yo)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(211, 276)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "∆"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(119, 307)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Xn"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(148, 293)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Yn"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(229, 241)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(14, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "T"
        '
        'chdraw
        '
        Me.chdraw.BackColor = System.Drawing.SystemColors.Control
        Me.chdraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.chdraw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chdraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chdraw.Location = New System.Drawing.Point(395, 7)
        Me.chdraw.Name = "chdraw"
        Me.chdraw.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chdraw.Size = New System.Drawing.Size(142, 25)
        Me.chdraw.TabIndex = 56
        Me.chdraw.Text = "ترسیم قوس"
        Me.chdraw.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Button2.Location = New System.Drawing.Point(462, 124)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "محاسبه"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(559, 383)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.chdraw)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.tmasir1)
        Me.Controls.Add(Me.Command99)
        Me.Controls.Add(Me.Command66)
        Me.Controls.Add(Me.Command33)
        Me.Controls.Add(Me.Command22)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.txta)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.cmd44)
        Me.Controls.Add(Me.cm15)
        Me.Controls.Add(Me.cm0)
        Me.Controls.Add(Me.cm6)
        Me.Controls.Add(Me.cm7)
        Me.Controls.Add(Me.cm8)
        Me.Controls.Add(Me.cm9)
        Me.Controls.Add(Me.cm10)
        Me.Controls.Add(Me.cm11)
        Me.Controls.Add(Me.cm12)
        Me.Controls.Add(Me.cm13)
        Me.Controls.Add(Me.cm14)
        Me.Controls.Add(Me.cm16)
        Me.Controls.Add(Me.cm4)
        Me.Controls.Add(Me.cm3)
        Me.Controls.Add(Me.cm5)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.chk1)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form8"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "قوس دايره -کلوتوئيد- دايره"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
