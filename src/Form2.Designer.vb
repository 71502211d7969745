<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lbl7 = New System.Windows.Forms.Label
		Me.txt1 = New System.Windows.Forms.TextBox
		Me.txt2 = New System.Windows.Forms.TextBox
		Me.txt3 = New System.Windows.Forms.TextBox
		Me.lbl1 = New System.Windows.Forms.Label
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.Location = New System.Drawing.Point(12, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(130, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "شعاع حداقل قوسهای افقی"
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.Location = New System.Drawing.Point(12, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(60, 13)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "V(km/h)="
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.Location = New System.Drawing.Point(12, 67)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(20, 13)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "e="
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.Location = New System.Drawing.Point(12, 94)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(18, 13)
		Me.Label4.TabIndex = 5
		Me.Label4.Text = "f="
		Me.txt1.Location = New System.Drawing.Point(90, 37)
		Me.txt1.Name = "txt1"
		Me.txt1.Size = New System.Drawing.Size(57, 20)
		Me.txt1.TabIndex = 2
		Me.txt2.Location = New System.Drawing.Point(90, 64)
		Me.txt2.Name = "txt2"
		Me.txt2.Size = New System.Drawing.Size(57, 20)
		Me.txt2.TabIndex = 4
		Me.txt3.Location = New System.Drawing.Point(90, 91)
		Me.txt3.Name = "txt3"
		Me.txt3.Size = New System.Drawing.Size(57, 20)
		Me.txt3.TabIndex = 6
		Me.lbl7.AutoSize = True
		Me.lbl7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lbl7.Location = New System.Drawing.Point(12, 124)
		Me.lbl7.Name = "lbl7"
		Me.lbl7.Size = New System.Drawing.Size(62, 13)
		Me.lbl7.TabIndex = 7
		Me.lbl7.Text = "R min(m)="
		Me.lbl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lbl1.Location = New System.Drawing.Point(90, 121)
		Me.lbl1.Name = "lbl1"
		Me.lbl1.Size = New System.Drawing.Size(80, 20)
		Me.lbl1.TabIndex = 8
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command1.Location = New System.Drawing.Point(15, 155)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(75, 25)
		Me.Command1.TabIndex = 9
		Me.Command1.Text = "محاسبه"
		Me.Command1.UseVisualStyleBackColor = True
		Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command2.Location = New System.Drawing.Point(105, 155)
		Me.Command2.Name = "Command2"
		Me.Command2.Size = New System.Drawing.Size(75, 25)
		Me.Command2.TabIndex = 10
		Me.Command2.Text = "خروج"
		Me.Command2.UseVisualStyleBackColor = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(200, 192)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.lbl1)
		Me.Controls.Add(Me.lbl7)
		Me.Controls.Add(Me.txt3)
		Me.Controls.Add(Me.txt2)
		Me.Controls.Add(Me.txt1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "شعاع حداقل قوس"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lbl7 As System.Windows.Forms.Label
	Public WithEvents txt1 As System.Windows.Forms.TextBox
	Public WithEvents txt2 As System.Windows.Forms.TextBox
	Public WithEvents txt3 As System.Windows.Forms.TextBox
	Public WithEvents lbl1 As System.Windows.Forms.Label
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
#End Region
End Class
