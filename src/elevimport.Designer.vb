<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class elevimport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(elevimport))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lblf = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DG1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Comboside = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Combosnew = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Combospace = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comboName = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.RichT1 = New System.Windows.Forms.RichTextBox
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.tmasir2 = New System.Windows.Forms.TextBox
        Me.LblN = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lblf)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.RichT1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(695, 473)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Lblf
        '
        Me.Lblf.AutoSize = True
        Me.Lblf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Lblf.Location = New System.Drawing.Point(12, 250)
        Me.Lblf.Name = "Lblf"
        Me.Lblf.Size = New System.Drawing.Size(60, 13)
        Me.Lblf.TabIndex = 30
        Me.Lblf.Text = "File Format"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DG1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 266)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(683, 201)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DG1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG1.Location = New System.Drawing.Point(3, 16)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(677, 182)
        Me.DG1.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Comboside)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Combosnew)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Combospace)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.comboName)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(255, 225)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(6, 176)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(109, 26)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Load data"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Comboside
        '
        Me.Comboside.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comboside.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Comboside.FormattingEnabled = True
        Me.Comboside.Location = New System.Drawing.Point(6, 141)
        Me.Comboside.Name = "Comboside"
        Me.Comboside.Size = New System.Drawing.Size(109, 21)
        Me.Comboside.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(148, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "نوع اطلاعات ورودی"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(116, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "شروع کننده ایستگاه جدید"
        '
        'Combosnew
        '
        Me.Combosnew.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combosnew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Combosnew.FormattingEnabled = True
        Me.Combosnew.Location = New System.Drawing.Point(6, 114)
        Me.Combosnew.Name = "Combosnew"
        Me.Combosnew.Size = New System.Drawing.Size(109, 21)
        Me.Combosnew.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "جدا کننده کلمات"
        '
        'Combospace
        '
        Me.Combospace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combospace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Combospace.FormattingEnabled = True
        Me.Combospace.Location = New System.Drawing.Point(6, 86)
        Me.Combospace.Name = "Combospace"
        Me.Combospace.Size = New System.Drawing.Size(109, 21)
        Me.Combospace.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(155, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "روش معرفی نقاط"
        '
        'comboName
        '
        Me.comboName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.comboName.FormattingEnabled = True
        Me.comboName.Location = New System.Drawing.Point(6, 56)
        Me.comboName.Name = "comboName"
        Me.comboName.Size = New System.Drawing.Size(109, 21)
        Me.comboName.TabIndex = 23
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(6, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(107, 24)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "Open file"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'RichT1
        '
        Me.RichT1.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichT1.ForeColor = System.Drawing.Color.Navy
        Me.RichT1.Location = New System.Drawing.Point(271, 19)
        Me.RichT1.Name = "RichT1"
        Me.RichT1.ReadOnly = True
        Me.RichT1.Size = New System.Drawing.Size(415, 214)
        Me.RichT1.TabIndex = 0
        Me.RichT1.Text = ""
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tmasir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir1.Location = New System.Drawing.Point(105, 3)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir1.Size = New System.Drawing.Size(31, 20)
        Me.tmasir1.TabIndex = 135
        Me.tmasir1.Text = "d:\sytalin.txt"
        Me.tmasir1.Visible = False
        '
        'tmasir2
        '
        Me.tmasir2.AcceptsReturn = True
        Me.tmasir2.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tmasir2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir2.Location = New System.Drawing.Point(142, 3)
        Me.tmasir2.MaxLength = 0
        Me.tmasir2.Name = "tmasir2"
        Me.tmasir2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir2.Size = New System.Drawing.Size(26, 20)
        Me.tmasir2.TabIndex = 201
        Me.tmasir2.Text = "d:\sytalin2.txt"
        Me.tmasir2.Visible = False
        '
        'LblN
        '
        Me.LblN.AutoSize = True
        Me.LblN.Location = New System.Drawing.Point(136, 504)
        Me.LblN.Name = "LblN"
        Me.LblN.Size = New System.Drawing.Size(13, 13)
        Me.LblN.TabIndex = 202
        Me.LblN.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(7, 504)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(129, 13)
        Me.Label13.TabIndex = 203
        Me.Label13.Text = "تعداد مقاطع معرفی شده :"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(360, 494)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 205
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(278, 494)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 204
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "All files (*.*)|*.*"
        '
        'elevimport
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(714, 526)
        Me.Controls.Add(Me.LblN)
        Me.Controls.Add(Me.tmasir2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tmasir1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label13)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "elevimport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import Cross section data"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents RichT1 As System.Windows.Forms.RichTextBox
    Public WithEvents tmasir1 As System.Windows.Forms.TextBox
    Public WithEvents tmasir2 As System.Windows.Forms.TextBox
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblN As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents comboName As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Combospace As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Combosnew As System.Windows.Forms.ComboBox
    Friend WithEvents Comboside As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lblf As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
