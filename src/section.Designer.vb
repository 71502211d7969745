<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class section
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(section))
        Me.listname = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DG2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.tediT = New System.Windows.Forms.TextBox
        Me.tType = New System.Windows.Forms.TextBox
        Me.tmasir2 = New System.Windows.Forms.TextBox
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.comboch = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.comboR = New System.Windows.Forms.ComboBox
        Me.DG1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.comboname = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txttype = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.LblN = New System.Windows.Forms.Label
        Me.lblcut = New System.Windows.Forms.Label
        Me.lblfill = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ComboT = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.BLock = New System.Windows.Forms.Button
        Me.BUnLock = New System.Windows.Forms.Button
        Me.TxtPe = New System.Windows.Forms.TextBox
        Me.TxtGe = New System.Windows.Forms.TextBox
        Me.Labelg = New System.Windows.Forms.Label
        Me.Labelp = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.comboLockn = New System.Windows.Forms.ComboBox
        Me.Comboname2 = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'listname
        '
        Me.listname.FormattingEnabled = True
        Me.listname.Location = New System.Drawing.Point(6, 73)
        Me.listname.Name = "listname"
        Me.listname.Size = New System.Drawing.Size(121, 212)
        Me.listname.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DG2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tediT)
        Me.GroupBox1.Controls.Add(Me.tType)
        Me.GroupBox1.Controls.Add(Me.tmasir2)
        Me.GroupBox1.Controls.Add(Me.tmasir1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.comboch)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.comboR)
        Me.GroupBox1.Controls.Add(Me.DG1)
        Me.GroupBox1.Controls.Add(Me.comboname)
        Me.GroupBox1.Controls.Add(Me.listname)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(493, 297)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.DG2.Location = New System.Drawing.Point(436, 266)
        Me.DG2.Name = "DG2"
        Me.DG2.Size = New System.Drawing.Size(38, 19)
        Me.DG2.TabIndex = 209
        Me.DG2.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Column3"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Column4"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(369, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 204
        Me.Label2.Text = "Type"
        Me.Label2.Visible = False
        '
        'tediT
        '
        Me.tediT.Location = New System.Drawing.Point(406, 15)
        Me.tediT.Name = "tediT"
        Me.tediT.Size = New System.Drawing.Size(0, 20)
        Me.tediT.TabIndex = 203
        Me.tediT.Text = "0"
        '
        'tType
        '
        Me.tType.Location = New System.Drawing.Point(424, 16)
        Me.tType.Name = "tType"
        Me.tType.ReadOnly = True
        Me.tType.Size = New System.Drawing.Size(50, 20)
        Me.tType.TabIndex = 201
        Me.tType.Visible = False
        '
        'tmasir2
        '
        Me.tmasir2.AcceptsReturn = True
        Me.tmasir2.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tmasir2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir2.Location = New System.Drawing.Point(406, 0)
        Me.tmasir2.MaxLength = 0
        Me.tmasir2.Name = "tmasir2"
        Me.tmasir2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir2.Size = New System.Drawing.Size(26, 20)
        Me.tmasir2.TabIndex = 200
        Me.tmasir2.Text = "d:\sytalin2.txt"
        Me.tmasir2.Visible = False
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tmasir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir1.Location = New System.Drawing.Point(381, 0)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir1.Size = New System.Drawing.Size(31, 20)
        Me.tmasir1.TabIndex = 199
        Me.tmasir1.Text = "d:\sytalin.txt"
        Me.tmasir1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 196
        Me.Label3.Text = "کیلومتراژ"
        '
        'comboch
        '
        Me.comboch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comboch.FormattingEnabled = True
        Me.comboch.Location = New System.Drawing.Point(51, 42)
        Me.comboch.Name = "comboch"
        Me.comboch.Size = New System.Drawing.Size(76, 21)
        Me.comboch.TabIndex = 195
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 194
        Me.Label8.Text = "نام مقطع"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(247, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "روش معرفی ارتفاع"
        '
        'comboR
        '
        Me.comboR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.comboR.FormattingEnabled = True
        Me.comboR.Location = New System.Drawing.Point(147, 15)
        Me.comboR.Name = "comboR"
        Me.comboR.Size = New System.Drawing.Size(94, 21)
        Me.comboR.TabIndex = 22
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DG1.Location = New System.Drawing.Point(147, 42)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(327, 243)
        Me.DG1.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        '
        'comboname
        '
        Me.comboname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboname.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comboname.FormattingEnabled = True
        Me.comboname.Location = New System.Drawing.Point(51, 15)
        Me.comboname.Name = "comboname"
        Me.comboname.Size = New System.Drawing.Size(76, 21)
        Me.comboname.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(64, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(9, 9)
        Me.Label6.TabIndex = 208
        Me.Label6.Text = "2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(48, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 207
        Me.Label7.Text = "[ m   ]"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(64, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 9)
        Me.Label5.TabIndex = 206
        Me.Label5.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 205
        Me.Label4.Text = "[ m   ]"
        '
        'txttype
        '
        Me.txttype.AcceptsReturn = True
        Me.txttype.BackColor = System.Drawing.SystemColors.Window
        Me.txttype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttype.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txttype.Location = New System.Drawing.Point(121, 22)
        Me.txttype.MaxLength = 0
        Me.txttype.Name = "txttype"
        Me.txttype.ReadOnly = True
        Me.txttype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttype.Size = New System.Drawing.Size(24, 20)
        Me.txttype.TabIndex = 202
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(510, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 198
        Me.Label13.Text = "تعداد مقاطع :"
        '
        'LblN
        '
        Me.LblN.AutoSize = True
        Me.LblN.Location = New System.Drawing.Point(589, 10)
        Me.LblN.Name = "LblN"
        Me.LblN.Size = New System.Drawing.Size(13, 13)
        Me.LblN.TabIndex = 197
        Me.LblN.Text = "0"
        '
        'lblcut
        '
        Me.lblcut.AutoSize = True
        Me.lblcut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcut.ForeColor = System.Drawing.Color.Blue
        Me.lblcut.Location = New System.Drawing.Point(91, 32)
        Me.lblcut.Name = "lblcut"
        Me.lblcut.Size = New System.Drawing.Size(13, 13)
        Me.lblcut.TabIndex = 193
        Me.lblcut.Text = "0"
        '
        'lblfill
        '
        Me.lblfill.AutoSize = True
        Me.lblfill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfill.ForeColor = System.Drawing.Color.Blue
        Me.lblfill.Location = New System.Drawing.Point(91, 18)
        Me.lblfill.Name = "lblfill"
        Me.lblfill.Size = New System.Drawing.Size(13, 13)
        Me.lblfill.TabIndex = 192
        Me.lblfill.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(12, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 191
        Me.Label14.Text = "Fill    : "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(12, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 190
        Me.Label15.Text = "Cut  : "
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(90, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboT)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.BLock)
        Me.GroupBox2.Controls.Add(Me.BUnLock)
        Me.GroupBox2.Controls.Add(Me.TxtPe)
        Me.GroupBox2.Controls.Add(Me.TxtGe)
        Me.GroupBox2.Controls.Add(Me.Labelg)
        Me.GroupBox2.Controls.Add(Me.Labelp)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(510, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(175, 94)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'ComboT
        '
        Me.ComboT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboT.FormattingEnabled = True
        Me.ComboT.Location = New System.Drawing.Point(94, 67)
        Me.ComboT.Name = "ComboT"
        Me.ComboT.Size = New System.Drawing.Size(63, 21)
        Me.ComboT.TabIndex = 217
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 216
        Me.Label11.Text = "Type"
        '
        'BLock
        '
        Me.BLock.AllowDrop = True
        Me.BLock.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BLock.Image = CType(resources.GetObject("BLock.Image"), System.Drawing.Image)
        Me.BLock.Location = New System.Drawing.Point(143, 40)
        Me.BLock.Name = "BLock"
        Me.BLock.Size = New System.Drawing.Size(28, 20)
        Me.BLock.TabIndex = 212
        Me.BLock.UseVisualStyleBackColor = True
        '
        'BUnLock
        '
        Me.BUnLock.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BUnLock.Image = CType(resources.GetObject("BUnLock.Image"), System.Drawing.Image)
        Me.BUnLock.Location = New System.Drawing.Point(143, 40)
        Me.BUnLock.Name = "BUnLock"
        Me.BUnLock.Size = New System.Drawing.Size(28, 20)
        Me.BUnLock.TabIndex = 213
        Me.BUnLock.UseVisualStyleBackColor = True
        '
        'TxtPe
        '
        Me.TxtPe.BackColor = System.Drawing.Color.White
        Me.TxtPe.Location = New System.Drawing.Point(93, 40)
        Me.TxtPe.Name = "TxtPe"
        Me.TxtPe.Size = New System.Drawing.Size(47, 20)
        Me.TxtPe.TabIndex = 215
        '
        'TxtGe
        '
        Me.TxtGe.BackColor = System.Drawing.Color.White
        Me.TxtGe.Location = New System.Drawing.Point(93, 15)
        Me.TxtGe.Name = "TxtGe"
        Me.TxtGe.Size = New System.Drawing.Size(47, 20)
        Me.TxtGe.TabIndex = 214
        '
        'Labelg
        '
        Me.Labelg.AutoSize = True
        Me.Labelg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelg.ForeColor = System.Drawing.Color.Blue
        Me.Labelg.Location = New System.Drawing.Point(156, 18)
        Me.Labelg.Name = "Labelg"
        Me.Labelg.Size = New System.Drawing.Size(13, 13)
        Me.Labelg.TabIndex = 212
        Me.Labelg.Text = "0"
        Me.Labelg.Visible = False
        '
        'Labelp
        '
        Me.Labelp.AutoSize = True
        Me.Labelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelp.ForeColor = System.Drawing.Color.Blue
        Me.Labelp.Location = New System.Drawing.Point(158, 42)
        Me.Labelp.Name = "Labelp"
        Me.Labelp.Size = New System.Drawing.Size(13, 13)
        Me.Labelp.TabIndex = 213
        Me.Labelp.Text = "0"
        Me.Labelp.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(2, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 211
        Me.Label10.Text = "Project Elevation"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(4, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 210
        Me.Label9.Text = "Ground Elevation"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(10, 137)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox2.TabIndex = 209
        Me.CheckBox2.Text = "ترسیم رنگی"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(592, 34)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "ترسیم مقطع"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Location = New System.Drawing.Point(510, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(175, 63)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(0, 23)
        Me.Button3.TabIndex = 199
        Me.Button3.Text = "Draw All Sections"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.lblfill)
        Me.GroupBox4.Controls.Add(Me.lblcut)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.txttype)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(530, 164)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(139, 72)
        Me.GroupBox4.TabIndex = 209
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        Me.GroupBox4.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(510, 32)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(76, 23)
        Me.Button4.TabIndex = 210
        Me.Button4.Text = "Add Section"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(592, 55)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox3.TabIndex = 211
        Me.CheckBox3.Text = "Edit Elevations"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'comboLockn
        '
        Me.comboLockn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLockn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.comboLockn.FormattingEnabled = True
        Me.comboLockn.Location = New System.Drawing.Point(653, 135)
        Me.comboLockn.Name = "comboLockn"
        Me.comboLockn.Size = New System.Drawing.Size(0, 21)
        Me.comboLockn.TabIndex = 214
        '
        'Comboname2
        '
        Me.Comboname2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comboname2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Comboname2.FormattingEnabled = True
        Me.Comboname2.Location = New System.Drawing.Point(669, 135)
        Me.Comboname2.Name = "Comboname2"
        Me.Comboname2.Size = New System.Drawing.Size(0, 21)
        Me.Comboname2.TabIndex = 215
        '
        'section
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 310)
        Me.Controls.Add(Me.Comboname2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.comboLockn)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LblN)
        Me.Controls.Add(Me.CheckBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "section"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cross Sections"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listname As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents comboname As System.Windows.Forms.ComboBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents comboR As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblfill As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblcut As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents comboch As System.Windows.Forms.ComboBox
    Friend WithEvents LblN As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents tmasir1 As System.Windows.Forms.TextBox
    Public WithEvents tmasir2 As System.Windows.Forms.TextBox
    Friend WithEvents tType As System.Windows.Forms.TextBox
    Public WithEvents txttype As System.Windows.Forms.TextBox
    Friend WithEvents tediT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DG2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Labelg As System.Windows.Forms.Label
    Friend WithEvents Labelp As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TxtGe As System.Windows.Forms.TextBox
    Friend WithEvents TxtPe As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboT As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents BLock As System.Windows.Forms.Button
    Friend WithEvents BUnLock As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents comboLockn As System.Windows.Forms.ComboBox
    Friend WithEvents Comboname2 As System.Windows.Forms.ComboBox
End Class
