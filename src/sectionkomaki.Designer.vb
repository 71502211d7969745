<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sectionkomaki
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sectionkomaki))
        Me.DG2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tmasir2 = New System.Windows.Forms.TextBox
        Me.tmasir1 = New System.Windows.Forms.TextBox
        Me.LblN = New System.Windows.Forms.Label
        Me.tType = New System.Windows.Forms.TextBox
        Me.DG1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.comboname = New System.Windows.Forms.ComboBox
        Me.TxtR = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.DG2.Location = New System.Drawing.Point(356, 39)
        Me.DG2.Name = "DG2"
        Me.DG2.Size = New System.Drawing.Size(331, 243)
        Me.DG2.TabIndex = 217
        Me.DG2.UseWaitCursor = True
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
        'tmasir2
        '
        Me.tmasir2.AcceptsReturn = True
        Me.tmasir2.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir2.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.tmasir2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir2.Location = New System.Drawing.Point(607, 0)
        Me.tmasir2.MaxLength = 0
        Me.tmasir2.Name = "tmasir2"
        Me.tmasir2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir2.Size = New System.Drawing.Size(26, 20)
        Me.tmasir2.TabIndex = 215
        Me.tmasir2.Text = "d:\sample2.txt"
        Me.tmasir2.UseWaitCursor = True
        Me.tmasir2.Visible = False
        '
        'tmasir1
        '
        Me.tmasir1.AcceptsReturn = True
        Me.tmasir1.BackColor = System.Drawing.SystemColors.Window
        Me.tmasir1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.tmasir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tmasir1.Location = New System.Drawing.Point(570, 0)
        Me.tmasir1.MaxLength = 0
        Me.tmasir1.Name = "tmasir1"
        Me.tmasir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tmasir1.Size = New System.Drawing.Size(31, 20)
        Me.tmasir1.TabIndex = 214
        Me.tmasir1.Text = "d:\sample.txt"
        Me.tmasir1.UseWaitCursor = True
        Me.tmasir1.Visible = False
        '
        'LblN
        '
        Me.LblN.AutoSize = True
        Me.LblN.Location = New System.Drawing.Point(669, 12)
        Me.LblN.Name = "LblN"
        Me.LblN.Size = New System.Drawing.Size(13, 13)
        Me.LblN.TabIndex = 213
        Me.LblN.Text = "1"
        Me.LblN.UseWaitCursor = True
        '
        'tType
        '
        Me.tType.Location = New System.Drawing.Point(423, 12)
        Me.tType.Name = "tType"
        Me.tType.ReadOnly = True
        Me.tType.Size = New System.Drawing.Size(50, 20)
        Me.tType.TabIndex = 216
        Me.tType.UseWaitCursor = True
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DG1.Location = New System.Drawing.Point(23, 100)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(327, 243)
        Me.DG1.TabIndex = 211
        Me.DG1.UseWaitCursor = True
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
        Me.comboname.Dock = System.Windows.Forms.DockStyle.Left
        Me.comboname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboname.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.comboname.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.comboname.FormattingEnabled = True
        Me.comboname.Location = New System.Drawing.Point(0, 0)
        Me.comboname.Name = "comboname"
        Me.comboname.Size = New System.Drawing.Size(208, 85)
        Me.comboname.TabIndex = 210
        Me.comboname.UseWaitCursor = True
        '
        'TxtR
        '
        Me.TxtR.Location = New System.Drawing.Point(287, 12)
        Me.TxtR.Name = "TxtR"
        Me.TxtR.Size = New System.Drawing.Size(36, 20)
        Me.TxtR.TabIndex = 0
        Me.TxtR.UseWaitCursor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(329, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 23)
        Me.Button1.TabIndex = 219
        Me.Button1.Text = "Calc"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.UseWaitCursor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(479, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 220
        Me.Button2.Text = "save"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.UseWaitCursor = True
        '
        'sectionkomaki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(194, 85)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtR)
        Me.Controls.Add(Me.DG2)
        Me.Controls.Add(Me.tmasir2)
        Me.Controls.Add(Me.tmasir1)
        Me.Controls.Add(Me.LblN)
        Me.Controls.Add(Me.tType)
        Me.Controls.Add(Me.DG1)
        Me.Controls.Add(Me.comboname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "sectionkomaki"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Section [Sample]"
        Me.TopMost = True
        Me.UseWaitCursor = True
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DG2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents tmasir2 As System.Windows.Forms.TextBox
    Public WithEvents tmasir1 As System.Windows.Forms.TextBox
    Friend WithEvents LblN As System.Windows.Forms.Label
    Friend WithEvents tType As System.Windows.Forms.TextBox
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents comboname As System.Windows.Forms.ComboBox
    Friend WithEvents TxtR As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
