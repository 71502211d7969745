Partial Class mokhtasat1
	Inherits System.Windows.Forms.Form
#Region "کد طراح فرم‌ وینداوز "
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txt55h = New System.Windows.Forms.TextBox
		Me.txt53h = New System.Windows.Forms.TextBox
		Me.txt51h = New System.Windows.Forms.TextBox
		Me.txt49h = New System.Windows.Forms.TextBox
		Me.txt43h = New System.Windows.Forms.TextBox
		Me.txt45h = New System.Windows.Forms.TextBox
		Me.txt41h = New System.Windows.Forms.TextBox
		Me.txt47h = New System.Windows.Forms.TextBox
		Me.txt54a = New System.Windows.Forms.TextBox
		Me.txt53a = New System.Windows.Forms.TextBox
		Me.txt52a = New System.Windows.Forms.TextBox
		Me.txt51a = New System.Windows.Forms.TextBox
		Me.txt50a = New System.Windows.Forms.TextBox
		Me.txt49a = New System.Windows.Forms.TextBox
		Me.txt48a = New System.Windows.Forms.TextBox
		Me.txt47a = New System.Windows.Forms.TextBox
		Me.txt42a = New System.Windows.Forms.TextBox
		Me.txt41a = New System.Windows.Forms.TextBox
		Me.txt46a = New System.Windows.Forms.TextBox
		Me.txt45a = New System.Windows.Forms.TextBox
		Me.txt44a = New System.Windows.Forms.TextBox
		Me.txt43a = New System.Windows.Forms.TextBox
		Me.txt56a = New System.Windows.Forms.TextBox
		Me.txt55a = New System.Windows.Forms.TextBox
		Me.txtmax2 = New System.Windows.Forms.TextBox
		Me.txtmax = New System.Windows.Forms.TextBox
		Me.txth = New System.Windows.Forms.TextBox
		Me.txt55 = New System.Windows.Forms.TextBox
		Me.txt56 = New System.Windows.Forms.TextBox
		Me.txt53 = New System.Windows.Forms.TextBox
		Me.txt54 = New System.Windows.Forms.TextBox
		Me.txt51 = New System.Windows.Forms.TextBox
		Me.txt52 = New System.Windows.Forms.TextBox
		Me.txt49 = New System.Windows.Forms.TextBox
		Me.txt50 = New System.Windows.Forms.TextBox
		Me.txt43 = New System.Windows.Forms.TextBox
		Me.txt44 = New System.Windows.Forms.TextBox
		Me.txt45 = New System.Windows.Forms.TextBox
		Me.txt46 = New System.Windows.Forms.TextBox
		Me.txt47 = New System.Windows.Forms.TextBox
		Me.txt48 = New System.Windows.Forms.TextBox
		Me.txt42 = New System.Windows.Forms.TextBox
		Me.txt41 = New System.Windows.Forms.TextBox
		Me.txt40 = New System.Windows.Forms.TextBox
		Me.txt39 = New System.Windows.Forms.TextBox
		Me.txt38 = New System.Windows.Forms.TextBox
		Me.txt37 = New System.Windows.Forms.TextBox
		Me.txt29 = New System.Windows.Forms.TextBox
		Me.txt31 = New System.Windows.Forms.TextBox
		Me.txt19 = New System.Windows.Forms.TextBox
		Me.txt20 = New System.Windows.Forms.TextBox
		Me.txt26 = New System.Windows.Forms.TextBox
		Me.txt25 = New System.Windows.Forms.TextBox
		Me.txt28 = New System.Windows.Forms.TextBox
		Me.txt27 = New System.Windows.Forms.TextBox
		Me.txt22 = New System.Windows.Forms.TextBox
		Me.txt21 = New System.Windows.Forms.TextBox
		Me.txt24 = New System.Windows.Forms.TextBox
		Me.txt23 = New System.Windows.Forms.TextBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.txt1 = New System.Windows.Forms.TextBox
		Me.txt2 = New System.Windows.Forms.TextBox
		Me.txt3 = New System.Windows.Forms.TextBox
		Me.txt4 = New System.Windows.Forms.TextBox
		Me.txt5 = New System.Windows.Forms.TextBox
		Me.txt6 = New System.Windows.Forms.TextBox
		Me.txt7 = New System.Windows.Forms.TextBox
		Me.txt8 = New System.Windows.Forms.TextBox
		Me.txt9 = New System.Windows.Forms.TextBox
		Me.txt10 = New System.Windows.Forms.TextBox
		Me.txt13 = New System.Windows.Forms.TextBox
		Me.txt14 = New System.Windows.Forms.TextBox
		Me.txt11 = New System.Windows.Forms.TextBox
		Me.txt12 = New System.Windows.Forms.TextBox
		Me.txt17 = New System.Windows.Forms.TextBox
		Me.txt18 = New System.Windows.Forms.TextBox
		Me.txt15 = New System.Windows.Forms.TextBox
		Me.txt16 = New System.Windows.Forms.TextBox
		Me.txt35 = New System.Windows.Forms.TextBox
		Me.txt36 = New System.Windows.Forms.TextBox
		Me.Line30 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Line29 = New System.Windows.Forms.Label
		Me.Line28 = New System.Windows.Forms.Label
		Me.Line27 = New System.Windows.Forms.Label
		Me.Line26 = New System.Windows.Forms.Label
		Me.Line25 = New System.Windows.Forms.Label
		Me.Line24 = New System.Windows.Forms.Label
		Me.Line23 = New System.Windows.Forms.Label
		Me.Line22 = New System.Windows.Forms.Label
		Me.Line21 = New System.Windows.Forms.Label
		Me.Line20 = New System.Windows.Forms.Label
		Me.Line19 = New System.Windows.Forms.Label
		Me.Line18 = New System.Windows.Forms.Label
		Me.Line17 = New System.Windows.Forms.Label
		Me.Line16 = New System.Windows.Forms.Label
		Me.Line15 = New System.Windows.Forms.Label
		Me.Line14 = New System.Windows.Forms.Label
		Me.Line13 = New System.Windows.Forms.Label
		Me.Line12 = New System.Windows.Forms.Label
		Me.Line11 = New System.Windows.Forms.Label
		Me.Line10 = New System.Windows.Forms.Label
		Me.Line9 = New System.Windows.Forms.Label
		Me.Line8 = New System.Windows.Forms.Label
		Me.Line7 = New System.Windows.Forms.Label
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line5 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Line3 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'txt55h
		'
		Me.txt55h.AcceptsReturn = True
		Me.txt55h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt55h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt55h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt55h.Location = New System.Drawing.Point(584, 352)
		Me.txt55h.MaxLength = 0
		Me.txt55h.Name = "txt55h"
		Me.txt55h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt55h.Size = New System.Drawing.Size(17, 20)
		Me.txt55h.TabIndex = 79
		'
		'txt53h
		'
		Me.txt53h.AcceptsReturn = True
		Me.txt53h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt53h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt53h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt53h.Location = New System.Drawing.Point(536, 360)
		Me.txt53h.MaxLength = 0
		Me.txt53h.Name = "txt53h"
		Me.txt53h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt53h.Size = New System.Drawing.Size(17, 20)
		Me.txt53h.TabIndex = 78
		'
		'txt51h
		'
		Me.txt51h.AcceptsReturn = True
		Me.txt51h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt51h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt51h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt51h.Location = New System.Drawing.Point(496, 352)
		Me.txt51h.MaxLength = 0
		Me.txt51h.Name = "txt51h"
		Me.txt51h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt51h.Size = New System.Drawing.Size(17, 20)
		Me.txt51h.TabIndex = 77
		'
		'txt49h
		'
		Me.txt49h.AcceptsReturn = True
		Me.txt49h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt49h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt49h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt49h.Location = New System.Drawing.Point(464, 360)
		Me.txt49h.MaxLength = 0
		Me.txt49h.Name = "txt49h"
		Me.txt49h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt49h.Size = New System.Drawing.Size(17, 20)
		Me.txt49h.TabIndex = 76
		'
		'txt43h
		'
		Me.txt43h.AcceptsReturn = True
		Me.txt43h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt43h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt43h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt43h.Location = New System.Drawing.Point(24, 360)
		Me.txt43h.MaxLength = 0
		Me.txt43h.Name = "txt43h"
		Me.txt43h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt43h.Size = New System.Drawing.Size(17, 20)
		Me.txt43h.TabIndex = 75
		'
		'txt45h
		'
		Me.txt45h.AcceptsReturn = True
		Me.txt45h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt45h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt45h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt45h.Location = New System.Drawing.Point(80, 384)
		Me.txt45h.MaxLength = 0
		Me.txt45h.Name = "txt45h"
		Me.txt45h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt45h.Size = New System.Drawing.Size(17, 20)
		Me.txt45h.TabIndex = 74
		'
		'txt41h
		'
		Me.txt41h.AcceptsReturn = True
		Me.txt41h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt41h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt41h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt41h.Location = New System.Drawing.Point(136, 376)
		Me.txt41h.MaxLength = 0
		Me.txt41h.Name = "txt41h"
		Me.txt41h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt41h.Size = New System.Drawing.Size(17, 20)
		Me.txt41h.TabIndex = 73
		'
		'txt47h
		'
		Me.txt47h.AcceptsReturn = True
		Me.txt47h.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.txt47h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt47h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt47h.Location = New System.Drawing.Point(176, 376)
		Me.txt47h.MaxLength = 0
		Me.txt47h.Name = "txt47h"
		Me.txt47h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt47h.Size = New System.Drawing.Size(17, 20)
		Me.txt47h.TabIndex = 72
		'
		'txt54a
		'
		Me.txt54a.AcceptsReturn = True
		Me.txt54a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt54a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt54a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt54a.Location = New System.Drawing.Point(536, 344)
		Me.txt54a.MaxLength = 0
		Me.txt54a.Name = "txt54a"
		Me.txt54a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt54a.Size = New System.Drawing.Size(25, 20)
		Me.txt54a.TabIndex = 71
		'
		'txt53a
		'
		Me.txt53a.AcceptsReturn = True
		Me.txt53a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt53a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt53a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt53a.Location = New System.Drawing.Point(536, 328)
		Me.txt53a.MaxLength = 0
		Me.txt53a.Name = "txt53a"
		Me.txt53a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt53a.Size = New System.Drawing.Size(25, 20)
		Me.txt53a.TabIndex = 70
		'
		'txt52a
		'
		Me.txt52a.AcceptsReturn = True
		Me.txt52a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt52a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt52a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt52a.Location = New System.Drawing.Point(496, 336)
		Me.txt52a.MaxLength = 0
		Me.txt52a.Name = "txt52a"
		Me.txt52a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt52a.Size = New System.Drawing.Size(25, 20)
		Me.txt52a.TabIndex = 69
		'
		'txt51a
		'
		Me.txt51a.AcceptsReturn = True
		Me.txt51a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt51a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt51a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt51a.Location = New System.Drawing.Point(496, 320)
		Me.txt51a.MaxLength = 0
		Me.txt51a.Name = "txt51a"
		Me.txt51a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt51a.Size = New System.Drawing.Size(25, 20)
		Me.txt51a.TabIndex = 68
		'
		'txt50a
		'
		Me.txt50a.AcceptsReturn = True
		Me.txt50a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt50a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt50a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt50a.Location = New System.Drawing.Point(464, 344)
		Me.txt50a.MaxLength = 0
		Me.txt50a.Name = "txt50a"
		Me.txt50a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt50a.Size = New System.Drawing.Size(25, 20)
		Me.txt50a.TabIndex = 67
		'
		'txt49a
		'
		Me.txt49a.AcceptsReturn = True
		Me.txt49a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt49a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt49a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt49a.Location = New System.Drawing.Point(464, 328)
		Me.txt49a.MaxLength = 0
		Me.txt49a.Name = "txt49a"
		Me.txt49a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt49a.Size = New System.Drawing.Size(25, 20)
		Me.txt49a.TabIndex = 66
		'
		'txt48a
		'
		Me.txt48a.AcceptsReturn = True
		Me.txt48a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt48a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt48a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt48a.Location = New System.Drawing.Point(176, 360)
		Me.txt48a.MaxLength = 0
		Me.txt48a.Name = "txt48a"
		Me.txt48a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt48a.Size = New System.Drawing.Size(25, 20)
		Me.txt48a.TabIndex = 65
		'
		'txt47a
		'
		Me.txt47a.AcceptsReturn = True
		Me.txt47a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt47a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt47a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt47a.Location = New System.Drawing.Point(176, 344)
		Me.txt47a.MaxLength = 0
		Me.txt47a.Name = "txt47a"
		Me.txt47a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt47a.Size = New System.Drawing.Size(25, 20)
		Me.txt47a.TabIndex = 64
		'
		'txt42a
		'
		Me.txt42a.AcceptsReturn = True
		Me.txt42a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt42a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt42a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt42a.Location = New System.Drawing.Point(136, 360)
		Me.txt42a.MaxLength = 0
		Me.txt42a.Name = "txt42a"
		Me.txt42a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt42a.Size = New System.Drawing.Size(25, 20)
		Me.txt42a.TabIndex = 63
		'
		'txt41a
		'
		Me.txt41a.AcceptsReturn = True
		Me.txt41a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt41a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt41a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt41a.Location = New System.Drawing.Point(136, 344)
		Me.txt41a.MaxLength = 0
		Me.txt41a.Name = "txt41a"
		Me.txt41a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt41a.Size = New System.Drawing.Size(25, 20)
		Me.txt41a.TabIndex = 62
		'
		'txt46a
		'
		Me.txt46a.AcceptsReturn = True
		Me.txt46a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt46a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt46a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt46a.Location = New System.Drawing.Point(80, 368)
		Me.txt46a.MaxLength = 0
		Me.txt46a.Name = "txt46a"
		Me.txt46a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt46a.Size = New System.Drawing.Size(25, 20)
		Me.txt46a.TabIndex = 61
		'
		'txt45a
		'
		Me.txt45a.AcceptsReturn = True
		Me.txt45a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt45a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt45a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt45a.Location = New System.Drawing.Point(80, 352)
		Me.txt45a.MaxLength = 0
		Me.txt45a.Name = "txt45a"
		Me.txt45a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt45a.Size = New System.Drawing.Size(25, 20)
		Me.txt45a.TabIndex = 60
		'
		'txt44a
		'
		Me.txt44a.AcceptsReturn = True
		Me.txt44a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt44a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt44a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt44a.Location = New System.Drawing.Point(24, 344)
		Me.txt44a.MaxLength = 0
		Me.txt44a.Name = "txt44a"
		Me.txt44a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt44a.Size = New System.Drawing.Size(25, 20)
		Me.txt44a.TabIndex = 59
		'
		'txt43a
		'
		Me.txt43a.AcceptsReturn = True
		Me.txt43a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt43a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt43a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt43a.Location = New System.Drawing.Point(24, 328)
		Me.txt43a.MaxLength = 0
		Me.txt43a.Name = "txt43a"
		Me.txt43a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt43a.Size = New System.Drawing.Size(25, 20)
		Me.txt43a.TabIndex = 58
		'
		'txt56a
		'
		Me.txt56a.AcceptsReturn = True
		Me.txt56a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt56a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt56a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt56a.Location = New System.Drawing.Point(584, 336)
		Me.txt56a.MaxLength = 0
		Me.txt56a.Name = "txt56a"
		Me.txt56a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt56a.Size = New System.Drawing.Size(25, 20)
		Me.txt56a.TabIndex = 57
		'
		'txt55a
		'
		Me.txt55a.AcceptsReturn = True
		Me.txt55a.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
		Me.txt55a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt55a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt55a.Location = New System.Drawing.Point(584, 320)
		Me.txt55a.MaxLength = 0
		Me.txt55a.Name = "txt55a"
		Me.txt55a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt55a.Size = New System.Drawing.Size(25, 20)
		Me.txt55a.TabIndex = 56
		'
		'txtmax2
		'
		Me.txtmax2.AcceptsReturn = True
		Me.txtmax2.BackColor = System.Drawing.SystemColors.Window
		Me.txtmax2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtmax2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtmax2.Location = New System.Drawing.Point(200, 16)
		Me.txtmax2.MaxLength = 0
		Me.txtmax2.Name = "txtmax2"
		Me.txtmax2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtmax2.Size = New System.Drawing.Size(49, 20)
		Me.txtmax2.TabIndex = 55
		Me.txtmax2.Text = "50"
		'
		'txtmax
		'
		Me.txtmax.AcceptsReturn = True
		Me.txtmax.BackColor = System.Drawing.SystemColors.Window
		Me.txtmax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtmax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtmax.Location = New System.Drawing.Point(128, 16)
		Me.txtmax.MaxLength = 0
		Me.txtmax.Name = "txtmax"
		Me.txtmax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtmax.Size = New System.Drawing.Size(57, 20)
		Me.txtmax.TabIndex = 54
		Me.txtmax.Text = "50"
		'
		'txth
		'
		Me.txth.AcceptsReturn = True
		Me.txth.BackColor = System.Drawing.SystemColors.Window
		Me.txth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txth.Location = New System.Drawing.Point(560, 392)
		Me.txth.MaxLength = 0
		Me.txth.Name = "txth"
		Me.txth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txth.Size = New System.Drawing.Size(57, 20)
		Me.txth.TabIndex = 53
		'
		'txt55
		'
		Me.txt55.AcceptsReturn = True
		Me.txt55.BackColor = System.Drawing.SystemColors.Window
		Me.txt55.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt55.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt55.Location = New System.Drawing.Point(584, 288)
		Me.txt55.MaxLength = 0
		Me.txt55.Name = "txt55"
		Me.txt55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt55.Size = New System.Drawing.Size(25, 20)
		Me.txt55.TabIndex = 52
		'
		'txt56
		'
		Me.txt56.AcceptsReturn = True
		Me.txt56.BackColor = System.Drawing.SystemColors.Window
		Me.txt56.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt56.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt56.Location = New System.Drawing.Point(584, 304)
		Me.txt56.MaxLength = 0
		Me.txt56.Name = "txt56"
		Me.txt56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt56.Size = New System.Drawing.Size(25, 20)
		Me.txt56.TabIndex = 51
		'
		'txt53
		'
		Me.txt53.AcceptsReturn = True
		Me.txt53.BackColor = System.Drawing.SystemColors.Window
		Me.txt53.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt53.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt53.Location = New System.Drawing.Point(536, 296)
		Me.txt53.MaxLength = 0
		Me.txt53.Name = "txt53"
		Me.txt53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt53.Size = New System.Drawing.Size(25, 20)
		Me.txt53.TabIndex = 50
		'
		'txt54
		'
		Me.txt54.AcceptsReturn = True
		Me.txt54.BackColor = System.Drawing.SystemColors.Window
		Me.txt54.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt54.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt54.Location = New System.Drawing.Point(536, 312)
		Me.txt54.MaxLength = 0
		Me.txt54.Name = "txt54"
		Me.txt54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt54.Size = New System.Drawing.Size(25, 20)
		Me.txt54.TabIndex = 49
		'
		'txt51
		'
		Me.txt51.AcceptsReturn = True
		Me.txt51.BackColor = System.Drawing.SystemColors.Window
		Me.txt51.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt51.Location = New System.Drawing.Point(496, 288)
		Me.txt51.MaxLength = 0
		Me.txt51.Name = "txt51"
		Me.txt51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt51.Size = New System.Drawing.Size(25, 20)
		Me.txt51.TabIndex = 48
		'
		'txt52
		'
		Me.txt52.AcceptsReturn = True
		Me.txt52.BackColor = System.Drawing.SystemColors.Window
		Me.txt52.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt52.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt52.Location = New System.Drawing.Point(496, 304)
		Me.txt52.MaxLength = 0
		Me.txt52.Name = "txt52"
		Me.txt52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt52.Size = New System.Drawing.Size(25, 20)
		Me.txt52.TabIndex = 47
		'
		'txt49
		'
		Me.txt49.AcceptsReturn = True
		Me.txt49.BackColor = System.Drawing.SystemColors.Window
		Me.txt49.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt49.Location = New System.Drawing.Point(464, 296)
		Me.txt49.MaxLength = 0
		Me.txt49.Name = "txt49"
		Me.txt49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt49.Size = New System.Drawing.Size(25, 20)
		Me.txt49.TabIndex = 46
		'
		'txt50
		'
		Me.txt50.AcceptsReturn = True
		Me.txt50.BackColor = System.Drawing.SystemColors.Window
		Me.txt50.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt50.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt50.Location = New System.Drawing.Point(464, 312)
		Me.txt50.MaxLength = 0
		Me.txt50.Name = "txt50"
		Me.txt50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt50.Size = New System.Drawing.Size(25, 20)
		Me.txt50.TabIndex = 45
		'
		'txt43
		'
		Me.txt43.AcceptsReturn = True
		Me.txt43.BackColor = System.Drawing.SystemColors.Window
		Me.txt43.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt43.Location = New System.Drawing.Point(24, 296)
		Me.txt43.MaxLength = 0
		Me.txt43.Name = "txt43"
		Me.txt43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt43.Size = New System.Drawing.Size(25, 20)
		Me.txt43.TabIndex = 44
		'
		'txt44
		'
		Me.txt44.AcceptsReturn = True
		Me.txt44.BackColor = System.Drawing.SystemColors.Window
		Me.txt44.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt44.Location = New System.Drawing.Point(24, 312)
		Me.txt44.MaxLength = 0
		Me.txt44.Name = "txt44"
		Me.txt44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt44.Size = New System.Drawing.Size(25, 20)
		Me.txt44.TabIndex = 43
		'
		'txt45
		'
		Me.txt45.AcceptsReturn = True
		Me.txt45.BackColor = System.Drawing.SystemColors.Window
		Me.txt45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt45.Location = New System.Drawing.Point(80, 320)
		Me.txt45.MaxLength = 0
		Me.txt45.Name = "txt45"
		Me.txt45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt45.Size = New System.Drawing.Size(25, 20)
		Me.txt45.TabIndex = 42
		'
		'txt46
		'
		Me.txt46.AcceptsReturn = True
		Me.txt46.BackColor = System.Drawing.SystemColors.Window
		Me.txt46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt46.Location = New System.Drawing.Point(80, 336)
		Me.txt46.MaxLength = 0
		Me.txt46.Name = "txt46"
		Me.txt46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt46.Size = New System.Drawing.Size(25, 20)
		Me.txt46.TabIndex = 41
		'
		'txt47
		'
		Me.txt47.AcceptsReturn = True
		Me.txt47.BackColor = System.Drawing.SystemColors.Window
		Me.txt47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt47.Location = New System.Drawing.Point(176, 312)
		Me.txt47.MaxLength = 0
		Me.txt47.Name = "txt47"
		Me.txt47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt47.Size = New System.Drawing.Size(25, 20)
		Me.txt47.TabIndex = 40
		'
		'txt48
		'
		Me.txt48.AcceptsReturn = True
		Me.txt48.BackColor = System.Drawing.SystemColors.Window
		Me.txt48.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt48.Location = New System.Drawing.Point(176, 328)
		Me.txt48.MaxLength = 0
		Me.txt48.Name = "txt48"
		Me.txt48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt48.Size = New System.Drawing.Size(25, 20)
		Me.txt48.TabIndex = 39
		'
		'txt42
		'
		Me.txt42.AcceptsReturn = True
		Me.txt42.BackColor = System.Drawing.SystemColors.Window
		Me.txt42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt42.Location = New System.Drawing.Point(136, 328)
		Me.txt42.MaxLength = 0
		Me.txt42.Name = "txt42"
		Me.txt42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt42.Size = New System.Drawing.Size(25, 20)
		Me.txt42.TabIndex = 38
		'
		'txt41
		'
		Me.txt41.AcceptsReturn = True
		Me.txt41.BackColor = System.Drawing.SystemColors.Window
		Me.txt41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt41.Location = New System.Drawing.Point(136, 312)
		Me.txt41.MaxLength = 0
		Me.txt41.Name = "txt41"
		Me.txt41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt41.Size = New System.Drawing.Size(25, 20)
		Me.txt41.TabIndex = 37
		'
		'txt40
		'
		Me.txt40.AcceptsReturn = True
		Me.txt40.BackColor = System.Drawing.SystemColors.Window
		Me.txt40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt40.Location = New System.Drawing.Point(400, 96)
		Me.txt40.MaxLength = 0
		Me.txt40.Name = "txt40"
		Me.txt40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt40.Size = New System.Drawing.Size(25, 20)
		Me.txt40.TabIndex = 36
		Me.txt40.Text = ">"
		'
		'txt39
		'
		Me.txt39.AcceptsReturn = True
		Me.txt39.BackColor = System.Drawing.SystemColors.Window
		Me.txt39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt39.Location = New System.Drawing.Point(256, 96)
		Me.txt39.MaxLength = 0
		Me.txt39.Name = "txt39"
		Me.txt39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt39.Size = New System.Drawing.Size(25, 20)
		Me.txt39.TabIndex = 35
		Me.txt39.Text = ">"
		'
		'txt38
		'
		Me.txt38.AcceptsReturn = True
		Me.txt38.BackColor = System.Drawing.SystemColors.Window
		Me.txt38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt38.Location = New System.Drawing.Point(584, 112)
		Me.txt38.MaxLength = 0
		Me.txt38.Name = "txt38"
		Me.txt38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt38.Size = New System.Drawing.Size(25, 20)
		Me.txt38.TabIndex = 34
		Me.txt38.Text = ">"
		'
		'txt37
		'
		Me.txt37.AcceptsReturn = True
		Me.txt37.BackColor = System.Drawing.SystemColors.Window
		Me.txt37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt37.Location = New System.Drawing.Point(56, 120)
		Me.txt37.MaxLength = 0
		Me.txt37.Name = "txt37"
		Me.txt37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt37.Size = New System.Drawing.Size(25, 20)
		Me.txt37.TabIndex = 33
		Me.txt37.Text = ">"
		'
		'txt29
		'
		Me.txt29.AcceptsReturn = True
		Me.txt29.BackColor = System.Drawing.SystemColors.Window
		Me.txt29.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt29.Location = New System.Drawing.Point(240, 152)
		Me.txt29.MaxLength = 0
		Me.txt29.Name = "txt29"
		Me.txt29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt29.Size = New System.Drawing.Size(25, 20)
		Me.txt29.TabIndex = 32
		Me.txt29.Text = ">"
		'
		'txt31
		'
		Me.txt31.AcceptsReturn = True
		Me.txt31.BackColor = System.Drawing.SystemColors.Window
		Me.txt31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt31.Location = New System.Drawing.Point(408, 152)
		Me.txt31.MaxLength = 0
		Me.txt31.Name = "txt31"
		Me.txt31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt31.Size = New System.Drawing.Size(25, 20)
		Me.txt31.TabIndex = 31
		Me.txt31.Text = ">"
		'
		'txt19
		'
		Me.txt19.AcceptsReturn = True
		Me.txt19.BackColor = System.Drawing.SystemColors.Window
		Me.txt19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt19.Location = New System.Drawing.Point(320, 192)
		Me.txt19.MaxLength = 0
		Me.txt19.Name = "txt19"
		Me.txt19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt19.Size = New System.Drawing.Size(33, 20)
		Me.txt19.TabIndex = 30
		'
		'txt20
		'
		Me.txt20.AcceptsReturn = True
		Me.txt20.BackColor = System.Drawing.SystemColors.Window
		Me.txt20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt20.Location = New System.Drawing.Point(320, 208)
		Me.txt20.MaxLength = 0
		Me.txt20.Name = "txt20"
		Me.txt20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt20.Size = New System.Drawing.Size(33, 20)
		Me.txt20.TabIndex = 29
		'
		'txt26
		'
		Me.txt26.AcceptsReturn = True
		Me.txt26.BackColor = System.Drawing.SystemColors.Window
		Me.txt26.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt26.Location = New System.Drawing.Point(392, 192)
		Me.txt26.MaxLength = 0
		Me.txt26.Name = "txt26"
		Me.txt26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt26.Size = New System.Drawing.Size(25, 20)
		Me.txt26.TabIndex = 28
		'
		'txt25
		'
		Me.txt25.AcceptsReturn = True
		Me.txt25.BackColor = System.Drawing.SystemColors.Window
		Me.txt25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt25.Location = New System.Drawing.Point(392, 176)
		Me.txt25.MaxLength = 0
		Me.txt25.Name = "txt25"
		Me.txt25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt25.Size = New System.Drawing.Size(25, 20)
		Me.txt25.TabIndex = 27
		'
		'txt28
		'
		Me.txt28.AcceptsReturn = True
		Me.txt28.BackColor = System.Drawing.SystemColors.Window
		Me.txt28.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt28.Location = New System.Drawing.Point(440, 192)
		Me.txt28.MaxLength = 0
		Me.txt28.Name = "txt28"
		Me.txt28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt28.Size = New System.Drawing.Size(33, 20)
		Me.txt28.TabIndex = 26
		'
		'txt27
		'
		Me.txt27.AcceptsReturn = True
		Me.txt27.BackColor = System.Drawing.SystemColors.Window
		Me.txt27.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt27.Location = New System.Drawing.Point(440, 176)
		Me.txt27.MaxLength = 0
		Me.txt27.Name = "txt27"
		Me.txt27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt27.Size = New System.Drawing.Size(33, 20)
		Me.txt27.TabIndex = 25
		'
		'txt22
		'
		Me.txt22.AcceptsReturn = True
		Me.txt22.BackColor = System.Drawing.SystemColors.Window
		Me.txt22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt22.Location = New System.Drawing.Point(248, 200)
		Me.txt22.MaxLength = 0
		Me.txt22.Name = "txt22"
		Me.txt22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt22.Size = New System.Drawing.Size(33, 20)
		Me.txt22.TabIndex = 24
		'
		'txt21
		'
		Me.txt21.AcceptsReturn = True
		Me.txt21.BackColor = System.Drawing.SystemColors.Window
		Me.txt21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt21.Location = New System.Drawing.Point(248, 184)
		Me.txt21.MaxLength = 0
		Me.txt21.Name = "txt21"
		Me.txt21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt21.Size = New System.Drawing.Size(33, 20)
		Me.txt21.TabIndex = 23
		'
		'txt24
		'
		Me.txt24.AcceptsReturn = True
		Me.txt24.BackColor = System.Drawing.SystemColors.Window
		Me.txt24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt24.Location = New System.Drawing.Point(200, 184)
		Me.txt24.MaxLength = 0
		Me.txt24.Name = "txt24"
		Me.txt24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt24.Size = New System.Drawing.Size(33, 20)
		Me.txt24.TabIndex = 22
		'
		'txt23
		'
		Me.txt23.AcceptsReturn = True
		Me.txt23.BackColor = System.Drawing.SystemColors.Window
		Me.txt23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt23.Location = New System.Drawing.Point(200, 168)
		Me.txt23.MaxLength = 0
		Me.txt23.Name = "txt23"
		Me.txt23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt23.Size = New System.Drawing.Size(33, 20)
		Me.txt23.TabIndex = 21
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(8, 8)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(57, 22)
		Me.Command1.TabIndex = 20
		Me.Command1.Text = "calc"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'txt1
		'
		Me.txt1.AcceptsReturn = True
		Me.txt1.BackColor = System.Drawing.SystemColors.Window
		Me.txt1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt1.Location = New System.Drawing.Point(320, 56)
		Me.txt1.MaxLength = 0
		Me.txt1.Name = "txt1"
		Me.txt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt1.Size = New System.Drawing.Size(33, 20)
		Me.txt1.TabIndex = 19
		'
		'txt2
		'
		Me.txt2.AcceptsReturn = True
		Me.txt2.BackColor = System.Drawing.SystemColors.Window
		Me.txt2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt2.Location = New System.Drawing.Point(320, 72)
		Me.txt2.MaxLength = 0
		Me.txt2.Name = "txt2"
		Me.txt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt2.Size = New System.Drawing.Size(33, 20)
		Me.txt2.TabIndex = 18
		'
		'txt3
		'
		Me.txt3.AcceptsReturn = True
		Me.txt3.BackColor = System.Drawing.SystemColors.Window
		Me.txt3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt3.Location = New System.Drawing.Point(208, 72)
		Me.txt3.MaxLength = 0
		Me.txt3.Name = "txt3"
		Me.txt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt3.Size = New System.Drawing.Size(25, 20)
		Me.txt3.TabIndex = 17
		'
		'txt4
		'
		Me.txt4.AcceptsReturn = True
		Me.txt4.BackColor = System.Drawing.SystemColors.Window
		Me.txt4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt4.Location = New System.Drawing.Point(208, 88)
		Me.txt4.MaxLength = 0
		Me.txt4.Name = "txt4"
		Me.txt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt4.Size = New System.Drawing.Size(25, 20)
		Me.txt4.TabIndex = 16
		'
		'txt5
		'
		Me.txt5.AcceptsReturn = True
		Me.txt5.BackColor = System.Drawing.SystemColors.Window
		Me.txt5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt5.Location = New System.Drawing.Point(144, 80)
		Me.txt5.MaxLength = 0
		Me.txt5.Name = "txt5"
		Me.txt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt5.Size = New System.Drawing.Size(25, 20)
		Me.txt5.TabIndex = 15
		'
		'txt6
		'
		Me.txt6.AcceptsReturn = True
		Me.txt6.BackColor = System.Drawing.SystemColors.Window
		Me.txt6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt6.Location = New System.Drawing.Point(144, 96)
		Me.txt6.MaxLength = 0
		Me.txt6.Name = "txt6"
		Me.txt6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt6.Size = New System.Drawing.Size(25, 20)
		Me.txt6.TabIndex = 14
		'
		'txt7
		'
		Me.txt7.AcceptsReturn = True
		Me.txt7.BackColor = System.Drawing.SystemColors.Window
		Me.txt7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt7.Location = New System.Drawing.Point(120, 184)
		Me.txt7.MaxLength = 0
		Me.txt7.Name = "txt7"
		Me.txt7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt7.Size = New System.Drawing.Size(25, 20)
		Me.txt7.TabIndex = 13
		'
		'txt8
		'
		Me.txt8.AcceptsReturn = True
		Me.txt8.BackColor = System.Drawing.SystemColors.Window
		Me.txt8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt8.Location = New System.Drawing.Point(120, 200)
		Me.txt8.MaxLength = 0
		Me.txt8.Name = "txt8"
		Me.txt8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt8.Size = New System.Drawing.Size(25, 20)
		Me.txt8.TabIndex = 12
		'
		'txt9
		'
		Me.txt9.AcceptsReturn = True
		Me.txt9.BackColor = System.Drawing.SystemColors.Window
		Me.txt9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt9.Location = New System.Drawing.Point(80, 176)
		Me.txt9.MaxLength = 0
		Me.txt9.Name = "txt9"
		Me.txt9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt9.Size = New System.Drawing.Size(25, 20)
		Me.txt9.TabIndex = 11
		'
		'txt10
		'
		Me.txt10.AcceptsReturn = True
		Me.txt10.BackColor = System.Drawing.SystemColors.Window
		Me.txt10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt10.Location = New System.Drawing.Point(80, 192)
		Me.txt10.MaxLength = 0
		Me.txt10.Name = "txt10"
		Me.txt10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt10.Size = New System.Drawing.Size(25, 20)
		Me.txt10.TabIndex = 10
		'
		'txt13
		'
		Me.txt13.AcceptsReturn = True
		Me.txt13.BackColor = System.Drawing.SystemColors.Window
		Me.txt13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt13.Location = New System.Drawing.Point(480, 72)
		Me.txt13.MaxLength = 0
		Me.txt13.Name = "txt13"
		Me.txt13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt13.Size = New System.Drawing.Size(25, 20)
		Me.txt13.TabIndex = 9
		'
		'txt14
		'
		Me.txt14.AcceptsReturn = True
		Me.txt14.BackColor = System.Drawing.SystemColors.Window
		Me.txt14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt14.Location = New System.Drawing.Point(480, 88)
		Me.txt14.MaxLength = 0
		Me.txt14.Name = "txt14"
		Me.txt14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt14.Size = New System.Drawing.Size(25, 20)
		Me.txt14.TabIndex = 8
		'
		'txt11
		'
		Me.txt11.AcceptsReturn = True
		Me.txt11.BackColor = System.Drawing.SystemColors.Window
		Me.txt11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt11.Location = New System.Drawing.Point(440, 64)
		Me.txt11.MaxLength = 0
		Me.txt11.Name = "txt11"
		Me.txt11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt11.Size = New System.Drawing.Size(25, 20)
		Me.txt11.TabIndex = 7
		'
		'txt12
		'
		Me.txt12.AcceptsReturn = True
		Me.txt12.BackColor = System.Drawing.SystemColors.Window
		Me.txt12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt12.Location = New System.Drawing.Point(440, 80)
		Me.txt12.MaxLength = 0
		Me.txt12.Name = "txt12"
		Me.txt12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt12.Size = New System.Drawing.Size(25, 20)
		Me.txt12.TabIndex = 6
		'
		'txt17
		'
		Me.txt17.AcceptsReturn = True
		Me.txt17.BackColor = System.Drawing.SystemColors.Window
		Me.txt17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt17.Location = New System.Drawing.Point(552, 176)
		Me.txt17.MaxLength = 0
		Me.txt17.Name = "txt17"
		Me.txt17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt17.Size = New System.Drawing.Size(17, 20)
		Me.txt17.TabIndex = 5
		'
		'txt18
		'
		Me.txt18.AcceptsReturn = True
		Me.txt18.BackColor = System.Drawing.SystemColors.Window
		Me.txt18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt18.Location = New System.Drawing.Point(552, 192)
		Me.txt18.MaxLength = 0
		Me.txt18.Name = "txt18"
		Me.txt18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt18.Size = New System.Drawing.Size(17, 20)
		Me.txt18.TabIndex = 4
		'
		'txt15
		'
		Me.txt15.AcceptsReturn = True
		Me.txt15.BackColor = System.Drawing.SystemColors.Window
		Me.txt15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt15.Location = New System.Drawing.Point(512, 176)
		Me.txt15.MaxLength = 0
		Me.txt15.Name = "txt15"
		Me.txt15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt15.Size = New System.Drawing.Size(25, 20)
		Me.txt15.TabIndex = 3
		'
		'txt16
		'
		Me.txt16.AcceptsReturn = True
		Me.txt16.BackColor = System.Drawing.SystemColors.Window
		Me.txt16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt16.Location = New System.Drawing.Point(512, 192)
		Me.txt16.MaxLength = 0
		Me.txt16.Name = "txt16"
		Me.txt16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt16.Size = New System.Drawing.Size(25, 20)
		Me.txt16.TabIndex = 2
		'
		'txt35
		'
		Me.txt35.AcceptsReturn = True
		Me.txt35.BackColor = System.Drawing.SystemColors.Window
		Me.txt35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt35.Location = New System.Drawing.Point(120, 120)
		Me.txt35.MaxLength = 0
		Me.txt35.Name = "txt35"
		Me.txt35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt35.Size = New System.Drawing.Size(25, 20)
		Me.txt35.TabIndex = 1
		Me.txt35.Text = ">"
		'
		'txt36
		'
		Me.txt36.AcceptsReturn = True
		Me.txt36.BackColor = System.Drawing.SystemColors.Window
		Me.txt36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt36.Location = New System.Drawing.Point(512, 112)
		Me.txt36.MaxLength = 0
		Me.txt36.Name = "txt36"
		Me.txt36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt36.Size = New System.Drawing.Size(25, 20)
		Me.txt36.TabIndex = 0
		Me.txt36.Text = ">"
		'
		'Line30
		'
		Me.Line30.BackColor = System.Drawing.Color.Red
		Me.Line30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line30.ForeColor = System.Drawing.Color.Black
		Me.Line30.Location = New System.Drawing.Point(208, 320)
		Me.Line30.Name = "Line30"
		Me.Line30.Size = New System.Drawing.Size(48, 8)
		Me.Line30.TabIndex = 80
		Me.Line30.Text = "Line30"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(264, 320)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(25, 17)
		Me.Label1.TabIndex = 80
		Me.Label1.Text = "asli"
		'
		'Line29
		'
		Me.Line29.BackColor = System.Drawing.Color.Red
		Me.Line29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line29.ForeColor = System.Drawing.Color.Black
		Me.Line29.Location = New System.Drawing.Point(584, 112)
		Me.Line29.Name = "Line29"
		Me.Line29.Size = New System.Drawing.Size(8, 176)
		Me.Line29.TabIndex = 81
		Me.Line29.Text = "Line29"
		'
		'Line28
		'
		Me.Line28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Line28.Location = New System.Drawing.Point(544, 168)
		Me.Line28.Name = "Line28"
		Me.Line28.Size = New System.Drawing.Size(1, 128)
		Me.Line28.TabIndex = 82
		'
		'Line27
		'
		Me.Line27.BackColor = System.Drawing.Color.Red
		Me.Line27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line27.ForeColor = System.Drawing.Color.Black
		Me.Line27.Location = New System.Drawing.Point(504, 136)
		Me.Line27.Name = "Line27"
		Me.Line27.Size = New System.Drawing.Size(8, 152)
		Me.Line27.TabIndex = 83
		Me.Line27.Text = "Line27"
		'
		'Line26
		'
		Me.Line26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Line26.Location = New System.Drawing.Point(472, 112)
		Me.Line26.Name = "Line26"
		Me.Line26.Size = New System.Drawing.Size(1, 184)
		Me.Line26.TabIndex = 84
		'
		'Line25
		'
		Me.Line25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Line25.Location = New System.Drawing.Point(192, 112)
		Me.Line25.Name = "Line25"
		Me.Line25.Size = New System.Drawing.Size(1, 200)
		Me.Line25.TabIndex = 85
		'
		'Line24
		'
		Me.Line24.BackColor = System.Drawing.Color.Red
		Me.Line24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line24.ForeColor = System.Drawing.Color.Black
		Me.Line24.Location = New System.Drawing.Point(12, 112)
		Me.Line24.Name = "Line24"
		Me.Line24.Size = New System.Drawing.Size(40, 184)
		Me.Line24.TabIndex = 86
		Me.Line24.Text = "Line24"
		'
		'Line23
		'
		Me.Line23.BackColor = System.Drawing.Color.Red
		Me.Line23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line23.ForeColor = System.Drawing.Color.Black
		Me.Line23.Location = New System.Drawing.Point(96, 176)
		Me.Line23.Name = "Line23"
		Me.Line23.Size = New System.Drawing.Size(24, 144)
		Me.Line23.TabIndex = 87
		Me.Line23.Text = "Line23"
		'
		'Line22
		'
		Me.Line22.BackColor = System.Drawing.Color.Red
		Me.Line22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line22.ForeColor = System.Drawing.Color.Black
		Me.Line22.Location = New System.Drawing.Point(144, 152)
		Me.Line22.Name = "Line22"
		Me.Line22.Size = New System.Drawing.Size(8, 160)
		Me.Line22.TabIndex = 88
		Me.Line22.Text = "Line22"
		'
		'Line21
		'
		Me.Line21.BackColor = System.Drawing.Color.Red
		Me.Line21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line21.ForeColor = System.Drawing.Color.Black
		Me.Line21.Location = New System.Drawing.Point(464, 112)
		Me.Line21.Name = "Line21"
		Me.Line21.Size = New System.Drawing.Size(120, 56)
		Me.Line21.TabIndex = 89
		Me.Line21.Text = "Line21"
		'
		'Line20
		'
		Me.Line20.BackColor = System.Drawing.Color.Red
		Me.Line20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line20.ForeColor = System.Drawing.Color.Black
		Me.Line20.Location = New System.Drawing.Point(72, 112)
		Me.Line20.Name = "Line20"
		Me.Line20.Size = New System.Drawing.Size(128, 48)
		Me.Line20.TabIndex = 90
		Me.Line20.Text = "Line20"
		'
		'Line19
		'
		Me.Line19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Line19.Location = New System.Drawing.Point(464, 168)
		Me.Line19.Name = "Line19"
		Me.Line19.Size = New System.Drawing.Size(80, 1)
		Me.Line19.TabIndex = 91
		'
		'Line18
		'
		Me.Line18.BackColor = System.Drawing.Color.Red
		Me.Line18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line18.ForeColor = System.Drawing.Color.Black
		Me.Line18.Location = New System.Drawing.Point(128, 160)
		Me.Line18.Name = "Line18"
		Me.Line18.Size = New System.Drawing.Size(72, 16)
		Me.Line18.TabIndex = 92
		Me.Line18.Text = "Line18"
		'
		'Line17
		'
		Me.Line17.BackColor = System.Drawing.Color.Red
		Me.Line17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line17.ForeColor = System.Drawing.Color.Black
		Me.Line17.Location = New System.Drawing.Point(464, 112)
		Me.Line17.Name = "Line17"
		Me.Line17.Size = New System.Drawing.Size(8, 56)
		Me.Line17.TabIndex = 93
		Me.Line17.Text = "Line17"
		'
		'Line16
		'
		Me.Line16.BackColor = System.Drawing.Color.Red
		Me.Line16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line16.ForeColor = System.Drawing.Color.Black
		Me.Line16.Location = New System.Drawing.Point(192, 112)
		Me.Line16.Name = "Line16"
		Me.Line16.Size = New System.Drawing.Size(8, 48)
		Me.Line16.TabIndex = 94
		Me.Line16.Text = "Line16"
		'
		'Line15
		'
		Me.Line15.BackColor = System.Drawing.Color.Red
		Me.Line15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line15.ForeColor = System.Drawing.Color.Black
		Me.Line15.Location = New System.Drawing.Point(464, 136)
		Me.Line15.Name = "Line15"
		Me.Line15.Size = New System.Drawing.Size(48, 32)
		Me.Line15.TabIndex = 95
		Me.Line15.Text = "Line15"
		'
		'Line14
		'
		Me.Line14.BackColor = System.Drawing.Color.Red
		Me.Line14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line14.ForeColor = System.Drawing.Color.Black
		Me.Line14.Location = New System.Drawing.Point(144, 152)
		Me.Line14.Name = "Line14"
		Me.Line14.Size = New System.Drawing.Size(64, 8)
		Me.Line14.TabIndex = 96
		Me.Line14.Text = "Line14"
		'
		'Line13
		'
		Me.Line13.BackColor = System.Drawing.Color.Red
		Me.Line13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line13.ForeColor = System.Drawing.Color.Black
		Me.Line13.Location = New System.Drawing.Point(392, 168)
		Me.Line13.Name = "Line13"
		Me.Line13.Size = New System.Drawing.Size(64, 8)
		Me.Line13.TabIndex = 97
		Me.Line13.Text = "Line13"
		'
		'Line12
		'
		Me.Line12.BackColor = System.Drawing.Color.Red
		Me.Line12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line12.ForeColor = System.Drawing.Color.Black
		Me.Line12.Location = New System.Drawing.Point(336, 176)
		Me.Line12.Name = "Line12"
		Me.Line12.Size = New System.Drawing.Size(56, 8)
		Me.Line12.TabIndex = 98
		Me.Line12.Text = "Line12"
		'
		'Line11
		'
		Me.Line11.BackColor = System.Drawing.Color.Red
		Me.Line11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line11.ForeColor = System.Drawing.Color.Black
		Me.Line11.Location = New System.Drawing.Point(208, 160)
		Me.Line11.Name = "Line11"
		Me.Line11.Size = New System.Drawing.Size(64, 16)
		Me.Line11.TabIndex = 99
		Me.Line11.Text = "Line11"
		'
		'Line10
		'
		Me.Line10.BackColor = System.Drawing.Color.Red
		Me.Line10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line10.ForeColor = System.Drawing.Color.Black
		Me.Line10.Location = New System.Drawing.Point(272, 176)
		Me.Line10.Name = "Line10"
		Me.Line10.Size = New System.Drawing.Size(64, 8)
		Me.Line10.TabIndex = 100
		Me.Line10.Text = "Line10"
		'
		'Line9
		'
		Me.Line9.BackColor = System.Drawing.Color.Red
		Me.Line9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line9.ForeColor = System.Drawing.Color.Black
		Me.Line9.Location = New System.Drawing.Point(560, 48)
		Me.Line9.Name = "Line9"
		Me.Line9.Size = New System.Drawing.Size(48, 120)
		Me.Line9.TabIndex = 101
		Me.Line9.Text = "Line9"
		'
		'Line8
		'
		Me.Line8.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line8.Location = New System.Drawing.Point(528, 168)
		Me.Line8.Name = "Line8"
		Me.Line8.Size = New System.Drawing.Size(32, 1)
		Me.Line8.TabIndex = 102
		'
		'Line7
		'
		Me.Line7.BackColor = System.Drawing.Color.Red
		Me.Line7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line7.ForeColor = System.Drawing.Color.Black
		Me.Line7.Location = New System.Drawing.Point(504, 112)
		Me.Line7.Name = "Line7"
		Me.Line7.Size = New System.Drawing.Size(24, 56)
		Me.Line7.TabIndex = 103
		Me.Line7.Text = "Line7"
		'
		'Line6
		'
		Me.Line6.BackColor = System.Drawing.Color.Red
		Me.Line6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line6.ForeColor = System.Drawing.Color.Black
		Me.Line6.Location = New System.Drawing.Point(336, 96)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(168, 16)
		Me.Line6.TabIndex = 104
		Me.Line6.Text = "Line6"
		'
		'Line5
		'
		Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line5.Location = New System.Drawing.Point(327, 32)
		Me.Line5.Name = "Line5"
		Me.Line5.Size = New System.Drawing.Size(2, 380)
		Me.Line5.TabIndex = 105
		'
		'Line4
		'
		Me.Line4.BackColor = System.Drawing.Color.Red
		Me.Line4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line4.ForeColor = System.Drawing.Color.Black
		Me.Line4.Location = New System.Drawing.Point(66, 68)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(48, 104)
		Me.Line4.TabIndex = 106
		Me.Line4.Text = "Line4"
		'
		'Line3
		'
		Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line3.Location = New System.Drawing.Point(104, 176)
		Me.Line3.Name = "Line3"
		Me.Line3.Size = New System.Drawing.Size(32, 1)
		Me.Line3.TabIndex = 107
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.Red
		Me.Line2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line2.ForeColor = System.Drawing.Color.Black
		Me.Line2.Location = New System.Drawing.Point(136, 120)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(16, 56)
		Me.Line2.TabIndex = 108
		Me.Line2.Text = "Line2"
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line1.ForeColor = System.Drawing.Color.Black
		Me.Line1.Location = New System.Drawing.Point(152, 96)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(184, 24)
		Me.Line1.TabIndex = 109
		Me.Line1.Text = "Line1"
		'
		'mokhtasat1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(648, 436)
		Me.Controls.Add(Me.txt55h)
		Me.Controls.Add(Me.txt53h)
		Me.Controls.Add(Me.txt51h)
		Me.Controls.Add(Me.txt49h)
		Me.Controls.Add(Me.txt43h)
		Me.Controls.Add(Me.txt45h)
		Me.Controls.Add(Me.txt41h)
		Me.Controls.Add(Me.txt47h)
		Me.Controls.Add(Me.txt54a)
		Me.Controls.Add(Me.txt53a)
		Me.Controls.Add(Me.txt52a)
		Me.Controls.Add(Me.txt51a)
		Me.Controls.Add(Me.txt50a)
		Me.Controls.Add(Me.txt49a)
		Me.Controls.Add(Me.txt48a)
		Me.Controls.Add(Me.txt47a)
		Me.Controls.Add(Me.txt42a)
		Me.Controls.Add(Me.txt41a)
		Me.Controls.Add(Me.txt46a)
		Me.Controls.Add(Me.txt45a)
		Me.Controls.Add(Me.txt44a)
		Me.Controls.Add(Me.txt43a)
		Me.Controls.Add(Me.txt56a)
		Me.Controls.Add(Me.txt55a)
		Me.Controls.Add(Me.txtmax2)
		Me.Controls.Add(Me.txtmax)
		Me.Controls.Add(Me.txth)
		Me.Controls.Add(Me.txt55)
		Me.Controls.Add(Me.txt56)
		Me.Controls.Add(Me.txt53)
		Me.Controls.Add(Me.txt54)
		Me.Controls.Add(Me.txt51)
		Me.Controls.Add(Me.txt52)
		Me.Controls.Add(Me.txt49)
		Me.Controls.Add(Me.txt50)
		Me.Controls.Add(Me.txt43)
		Me.Controls.Add(Me.txt44)
		Me.Controls.Add(Me.txt45)
		Me.Controls.Add(Me.txt46)
		Me.Controls.Add(Me.txt47)
		Me.Controls.Add(Me.txt48)
		Me.Controls.Add(Me.txt42)
		Me.Controls.Add(Me.txt41)
		Me.Controls.Add(Me.txt40)
		Me.Controls.Add(Me.txt39)
		Me.Controls.Add(Me.txt38)
		Me.Controls.Add(Me.txt37)
		Me.Controls.Add(Me.txt29)
		Me.Controls.Add(Me.txt31)
		Me.Controls.Add(Me.txt19)
		Me.Controls.Add(Me.txt20)
		Me.Controls.Add(Me.txt26)
		Me.Controls.Add(Me.txt25)
		Me.Controls.Add(Me.txt28)
		Me.Controls.Add(Me.txt27)
		Me.Controls.Add(Me.txt22)
		Me.Controls.Add(Me.txt21)
		Me.Controls.Add(Me.txt24)
		Me.Controls.Add(Me.txt23)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.txt1)
		Me.Controls.Add(Me.txt2)
		Me.Controls.Add(Me.txt3)
		Me.Controls.Add(Me.txt4)
		Me.Controls.Add(Me.txt5)
		Me.Controls.Add(Me.txt6)
		Me.Controls.Add(Me.txt7)
		Me.Controls.Add(Me.txt8)
		Me.Controls.Add(Me.txt9)
		Me.Controls.Add(Me.txt10)
		Me.Controls.Add(Me.txt13)
		Me.Controls.Add(Me.txt14)
		Me.Controls.Add(Me.txt11)
		Me.Controls.Add(Me.txt12)
		Me.Controls.Add(Me.txt17)
		Me.Controls.Add(Me.txt18)
		Me.Controls.Add(Me.txt15)
		Me.Controls.Add(Me.txt16)
		Me.Controls.Add(Me.txt35)
		Me.Controls.Add(Me.txt36)
		Me.Controls.Add(Me.Line30)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Line29)
		Me.Controls.Add(Me.Line28)
		Me.Controls.Add(Me.Line27)
		Me.Controls.Add(Me.Line26)
		Me.Controls.Add(Me.Line25)
		Me.Controls.Add(Me.Line24)
		Me.Controls.Add(Me.Line23)
		Me.Controls.Add(Me.Line22)
		Me.Controls.Add(Me.Line21)
		Me.Controls.Add(Me.Line20)
		Me.Controls.Add(Me.Line19)
		Me.Controls.Add(Me.Line18)
		Me.Controls.Add(Me.Line17)
		Me.Controls.Add(Me.Line16)
		Me.Controls.Add(Me.Line15)
		Me.Controls.Add(Me.Line14)
		Me.Controls.Add(Me.Line13)
		Me.Controls.Add(Me.Line12)
		Me.Controls.Add(Me.Line11)
		Me.Controls.Add(Me.Line10)
		Me.Controls.Add(Me.Line9)
		Me.Controls.Add(Me.Line8)
		Me.Controls.Add(Me.Line7)
		Me.Controls.Add(Me.Line6)
		Me.Controls.Add(Me.Line5)
		Me.Controls.Add(Me.Line4)
		Me.Controls.Add(Me.Line3)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me.Line1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 26)
		Me.Name = "mokhtasat1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Form6"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
