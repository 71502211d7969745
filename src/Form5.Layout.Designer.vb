Partial Class Form5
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
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lbl7 = New System.Windows.Forms.Label
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt5 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt6 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt7 = New System.Windows.Forms.TextBox
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.cmd1 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.tmasir2 = New System.Windows.Forms.TextBox
        Me.tmasir3 = New System.Windows.Forms.TextBox
        Me.tmasir4 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Command12 = New System.Windows.Forms.Button
        Me.Command22 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command33 = New System.Windows.Forms.Button
        Me.Command99 = New System.Windows.Forms.Button
        Me.Command66 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt21 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt22 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt23 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt26 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt24 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt25 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt27 = New System.Windows.Forms.TextBox
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.Command6 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.List2 = New System.Windows.Forms.ListBox
        Me.Command13 = New System.Windows.Forms.Button
        Me.Command222 = New System.Windows.Forms.Button
        Me.Command88 = New System.Windows.Forms.Button
        Me.Command333 = New System.Windows.Forms.Button
        Me.Command999 = New System.Windows.Forms.Button
        Me.Command666 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt31 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt32 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txt33 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt34 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt35 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txt36 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt37 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt38 = New System.Windows.Forms.TextBox
        Me.Combo3 = New System.Windows.Forms.ComboBox
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.List3 = New System.Windows.Forms.ListBox
        Me.Command14 = New System.Windows.Forms.Button
        Me.Command2222 = New System.Windows.Forms.Button
        Me.Command888 = New System.Windows.Forms.Button
        Me.Command3333 = New System.Windows.Forms.Button
        Me.Command9999 = New System.Windows.Forms.Button
        Me.Command6666 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt41 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txt42 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt43 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt44 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt45 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt46 = New System.Windows.Forms.TextBox
        Me.Combo4 = New System.Windows.Forms.ComboBox
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.Command9 = New System.Windows.Forms.Button
        Me.Command10 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.List4 = New System.Windows.Forms.ListBox
        Me.Command15 = New System.Windows.Forms.Button
        Me.Command22t = New System.Windows.Forms.Button
        Me.Command2t = New System.Windows.Forms.Button
        Me.Command33t = New System.Windows.Forms.Button
        Me.Command99t = New System.Windows.Forms.Button
        Me.Command66t = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "قوس سه مرکزی"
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
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSTab1.Location = New System.Drawing.Point(4, 30)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(552, 354)
        Me.SSTab1.TabIndex = 2
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Label29)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label30)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label31)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label32)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label33)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label34)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label35)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label36)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label37)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl7)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt3)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt4)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt5)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label23)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt6)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt7)
        Me._SSTab1_TabPage0.Controls.Add(Me.Combo1)
        Me._SSTab1_TabPage0.Controls.Add(Me.chk1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmd1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Button1)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir1)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir2)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir3)
        Me._SSTab1_TabPage0.Controls.Add(Me.tmasir4)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage0.Controls.Add(Me.List1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command12)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command22)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command2)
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
        Me._SSTab1_TabPage1.Controls.Add(Me.Label38)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label39)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label40)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label41)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label42)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label43)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label44)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label45)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label46)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt21)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt22)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label11)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt23)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label12)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt26)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label13)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt24)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt25)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label16)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt27)
        Me._SSTab1_TabPage1.Controls.Add(Me.Combo2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command6)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command5)
        Me._SSTab1_TabPage1.Controls.Add(Me.Button3)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command11)
        Me._SSTab1_TabPage1.Controls.Add(Me.PictureBox1)
        Me._SSTab1_TabPage1.Controls.Add(Me.List2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command13)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command222)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command88)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command333)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command999)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command666)
        Me._SSTab1_TabPage1.Controls.Add(Me.Button2)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(544, 328)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "2"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Label47)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label48)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label49)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label50)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label51)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label52)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label53)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label54)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label55)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label17)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt31)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label18)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt32)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label19)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt33)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label20)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt34)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label21)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt35)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label22)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt36)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt37)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt38)
        Me._SSTab1_TabPage2.Controls.Add(Me.Combo3)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command8)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command7)
        Me._SSTab1_TabPage2.Controls.Add(Me.Button4)
        Me._SSTab1_TabPage2.Controls.Add(Me.Check1)
        Me._SSTab1_TabPage2.Controls.Add(Me.Check2)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox2)
        Me._SSTab1_TabPage2.Controls.Add(Me.List3)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command14)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command2222)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command888)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command3333)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command9999)
        Me._SSTab1_TabPage2.Controls.Add(Me.Command6666)
        Me._SSTab1_TabPage2.Controls.Add(Me.Button6)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(544, 328)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "3"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.Label56)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label57)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label58)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label59)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label60)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label61)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label62)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label63)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label64)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label28)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt41)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label27)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt42)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label26)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt43)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label25)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt44)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label24)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt45)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label15)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt46)
        Me._SSTab1_TabPage3.Controls.Add(Me.Combo4)
        Me._SSTab1_TabPage3.Controls.Add(Me.chk2)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command9)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command10)
        Me._SSTab1_TabPage3.Controls.Add(Me.Button5)
        Me._SSTab1_TabPage3.Controls.Add(Me.PictureBox3)
        Me._SSTab1_TabPage3.Controls.Add(Me.List4)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command15)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command22t)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command2t)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command33t)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command99t)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command66t)
        Me._SSTab1_TabPage3.Controls.Add(Me.Button7)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(544, 328)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "4"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(120, 142)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "∆"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(38, 176)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "T1"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(208, 176)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "T2"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(68, 254)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "∆1"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(120, 264)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "∆2"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(172, 254)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "∆3"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(52, 212)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "R1"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(120, 228)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "R2"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(188, 212)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "R3"
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.Location = New System.Drawing.Point(8, 13)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.TabIndex = 9
        Me.lbl7.Text = "R2=R min(m)="
        '
        'txt1
        '
        Me.txt1.AcceptsReturn = True
        Me.txt1.Location = New System.Drawing.Point(108, 10)
        Me.txt1.MaxLength = 0
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(64, 20)
        Me.txt1.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(184, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Delta(degree)="
        '
        'txt2
        '
        Me.txt2.AcceptsReturn = True
        Me.txt2.Location = New System.Drawing.Point(284, 10)
        Me.txt2.MaxLength = 0
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(64, 20)
        Me.txt2.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "p1="
        '
        'txt3
        '
        Me.txt3.AcceptsReturn = True
        Me.txt3.Location = New System.Drawing.Point(108, 34)
        Me.txt3.MaxLength = 0
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(64, 20)
        Me.txt3.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(184, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "p2="
        '
        'txt4
        '
        Me.txt4.AcceptsReturn = True
        Me.txt4.Location = New System.Drawing.Point(284, 34)
        Me.txt4.MaxLength = 0
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(64, 20)
        Me.txt4.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "R1/R2="
        '
        'txt5
        '
        Me.txt5.AcceptsReturn = True
        Me.txt5.Location = New System.Drawing.Point(108, 58)
        Me.txt5.MaxLength = 0
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(64, 20)
        Me.txt5.TabIndex = 18
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(184, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "R3/R2="
        '
        'txt6
        '
        Me.txt6.AcceptsReturn = True
        Me.txt6.Location = New System.Drawing.Point(284, 58)
        Me.txt6.MaxLength = 0
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(64, 20)
        Me.txt6.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Name:"
        '
        'txt7
        '
        Me.txt7.AcceptsReturn = True
        Me.txt7.Location = New System.Drawing.Point(108, 106)
        Me.txt7.MaxLength = 0
        Me.txt7.Name = "txt7"
        Me.txt7.Size = New System.Drawing.Size(120, 20)
        Me.txt7.TabIndex = 22
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Location = New System.Drawing.Point(236, 106)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(112, 21)
        Me.Combo1.TabIndex = 23
        '
        'chk1
        '
        Me.chk1.Location = New System.Drawing.Point(362, 6)
        Me.chk1.Name = "chk1"
        Me.chk1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk1.Size = New System.Drawing.Size(170, 22)
        Me.chk1.TabIndex = 24
        Me.chk1.Text = "مشخصات کامل قوس"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(362, 32)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(170, 23)
        Me.cmd1.TabIndex = 25
        Me.cmd1.Text = "محاسبه شعاع"
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(362, 58)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(84, 23)
        Me.Command1.TabIndex = 26
        Me.Command1.Text = "محاسبه"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(448, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 23)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.Location = New System.Drawing.Point(362, 88)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.Size = New System.Drawing.Size(34, 20)
        Me.tmasir1.TabIndex = 28
        Me.tmasir1.Visible = False
        '
        'tmasir2
        '
        Me.tmasir2.AcceptsReturn = True
        Me.tmasir2.Location = New System.Drawing.Point(398, 88)
        Me.tmasir2.MaxLength = 0
        Me.tmasir2.Name = "tmasir2"
        Me.tmasir2.Size = New System.Drawing.Size(34, 20)
        Me.tmasir2.TabIndex = 29
        Me.tmasir2.Visible = False
        '
        'tmasir3
        '
        Me.tmasir3.AcceptsReturn = True
        Me.tmasir3.Location = New System.Drawing.Point(434, 88)
        Me.tmasir3.MaxLength = 0
        Me.tmasir3.Name = "tmasir3"
        Me.tmasir3.Size = New System.Drawing.Size(34, 20)
        Me.tmasir3.TabIndex = 30
        Me.tmasir3.Visible = False
        '
        'tmasir4
        '
        Me.tmasir4.AcceptsReturn = True
        Me.tmasir4.Location = New System.Drawing.Point(470, 88)
        Me.tmasir4.MaxLength = 0
        Me.tmasir4.Name = "tmasir4"
        Me.tmasir4.Size = New System.Drawing.Size(34, 20)
        Me.tmasir4.TabIndex = 31
        Me.tmasir4.Visible = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.Location = New System.Drawing.Point(362, 112)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(44, 20)
        Me.Text2.TabIndex = 32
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
        Me.Image1.TabIndex = 33
        Me.Image1.TabStop = False
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(256, 136)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(276, 150)
        Me.List1.TabIndex = 34
        '
        'Command12
        '
        Me.Command12.Location = New System.Drawing.Point(8, 294)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(70, 25)
        Me.Command12.TabIndex = 35
        Me.Command12.Text = "نمايش نتايج"
        Me.Command12.UseVisualStyleBackColor = True
        '
        'Command22
        '
        Me.Command22.Location = New System.Drawing.Point(83, 294)
        Me.Command22.Name = "Command22"
        Me.Command22.Size = New System.Drawing.Size(70, 25)
        Me.Command22.TabIndex = 36
        Me.Command22.Text = "New "
        Me.Command22.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(158, 294)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(70, 25)
        Me.Command2.TabIndex = 37
        Me.Command2.Text = "Save "
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command33
        '
        Me.Command33.Location = New System.Drawing.Point(233, 294)
        Me.Command33.Name = "Command33"
        Me.Command33.Size = New System.Drawing.Size(70, 25)
        Me.Command33.TabIndex = 38
        Me.Command33.Text = "Edit data"
        Me.Command33.UseVisualStyleBackColor = True
        '
        'Command99
        '
        Me.Command99.Location = New System.Drawing.Point(308, 294)
        Me.Command99.Name = "Command99"
        Me.Command99.Size = New System.Drawing.Size(70, 25)
        Me.Command99.TabIndex = 39
        Me.Command99.Text = "Delete"
        Me.Command99.UseVisualStyleBackColor = True
        '
        'Command66
        '
        Me.Command66.Location = New System.Drawing.Point(383, 294)
        Me.Command66.Name = "Command66"
        Me.Command66.Size = New System.Drawing.Size(70, 25)
        Me.Command66.TabIndex = 40
        Me.Command66.Text = "All"
        Me.Command66.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.Location = New System.Drawing.Point(458, 294)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(70, 25)
        Me.Command4.TabIndex = 41
        Me.Command4.Text = "خروج"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(120, 142)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "∆"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(38, 176)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "T1"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(208, 176)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "T2"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(68, 254)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "∆1"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(120, 264)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "∆2"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(172, 254)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "∆3"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(52, 212)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "R1"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(120, 228)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "R2"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(188, 212)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "R3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "R2=R min(m)="
        '
        'txt21
        '
        Me.txt21.AcceptsReturn = True
        Me.txt21.Location = New System.Drawing.Point(108, 10)
        Me.txt21.MaxLength = 0
        Me.txt21.Name = "txt21"
        Me.txt21.Size = New System.Drawing.Size(64, 20)
        Me.txt21.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(184, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Delta(degree)="
        '
        'txt22
        '
        Me.txt22.AcceptsReturn = True
        Me.txt22.Location = New System.Drawing.Point(284, 10)
        Me.txt22.MaxLength = 0
        Me.txt22.Name = "txt22"
        Me.txt22.Size = New System.Drawing.Size(64, 20)
        Me.txt22.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "T1="
        '
        'txt23
        '
        Me.txt23.AcceptsReturn = True
        Me.txt23.Location = New System.Drawing.Point(108, 34)
        Me.txt23.MaxLength = 0
        Me.txt23.Name = "txt23"
        Me.txt23.Size = New System.Drawing.Size(64, 20)
        Me.txt23.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(184, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "T2="
        '
        'txt26
        '
        Me.txt26.AcceptsReturn = True
        Me.txt26.Location = New System.Drawing.Point(284, 34)
        Me.txt26.MaxLength = 0
        Me.txt26.Name = "txt26"
        Me.txt26.Size = New System.Drawing.Size(64, 20)
        Me.txt26.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "p1="
        '
        'txt24
        '
        Me.txt24.AcceptsReturn = True
        Me.txt24.Location = New System.Drawing.Point(108, 58)
        Me.txt24.MaxLength = 0
        Me.txt24.Name = "txt24"
        Me.txt24.Size = New System.Drawing.Size(64, 20)
        Me.txt24.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(184, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "p2="
        '
        'txt25
        '
        Me.txt25.AcceptsReturn = True
        Me.txt25.Location = New System.Drawing.Point(284, 58)
        Me.txt25.MaxLength = 0
        Me.txt25.Name = "txt25"
        Me.txt25.Size = New System.Drawing.Size(64, 20)
        Me.txt25.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 109)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "Name:"
        '
        'txt27
        '
        Me.txt27.AcceptsReturn = True
        Me.txt27.Location = New System.Drawing.Point(108, 106)
        Me.txt27.MaxLength = 0
        Me.txt27.Name = "txt27"
        Me.txt27.Size = New System.Drawing.Size(120, 20)
        Me.txt27.TabIndex = 22
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Location = New System.Drawing.Point(236, 106)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(112, 21)
        Me.Combo2.TabIndex = 23
        '
        'Command6
        '
        Me.Command6.Location = New System.Drawing.Point(362, 32)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(170, 23)
        Me.Command6.TabIndex = 24
        Me.Command6.Text = "محاسبه شعاع"
        Me.Command6.UseVisualStyleBackColor = True
        '
        'Command5
        '
        Me.Command5.Location = New System.Drawing.Point(362, 58)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(84, 23)
        Me.Command5.TabIndex = 25
        Me.Command5.Text = "محاسبه"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(448, 58)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 23)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Draw"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Command11
        '
        Me.Command11.Location = New System.Drawing.Point(362, 88)
        Me.Command11.Name = "Command11"
        Me.Command11.Size = New System.Drawing.Size(84, 20)
        Me.Command11.TabIndex = 27
        Me.Command11.UseVisualStyleBackColor = True
        Me.Command11.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(8, 136)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'List2
        '
        Me.List2.Location = New System.Drawing.Point(256, 136)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(276, 150)
        Me.List2.TabIndex = 29
        '
        'Command13
        '
        Me.Command13.Location = New System.Drawing.Point(8, 294)
        Me.Command13.Name = "Command13"
        Me.Command13.Size = New System.Drawing.Size(70, 25)
        Me.Command13.TabIndex = 30
        Me.Command13.Text = "نمايش نتايج"
        Me.Command13.UseVisualStyleBackColor = True
        '
        'Command222
        '
        Me.Command222.Location = New System.Drawing.Point(83, 294)
        Me.Command222.Name = "Command222"
        Me.Command222.Size = New System.Drawing.Size(70, 25)
        Me.Command222.TabIndex = 31
        Me.Command222.Text = "New "
        Me.Command222.UseVisualStyleBackColor = True
        '
        'Command88
        '
        Me.Command88.Location = New System.Drawing.Point(158, 294)
        Me.Command88.Name = "Command88"
        Me.Command88.Size = New System.Drawing.Size(70, 25)
        Me.Command88.TabIndex = 32
        Me.Command88.Text = "Save "
        Me.Command88.UseVisualStyleBackColor = True
        '
        'Command333
        '
        Me.Command333.Location = New System.Drawing.Point(233, 294)
        Me.Command333.Name = "Command333"
        Me.Command333.Size = New System.Drawing.Size(70, 25)
        Me.Command333.TabIndex = 33
        Me.Command333.Text = "Edit data"
        Me.Command333.UseVisualStyleBackColor = True
        '
        'Command999
        '
        Me.Command999.Location = New System.Drawing.Point(308, 294)
        Me.Command999.Name = "Command999"
        Me.Command999.Size = New System.Drawing.Size(70, 25)
        Me.Command999.TabIndex = 34
        Me.Command999.Text = "Delete"
        Me.Command999.UseVisualStyleBackColor = True
        '
        'Command666
        '
        Me.Command666.Location = New System.Drawing.Point(383, 294)
        Me.Command666.Name = "Command666"
        Me.Command666.Size = New System.Drawing.Size(70, 25)
        Me.Command666.TabIndex = 35
        Me.Command666.Text = "All"
        Me.Command666.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(458, 294)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 25)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "خروج"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(120, 142)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "∆"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(38, 176)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "T1"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(208, 176)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "T2"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(68, 254)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "∆1"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(120, 264)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "∆2"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(172, 254)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "∆3"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(52, 212)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "R1"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(120, 228)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 7
        Me.Label54.Text = "R2"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(188, 212)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "R3"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "R2=R min(m)="
        '
        'txt31
        '
        Me.txt31.AcceptsReturn = True
        Me.txt31.Location = New System.Drawing.Point(108, 10)
        Me.txt31.MaxLength = 0
        Me.txt31.Name = "txt31"
        Me.txt31.Size = New System.Drawing.Size(64, 20)
        Me.txt31.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(184, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Delta(degree)="
        '
        'txt32
        '
        Me.txt32.AcceptsReturn = True
        Me.txt32.Location = New System.Drawing.Point(284, 10)
        Me.txt32.MaxLength = 0
        Me.txt32.Name = "txt32"
        Me.txt32.Size = New System.Drawing.Size(64, 20)
        Me.txt32.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Delta1(degree)="
        '
        'txt33
        '
        Me.txt33.AcceptsReturn = True
        Me.txt33.Location = New System.Drawing.Point(108, 34)
        Me.txt33.MaxLength = 0
        Me.txt33.Name = "txt33"
        Me.txt33.Size = New System.Drawing.Size(64, 20)
        Me.txt33.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(184, 37)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Delta2(degree)="
        '
        'txt34
        '
        Me.txt34.AcceptsReturn = True
        Me.txt34.Location = New System.Drawing.Point(284, 34)
        Me.txt34.MaxLength = 0
        Me.txt34.Name = "txt34"
        Me.txt34.Size = New System.Drawing.Size(64, 20)
        Me.txt34.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Delta3(degree)="
        '
        'txt35
        '
        Me.txt35.AcceptsReturn = True
        Me.txt35.Location = New System.Drawing.Point(108, 58)
        Me.txt35.MaxLength = 0
        Me.txt35.Name = "txt35"
        Me.txt35.Size = New System.Drawing.Size(64, 20)
        Me.txt35.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(184, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "p1="
        '
        'txt36
        '
        Me.txt36.AcceptsReturn = True
        Me.txt36.Location = New System.Drawing.Point(284, 58)
        Me.txt36.MaxLength = 0
        Me.txt36.Name = "txt36"
        Me.txt36.Size = New System.Drawing.Size(64, 20)
        Me.txt36.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "p2="
        '
        'txt37
        '
        Me.txt37.AcceptsReturn = True
        Me.txt37.Location = New System.Drawing.Point(108, 82)
        Me.txt37.MaxLength = 0
        Me.txt37.Name = "txt37"
        Me.txt37.Size = New System.Drawing.Size(64, 20)
        Me.txt37.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Name:"
        '
        'txt38
        '
        Me.txt38.AcceptsReturn = True
        Me.txt38.Location = New System.Drawing.Point(108, 106)
        Me.txt38.MaxLength = 0
        Me.txt38.Name = "txt38"
        Me.txt38.Size = New System.Drawing.Size(120, 20)
        Me.txt38.TabIndex = 24
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Location = New System.Drawing.Point(236, 106)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(112, 21)
        Me.Combo3.TabIndex = 25
        '
        'Command8
        '
        Me.Command8.Location = New System.Drawing.Point(362, 32)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(170, 23)
        Me.Command8.TabIndex = 26
        Me.Command8.Text = "محاسبه شعاع"
        Me.Command8.UseVisualStyleBackColor = True
        '
        'Command7
        '
        Me.Command7.Location = New System.Drawing.Point(362, 58)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(84, 23)
        Me.Command7.TabIndex = 27
        Me.Command7.Text = "محاسبه"
        Me.Command7.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(448, 58)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 23)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Draw"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Check1
        '
        Me.Check1.Location = New System.Drawing.Point(362, 88)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(84, 20)
        Me.Check1.TabIndex = 29
        Me.Check1.UseVisualStyleBackColor = True
        Me.Check1.Visible = False
        '
        'Check2
        '
        Me.Check2.Location = New System.Drawing.Point(448, 88)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(84, 20)
        Me.Check2.TabIndex = 30
        Me.Check2.UseVisualStyleBackColor = True
        Me.Check2.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(8, 136)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(240, 150)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'List3
        '
        Me.List3.Location = New System.Drawing.Point(256, 136)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(276, 150)
        Me.List3.TabIndex = 32
        '
        'Command14
        '
        Me.Command14.Location = New System.Drawing.Point(8, 294)
        Me.Command14.Name = "Command14"
        Me.Command14.Size = New System.Drawing.Size(70, 25)
        Me.Command14.TabIndex = 33
        Me.Command14.Text = "نمايش نتايج"
        Me.Command14.UseVisualStyleBackColor = True
        '
        'Command2222
        '
        Me.Command2222.Location = New System.Drawing.Point(83, 294)
        Me.Command2222.Name = "Command2222"
        Me.Command2222.Size = New System.Drawing.Size(70, 25)
        Me.Command2222.TabIndex = 34
        Me.Command2222.Text = "New "
        Me.Command2222.UseVisualStyleBackColor = True
        '
        'Command888
        '
        Me.Command888.Location = New System.Drawing.Point(158, 294)
        Me.Command888.Name = "Command888"
        Me.Command888.Size = New System.Drawing.Size(70, 25)
        Me.Command888.TabIndex = 35
        Me.Command888.Text = "Save "
        Me.Command888.UseVisualStyleBackColor = True
        '
        'Command3333
        '
        Me.Command3333.Location = New System.Drawing.Point(233, 294)
        Me.Command3333.Name = "Command3333"
        Me.Command3333.Size = New System.Drawing.Size(70, 25)
        Me.Command3333.TabIndex = 36
        Me.Command3333.Text = "Edit data"
        Me.Command3333.UseVisualStyleBackColor = True
        '
        'Command9999
        '
        Me.Command9999.Location = New System.Drawing.Point(308, 294)
        Me.Command9999.Name = "Command9999"
        Me.Command9999.Size = New System.Drawing.Size(70, 25)
        Me.Command9999.TabIndex = 37
        Me.Command9999.Text = "Delete"
        Me.Command9999.UseVisualStyleBackColor = True
        '
        'Command6666
        '
        Me.Command6666.Location = New System.Drawing.Point(383, 294)
        Me.Command6666.Name = "Command6666"
        Me.Command6666.Size = New System.Drawing.Size(70, 25)
        Me.Command6666.TabIndex = 38
        Me.Command6666.Text = "All"
        Me.Command6666.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(458, 294)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 25)
        Me.Button6.TabIndex = 39
        Me.Button6.Text = "خروج"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(120, 142)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "∆"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(38, 176)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "T1"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(208, 176)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "T2"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(68, 254)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "∆1"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(120, 264)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 4
        Me.Label60.Text = "∆2"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(172, 254)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 5
        Me.Label61.Text = "∆3"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(52, 212)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 6
        Me.Label62.Text = "R1"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(120, 228)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 7
        Me.Label63.Text = "R2"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(188, 212)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 8
        Me.Label64.Text = "R3"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "R2=R min(m)="
        '
        'txt41
        '
        Me.txt41.AcceptsReturn = True
        Me.txt41.Location = New System.Drawing.Point(108, 10)
        Me.txt41.MaxLength = 0
        Me.txt41.Name = "txt41"
        Me.txt41.Size = New System.Drawing.Size(64, 20)
        Me.txt41.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(184, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Delta(degree)="
        '
        'txt42
        '
        Me.txt42.AcceptsReturn = True
        Me.txt42.Location = New System.Drawing.Point(284, 10)
        Me.txt42.MaxLength = 0
        Me.txt42.Name = "txt42"
        Me.txt42.Size = New System.Drawing.Size(64, 20)
        Me.txt42.TabIndex = 12
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 37)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Delta1(degree)="
        '
        'txt43
        '
        Me.txt43.AcceptsReturn = True
        Me.txt43.Location = New System.Drawing.Point(108, 34)
        Me.txt43.MaxLength = 0
        Me.txt43.Name = "txt43"
        Me.txt43.Size = New System.Drawing.Size(64, 20)
        Me.txt43.TabIndex = 14
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(184, 37)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Delta2(degree)="
        '
        'txt44
        '
        Me.txt44.AcceptsReturn = True
        Me.txt44.Location = New System.Drawing.Point(284, 34)
        Me.txt44.MaxLength = 0
        Me.txt44.Name = "txt44"
        Me.txt44.Size = New System.Drawing.Size(64, 20)
        Me.txt44.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 61)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Delta3(degree)="
        '
        'txt45
        '
        Me.txt45.AcceptsReturn = True
        Me.txt45.Location = New System.Drawing.Point(108, 58)
        Me.txt45.MaxLength = 0
        Me.txt45.Name = "txt45"
        Me.txt45.Size = New System.Drawing.Size(64, 20)
        Me.txt45.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Name:"
        '
        'txt46
        '
        Me.txt46.AcceptsReturn = True
        Me.txt46.Location = New System.Drawing.Point(108, 106)
        Me.txt46.MaxLength = 0
        Me.txt46.Name = "txt46"
        Me.txt46.Size = New System.Drawing.Size(120, 20)
        Me.txt46.TabIndex = 20
        '
        'Combo4
        '
        Me.Combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo4.Location = New System.Drawing.Point(236, 106)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(112, 21)
        Me.Combo4.TabIndex = 21
        '
        'chk2
        '
        Me.chk2.Location = New System.Drawing.Point(362, 6)
        Me.chk2.Name = "chk2"
        Me.chk2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk2.Size = New System.Drawing.Size(170, 22)
        Me.chk2.TabIndex = 22
        Me.chk2.Text = "مشخصات کامل قوس"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'Command9
        '
        Me.Command9.Location = New System.Drawing.Point(362, 32)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(170, 23)
        Me.Command9.TabIndex = 23
        Me.Command9.Text = "محاسبه شعاع"
        Me.Command9.UseVisualStyleBackColor = True
        '
        'Command10
        '
        Me.Command10.Location = New System.Drawing.Point(362, 58)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(84, 23)
        Me.Command10.TabIndex = 24
        Me.Command10.Text = "محاسبه"
        Me.Command10.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(448, 58)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(84, 23)
        Me.Button5.TabIndex = 25
        Me.Button5.Text = "Draw"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(8, 136)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(240, 150)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 26
        Me.PictureBox3.TabStop = False
        '
        'List4
        '
        Me.List4.Location = New System.Drawing.Point(256, 136)
        Me.List4.Name = "List4"
        Me.List4.Size = New System.Drawing.Size(276, 150)
        Me.List4.TabIndex = 27
        '
        'Command15
        '
        Me.Command15.Location = New System.Drawing.Point(8, 294)
        Me.Command15.Name = "Command15"
        Me.Command15.Size = New System.Drawing.Size(70, 25)
        Me.Command15.TabIndex = 28
        Me.Command15.Text = "نمايش نتايج"
        Me.Command15.UseVisualStyleBackColor = True
        '
        'Command22t
        '
        Me.Command22t.Location = New System.Drawing.Point(83, 294)
        Me.Command22t.Name = "Command22t"
        Me.Command22t.Size = New System.Drawing.Size(70, 25)
        Me.Command22t.TabIndex = 29
        Me.Command22t.Text = "New "
        Me.Command22t.UseVisualStyleBackColor = True
        '
        'Command2t
        '
        Me.Command2t.Location = New System.Drawing.Point(158, 294)
        Me.Command2t.Name = "Command2t"
        Me.Command2t.Size = New System.Drawing.Size(70, 25)
        Me.Command2t.TabIndex = 30
        Me.Command2t.Text = "Save "
        Me.Command2t.UseVisualStyleBackColor = True
        '
        'Command33t
        '
        Me.Command33t.Location = New System.Drawing.Point(233, 294)
        Me.Command33t.Name = "Command33t"
        Me.Command33t.Size = New System.Drawing.Size(70, 25)
        Me.Command33t.TabIndex = 31
        Me.Command33t.Text = "Edit data"
        Me.Command33t.UseVisualStyleBackColor = True
        '
        'Command99t
        '
        Me.Command99t.Location = New System.Drawing.Point(308, 294)
        Me.Command99t.Name = "Command99t"
        Me.Command99t.Size = New System.Drawing.Size(70, 25)
        Me.Command99t.TabIndex = 32
        Me.Command99t.Text = "Delete"
        Me.Command99t.UseVisualStyleBackColor = True
        '
        'Command66t
        '
        Me.Command66t.Location = New System.Drawing.Point(383, 294)
        Me.Command66t.Name = "Command66t"
        Me.Command66t.Size = New System.Drawing.Size(70, 25)
        Me.Command66t.TabIndex = 33
        Me.Command66t.Text = "All"
        Me.Command66t.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(458, 294)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 25)
        Me.Button7.TabIndex = 34
        Me.Button7.Text = "خروج"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 388)
        Me.Controls.Add(Me.chdraw)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Label3)
        Me.MaximizeBox = False
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "قوس سه مرکزی"
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
