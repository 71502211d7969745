<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rasmeghos1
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents ty As System.Windows.Forms.TextBox
	Public WithEvents tx As System.Windows.Forms.TextBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rasmeghos1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lbl7 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txt5 = New System.Windows.Forms.TextBox
		Me.txt4 = New System.Windows.Forms.TextBox
		Me.Command1 = New System.Windows.Forms.Button
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me.ty = New System.Windows.Forms.TextBox
		Me.tx = New System.Windows.Forms.TextBox
		Me.TTLx = New System.Windows.Forms.TextBox
		Me.TTLy = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.TTRy = New System.Windows.Forms.TextBox
		Me.TTRx = New System.Windows.Forms.TextBox
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(12, 184)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(441, 233)
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me.Label4)
		Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbl7)
		Me._SSTab1_TabPage0.Controls.Add(Me.Label1)
		Me._SSTab1_TabPage0.Controls.Add(Me.txt5)
		Me._SSTab1_TabPage0.Controls.Add(Me.txt4)
		Me._SSTab1_TabPage0.Controls.Add(Me.Command1)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(433, 207)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "ساده"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(16, 48)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(68, 13)
		Me.Label4.TabIndex = 5
		Me.Label4.Text = "شماره سومه"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(56, 120)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(13, 13)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "T"
		'
		'lbl7
		'
		Me.lbl7.AutoSize = True
		Me.lbl7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lbl7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl7.Location = New System.Drawing.Point(56, 72)
		Me.lbl7.Name = "lbl7"
		Me.lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl7.Size = New System.Drawing.Size(14, 13)
		Me.lbl7.TabIndex = 7
		Me.lbl7.Text = "R"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 96)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(74, 13)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "Delta(degree)"
		'
		'txt5
		'
		Me.txt5.AcceptsReturn = True
		Me.txt5.BackColor = System.Drawing.SystemColors.Window
		Me.txt5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt5.Location = New System.Drawing.Point(80, 120)
		Me.txt5.MaxLength = 0
		Me.txt5.Name = "txt5"
		Me.txt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt5.Size = New System.Drawing.Size(57, 20)
		Me.txt5.TabIndex = 1
		Me.txt5.Text = "100"
		'
		'txt4
		'
		Me.txt4.AcceptsReturn = True
		Me.txt4.BackColor = System.Drawing.SystemColors.Window
		Me.txt4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt4.Location = New System.Drawing.Point(80, 96)
		Me.txt4.MaxLength = 0
		Me.txt4.Name = "txt4"
		Me.txt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt4.Size = New System.Drawing.Size(57, 20)
		Me.txt4.TabIndex = 2
		Me.txt4.Text = "90"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(376, 176)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(57, 25)
		Me.Command1.TabIndex = 9
		Me.Command1.Text = "draw"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(433, 207)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "دو مرکزي"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(433, 207)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "سه مرکزي"
		'
		'_SSTab1_TabPage3
		'
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(433, 207)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "کلوتوئيد"
		'
		'_SSTab1_TabPage4
		'
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(433, 207)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "سرپانتين"
		'
		'ty
		'
		Me.ty.AcceptsReturn = True
		Me.ty.BackColor = System.Drawing.SystemColors.Window
		Me.ty.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ty.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ty.Location = New System.Drawing.Point(96, 12)
		Me.ty.MaxLength = 0
		Me.ty.Name = "ty"
		Me.ty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ty.Size = New System.Drawing.Size(57, 20)
		Me.ty.TabIndex = 3
		'
		'tx
		'
		Me.tx.AcceptsReturn = True
		Me.tx.BackColor = System.Drawing.SystemColors.Window
		Me.tx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tx.Location = New System.Drawing.Point(27, 12)
		Me.tx.MaxLength = 0
		Me.tx.Name = "tx"
		Me.tx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tx.Size = New System.Drawing.Size(57, 20)
		Me.tx.TabIndex = 4
		'
		'TTLx
		'
		Me.TTLx.AcceptsReturn = True
		Me.TTLx.BackColor = System.Drawing.SystemColors.Window
		Me.TTLx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTLx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTLx.Location = New System.Drawing.Point(16, 69)
		Me.TTLx.MaxLength = 0
		Me.TTLx.Name = "TTLx"
		Me.TTLx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTLx.Size = New System.Drawing.Size(57, 20)
		Me.TTLx.TabIndex = 5
		'
		'TTLy
		'
		Me.TTLy.AcceptsReturn = True
		Me.TTLy.BackColor = System.Drawing.SystemColors.Window
		Me.TTLy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTLy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTLy.Location = New System.Drawing.Point(16, 95)
		Me.TTLy.MaxLength = 0
		Me.TTLy.Name = "TTLy"
		Me.TTLy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTLy.Size = New System.Drawing.Size(57, 20)
		Me.TTLy.TabIndex = 6
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(32, 53)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(25, 13)
		Me.Label3.TabIndex = 7
		Me.Label3.Text = "Left"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(112, 53)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(32, 13)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "Right"
		'
		'TTRy
		'
		Me.TTRy.AcceptsReturn = True
		Me.TTRy.BackColor = System.Drawing.SystemColors.Window
		Me.TTRy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTRy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTRy.Location = New System.Drawing.Point(96, 95)
		Me.TTRy.MaxLength = 0
		Me.TTRy.Name = "TTRy"
		Me.TTRy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTRy.Size = New System.Drawing.Size(57, 20)
		Me.TTRy.TabIndex = 9
		'
		'TTRx
		'
		Me.TTRx.AcceptsReturn = True
		Me.TTRx.BackColor = System.Drawing.SystemColors.Window
		Me.TTRx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTRx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTRx.Location = New System.Drawing.Point(96, 69)
		Me.TTRx.MaxLength = 0
		Me.TTRx.Name = "TTRx"
		Me.TTRx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTRx.Size = New System.Drawing.Size(57, 20)
		Me.TTRx.TabIndex = 8
		'
		'rasmeghos1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(488, 263)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.TTRy)
		Me.Controls.Add(Me.TTRx)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.TTLy)
		Me.Controls.Add(Me.TTLx)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.tx)
		Me.Controls.Add(Me.ty)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 26)
		Me.Name = "rasmeghos1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "sytalin"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._SSTab1_TabPage0.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lbl7 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txt5 As System.Windows.Forms.TextBox
	Public WithEvents txt4 As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents TTLx As System.Windows.Forms.TextBox
	Public WithEvents TTLy As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents TTRy As System.Windows.Forms.TextBox
	Public WithEvents TTRx As System.Windows.Forms.TextBox
#End Region
End Class
