<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class masahat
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tx1 = New System.Windows.Forms.TextBox()
        Me.ty1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tx2 = New System.Windows.Forms.TextBox()
        Me.ty2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tx3 = New System.Windows.Forms.TextBox()
        Me.ty3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tx4 = New System.Windows.Forms.TextBox()
        Me.ty4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tx5 = New System.Windows.Forms.TextBox()
        Me.ty5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tx6 = New System.Windows.Forms.TextBox()
        Me.ty6 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tx7 = New System.Windows.Forms.TextBox()
        Me.ty7 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tx8 = New System.Windows.Forms.TextBox()
        Me.ty8 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tx9 = New System.Windows.Forms.TextBox()
        Me.ty9 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tx10 = New System.Windows.Forms.TextBox()
        Me.ty10 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tx11 = New System.Windows.Forms.TextBox()
        Me.ty11 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tx12 = New System.Windows.Forms.TextBox()
        Me.ty12 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tx13 = New System.Windows.Forms.TextBox()
        Me.ty13 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tx14 = New System.Windows.Forms.TextBox()
        Me.ty14 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tx15 = New System.Windows.Forms.TextBox()
        Me.ty15 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "x"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(130, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "y"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "1"
        '
        'tx1
        '
        Me.tx1.Location = New System.Drawing.Point(40, 26)
        Me.tx1.Name = "tx1"
        Me.tx1.Size = New System.Drawing.Size(80, 21)
        Me.tx1.TabIndex = 3
        '
        'ty1
        '
        Me.ty1.Location = New System.Drawing.Point(130, 26)
        Me.ty1.Name = "ty1"
        Me.ty1.Size = New System.Drawing.Size(80, 21)
        Me.ty1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "2"
        '
        'tx2
        '
        Me.tx2.Location = New System.Drawing.Point(40, 50)
        Me.tx2.Name = "tx2"
        Me.tx2.Size = New System.Drawing.Size(80, 21)
        Me.tx2.TabIndex = 6
        '
        'ty2
        '
        Me.ty2.Location = New System.Drawing.Point(130, 50)
        Me.ty2.Name = "ty2"
        Me.ty2.Size = New System.Drawing.Size(80, 21)
        Me.ty2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "3"
        '
        'tx3
        '
        Me.tx3.Location = New System.Drawing.Point(40, 74)
        Me.tx3.Name = "tx3"
        Me.tx3.Size = New System.Drawing.Size(80, 21)
        Me.tx3.TabIndex = 9
        '
        'ty3
        '
        Me.ty3.Location = New System.Drawing.Point(130, 74)
        Me.ty3.Name = "ty3"
        Me.ty3.Size = New System.Drawing.Size(80, 21)
        Me.ty3.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "4"
        '
        'tx4
        '
        Me.tx4.Location = New System.Drawing.Point(40, 98)
        Me.tx4.Name = "tx4"
        Me.tx4.Size = New System.Drawing.Size(80, 21)
        Me.tx4.TabIndex = 12
        '
        'ty4
        '
        Me.ty4.Location = New System.Drawing.Point(130, 98)
        Me.ty4.Name = "ty4"
        Me.ty4.Size = New System.Drawing.Size(80, 21)
        Me.ty4.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "5"
        '
        'tx5
        '
        Me.tx5.Location = New System.Drawing.Point(40, 122)
        Me.tx5.Name = "tx5"
        Me.tx5.Size = New System.Drawing.Size(80, 21)
        Me.tx5.TabIndex = 15
        '
        'ty5
        '
        Me.ty5.Location = New System.Drawing.Point(130, 122)
        Me.ty5.Name = "ty5"
        Me.ty5.Size = New System.Drawing.Size(80, 21)
        Me.ty5.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "6"
        '
        'tx6
        '
        Me.tx6.Location = New System.Drawing.Point(40, 146)
        Me.tx6.Name = "tx6"
        Me.tx6.Size = New System.Drawing.Size(80, 21)
        Me.tx6.TabIndex = 18
        '
        'ty6
        '
        Me.ty6.Location = New System.Drawing.Point(130, 146)
        Me.ty6.Name = "ty6"
        Me.ty6.Size = New System.Drawing.Size(80, 21)
        Me.ty6.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 173)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "7"
        '
        'tx7
        '
        Me.tx7.Location = New System.Drawing.Point(40, 170)
        Me.tx7.Name = "tx7"
        Me.tx7.Size = New System.Drawing.Size(80, 21)
        Me.tx7.TabIndex = 21
        '
        'ty7
        '
        Me.ty7.Location = New System.Drawing.Point(130, 170)
        Me.ty7.Name = "ty7"
        Me.ty7.Size = New System.Drawing.Size(80, 21)
        Me.ty7.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 197)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "8"
        '
        'tx8
        '
        Me.tx8.Location = New System.Drawing.Point(40, 194)
        Me.tx8.Name = "tx8"
        Me.tx8.Size = New System.Drawing.Size(80, 21)
        Me.tx8.TabIndex = 24
        '
        'ty8
        '
        Me.ty8.Location = New System.Drawing.Point(130, 194)
        Me.ty8.Name = "ty8"
        Me.ty8.Size = New System.Drawing.Size(80, 21)
        Me.ty8.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 221)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "9"
        '
        'tx9
        '
        Me.tx9.Location = New System.Drawing.Point(40, 218)
        Me.tx9.Name = "tx9"
        Me.tx9.Size = New System.Drawing.Size(80, 21)
        Me.tx9.TabIndex = 27
        '
        'ty9
        '
        Me.ty9.Location = New System.Drawing.Point(130, 218)
        Me.ty9.Name = "ty9"
        Me.ty9.Size = New System.Drawing.Size(80, 21)
        Me.ty9.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 245)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "10"
        '
        'tx10
        '
        Me.tx10.Location = New System.Drawing.Point(40, 242)
        Me.tx10.Name = "tx10"
        Me.tx10.Size = New System.Drawing.Size(80, 21)
        Me.tx10.TabIndex = 30
        '
        'ty10
        '
        Me.ty10.Location = New System.Drawing.Point(130, 242)
        Me.ty10.Name = "ty10"
        Me.ty10.Size = New System.Drawing.Size(80, 21)
        Me.ty10.TabIndex = 31
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "11"
        '
        'tx11
        '
        Me.tx11.Location = New System.Drawing.Point(40, 266)
        Me.tx11.Name = "tx11"
        Me.tx11.Size = New System.Drawing.Size(80, 21)
        Me.tx11.TabIndex = 33
        '
        'ty11
        '
        Me.ty11.Location = New System.Drawing.Point(130, 266)
        Me.ty11.Name = "ty11"
        Me.ty11.Size = New System.Drawing.Size(80, 21)
        Me.ty11.TabIndex = 34
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 293)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "12"
        '
        'tx12
        '
        Me.tx12.Location = New System.Drawing.Point(40, 290)
        Me.tx12.Name = "tx12"
        Me.tx12.Size = New System.Drawing.Size(80, 21)
        Me.tx12.TabIndex = 36
        '
        'ty12
        '
        Me.ty12.Location = New System.Drawing.Point(130, 290)
        Me.ty12.Name = "ty12"
        Me.ty12.Size = New System.Drawing.Size(80, 21)
        Me.ty12.TabIndex = 37
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 317)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 13)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "13"
        '
        'tx13
        '
        Me.tx13.Location = New System.Drawing.Point(40, 314)
        Me.tx13.Name = "tx13"
        Me.tx13.Size = New System.Drawing.Size(80, 21)
        Me.tx13.TabIndex = 39
        '
        'ty13
        '
        Me.ty13.Location = New System.Drawing.Point(130, 314)
        Me.ty13.Name = "ty13"
        Me.ty13.Size = New System.Drawing.Size(80, 21)
        Me.ty13.TabIndex = 40
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 341)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 13)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "14"
        '
        'tx14
        '
        Me.tx14.Location = New System.Drawing.Point(40, 338)
        Me.tx14.Name = "tx14"
        Me.tx14.Size = New System.Drawing.Size(80, 21)
        Me.tx14.TabIndex = 42
        '
        'ty14
        '
        Me.ty14.Location = New System.Drawing.Point(130, 338)
        Me.ty14.Name = "ty14"
        Me.ty14.Size = New System.Drawing.Size(80, 21)
        Me.ty14.TabIndex = 43
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 365)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 13)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "15"
        '
        'tx15
        '
        Me.tx15.Location = New System.Drawing.Point(40, 362)
        Me.tx15.Name = "tx15"
        Me.tx15.Size = New System.Drawing.Size(80, 21)
        Me.tx15.TabIndex = 45
        '
        'ty15
        '
        Me.ty15.Location = New System.Drawing.Point(130, 362)
        Me.ty15.Name = "ty15"
        Me.ty15.Size = New System.Drawing.Size(80, 21)
        Me.ty15.TabIndex = 46
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 397)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "تعداد نقاط"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(130, 394)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(80, 21)
        Me.Text2.TabIndex = 48
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 424)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 13)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "مساحت"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(130, 421)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(80, 21)
        Me.Text1.TabIndex = 50
        '
        'masahat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(222, 454)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ty15)
        Me.Controls.Add(Me.tx15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ty14)
        Me.Controls.Add(Me.tx14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ty13)
        Me.Controls.Add(Me.tx13)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ty12)
        Me.Controls.Add(Me.tx12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ty11)
        Me.Controls.Add(Me.tx11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ty10)
        Me.Controls.Add(Me.tx10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ty9)
        Me.Controls.Add(Me.tx9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ty8)
        Me.Controls.Add(Me.tx8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ty7)
        Me.Controls.Add(Me.tx7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ty6)
        Me.Controls.Add(Me.tx6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ty5)
        Me.Controls.Add(Me.tx5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ty4)
        Me.Controls.Add(Me.tx4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ty3)
        Me.Controls.Add(Me.tx3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ty2)
        Me.Controls.Add(Me.tx2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ty1)
        Me.Controls.Add(Me.tx1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "masahat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مساحت"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tx1 As System.Windows.Forms.TextBox
    Friend WithEvents ty1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tx2 As System.Windows.Forms.TextBox
    Friend WithEvents ty2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx3 As System.Windows.Forms.TextBox
    Friend WithEvents ty3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx4 As System.Windows.Forms.TextBox
    Friend WithEvents ty4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx5 As System.Windows.Forms.TextBox
    Friend WithEvents ty5 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tx6 As System.Windows.Forms.TextBox
    Friend WithEvents ty6 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tx7 As System.Windows.Forms.TextBox
    Friend WithEvents ty7 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tx8 As System.Windows.Forms.TextBox
    Friend WithEvents ty8 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tx9 As System.Windows.Forms.TextBox
    Friend WithEvents ty9 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tx10 As System.Windows.Forms.TextBox
    Friend WithEvents ty10 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tx11 As System.Windows.Forms.TextBox
    Friend WithEvents ty11 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tx12 As System.Windows.Forms.TextBox
    Friend WithEvents ty12 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tx13 As System.Windows.Forms.TextBox
    Friend WithEvents ty13 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tx14 As System.Windows.Forms.TextBox
    Friend WithEvents ty14 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tx15 As System.Windows.Forms.TextBox
    Friend WithEvents ty15 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
End Class
