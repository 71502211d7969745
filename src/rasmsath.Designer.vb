<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rasmsath
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents p1 As System.Windows.Forms.PictureBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents txmax As System.Windows.Forms.TextBox
    Friend WithEvents txmin As System.Windows.Forms.TextBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tn1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tx1 As System.Windows.Forms.TextBox
    Friend WithEvents ty1 As System.Windows.Forms.TextBox
    Friend WithEvents tx2 As System.Windows.Forms.TextBox
    Friend WithEvents ty2 As System.Windows.Forms.TextBox
    Friend WithEvents tx3 As System.Windows.Forms.TextBox
    Friend WithEvents ty3 As System.Windows.Forms.TextBox
    Friend WithEvents tx4 As System.Windows.Forms.TextBox
    Friend WithEvents ty4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rasmsath))
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.t4 = New System.Windows.Forms.TextBox()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.txmax = New System.Windows.Forms.TextBox()
        Me.txmin = New System.Windows.Forms.TextBox()
        Me.t7 = New System.Windows.Forms.TextBox()
        Me.t8 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tn1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tx1 = New System.Windows.Forms.TextBox()
        Me.ty1 = New System.Windows.Forms.TextBox()
        Me.tx2 = New System.Windows.Forms.TextBox()
        Me.ty2 = New System.Windows.Forms.TextBox()
        Me.tx3 = New System.Windows.Forms.TextBox()
        Me.ty3 = New System.Windows.Forms.TextBox()
        Me.tx4 = New System.Windows.Forms.TextBox()
        Me.ty4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.p1 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        't1
        '
        Me.t1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t1.Location = New System.Drawing.Point(396, 12)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(62, 20)
        Me.t1.TabIndex = 1
        Me.t1.Text = "0"
        Me.t1.Visible = False
        '
        't2
        '
        Me.t2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t2.Location = New System.Drawing.Point(396, 38)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(62, 20)
        Me.t2.TabIndex = 2
        Me.t2.Text = "0"
        Me.t2.Visible = False
        '
        't4
        '
        Me.t4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t4.Location = New System.Drawing.Point(464, 38)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(62, 20)
        Me.t4.TabIndex = 4
        Me.t4.Text = "0"
        Me.t4.Visible = False
        '
        't3
        '
        Me.t3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t3.Location = New System.Drawing.Point(464, 12)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(62, 20)
        Me.t3.TabIndex = 3
        Me.t3.Text = "0"
        Me.t3.Visible = False
        '
        'txmax
        '
        Me.txmax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txmax.Location = New System.Drawing.Point(12, 38)
        Me.txmax.Name = "txmax"
        Me.txmax.Size = New System.Drawing.Size(62, 20)
        Me.txmax.TabIndex = 6
        Me.txmax.Text = "600"
        Me.txmax.Visible = False
        '
        'txmin
        '
        Me.txmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txmin.Location = New System.Drawing.Point(12, 12)
        Me.txmin.Name = "txmin"
        Me.txmin.Size = New System.Drawing.Size(62, 20)
        Me.txmin.TabIndex = 5
        Me.txmin.Text = "0"
        Me.txmin.Visible = False
        '
        't7
        '
        Me.t7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t7.Location = New System.Drawing.Point(91, 12)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(62, 20)
        Me.t7.TabIndex = 8
        Me.t7.Text = "d"
        Me.t7.Visible = False
        '
        't8
        '
        Me.t8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t8.Location = New System.Drawing.Point(159, 12)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(62, 20)
        Me.t8.TabIndex = 7
        Me.t8.Text = "d"
        Me.t8.Visible = False
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Button1.Location = New System.Drawing.Point(532, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'tn1
        '
        Me.tn1.Location = New System.Drawing.Point(308, 14)
        Me.tn1.Name = "tn1"
        Me.tn1.Size = New System.Drawing.Size(34, 20)
        Me.tn1.TabIndex = 10
        Me.tn1.Visible = False
        '
        'Button2
        '
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Button2.Location = New System.Drawing.Point(227, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(0, 23)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'tx1
        '
        Me.tx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx1.Location = New System.Drawing.Point(277, 154)
        Me.tx1.Name = "tx1"
        Me.tx1.Size = New System.Drawing.Size(62, 20)
        Me.tx1.TabIndex = 12
        Me.tx1.Text = "0"
        Me.tx1.Visible = False
        '
        'ty1
        '
        Me.ty1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ty1.Location = New System.Drawing.Point(285, 162)
        Me.ty1.Name = "ty1"
        Me.ty1.Size = New System.Drawing.Size(62, 20)
        Me.ty1.TabIndex = 13
        Me.ty1.Text = "0"
        Me.ty1.Visible = False
        '
        'tx2
        '
        Me.tx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx2.Location = New System.Drawing.Point(293, 170)
        Me.tx2.Name = "tx2"
        Me.tx2.Size = New System.Drawing.Size(62, 20)
        Me.tx2.TabIndex = 14
        Me.tx2.Text = "0"
        Me.tx2.Visible = False
        '
        'ty2
        '
        Me.ty2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ty2.Location = New System.Drawing.Point(301, 178)
        Me.ty2.Name = "ty2"
        Me.ty2.Size = New System.Drawing.Size(62, 20)
        Me.ty2.TabIndex = 15
        Me.ty2.Text = "0"
        Me.ty2.Visible = False
        '
        'tx3
        '
        Me.tx3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx3.Location = New System.Drawing.Point(309, 186)
        Me.tx3.Name = "tx3"
        Me.tx3.Size = New System.Drawing.Size(62, 20)
        Me.tx3.TabIndex = 16
        Me.tx3.Text = "0"
        Me.tx3.Visible = False
        '
        'ty3
        '
        Me.ty3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ty3.Location = New System.Drawing.Point(317, 194)
        Me.ty3.Name = "ty3"
        Me.ty3.Size = New System.Drawing.Size(62, 20)
        Me.ty3.TabIndex = 17
        Me.ty3.Text = "0"
        Me.ty3.Visible = False
        '
        'tx4
        '
        Me.tx4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx4.Location = New System.Drawing.Point(325, 202)
        Me.tx4.Name = "tx4"
        Me.tx4.Size = New System.Drawing.Size(62, 20)
        Me.tx4.TabIndex = 18
        Me.tx4.Text = "0"
        Me.tx4.Visible = False
        '
        'ty4
        '
        Me.ty4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ty4.Location = New System.Drawing.Point(333, 210)
        Me.ty4.Name = "ty4"
        Me.ty4.Size = New System.Drawing.Size(62, 20)
        Me.ty4.TabIndex = 19
        Me.ty4.Text = "0"
        Me.ty4.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label1.Location = New System.Drawing.Point(4, 244)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Jane Doe  [ jane.doe@example.com ]"
        '
        'p1
        '
        Me.p1.BackColor = System.Drawing.Color.LemonChiffon
        Me.p1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.p1.Enabled = False
        Me.p1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.p1.Location = New System.Drawing.Point(0, 0)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(601, 261)
        Me.p1.TabIndex = 0
        Me.p1.TabStop = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(352, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(0, 23)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'rasmsath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 262)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ty4)
        Me.Controls.Add(Me.tx4)
        Me.Controls.Add(Me.ty3)
        Me.Controls.Add(Me.tx3)
        Me.Controls.Add(Me.ty2)
        Me.Controls.Add(Me.tx2)
        Me.Controls.Add(Me.ty1)
        Me.Controls.Add(Me.tx1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tn1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.t7)
        Me.Controls.Add(Me.t8)
        Me.Controls.Add(Me.txmax)
        Me.Controls.Add(Me.txmin)
        Me.Controls.Add(Me.t4)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.t1)
        Me.Controls.Add(Me.p1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Location = New System.Drawing.Point(0, 318)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rasmsath"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
