<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.t9 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.t9b = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.t9c = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.t9f = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t9h = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.t1 = New System.Windows.Forms.TextBox
        Me.t3 = New System.Windows.Forms.TextBox
        Me.t4 = New System.Windows.Forms.TextBox
        Me.t7 = New System.Windows.Forms.TextBox
        Me.t11 = New System.Windows.Forms.TextBox
        Me.t14 = New System.Windows.Forms.TextBox
        Me.t16 = New System.Windows.Forms.TextBox
        Me.t17 = New System.Windows.Forms.TextBox
        Me.t18 = New System.Windows.Forms.TextBox
        Me.t19 = New System.Windows.Forms.TextBox
        Me.t5 = New System.Windows.Forms.TextBox
        Me.t6 = New System.Windows.Forms.TextBox
        Me.t12 = New System.Windows.Forms.TextBox
        Me.t13 = New System.Windows.Forms.TextBox
        Me.t8 = New System.Windows.Forms.TextBox
        Me.t10 = New System.Windows.Forms.TextBox
        Me.t5b = New System.Windows.Forms.TextBox
        Me.t6b = New System.Windows.Forms.TextBox
        Me.t12b = New System.Windows.Forms.TextBox
        Me.t13b = New System.Windows.Forms.TextBox
        Me.t8b = New System.Windows.Forms.TextBox
        Me.t10b = New System.Windows.Forms.TextBox
        Me.t5c = New System.Windows.Forms.TextBox
        Me.t6c = New System.Windows.Forms.TextBox
        Me.t12c = New System.Windows.Forms.TextBox
        Me.t13c = New System.Windows.Forms.TextBox
        Me.t8c = New System.Windows.Forms.TextBox
        Me.t10c = New System.Windows.Forms.TextBox
        Me.t5f = New System.Windows.Forms.TextBox
        Me.t6f = New System.Windows.Forms.TextBox
        Me.t12f = New System.Windows.Forms.TextBox
        Me.t13f = New System.Windows.Forms.TextBox
        Me.t8f = New System.Windows.Forms.TextBox
        Me.t10f = New System.Windows.Forms.TextBox
        Me.t5h = New System.Windows.Forms.TextBox
        Me.t6h = New System.Windows.Forms.TextBox
        Me.t12h = New System.Windows.Forms.TextBox
        Me.t13h = New System.Windows.Forms.TextBox
        Me.t8h = New System.Windows.Forms.TextBox
        Me.t10h = New System.Windows.Forms.TextBox
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(20, 12)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(90, 20)
        Me.txt1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(116, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "عمق نسبی z/a"
        '
        'txt2
        '
        Me.txt2.Location = New System.Drawing.Point(20, 38)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(90, 20)
        Me.txt2.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(116, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "فاصله نسبی از محور r/a"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.t9)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.t9b)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.t9c)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.t9f)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.t9h)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Location = New System.Drawing.Point(12, 70)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(250, 160)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ضرایب تأثیر"
        '
        't9
        '
        Me.t9.Location = New System.Drawing.Point(8, 20)
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(90, 20)
        Me.t9.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(104, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "A"
        '
        't9b
        '
        Me.t9b.Location = New System.Drawing.Point(8, 46)
        Me.t9b.Name = "t9b"
        Me.t9b.ReadOnly = True
        Me.t9b.Size = New System.Drawing.Size(90, 20)
        Me.t9b.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(104, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "B"
        '
        't9c
        '
        Me.t9c.Location = New System.Drawing.Point(8, 72)
        Me.t9c.Name = "t9c"
        Me.t9c.ReadOnly = True
        Me.t9c.Size = New System.Drawing.Size(90, 20)
        Me.t9c.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(104, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "C"
        '
        't9f
        '
        Me.t9f.Location = New System.Drawing.Point(8, 98)
        Me.t9f.Name = "t9f"
        Me.t9f.ReadOnly = True
        Me.t9f.Size = New System.Drawing.Size(90, 20)
        Me.t9f.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(104, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "F"
        '
        't9h
        '
        Me.t9h.Location = New System.Drawing.Point(8, 124)
        Me.t9h.Name = "t9h"
        Me.t9h.ReadOnly = True
        Me.t9h.Size = New System.Drawing.Size(90, 20)
        Me.t9h.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(104, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "H"
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(20, 240)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(75, 23)
        Me.Command1.TabIndex = 15
        Me.Command1.Text = "محاسبه"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(101, 240)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(75, 23)
        Me.Command2.TabIndex = 16
        Me.Command2.Text = "خروج"
        Me.Command2.UseVisualStyleBackColor = True
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(0, 0)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(20, 20)
        Me.t1.TabIndex = 17
        Me.t1.Visible = False
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(0, 0)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(20, 20)
        Me.t3.TabIndex = 18
        Me.t3.Visible = False
        '
        't4
        '
        Me.t4.Location = New System.Drawing.Point(0, 0)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(20, 20)
        Me.t4.TabIndex = 19
        Me.t4.Visible = False
        '
        't7
        '
        Me.t7.Location = New System.Drawing.Point(0, 0)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(20, 20)
        Me.t7.TabIndex = 20
        Me.t7.Visible = False
        '
        't11
        '
        Me.t11.Location = New System.Drawing.Point(0, 0)
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(20, 20)
        Me.t11.TabIndex = 21
        Me.t11.Visible = False
        '
        't14
        '
        Me.t14.Location = New System.Drawing.Point(0, 0)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(20, 20)
        Me.t14.TabIndex = 22
        Me.t14.Visible = False
        '
        't16
        '
        Me.t16.Location = New System.Drawing.Point(0, 0)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(20, 20)
        Me.t16.TabIndex = 23
        Me.t16.Visible = False
        '
        't17
        '
        Me.t17.Location = New System.Drawing.Point(0, 0)
        Me.t17.Name = "t17"
        Me.t17.Size = New System.Drawing.Size(20, 20)
        Me.t17.TabIndex = 24
        Me.t17.Visible = False
        '
        't18
        '
        Me.t18.Location = New System.Drawing.Point(0, 0)
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(20, 20)
        Me.t18.TabIndex = 25
        Me.t18.Visible = False
        '
        't19
        '
        Me.t19.Location = New System.Drawing.Point(0, 0)
        Me.t19.Name = "t19"
        Me.t19.Size = New System.Drawing.Size(20, 20)
        Me.t19.TabIndex = 26
        Me.t19.Visible = False
        '
        't5
        '
        Me.t5.Location = New System.Drawing.Point(0, 0)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(20, 20)
        Me.t5.TabIndex = 27
        Me.t5.Visible = False
        '
        't6
        '
        Me.t6.Location = New System.Drawing.Point(0, 0)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(20, 20)
        Me.t6.TabIndex = 28
        Me.t6.Visible = False
        '
        't12
        '
        Me.t12.Location = New System.Drawing.Point(0, 0)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(20, 20)
        Me.t12.TabIndex = 29
        Me.t12.Visible = False
        '
        't13
        '
        Me.t13.Location = New System.Drawing.Point(0, 0)
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(20, 20)
        Me.t13.TabIndex = 30
        Me.t13.Visible = False
        '
        't8
        '
        Me.t8.Location = New System.Drawing.Point(0, 0)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(20, 20)
        Me.t8.TabIndex = 31
        Me.t8.Visible = False
        '
        't10
        '
        Me.t10.Location = New System.Drawing.Point(0, 0)
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(20, 20)
        Me.t10.TabIndex = 32
        Me.t10.Visible = False
        '
        't5b
        '
        Me.t5b.Location = New System.Drawing.Point(0, 0)
        Me.t5b.Name = "t5b"
        Me.t5b.Size = New System.Drawing.Size(20, 20)
        Me.t5b.TabIndex = 33
        Me.t5b.Visible = False
        '
        't6b
        '
        Me.t6b.Location = New System.Drawing.Point(0, 0)
        Me.t6b.Name = "t6b"
        Me.t6b.Size = New System.Drawing.Size(20, 20)
        Me.t6b.TabIndex = 34
        Me.t6b.Visible = False
        '
        't12b
        '
        Me.t12b.Location = New System.Drawing.Point(0, 0)
        Me.t12b.Name = "t12b"
        Me.t12b.Size = New System.Drawing.Size(20, 20)
        Me.t12b.TabIndex = 35
        Me.t12b.Visible = False
        '
        't13b
        '
        Me.t13b.Location = New System.Drawing.Point(0, 0)
        Me.t13b.Name = "t13b"
        Me.t13b.Size = New System.Drawing.Size(20, 20)
        Me.t13b.TabIndex = 36
        Me.t13b.Visible = False
        '
        't8b
        '
        Me.t8b.Location = New System.Drawing.Point(0, 0)
        Me.t8b.Name = "t8b"
        Me.t8b.Size = New System.Drawing.Size(20, 20)
        Me.t8b.TabIndex = 37
        Me.t8b.Visible = False
        '
        't10b
        '
        Me.t10b.Location = New System.Drawing.Point(0, 0)
        Me.t10b.Name = "t10b"
        Me.t10b.Size = New System.Drawing.Size(20, 20)
        Me.t10b.TabIndex = 38
        Me.t10b.Visible = False
        '
        't5c
        '
        Me.t5c.Location = New System.Drawing.Point(0, 0)
        Me.t5c.Name = "t5c"
        Me.t5c.Size = New System.Drawing.Size(20, 20)
        Me.t5c.TabIndex = 39
        Me.t5c.Visible = False
        '
        't6c
        '
        Me.t6c.Location = New System.Drawing.Point(0, 0)
        Me.t6c.Name = "t6c"
        Me.t6c.Size = New System.Drawing.Size(20, 20)
        Me.t6c.TabIndex = 40
        Me.t6c.Visible = False
        '
        't12c
        '
        Me.t12c.Location = New System.Drawing.Point(0, 0)
        Me.t12c.Name = "t12c"
        Me.t12c.Size = New System.Drawing.Size(20, 20)
        Me.t12c.TabIndex = 41
        Me.t12c.Visible = False
        '
        't13c
        '
        Me.t13c.Location = New System.Drawing.Point(0, 0)
        Me.t13c.Name = "t13c"
        Me.t13c.Size = New System.Drawing.Size(20, 20)
        Me.t13c.TabIndex = 42
        Me.t13c.Visible = False
        '
        't8c
        '
        Me.t8c.Location = New System.Drawing.Point(0, 0)
        Me.t8c.Name = "t8c"
        Me.t8c.Size = New System.Drawing.Size(20, 20)
        Me.t8c.TabIndex = 43
        Me.t8c.Visible = False
        '
        't10c
        '
        Me.t10c.Location = New System.Drawing.Point(0, 0)
        Me.t10c.Name = "t10c"
        Me.t10c.Size = New System.Drawing.Size(20, 20)
        Me.t10c.TabIndex = 44
        Me.t10c.Visible = False
        '
        't5f
        '
        Me.t5f.Location = New System.Drawing.Point(0, 0)
        Me.t5f.Name = "t5f"
        Me.t5f.Size = New System.Drawing.Size(20, 20)
        Me.t5f.TabIndex = 45
        Me.t5f.Visible = False
        '
        't6f
        '
        Me.t6f.Location = New System.Drawing.Point(0, 0)
        Me.t6f.Name = "t6f"
        Me.t6f.Size = New System.Drawing.Size(20, 20)
        Me.t6f.TabIndex = 46
        Me.t6f.Visible = False
        '
        't12f
        '
        Me.t12f.Location = New System.Drawing.Point(0, 0)
        Me.t12f.Name = "t12f"
        Me.t12f.Size = New System.Drawing.Size(20, 20)
        Me.t12f.TabIndex = 47
        Me.t12f.Visible = False
        '
        't13f
        '
        Me.t13f.Location = New System.Drawing.Point(0, 0)
        Me.t13f.Name = "t13f"
        Me.t13f.Size = New System.Drawing.Size(20, 20)
        Me.t13f.TabIndex = 48
        Me.t13f.Visible = False
        '
        't8f
        '
        Me.t8f.Location = New System.Drawing.Point(0, 0)
        Me.t8f.Name = "t8f"
        Me.t8f.Size = New System.Drawing.Size(20, 20)
        Me.t8f.TabIndex = 49
        Me.t8f.Visible = False
        '
        't10f
        '
        Me.t10f.Location = New System.Drawing.Point(0, 0)
        Me.t10f.Name = "t10f"
        Me.t10f.Size = New System.Drawing.Size(20, 20)
        Me.t10f.TabIndex = 50
        Me.t10f.Visible = False
        '
        't5h
        '
        Me.t5h.Location = New System.Drawing.Point(0, 0)
        Me.t5h.Name = "t5h"
        Me.t5h.Size = New System.Drawing.Size(20, 20)
        Me.t5h.TabIndex = 51
        Me.t5h.Visible = False
        '
        't6h
        '
        Me.t6h.Location = New System.Drawing.Point(0, 0)
        Me.t6h.Name = "t6h"
        Me.t6h.Size = New System.Drawing.Size(20, 20)
        Me.t6h.TabIndex = 52
        Me.t6h.Visible = False
        '
        't12h
        '
        Me.t12h.Location = New System.Drawing.Point(0, 0)
        Me.t12h.Name = "t12h"
        Me.t12h.Size = New System.Drawing.Size(20, 20)
        Me.t12h.TabIndex = 53
        Me.t12h.Visible = False
        '
        't13h
        '
        Me.t13h.Location = New System.Drawing.Point(0, 0)
        Me.t13h.Name = "t13h"
        Me.t13h.Size = New System.Drawing.Size(20, 20)
        Me.t13h.TabIndex = 54
        Me.t13h.Visible = False
        '
        't8h
        '
        Me.t8h.Location = New System.Drawing.Point(0, 0)
        Me.t8h.Name = "t8h"
        Me.t8h.Size = New System.Drawing.Size(20, 20)
        Me.t8h.TabIndex = 55
        Me.t8h.Visible = False
        '
        't10h
        '
        Me.t10h.Location = New System.Drawing.Point(0, 0)
        Me.t10h.Name = "t10h"
        Me.t10h.Size = New System.Drawing.Size(20, 20)
        Me.t10h.TabIndex = 56
        Me.t10h.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 276)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.t1)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.t4)
        Me.Controls.Add(Me.t7)
        Me.Controls.Add(Me.t11)
        Me.Controls.Add(Me.t14)
        Me.Controls.Add(Me.t16)
        Me.Controls.Add(Me.t17)
        Me.Controls.Add(Me.t18)
        Me.Controls.Add(Me.t19)
        Me.Controls.Add(Me.t5)
        Me.Controls.Add(Me.t6)
        Me.Controls.Add(Me.t12)
        Me.Controls.Add(Me.t13)
        Me.Controls.Add(Me.t8)
        Me.Controls.Add(Me.t10)
        Me.Controls.Add(Me.t5b)
        Me.Controls.Add(Me.t6b)
        Me.Controls.Add(Me.t12b)
        Me.Controls.Add(Me.t13b)
        Me.Controls.Add(Me.t8b)
        Me.Controls.Add(Me.t10b)
        Me.Controls.Add(Me.t5c)
        Me.Controls.Add(Me.t6c)
        Me.Controls.Add(Me.t12c)
        Me.Controls.Add(Me.t13c)
        Me.Controls.Add(Me.t8c)
        Me.Controls.Add(Me.t10c)
        Me.Controls.Add(Me.t5f)
        Me.Controls.Add(Me.t6f)
        Me.Controls.Add(Me.t12f)
        Me.Controls.Add(Me.t13f)
        Me.Controls.Add(Me.t8f)
        Me.Controls.Add(Me.t10f)
        Me.Controls.Add(Me.t5h)
        Me.Controls.Add(Me.t6h)
        Me.Controls.Add(Me.t12h)
        Me.Controls.Add(Me.t13h)
        Me.Controls.Add(Me.t8h)
        Me.Controls.Add(Me.t10h)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "تئوری یک لایه"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t9b As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t9c As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t9f As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t9h As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents t11 As System.Windows.Forms.TextBox
    Friend WithEvents t14 As System.Windows.Forms.TextBox
    Friend WithEvents t16 As System.Windows.Forms.TextBox
    Friend WithEvents t17 As System.Windows.Forms.TextBox
    Friend WithEvents t18 As System.Windows.Forms.TextBox
    Friend WithEvents t19 As System.Windows.Forms.TextBox
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents t12 As System.Windows.Forms.TextBox
    Friend WithEvents t13 As System.Windows.Forms.TextBox
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents t10 As System.Windows.Forms.TextBox
    Friend WithEvents t5b As System.Windows.Forms.TextBox
    Friend WithEvents t6b As System.Windows.Forms.TextBox
    Friend WithEvents t12b As System.Windows.Forms.TextBox
    Friend WithEvents t13b As System.Windows.Forms.TextBox
    Friend WithEvents t8b As System.Windows.Forms.TextBox
    Friend WithEvents t10b As System.Windows.Forms.TextBox
    Friend WithEvents t5c As System.Windows.Forms.TextBox
    Friend WithEvents t6c As System.Windows.Forms.TextBox
    Friend WithEvents t12c As System.Windows.Forms.TextBox
    Friend WithEvents t13c As System.Windows.Forms.TextBox
    Friend WithEvents t8c As System.Windows.Forms.TextBox
    Friend WithEvents t10c As System.Windows.Forms.TextBox
    Friend WithEvents t5f As System.Windows.Forms.TextBox
    Friend WithEvents t6f As System.Windows.Forms.TextBox
    Friend WithEvents t12f As System.Windows.Forms.TextBox
    Friend WithEvents t13f As System.Windows.Forms.TextBox
    Friend WithEvents t8f As System.Windows.Forms.TextBox
    Friend WithEvents t10f As System.Windows.Forms.TextBox
    Friend WithEvents t5h As System.Windows.Forms.TextBox
    Friend WithEvents t6h As System.Windows.Forms.TextBox
    Friend WithEvents t12h As System.Windows.Forms.TextBox
    Friend WithEvents t13h As System.Windows.Forms.TextBox
    Friend WithEvents t8h As System.Windows.Forms.TextBox
    Friend WithEvents t10h As System.Windows.Forms.TextBox
End Class
