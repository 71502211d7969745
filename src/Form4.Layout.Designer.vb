Partial Class Form4
#Region "Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.chdraw = New System.Windows.Forms.CheckBox
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lbl7 = New System.Windows.Forms.Label
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt3 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.cmd1 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.tmasir2 = New System.Windows.Forms.TextBox
        Me.tmasir3 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Command10 = New System.Windows.Forms.Button
        Me.Command22 = New System.Windows.Forms.Button
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command33 = New System.Windows.Forms.Button
        Me.Command99 = New System.Windows.Forms.Button
        Me.Command66 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt31 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt32 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt33 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt34 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt35 = New System.Windows.Forms.TextBox
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.Command7 = New System.Windows.Forms.Button
        Me.Command6 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.List2 = New System.Windows.Forms.ListBox
        Me.Command11 = New System.Windows.Forms.Button
        Me.Command222 = New System.Windows.Forms.Button
        Me.Command88 = New System.Windows.Forms.Button
        Me.Command333 = New System.Windows.Forms.Button
        Me.Command999 = New System.Windows.Forms.Button
        Me.Command666 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt21 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt22 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt23 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt24 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt25 = New System.Windows.Forms.TextBox
        Me.Combo3 = New System.Windows.Forms.ComboBox
        Me.cmd2 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.List3 = New System.Windows.Forms.ListBox
        Me.Command12 = New System.Windows.Forms.Button
        Me.Command2222 = New System.Windows.Forms.Button
        Me.Command888 = New System.Windows.Forms.Button
        Me.Command3333 = New System.Windows.Forms.Button
        Me.Command9999 = New System.Windows.Forms.Button
        Me.Command6666 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "قوس دومرکزی"
        '
        'chdraw
        '
        Me.chdraw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chdraw.Location = New System.Drawing.Point(382, 4)
        Me.chdraw.Name = "chdraw"
        Me.chdraw.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chdraw.Size = New System.Drawing.Size(170, 22)
        Me.chdraw.TabIndex = 1
        Me.chdraw.Text = "ترسیم قوس"
        Me.chdraw.UseVisualStyleBackColor = True
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSTab1.Location = New System.Drawing.Point(4, 30)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(552, 354)
        Me.SSTab1.TabIndex = 2
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Label16)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label17)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label18)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label19)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label20)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label21)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label22)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl7)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt3)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Combo1)
        Me._SSTab1_TabPage0.Controls.Add(Me.chk1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmd1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Button1)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir1)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir2)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir3)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage0.Controls.Add(Me.List1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command10)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command22)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command8)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command33)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command99)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command66)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command4)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(544, 328)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "1"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Label23)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label24)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label25)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label26)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label27)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label28)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label29)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt31)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt32)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt33)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt34)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label15)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt35)
        Me._SSTab1_TabPage1.Controls.Add(Me.Combo2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command7)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command6)
        Me._SSTab1_TabPage1.Controls.Add(Me.Button2)
        Me._SSTab1_TabPage1.Controls.Add(Me.PictureBox1)
        Me._SSTab1_TabPage1.Controls.Add(Me.List2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command11)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command222)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command88)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command333)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command999)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command666)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command2)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(544, 328)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "2"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Label33)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label34)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label35)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label36)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label37)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label38)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label39)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt21)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt22)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt23)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label11)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt24)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label13)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt25)
        Me._SSTab1_TabPage2.Controls.Add(Me.Combo3)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmd2)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command5)
        Me._SSTab1_TabPage2.Controls.Add(Me.Button3)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label12)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox2)
        Me._SSTab1_TabPage2.Controls.Add(Me.List3)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command12)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command2222)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command888)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command3333)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command9999)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command6666)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command3)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(544, 328)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "3"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(120, 142)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "∆"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(38, 176)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "T1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(208, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "T2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(68, 254)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "∆1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(158, 254)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "∆2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(52, 212)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "R1"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(188, 212)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "R2"
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.Location = New System.Drawing.Point(8, 13)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.TabIndex = 7
        Me.lbl7.Text = "R1=R min(m)="
        '
        'txt1
        '
        Me.txt1.AcceptsReturn = True
        Me.txt1.Location = New System.Drawing.Point(108, 10)
        Me.txt1.MaxLength = 0
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(64, 20)
        Me.txt1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(184, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Delta(degree)="
        '
        'txt2
        '
        Me.txt2.AcceptsReturn = True
        Me.txt2.Location = New System.Drawing.Point(284, 10)
        Me.txt2.MaxLength = 0
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(64, 20)
        Me.txt2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "R2/R1="
        '
        'txt3
        '
        Me.txt3.AcceptsReturn = True
        Me.txt3.Location = New System.Drawing.Point(108, 34)
        Me.txt3.MaxLength = 0
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(64, 20)
        Me.txt3.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Name:"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.Location = New System.Drawing.Point(108, 106)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(120, 20)
        Me.Text1.TabIndex = 14
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Location = New System.Drawing.Point(236, 106)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(112, 21)
        Me.Combo1.TabIndex = 15
        '
        'chk1
        '
        Me.chk1.Location = New System.Drawing.Point(362, 6)
        Me.chk1.Name = "chk1"
        Me.chk1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk1.Size = New System.Drawing.Size(170, 22)
        Me.chk1.TabIndex = 16
        Me.chk1.Text = "مشخصات کامل قوس"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(362, 32)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(170, 23)
        Me.cmd1.TabIndex = 17
        Me.cmd1.Text = "محاسبه شعاع"
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(362, 58)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(84, 23)
        Me.Command1.TabIndex = 18
        Me.Command1.Text = "محاسبه"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(448, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.Location = New System.Drawing.Point(362, 88)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.Size = New System.Drawing.Size(40, 20)
        Me.tmasir1.TabIndex = 20
        Me.tmasir1.Visible = False
        '
        'tmasir2
        '
        Me.tmasir2.AcceptsReturn = True
        Me.tmasir2.Location = New System.Drawing.Point(404, 88)
        Me.tmasir2.MaxLength = 0
        Me.tmasir2.Name = "tmasir2"
        Me.tmasir2.Size = New System.Drawing.Size(40, 20)
        Me.tmasir2.TabIndex = 21
        Me.tmasir2.Visible = False
        '
        'tmasir3
        '
        Me.tmasir3.AcceptsReturn = True
        Me.tmasir3.Location = New System.Drawing.Point(446, 88)
        Me.tmasir3.MaxLength = 0
        Me.tmasir3.Name = "tmasir3"
        Me.tmasir3.Size = New System.Drawing.Size(40, 20)
        Me.tmasir3.TabIndex = 22
        Me.tmasir3.Visible = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.Location = New System.Drawing.Point(488, 88)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(44, 20)
        Me.Text2.TabIndex = 23
        Me.Text2.Visible = False
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.White
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image1.Location = New System.Drawing.Point(8, 136)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(240, 150)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image1.TabIndex = 24
        Me.Image1.TabStop = False
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(256, 136)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(276, 150)
        Me.List1.TabIndex = 25
        '
        'Command10
        '
        Me.Command10.Location = New System.Drawing.Point(8, 294)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(70, 25)
        Me.Command10.TabIndex = 26
        Me.Command10.Text = "نمايش نتايج"
        Me.Command10.UseVisualStyleBackColor = True
        '
        'Command22
        '
        Me.Command22.Location = New System.Drawing.Point(83, 294)
        Me.Command22.Name = "Command22"
        Me.Command22.Size = New System.Drawing.Size(70, 25)
        Me.Command22.TabIndex = 27
        Me.Command22.Text = "New "
        Me.Command22.UseVisualStyleBackColor = True
        '
        'Command8
        '
        Me.Command8.Location = New System.Drawing.Point(158, 294)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(70, 25)
        Me.Command8.TabIndex = 28
        Me.Command8.Text = "Save "
        Me.Command8.UseVisualStyleBackColor = True
        '
        'Command33
        '
        Me.Command33.Location = New System.Drawing.Point(233, 294)
        Me.Command33.Name = "Command33"
        Me.Command33.Size = New System.Drawing.Size(70, 25)
        Me.Command33.TabIndex = 29
        Me.Command33.Text = "Edit data"
        Me.Command33.UseVisualStyleBackColor = True
        '
        'Command99
        '
        Me.Command99.Location = New System.Drawing.Point(308, 294)
        Me.Command99.Name = "Command99"
        Me.Command99.Size = New System.Drawing.Size(70, 25)
        Me.Command99.TabIndex = 30
        Me.Command99.Text = "Delete"
        Me.Command99.UseVisualStyleBackColor = True
        '
        'Command66
        '
        Me.Command66.Location = New System.Drawing.Point(383, 294)
        Me.Command66.Name = "Command66"
        Me.Command66.Size = New System.Drawing.Size(70, 25)
        Me.Command66.TabIndex = 31
        Me.Command66.Text = "All"
        Me.Command66.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.Location = New System.Drawing.Point(458, 294)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(70, 25)
        Me.Command4.TabIndex = 32
        Me.Command4.Text = "خروج"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(120, 142)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "∆"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(38, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "T1"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(208, 176)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "T2"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(68, 254)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "∆1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(158, 254)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "∆2"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(52, 212)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "R1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(188, 212)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "R2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "R1=R min(m)="
        '
        'txt31
        '
        Me.txt31.AcceptsReturn = True
        Me.txt31.Location = New System.Drawing.Point(108, 10)
        Me.txt31.MaxLength = 0
        Me.txt31.Name = "txt31"
        Me.txt31.Size = New System.Drawing.Size(64, 20)
        Me.txt31.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(184, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Delta(degree)="
        '
        'txt32
        '
        Me.txt32.AcceptsReturn = True
        Me.txt32.Location = New System.Drawing.Point(284, 10)
        Me.txt32.MaxLength = 0
        Me.txt32.Name = "txt32"
        Me.txt32.Size = New System.Drawing.Size(64, 20)
        Me.txt32.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "T1="
        '
        'txt33
        '
        Me.txt33.AcceptsReturn = True
        Me.txt33.Location = New System.Drawing.Point(108, 34)
        Me.txt33.MaxLength = 0
        Me.txt33.Name = "txt33"
        Me.txt33.Size = New System.Drawing.Size(64, 20)
        Me.txt33.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(184, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "T2="
        '
        'txt34
        '
        Me.txt34.AcceptsReturn = True
        Me.txt34.Location = New System.Drawing.Point(284, 34)
        Me.txt34.MaxLength = 0
        Me.txt34.Name = "txt34"
        Me.txt34.Size = New System.Drawing.Size(64, 20)
        Me.txt34.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Name:"
        '
        'txt35
        '
        Me.txt35.AcceptsReturn = True
        Me.txt35.Location = New System.Drawing.Point(108, 106)
        Me.txt35.MaxLength = 0
        Me.txt35.Name = "txt35"
        Me.txt35.Size = New System.Drawing.Size(120, 20)
        Me.txt35.TabIndex = 16
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Location = New System.Drawing.Point(236, 106)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(112, 21)
        Me.Combo2.TabIndex = 17
        '
        'Command7
        '
        Me.Command7.Location = New System.Drawing.Point(362, 32)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(170, 23)
        Me.Command7.TabIndex = 18
        Me.Command7.Text = "محاسبه شعاع"
        Me.Command7.UseVisualStyleBackColor = True
        '
        'Command6
        '
        Me.Command6.Location = New System.Drawing.Point(362, 58)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(84, 23)
        Me.Command6.TabIndex = 19
        Me.Command6.Text = "محاسبه"
        Me.Command6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(448, 58)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 23)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Draw"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(8, 136)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'List2
        '
        Me.List2.Location = New System.Drawing.Point(256, 136)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(276, 150)
        Me.List2.TabIndex = 22
        '
        'Command11
        '
        Me.Command11.Location = New System.Drawing.Point(8, 294)
        Me.Command11.Name = "Command11"
        Me.Command11.Size = New System.Drawing.Size(70, 25)
        Me.Command11.TabIndex = 23
        Me.Command11.Text = "نمايش نتايج"
        Me.Command11.UseVisualStyleBackColor = True
        '
        'Command222
        '
        Me.Command222.Location = New System.Drawing.Point(83, 294)
        Me.Command222.Name = "Command222"
        Me.Command222.Size = New System.Drawing.Size(70, 25)
        Me.Command222.TabIndex = 24
        Me.Command222.Text = "New "
        Me.Command222.UseVisualStyleBackColor = True
        '
        'Command88
        '
        Me.Command88.Location = New System.Drawing.Point(158, 294)
        Me.Command88.Name = "Command88"
        Me.Command88.Size = New System.Drawing.Size(70, 25)
        Me.Command88.TabIndex = 25
        Me.Command88.Text = "Save "
        Me.Command88.UseVisualStyleBackColor = True
        '
        'Command333
        '
        Me.Command333.Location = New System.Drawing.Point(233, 294)
        Me.Command333.Name = "Command333"
        Me.Command333.Size = New System.Drawing.Size(70, 25)
        Me.Command333.TabIndex = 26
        Me.Command333.Text = "Edit data"
        Me.Command333.UseVisualStyleBackColor = True
        '
        'Command999
        '
        Me.Command999.Location = New System.Drawing.Point(308, 294)
        Me.Command999.Name = "Command999"
        Me.Command999.Size = New System.Drawing.Size(70, 25)
        Me.Command999.TabIndex = 27
        Me.Command999.Text = "Delete"
        Me.Command999.UseVisualStyleBackColor = True
        '
        'Command666
        '
        Me.Command666.Location = New System.Drawing.Point(383, 294)
        Me.Command666.Name = "Command666"
        Me.Command666.Size = New System.Drawing.Size(70, 25)
        Me.Command666.TabIndex = 28
        Me.Command666.Text = "All"
        Me.Command666.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(458, 294)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(70, 25)
        Me.Command2.TabIndex = 29
        Me.Command2.Text = "خروج"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(120, 142)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "∆"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(38, 176)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "T1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(208, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "T2"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(68, 254)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "∆1"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(158, 254)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "∆2"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(52, 212)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "R1"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(188, 212)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "R2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "R1=R min(m)="
        '
        'txt21
        '
        Me.txt21.AcceptsReturn = True
        Me.txt21.Location = New System.Drawing.Point(108, 10)
        Me.txt21.MaxLength = 0
        Me.txt21.Name = "txt21"
        Me.txt21.Size = New System.Drawing.Size(64, 20)
        Me.txt21.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(184, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Delta(degree)="
        '
        'txt22
        '
        Me.txt22.AcceptsReturn = True
        Me.txt22.Location = New System.Drawing.Point(284, 10)
        Me.txt22.MaxLength = 0
        Me.txt22.Name = "txt22"
        Me.txt22.Size = New System.Drawing.Size(64, 20)
        Me.txt22.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Delta1(degree)="
        '
        'txt23
        '
        Me.txt23.AcceptsReturn = True
        Me.txt23.Location = New System.Drawing.Point(108, 34)
        Me.txt23.MaxLength = 0
        Me.txt23.Name = "txt23"
        Me.txt23.Size = New System.Drawing.Size(64, 20)
        Me.txt23.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(184, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Delta2(degree)="
        '
        'txt24
        '
        Me.txt24.AcceptsReturn = True
        Me.txt24.Location = New System.Drawing.Point(284, 34)
        Me.txt24.MaxLength = 0
        Me.txt24.Name = "txt24"
        Me.txt24.Size = New System.Drawing.Size(64, 20)
        Me.txt24.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Name:"
        '
        'txt25
        '
        Me.txt25.AcceptsReturn = True
        Me.txt25.Location = New System.Drawing.Point(108, 106)
        Me.txt25.MaxLength = 0
        Me.txt25.Name = "txt25"
        Me.txt25.Size = New System.Drawing.Size(120, 20)
        Me.txt25.TabIndex = 16
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Location = New System.Drawing.Point(236, 106)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(112, 21)
        Me.Combo3.TabIndex = 17
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(362, 32)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(170, 23)
        Me.cmd2.TabIndex = 18
        Me.cmd2.Text = "محاسبه شعاع"
        Me.cmd2.UseVisualStyleBackColor = True
        '
        'Command5
        '
        Me.Command5.Location = New System.Drawing.Point(362, 58)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(84, 23)
        Me.Command5.TabIndex = 19
        Me.Command5.Text = "محاسبه"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(448, 58)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 23)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "Draw"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(362, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "R1=Rmin  ,  R2/R1=Delta2/Delta1"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(8, 136)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(240, 150)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 22
        Me.PictureBox2.TabStop = False
        '
        'List3
        '
        Me.List3.Location = New System.Drawing.Point(256, 136)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(276, 150)
        Me.List3.TabIndex = 23
        '
        'Command12
        '
        Me.Command12.Location = New System.Drawing.Point(8, 294)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(70, 25)
        Me.Command12.TabIndex = 24
        Me.Command12.Text = "نمايش نتايج"
        Me.Command12.UseVisualStyleBackColor = True
        '
        'Command2222
        '
        Me.Command2222.Location = New System.Drawing.Point(83, 294)
        Me.Command2222.Name = "Command2222"
        Me.Command2222.Size = New System.Drawing.Size(70, 25)
        Me.Command2222.TabIndex = 25
        Me.Command2222.Text = "New "
        Me.Command2222.UseVisualStyleBackColor = True
        '
        'Command888
        '
        Me.Command888.Location = New System.Drawing.Point(158, 294)
        Me.Command888.Name = "Command888"
        Me.Command888.Size = New System.Drawing.Size(70, 25)
        Me.Command888.TabIndex = 26
        Me.Command888.Text = "Save "
        Me.Command888.UseVisualStyleBackColor = True
        '
        'Command3333
        '
        Me.Command3333.Location = New System.Drawing.Point(233, 294)
        Me.Command3333.Name = "Command3333"
        Me.Command3333.Size = New System.Drawing.Size(70, 25)
        Me.Command3333.TabIndex = 27
        Me.Command3333.Text = "Edit data"
        Me.Command3333.UseVisualStyleBackColor = True
        '
        'Command9999
        '
        Me.Command9999.Location = New System.Drawing.Point(308, 294)
        Me.Command9999.Name = "Command9999"
        Me.Command9999.Size = New System.Drawing.Size(70, 25)
        Me.Command9999.TabIndex = 28
        Me.Command9999.Text = "Delete"
        Me.Command9999.UseVisualStyleBackColor = True
        '
        'Command6666
        '
        Me.Command6666.Location = New System.Drawing.Point(383, 294)
        Me.Command6666.Name = "Command6666"
        Me.Command6666.Size = New System.Drawing.Size(70, 25)
        Me.Command6666.TabIndex = 29
        Me.Command6666.Text = "All"
        Me.Command6666.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(458, 294)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(70, 25)
        Me.Command3.TabIndex = 30
        Me.Command3.Text = "خروج"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 388)
        Me.Controls.Add(Me.chdraw)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Label3)
        Me.MaximizeBox = False
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "قوس دومرکزی"
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
