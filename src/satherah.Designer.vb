<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class satherah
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DG1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Labels1 = New System.Windows.Forms.Label()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.txt1r = New System.Windows.Forms.TextBox()
        Me.Labels2 = New System.Windows.Forms.Label()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.txt2r = New System.Windows.Forms.TextBox()
        Me.Labels3 = New System.Windows.Forms.Label()
        Me.txt33 = New System.Windows.Forms.TextBox()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.Labels4 = New System.Windows.Forms.Label()
        Me.txt8 = New System.Windows.Forms.TextBox()
        Me.txt8r = New System.Windows.Forms.TextBox()
        Me.Labels5 = New System.Windows.Forms.Label()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.txt7r = New System.Windows.Forms.TextBox()
        Me.Labels6 = New System.Windows.Forms.Label()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.txt4r = New System.Windows.Forms.TextBox()
        Me.Labels7 = New System.Windows.Forms.Label()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.txt6r = New System.Windows.Forms.TextBox()
        Me.Labels8 = New System.Windows.Forms.Label()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.txt5r = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DG1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 300)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تیپ ها"
        '
        'DG1
        '
        Me.DG1.AllowUserToAddRows = False
        Me.DG1.AllowUserToDeleteRows = False
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DG1.Location = New System.Drawing.Point(12, 20)
        Me.DG1.MultiSelect = False
        Me.DG1.Name = "DG1"
        Me.DG1.ReadOnly = True
        Me.DG1.RowHeadersWidth = 30
        Me.DG1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG1.Size = New System.Drawing.Size(176, 180)
        Me.DG1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Type"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 130
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 212)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "نام تیپ"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(68, 209)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(120, 21)
        Me.txtname.TabIndex = 2
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 240)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "افزودن"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(72, 240)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "تغییر"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(132, 240)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "حذف"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Labels1)
        Me.GroupBox2.Controls.Add(Me.txt1)
        Me.GroupBox2.Controls.Add(Me.txt1r)
        Me.GroupBox2.Controls.Add(Me.Labels2)
        Me.GroupBox2.Controls.Add(Me.txt2)
        Me.GroupBox2.Controls.Add(Me.txt2r)
        Me.GroupBox2.Controls.Add(Me.Labels3)
        Me.GroupBox2.Controls.Add(Me.txt33)
        Me.GroupBox2.Controls.Add(Me.txt3)
        Me.GroupBox2.Controls.Add(Me.Labels4)
        Me.GroupBox2.Controls.Add(Me.txt8)
        Me.GroupBox2.Controls.Add(Me.txt8r)
        Me.GroupBox2.Controls.Add(Me.Labels5)
        Me.GroupBox2.Controls.Add(Me.txt7)
        Me.GroupBox2.Controls.Add(Me.txt7r)
        Me.GroupBox2.Controls.Add(Me.Labels6)
        Me.GroupBox2.Controls.Add(Me.txt4)
        Me.GroupBox2.Controls.Add(Me.txt4r)
        Me.GroupBox2.Controls.Add(Me.Labels7)
        Me.GroupBox2.Controls.Add(Me.txt6)
        Me.GroupBox2.Controls.Add(Me.txt6r)
        Me.GroupBox2.Controls.Add(Me.Labels8)
        Me.GroupBox2.Controls.Add(Me.txt5)
        Me.GroupBox2.Controls.Add(Me.txt5r)
        Me.GroupBox2.Location = New System.Drawing.Point(222, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 300)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مشخصات مقطع"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(150, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.Text = "چپ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(220, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.Text = "راست"
        '
        'Labels1
        '
        Me.Labels1.AutoSize = True
        Me.Labels1.Location = New System.Drawing.Point(8, 45)
        Me.Labels1.Name = "Labels1"
        Me.Labels1.Size = New System.Drawing.Size(130, 13)
        Me.Labels1.Text = "عرض سواره رو (m)"
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(140, 42)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(60, 21)
        Me.txt1.TabIndex = 10
        Me.txt1.Text = "0"
        '
        'txt1r
        '
        Me.txt1r.Location = New System.Drawing.Point(210, 42)
        Me.txt1r.Name = "txt1r"
        Me.txt1r.Size = New System.Drawing.Size(60, 21)
        Me.txt1r.TabIndex = 11
        Me.txt1r.Text = "0"
        '
        'Labels2
        '
        Me.Labels2.AutoSize = True
        Me.Labels2.Location = New System.Drawing.Point(8, 75)
        Me.Labels2.Name = "Labels2"
        Me.Labels2.Size = New System.Drawing.Size(130, 13)
        Me.Labels2.Text = "عرض شانه (m)"
        '
        'txt2
        '
        Me.txt2.Location = New System.Drawing.Point(140, 72)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(60, 21)
        Me.txt2.TabIndex = 12
        Me.txt2.Text = "0"
        '
        'txt2r
        '
        Me.txt2r.Location = New System.Drawing.Point(210, 72)
        Me.txt2r.Name = "txt2r"
        Me.txt2r.Size = New System.Drawing.Size(60, 21)
        Me.txt2r.TabIndex = 13
        Me.txt2r.Text = "0"
        '
        'Labels3
        '
        Me.Labels3.AutoSize = True
        Me.Labels3.Location = New System.Drawing.Point(8, 105)
        Me.Labels3.Name = "Labels3"
        Me.Labels3.Size = New System.Drawing.Size(130, 13)
        Me.Labels3.Text = "شیب عرضی سواره رو (%)"
        '
        'txt33
        '
        Me.txt33.Location = New System.Drawing.Point(140, 102)
        Me.txt33.Name = "txt33"
        Me.txt33.Size = New System.Drawing.Size(60, 21)
        Me.txt33.TabIndex = 14
        Me.txt33.Text = "0"
        '
        'txt3
        '
        Me.txt3.Location = New System.Drawing.Point(210, 102)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(60, 21)
        Me.txt3.TabIndex = 15
        Me.txt3.Text = "0"
        '
        'Labels4
        '
        Me.Labels4.AutoSize = True
        Me.Labels4.Location = New System.Drawing.Point(8, 135)
        Me.Labels4.Name = "Labels4"
        Me.Labels4.Size = New System.Drawing.Size(130, 13)
        Me.Labels4.Text = "شیب عرضی شانه (%)"
        '
        'txt8
        '
        Me.txt8.Location = New System.Drawing.Point(140, 132)
        Me.txt8.Name = "txt8"
        Me.txt8.Size = New System.Drawing.Size(60, 21)
        Me.txt8.TabIndex = 16
        Me.txt8.Text = "0"
        '
        'txt8r
        '
        Me.txt8r.Location = New System.Drawing.Point(210, 132)
        Me.txt8r.Name = "txt8r"
        Me.txt8r.Size = New System.Drawing.Size(60, 21)
        Me.txt8r.TabIndex = 17
        Me.txt8r.Text = "0"
        '
        'Labels5
        '
        Me.Labels5.AutoSize = True
        Me.Labels5.Location = New System.Drawing.Point(8, 165)
        Me.Labels5.Name = "Labels5"
        Me.Labels5.Size = New System.Drawing.Size(130, 13)
        Me.Labels5.Text = "عمق جوی (m)"
        '
        'txt7
        '
        Me.txt7.Location = New System.Drawing.Point(140, 162)
        Me.txt7.Name = "txt7"
        Me.txt7.Size = New System.Drawing.Size(60, 21)
        Me.txt7.TabIndex = 18
        Me.txt7.Text = "0"
        '
        'txt7r
        '
        Me.txt7r.Location = New System.Drawing.Point(210, 162)
        Me.txt7r.Name = "txt7r"
        Me.txt7r.Size = New System.Drawing.Size(60, 21)
        Me.txt7r.TabIndex = 19
        Me.txt7r.Text = "0"
        '
        'Labels6
        '
        Me.Labels6.AutoSize = True
        Me.Labels6.Location = New System.Drawing.Point(8, 195)
        Me.Labels6.Name = "Labels6"
        Me.Labels6.Size = New System.Drawing.Size(130, 13)
        Me.Labels6.Text = "شیب داخلی جوی (1:n)"
        '
        'txt4
        '
        Me.txt4.Location = New System.Drawing.Point(140, 192)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(60, 21)
        Me.txt4.TabIndex = 20
        Me.txt4.Text = "0"
        '
        'txt4r
        '
        Me.txt4r.Location = New System.Drawing.Point(210, 192)
        Me.txt4r.Name = "txt4r"
        Me.txt4r.Size = New System.Drawing.Size(60, 21)
        Me.txt4r.TabIndex = 21
        Me.txt4r.Text = "0"
        '
        'Labels7
        '
        Me.Labels7.AutoSize = True
        Me.Labels7.Location = New System.Drawing.Point(8, 225)
        Me.Labels7.Name = "Labels7"
        Me.Labels7.Size = New System.Drawing.Size(130, 13)
        Me.Labels7.Text = "عرض کف جوی (m)"
        '
        'txt6
        '
        Me.txt6.Location = New System.Drawing.Point(140, 222)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(60, 21)
        Me.txt6.TabIndex = 22
        Me.txt6.Text = "0"
        '
        'txt6r
        '
        Me.txt6r.Location = New System.Drawing.Point(210, 222)
        Me.txt6r.Name = "txt6r"
        Me.txt6r.Size = New System.Drawing.Size(60, 21)
        Me.txt6r.TabIndex = 23
        Me.txt6r.Text = "0"
        '
        'Labels8
        '
        Me.Labels8.AutoSize = True
        Me.Labels8.Location = New System.Drawing.Point(8, 255)
        Me.Labels8.Name = "Labels8"
        Me.Labels8.Size = New System.Drawing.Size(130, 13)
        Me.Labels8.Text = "شیب شیروانی (1:n)"
        '
        'txt5
        '
        Me.txt5.Location = New System.Drawing.Point(140, 252)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(60, 21)
        Me.txt5.TabIndex = 24
        Me.txt5.Text = "0"
        '
        'txt5r
        '
        Me.txt5r.Location = New System.Drawing.Point(210, 252)
        Me.txt5r.Name = "txt5r"
        Me.txt5r.Size = New System.Drawing.Size(60, 21)
        Me.txt5r.TabIndex = 25
        Me.txt5r.Text = "0"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(366, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(447, 322)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'satherah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 357)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaximizeBox = False
        Me.Name = "satherah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "شکل مقطع"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Labels1 As System.Windows.Forms.Label
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1r As System.Windows.Forms.TextBox
    Friend WithEvents Labels2 As System.Windows.Forms.Label
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt2r As System.Windows.Forms.TextBox
    Friend WithEvents Labels3 As System.Windows.Forms.Label
    Friend WithEvents txt33 As System.Windows.Forms.TextBox
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents Labels4 As System.Windows.Forms.Label
    Friend WithEvents txt8 As System.Windows.Forms.TextBox
    Friend WithEvents txt8r As System.Windows.Forms.TextBox
    Friend WithEvents Labels5 As System.Windows.Forms.Label
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents txt7r As System.Windows.Forms.TextBox
    Friend WithEvents Labels6 As System.Windows.Forms.Label
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt4r As System.Windows.Forms.TextBox
    Friend WithEvents Labels7 As System.Windows.Forms.Label
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt6r As System.Windows.Forms.TextBox
    Friend WithEvents Labels8 As System.Windows.Forms.Label
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents txt5r As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
