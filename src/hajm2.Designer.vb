<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hajm2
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
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.txt33 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.txt44 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.txt55 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.txt66 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtf = New System.Windows.Forms.TextBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "مقطع اول"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "مقطع دوم"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "کیلومتراژ"
        '
        'txt3
        '
        Me.txt3.Location = New System.Drawing.Point(110, 30)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(80, 21)
        Me.txt3.TabIndex = 3
        '
        'txt33
        '
        Me.txt33.Location = New System.Drawing.Point(200, 30)
        Me.txt33.Name = "txt33"
        Me.txt33.Size = New System.Drawing.Size(80, 21)
        Me.txt33.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "نوع مقطع"
        '
        'txt4
        '
        Me.txt4.Location = New System.Drawing.Point(110, 57)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(80, 21)
        Me.txt4.TabIndex = 6
        '
        'txt44
        '
        Me.txt44.Location = New System.Drawing.Point(200, 57)
        Me.txt44.Name = "txt44"
        Me.txt44.Size = New System.Drawing.Size(80, 21)
        Me.txt44.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "سطح خاکبرداری"
        '
        'txt5
        '
        Me.txt5.Location = New System.Drawing.Point(110, 84)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(80, 21)
        Me.txt5.TabIndex = 9
        '
        'txt55
        '
        Me.txt55.Location = New System.Drawing.Point(200, 84)
        Me.txt55.Name = "txt55"
        Me.txt55.Size = New System.Drawing.Size(80, 21)
        Me.txt55.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "سطح خاکریزی"
        '
        'txt6
        '
        Me.txt6.Location = New System.Drawing.Point(110, 111)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(80, 21)
        Me.txt6.TabIndex = 12
        '
        'txt66
        '
        Me.txt66.Location = New System.Drawing.Point(200, 111)
        Me.txt66.Name = "txt66"
        Me.txt66.Size = New System.Drawing.Size(80, 21)
        Me.txt66.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "فاصله"
        '
        'txt7
        '
        Me.txt7.Location = New System.Drawing.Point(110, 148)
        Me.txt7.Name = "txt7"
        Me.txt7.ReadOnly = True
        Me.txt7.Size = New System.Drawing.Size(80, 21)
        Me.txt7.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "حجم خاکبرداری"
        '
        'txtc
        '
        Me.txtc.Location = New System.Drawing.Point(110, 175)
        Me.txtc.Name = "txtc"
        Me.txtc.ReadOnly = True
        Me.txtc.Size = New System.Drawing.Size(80, 21)
        Me.txtc.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 205)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "حجم خاکریزی"
        '
        'txtf
        '
        Me.txtf.Location = New System.Drawing.Point(110, 202)
        Me.txtf.Name = "txtf"
        Me.txtf.ReadOnly = True
        Me.txtf.Size = New System.Drawing.Size(80, 21)
        Me.txtf.TabIndex = 19
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(292, 30)
        Me.List1.Name = "List1"
        Me.List1.FormattingEnabled = True
        Me.List1.Size = New System.Drawing.Size(160, 199)
        Me.List1.TabIndex = 20
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(200, 202)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(80, 27)
        Me.Command1.TabIndex = 21
        Me.Command1.Text = "محاسبه"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'hajm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 241)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.txtf)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt66)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt55)
        Me.Controls.Add(Me.txt5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt44)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt33)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "hajm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حجم خاک بین دو مقطع"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt33 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt44 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents txt55 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt66 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtf As System.Windows.Forms.TextBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
End Class
