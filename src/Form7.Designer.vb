<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.chdraw = New System.Windows.Forms.CheckBox
		Me.tmasir1 = New System.Windows.Forms.TextBox
		Me.lbl7 = New System.Windows.Forms.Label
		Me.txt1 = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txt2 = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txt3 = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txt4 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.List1 = New System.Windows.Forms.ListBox
		Me.Command12 = New System.Windows.Forms.Button
		Me.Command22 = New System.Windows.Forms.Button
		Me.Command11 = New System.Windows.Forms.Button
		Me.Command33 = New System.Windows.Forms.Button
		Me.Command99 = New System.Windows.Forms.Button
		Me.Command66 = New System.Windows.Forms.Button
		Me.Command4 = New System.Windows.Forms.Button
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.Location = New System.Drawing.Point(12, 7)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(90, 13)
		Me.Label3.TabIndex = 0
		Me.Label3.Text = "قوس سرپانتین"
		Me.chdraw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.chdraw.Location = New System.Drawing.Point(395, 1)
		Me.chdraw.Name = "chdraw"
		Me.chdraw.Size = New System.Drawing.Size(142, 25)
		Me.chdraw.TabIndex = 1
		Me.chdraw.Text = "ترسیم قوس"
		Me.chdraw.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chdraw.UseVisualStyleBackColor = True
		Me.tmasir1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.tmasir1.Location = New System.Drawing.Point(110, 0)
		Me.tmasir1.Name = "tmasir1"
		Me.tmasir1.Size = New System.Drawing.Size(97, 20)
		Me.tmasir1.TabIndex = 2
		Me.tmasir1.Visible = False
		Me.lbl7.AutoSize = True
		Me.lbl7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lbl7.Location = New System.Drawing.Point(20, 23)
		Me.lbl7.Name = "lbl7"
		Me.lbl7.Size = New System.Drawing.Size(60, 13)
		Me.lbl7.TabIndex = 3
		Me.lbl7.Text = "R(m)="
		Me.txt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txt1.Location = New System.Drawing.Point(110, 20)
		Me.txt1.Name = "txt1"
		Me.txt1.Size = New System.Drawing.Size(57, 20)
		Me.txt1.TabIndex = 4
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.Location = New System.Drawing.Point(20, 50)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(85, 13)
		Me.Label1.TabIndex = 5
		Me.Label1.Text = "Delta(degree)="
		Me.txt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txt2.Location = New System.Drawing.Point(110, 47)
		Me.txt2.Name = "txt2"
		Me.txt2.Size = New System.Drawing.Size(57, 20)
		Me.txt2.TabIndex = 6
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.Location = New System.Drawing.Point(20, 77)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(60, 13)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "R2(m)="
		Me.txt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txt3.Location = New System.Drawing.Point(110, 74)
		Me.txt3.Name = "txt3"
		Me.txt3.Size = New System.Drawing.Size(57, 20)
		Me.txt3.TabIndex = 8
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.Location = New System.Drawing.Point(20, 104)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(60, 13)
		Me.Label5.TabIndex = 9
		Me.Label5.Text = "m(m)="
		Me.txt4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txt4.Location = New System.Drawing.Point(110, 101)
		Me.txt4.Name = "txt4"
		Me.txt4.Size = New System.Drawing.Size(57, 20)
		Me.txt4.TabIndex = 10
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.Location = New System.Drawing.Point(20, 140)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(40, 13)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = "Name:"
		Me.Text1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Text1.Location = New System.Drawing.Point(110, 137)
		Me.Text1.Name = "Text1"
		Me.Text1.Size = New System.Drawing.Size(97, 21)
		Me.Text1.TabIndex = 12
		Me.Combo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Combo1.Location = New System.Drawing.Point(110, 170)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.Size = New System.Drawing.Size(97, 21)
		Me.Combo1.TabIndex = 13
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command1.Location = New System.Drawing.Point(445, 20)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(75, 25)
		Me.Command1.TabIndex = 14
		Me.Command1.Text = "محاسبه"
		Me.Command1.UseVisualStyleBackColor = True
		Me.List1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.List1.Location = New System.Drawing.Point(300, 55)
		Me.List1.Name = "List1"
		Me.List1.Size = New System.Drawing.Size(220, 225)
		Me.List1.TabIndex = 15
		Me.Command12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command12.Location = New System.Drawing.Point(47, 298)
		Me.Command12.Name = "Command12"
		Me.Command12.Size = New System.Drawing.Size(81, 25)
		Me.Command12.TabIndex = 16
		Me.Command12.Text = "نمايش نتايج"
		Me.Command12.UseVisualStyleBackColor = True
		Me.Command22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command22.Location = New System.Drawing.Point(134, 298)
		Me.Command22.Name = "Command22"
		Me.Command22.Size = New System.Drawing.Size(57, 25)
		Me.Command22.TabIndex = 17
		Me.Command22.Text = "New "
		Me.Command22.UseVisualStyleBackColor = True
		Me.Command11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command11.Location = New System.Drawing.Point(190, 298)
		Me.Command11.Name = "Command11"
		Me.Command11.Size = New System.Drawing.Size(57, 25)
		Me.Command11.TabIndex = 18
		Me.Command11.Text = "Save "
		Me.Command11.UseVisualStyleBackColor = True
		Me.Command33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command33.Location = New System.Drawing.Point(247, 298)
		Me.Command33.Name = "Command33"
		Me.Command33.Size = New System.Drawing.Size(57, 25)
		Me.Command33.TabIndex = 19
		Me.Command33.Text = "Edit data"
		Me.Command33.UseVisualStyleBackColor = True
		Me.Command99.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command99.Location = New System.Drawing.Point(304, 298)
		Me.Command99.Name = "Command99"
		Me.Command99.Size = New System.Drawing.Size(57, 25)
		Me.Command99.TabIndex = 20
		Me.Command99.Text = "Delete"
		Me.Command99.UseVisualStyleBackColor = True
		Me.Command66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command66.Location = New System.Drawing.Point(362, 298)
		Me.Command66.Name = "Command66"
		Me.Command66.Size = New System.Drawing.Size(57, 25)
		Me.Command66.TabIndex = 21
		Me.Command66.Text = "All"
		Me.Command66.UseVisualStyleBackColor = True
		Me.Command4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command4.Location = New System.Drawing.Point(439, 298)
		Me.Command4.Name = "Command4"
		Me.Command4.Size = New System.Drawing.Size(81, 25)
		Me.Command4.TabIndex = 22
		Me.Command4.Text = "خروج"
		Me.Command4.UseVisualStyleBackColor = True
		Me.GroupBox1.Controls.Add(Me.lbl7)
		Me.GroupBox1.Controls.Add(Me.txt1)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.txt2)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.txt3)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.txt4)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Text1)
		Me.GroupBox1.Controls.Add(Me.Combo1)
		Me.GroupBox1.Controls.Add(Me.Command1)
		Me.GroupBox1.Controls.Add(Me.List1)
		Me.GroupBox1.Controls.Add(Me.Command12)
		Me.GroupBox1.Controls.Add(Me.Command22)
		Me.GroupBox1.Controls.Add(Me.Command11)
		Me.GroupBox1.Controls.Add(Me.Command33)
		Me.GroupBox1.Controls.Add(Me.Command99)
		Me.GroupBox1.Controls.Add(Me.Command66)
		Me.GroupBox1.Controls.Add(Me.Command4)
		Me.GroupBox1.Location = New System.Drawing.Point(7, 23)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(547, 338)
		Me.GroupBox1.TabIndex = 23
		Me.GroupBox1.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(566, 373)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.chdraw)
		Me.Controls.Add(Me.tmasir1)
		Me.MaximizeBox = False
		Me.Name = "Form7"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "قوس سرپانتین"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents chdraw As System.Windows.Forms.CheckBox
	Public WithEvents tmasir1 As System.Windows.Forms.TextBox
	Public WithEvents lbl7 As System.Windows.Forms.Label
	Public WithEvents txt1 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txt2 As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents txt3 As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents txt4 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Command12 As System.Windows.Forms.Button
	Public WithEvents Command22 As System.Windows.Forms.Button
	Public WithEvents Command11 As System.Windows.Forms.Button
	Public WithEvents Command33 As System.Windows.Forms.Button
	Public WithEvents Command99 As System.Windows.Forms.Button
	Public WithEvents Command66 As System.Windows.Forms.Button
	Public WithEvents Command4 As System.Windows.Forms.Button
#End Region
End Class
