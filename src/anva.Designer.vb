<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class anva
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lbl1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents i3 As System.Windows.Forms.PictureBox
    Public WithEvents i4 As System.Windows.Forms.PictureBox
    Public WithEvents i2 As System.Windows.Forms.PictureBox
    Public WithEvents i1 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(anva))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.i3 = New System.Windows.Forms.PictureBox
        Me.i4 = New System.Windows.Forms.PictureBox
        Me.i2 = New System.Windows.Forms.PictureBox
        Me.i1 = New System.Windows.Forms.PictureBox
        CType(Me.i3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.i4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.i2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.i1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(8, 160)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(49, 41)
        Me.Command4.TabIndex = 3
        Me.Command4.Text = "D"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(8, 120)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(49, 41)
        Me.Command3.TabIndex = 2
        Me.Command3.Text = "C"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(8, 40)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(49, 41)
        Me.Command2.TabIndex = 1
        Me.Command2.Text = "A"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(8, 80)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(49, 41)
        Me.Command1.TabIndex = 0
        Me.Command1.Text = "B"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(438, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(13, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ":"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl1.Location = New System.Drawing.Point(419, 8)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl1.Size = New System.Drawing.Size(23, 16)
        Me.lbl1.TabIndex = 5
        Me.lbl1.Text = "***"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(457, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "حالت "
        '
        'i3
        '
        Me.i3.Cursor = System.Windows.Forms.Cursors.Default
        Me.i3.Image = CType(resources.GetObject("i3.Image"), System.Drawing.Image)
        Me.i3.Location = New System.Drawing.Point(64, 24)
        Me.i3.Name = "i3"
        Me.i3.Size = New System.Drawing.Size(448, 313)
        Me.i3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.i3.TabIndex = 7
        Me.i3.TabStop = False
        '
        'i4
        '
        Me.i4.Cursor = System.Windows.Forms.Cursors.Default
        Me.i4.Image = CType(resources.GetObject("i4.Image"), System.Drawing.Image)
        Me.i4.Location = New System.Drawing.Point(56, 24)
        Me.i4.Name = "i4"
        Me.i4.Size = New System.Drawing.Size(451, 309)
        Me.i4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.i4.TabIndex = 8
        Me.i4.TabStop = False
        '
        'i2
        '
        Me.i2.Cursor = System.Windows.Forms.Cursors.Default
        Me.i2.Image = CType(resources.GetObject("i2.Image"), System.Drawing.Image)
        Me.i2.Location = New System.Drawing.Point(48, 24)
        Me.i2.Name = "i2"
        Me.i2.Size = New System.Drawing.Size(447, 313)
        Me.i2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.i2.TabIndex = 9
        Me.i2.TabStop = False
        '
        'i1
        '
        Me.i1.Cursor = System.Windows.Forms.Cursors.Default
        Me.i1.Image = CType(resources.GetObject("i1.Image"), System.Drawing.Image)
        Me.i1.Location = New System.Drawing.Point(64, 32)
        Me.i1.Name = "i1"
        Me.i1.Size = New System.Drawing.Size(448, 313)
        Me.i1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.i1.TabIndex = 10
        Me.i1.TabStop = False
        '
        'anva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(526, 374)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.i3)
        Me.Controls.Add(Me.i4)
        Me.Controls.Add(Me.i2)
        Me.Controls.Add(Me.i1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "anva"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "انواع سطوح"
        CType(Me.i3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.i4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.i2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.i1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
