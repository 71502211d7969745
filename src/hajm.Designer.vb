<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hajm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt2nn = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.tmasir1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.t4 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.t5 = New System.Windows.Forms.TextBox()
        Me.t6 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.t7 = New System.Windows.Forms.TextBox()
        Me.t8 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.t9 = New System.Windows.Forms.TextBox()
        Me.t10 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.t11 = New System.Windows.Forms.TextBox()
        Me.t12 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.t13 = New System.Windows.Forms.TextBox()
        Me.t14 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.t15 = New System.Windows.Forms.TextBox()
        Me.t16 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tt1 = New System.Windows.Forms.TextBox()
        Me.tt2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tt3 = New System.Windows.Forms.TextBox()
        Me.tt4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tt5 = New System.Windows.Forms.TextBox()
        Me.tt6 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tt7 = New System.Windows.Forms.TextBox()
        Me.tt8 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tt9 = New System.Windows.Forms.TextBox()
        Me.tt10 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tt11 = New System.Windows.Forms.TextBox()
        Me.tt12 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tt13 = New System.Windows.Forms.TextBox()
        Me.tt14 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tt15 = New System.Windows.Forms.TextBox()
        Me.tt16 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txttype = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtfill = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtcut = New System.Windows.Forms.TextBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.c1 = New System.Windows.Forms.Button()
        Me.c2 = New System.Windows.Forms.Button()
        Me.c3 = New System.Windows.Forms.Button()
        Me.c4 = New System.Windows.Forms.Button()
        Me.c5 = New System.Windows.Forms.Button()
        Me.c6 = New System.Windows.Forms.Button()
        Me.c7 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره مقطع"
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(104, 12)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(60, 21)
        Me.txt1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(172, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "کیلومتر"
        '
        'txt2
        '
        Me.txt2.Location = New System.Drawing.Point(264, 12)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(60, 21)
        Me.txt2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(332, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "متر"
        '
        'txt3
        '
        Me.txt3.Location = New System.Drawing.Point(424, 12)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(60, 21)
        Me.txt3.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(492, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "فاصله از مبدا"
        '
        'txt2nn
        '
        Me.txt2nn.Location = New System.Drawing.Point(584, 12)
        Me.txt2nn.Name = "txt2nn"
        Me.txt2nn.Size = New System.Drawing.Size(60, 21)
        Me.txt2nn.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "ارتفاع پروژه"
        '
        'txt4
        '
        Me.txt4.Location = New System.Drawing.Point(104, 39)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(60, 21)
        Me.txt4.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(172, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "ارتفاع زمین"
        '
        'txt5
        '
        Me.txt5.Location = New System.Drawing.Point(264, 39)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(60, 21)
        Me.txt5.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(332, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "تعداد نقاط چپ"
        '
        'txt6
        '
        Me.txt6.Location = New System.Drawing.Point(424, 39)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(60, 21)
        Me.txt6.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(492, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "تعداد نقاط راست"
        '
        'txt7
        '
        Me.txt7.Location = New System.Drawing.Point(584, 39)
        Me.txt7.Name = "txt7"
        Me.txt7.Size = New System.Drawing.Size(60, 21)
        Me.txt7.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "مقطع"
        '
        'Combo1
        '
        Me.Combo1.Location = New System.Drawing.Point(104, 66)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(60, 21)
        Me.Combo1.TabIndex = 17
        '
        'tmasir1
        '
        Me.tmasir1.Location = New System.Drawing.Point(172, 66)
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.Visible = False
        Me.tmasir1.Size = New System.Drawing.Size(60, 21)
        Me.tmasir1.TabIndex = 18
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.t1)
        Me.GroupBox1.Controls.Add(Me.t2)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.t3)
        Me.GroupBox1.Controls.Add(Me.t4)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.t5)
        Me.GroupBox1.Controls.Add(Me.t6)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.t7)
        Me.GroupBox1.Controls.Add(Me.t8)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.t9)
        Me.GroupBox1.Controls.Add(Me.t10)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.t11)
        Me.GroupBox1.Controls.Add(Me.t12)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.t13)
        Me.GroupBox1.Controls.Add(Me.t14)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.t15)
        Me.GroupBox1.Controls.Add(Me.t16)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(310, 240)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نقاط زمین سمت چپ"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "فاصله"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(160, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "ارتفاع"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "1"
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(40, 38)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(110, 21)
        Me.t1.TabIndex = 23
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(160, 38)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(110, 21)
        Me.t2.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "2"
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(40, 62)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(110, 21)
        Me.t3.TabIndex = 26
        '
        't4
        '
        Me.t4.Location = New System.Drawing.Point(160, 62)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(110, 21)
        Me.t4.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "3"
        '
        't5
        '
        Me.t5.Location = New System.Drawing.Point(40, 86)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(110, 21)
        Me.t5.TabIndex = 29
        '
        't6
        '
        Me.t6.Location = New System.Drawing.Point(160, 86)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(110, 21)
        Me.t6.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "4"
        '
        't7
        '
        Me.t7.Location = New System.Drawing.Point(40, 110)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(110, 21)
        Me.t7.TabIndex = 32
        '
        't8
        '
        Me.t8.Location = New System.Drawing.Point(160, 110)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(110, 21)
        Me.t8.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "5"
        '
        't9
        '
        Me.t9.Location = New System.Drawing.Point(40, 134)
        Me.t9.Name = "t9"
        Me.t9.Size = New System.Drawing.Size(110, 21)
        Me.t9.TabIndex = 35
        '
        't10
        '
        Me.t10.Location = New System.Drawing.Point(160, 134)
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(110, 21)
        Me.t10.TabIndex = 36
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 161)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "6"
        '
        't11
        '
        Me.t11.Location = New System.Drawing.Point(40, 158)
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(110, 21)
        Me.t11.TabIndex = 38
        '
        't12
        '
        Me.t12.Location = New System.Drawing.Point(160, 158)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(110, 21)
        Me.t12.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 185)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "7"
        '
        't13
        '
        Me.t13.Location = New System.Drawing.Point(40, 182)
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(110, 21)
        Me.t13.TabIndex = 41
        '
        't14
        '
        Me.t14.Location = New System.Drawing.Point(160, 182)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(110, 21)
        Me.t14.TabIndex = 42
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 209)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "8"
        '
        't15
        '
        Me.t15.Location = New System.Drawing.Point(40, 206)
        Me.t15.Name = "t15"
        Me.t15.Size = New System.Drawing.Size(110, 21)
        Me.t15.TabIndex = 44
        '
        't16
        '
        Me.t16.Location = New System.Drawing.Point(160, 206)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(110, 21)
        Me.t16.TabIndex = 45
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.tt1)
        Me.GroupBox2.Controls.Add(Me.tt2)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.tt3)
        Me.GroupBox2.Controls.Add(Me.tt4)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.tt5)
        Me.GroupBox2.Controls.Add(Me.tt6)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.tt7)
        Me.GroupBox2.Controls.Add(Me.tt8)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.tt9)
        Me.GroupBox2.Controls.Add(Me.tt10)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.tt11)
        Me.GroupBox2.Controls.Add(Me.tt12)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.tt13)
        Me.GroupBox2.Controls.Add(Me.tt14)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.tt15)
        Me.GroupBox2.Controls.Add(Me.tt16)
        Me.GroupBox2.Location = New System.Drawing.Point(332, 100)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(310, 240)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "نقاط زمین سمت راست"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(40, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 13)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "فاصله"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(160, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 13)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "ارتفاع"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(12, 13)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "1"
        '
        'tt1
        '
        Me.tt1.Location = New System.Drawing.Point(40, 38)
        Me.tt1.Name = "tt1"
        Me.tt1.Size = New System.Drawing.Size(110, 21)
        Me.tt1.TabIndex = 50
        '
        'tt2
        '
        Me.tt2.Location = New System.Drawing.Point(160, 38)
        Me.tt2.Name = "tt2"
        Me.tt2.Size = New System.Drawing.Size(110, 21)
        Me.tt2.TabIndex = 51
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 13)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "2"
        '
        'tt3
        '
        Me.tt3.Location = New System.Drawing.Point(40, 62)
        Me.tt3.Name = "tt3"
        Me.tt3.Size = New System.Drawing.Size(110, 21)
        Me.tt3.TabIndex = 53
        '
        'tt4
        '
        Me.tt4.Location = New System.Drawing.Point(160, 62)
        Me.tt4.Name = "tt4"
        Me.tt4.Size = New System.Drawing.Size(110, 21)
        Me.tt4.TabIndex = 54
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 13)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "3"
        '
        'tt5
        '
        Me.tt5.Location = New System.Drawing.Point(40, 86)
        Me.tt5.Name = "tt5"
        Me.tt5.Size = New System.Drawing.Size(110, 21)
        Me.tt5.TabIndex = 56
        '
        'tt6
        '
        Me.tt6.Location = New System.Drawing.Point(160, 86)
        Me.tt6.Name = "tt6"
        Me.tt6.Size = New System.Drawing.Size(110, 21)
        Me.tt6.TabIndex = 57
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 113)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 13)
        Me.Label25.TabIndex = 58
        Me.Label25.Text = "4"
        '
        'tt7
        '
        Me.tt7.Location = New System.Drawing.Point(40, 110)
        Me.tt7.Name = "tt7"
        Me.tt7.Size = New System.Drawing.Size(110, 21)
        Me.tt7.TabIndex = 59
        '
        'tt8
        '
        Me.tt8.Location = New System.Drawing.Point(160, 110)
        Me.tt8.Name = "tt8"
        Me.tt8.Size = New System.Drawing.Size(110, 21)
        Me.tt8.TabIndex = 60
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 137)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 13)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "5"
        '
        'tt9
        '
        Me.tt9.Location = New System.Drawing.Point(40, 134)
        Me.tt9.Name = "tt9"
        Me.tt9.Size = New System.Drawing.Size(110, 21)
        Me.tt9.TabIndex = 62
        '
        'tt10
        '
        Me.tt10.Location = New System.Drawing.Point(160, 134)
        Me.tt10.Name = "tt10"
        Me.tt10.Size = New System.Drawing.Size(110, 21)
        Me.tt10.TabIndex = 63
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 161)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(12, 13)
        Me.Label27.TabIndex = 64
        Me.Label27.Text = "6"
        '
        'tt11
        '
        Me.tt11.Location = New System.Drawing.Point(40, 158)
        Me.tt11.Name = "tt11"
        Me.tt11.Size = New System.Drawing.Size(110, 21)
        Me.tt11.TabIndex = 65
        '
        'tt12
        '
        Me.tt12.Location = New System.Drawing.Point(160, 158)
        Me.tt12.Name = "tt12"
        Me.tt12.Size = New System.Drawing.Size(110, 21)
        Me.tt12.TabIndex = 66
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 185)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 13)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "7"
        '
        'tt13
        '
        Me.tt13.Location = New System.Drawing.Point(40, 182)
        Me.tt13.Name = "tt13"
        Me.tt13.Size = New System.Drawing.Size(110, 21)
        Me.tt13.TabIndex = 68
        '
        'tt14
        '
        Me.tt14.Location = New System.Drawing.Point(160, 182)
        Me.tt14.Name = "tt14"
        Me.tt14.Size = New System.Drawing.Size(110, 21)
        Me.tt14.TabIndex = 69
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(12, 209)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 13)
        Me.Label29.TabIndex = 70
        Me.Label29.Text = "8"
        '
        'tt15
        '
        Me.tt15.Location = New System.Drawing.Point(40, 206)
        Me.tt15.Name = "tt15"
        Me.tt15.Size = New System.Drawing.Size(110, 21)
        Me.tt15.TabIndex = 71
        '
        'tt16
        '
        Me.tt16.Location = New System.Drawing.Point(160, 206)
        Me.tt16.Name = "tt16"
        Me.tt16.Size = New System.Drawing.Size(110, 21)
        Me.tt16.TabIndex = 72
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 353)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 13)
        Me.Label30.TabIndex = 73
        Me.Label30.Text = "نوع مقطع"
        '
        'txttype
        '
        Me.txttype.Location = New System.Drawing.Point(104, 350)
        Me.txttype.Name = "txttype"
        Me.txttype.ReadOnly = True
        Me.txttype.Size = New System.Drawing.Size(60, 21)
        Me.txttype.TabIndex = 74
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(172, 353)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 13)
        Me.Label31.TabIndex = 75
        Me.Label31.Text = "سطح خاکریزی"
        '
        'txtfill
        '
        Me.txtfill.Location = New System.Drawing.Point(264, 350)
        Me.txtfill.Name = "txtfill"
        Me.txtfill.ReadOnly = True
        Me.txtfill.Size = New System.Drawing.Size(60, 21)
        Me.txtfill.TabIndex = 76
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(332, 353)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 13)
        Me.Label32.TabIndex = 77
        Me.Label32.Text = "سطح خاکبرداری"
        '
        'txtcut
        '
        Me.txtcut.Location = New System.Drawing.Point(424, 350)
        Me.txtcut.Name = "txtcut"
        Me.txtcut.ReadOnly = True
        Me.txtcut.Size = New System.Drawing.Size(60, 21)
        Me.txtcut.TabIndex = 78
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(652, 106)
        Me.List1.Name = "List1"
        Me.List1.FormattingEnabled = True
        Me.List1.Size = New System.Drawing.Size(136, 238)
        Me.List1.TabIndex = 79
        '
        'c1
        '
        Me.c1.Location = New System.Drawing.Point(12, 384)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(105, 36)
        Me.c1.TabIndex = 80
        Me.c1.Text = "معرفی سطح راه"
        Me.c1.UseVisualStyleBackColor = True
        '
        'c2
        '
        Me.c2.Location = New System.Drawing.Point(123, 384)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(105, 36)
        Me.c2.TabIndex = 81
        Me.c2.Text = "محاسبه سطح عملیات خاکی"
        Me.c2.UseVisualStyleBackColor = True
        '
        'c3
        '
        Me.c3.Location = New System.Drawing.Point(234, 384)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(105, 36)
        Me.c3.TabIndex = 82
        Me.c3.Text = "ترسیم مقطع عرضی"
        Me.c3.UseVisualStyleBackColor = True
        '
        'c4
        '
        Me.c4.Location = New System.Drawing.Point(345, 384)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(105, 36)
        Me.c4.TabIndex = 83
        Me.c4.Text = "ترسیم پروفیل طولی"
        Me.c4.UseVisualStyleBackColor = True
        '
        'c5
        '
        Me.c5.Location = New System.Drawing.Point(456, 384)
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(105, 36)
        Me.c5.TabIndex = 84
        Me.c5.Text = "معرفی خط پروژه"
        Me.c5.UseVisualStyleBackColor = True
        '
        'c6
        '
        Me.c6.Location = New System.Drawing.Point(567, 384)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(105, 36)
        Me.c6.TabIndex = 85
        Me.c6.Text = "ترسیم خط پروژه"
        Me.c6.UseVisualStyleBackColor = True
        '
        'c7
        '
        Me.c7.Location = New System.Drawing.Point(678, 384)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(105, 36)
        Me.c7.TabIndex = 86
        Me.c7.Text = "کل حجم عملیات خاکی پروژه"
        Me.c7.UseVisualStyleBackColor = True
        '
        'hajm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 432)
        Me.Controls.Add(Me.c7)
        Me.Controls.Add(Me.c6)
        Me.Controls.Add(Me.c5)
        Me.Controls.Add(Me.c4)
        Me.Controls.Add(Me.c3)
        Me.Controls.Add(Me.c2)
        Me.Controls.Add(Me.c1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.txtcut)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtfill)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txttype)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tmasir1)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt2nn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "hajm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "عملیات خاکی"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt2nn As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents tmasir1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents t10 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents t11 As System.Windows.Forms.TextBox
    Friend WithEvents t12 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents t13 As System.Windows.Forms.TextBox
    Friend WithEvents t14 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents t15 As System.Windows.Forms.TextBox
    Friend WithEvents t16 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tt1 As System.Windows.Forms.TextBox
    Friend WithEvents tt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tt3 As System.Windows.Forms.TextBox
    Friend WithEvents tt4 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tt5 As System.Windows.Forms.TextBox
    Friend WithEvents tt6 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tt7 As System.Windows.Forms.TextBox
    Friend WithEvents tt8 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tt9 As System.Windows.Forms.TextBox
    Friend WithEvents tt10 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tt11 As System.Windows.Forms.TextBox
    Friend WithEvents tt12 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tt13 As System.Windows.Forms.TextBox
    Friend WithEvents tt14 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tt15 As System.Windows.Forms.TextBox
    Friend WithEvents tt16 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txttype As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtfill As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtcut As System.Windows.Forms.TextBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents c1 As System.Windows.Forms.Button
    Friend WithEvents c2 As System.Windows.Forms.Button
    Friend WithEvents c3 As System.Windows.Forms.Button
    Friend WithEvents c4 As System.Windows.Forms.Button
    Friend WithEvents c5 As System.Windows.Forms.Button
    Friend WithEvents c6 As System.Windows.Forms.Button
    Friend WithEvents c7 As System.Windows.Forms.Button
End Class
