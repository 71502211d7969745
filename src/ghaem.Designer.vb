<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ghaem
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPI = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPIE = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtg1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtg2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBVC = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBVCE = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEVC = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEVCE = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEv = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کیلومتراژ نقطه تقاطع"
        '
        'txtPI
        '
        Me.txtPI.Location = New System.Drawing.Point(140, 12)
        Me.txtPI.Name = "txtPI"
        Me.txtPI.Size = New System.Drawing.Size(90, 21)
        Me.txtPI.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ارتفاع نقطه تقاطع"
        '
        'txtPIE
        '
        Me.txtPIE.Location = New System.Drawing.Point(140, 39)
        Me.txtPIE.Name = "txtPIE"
        Me.txtPIE.Size = New System.Drawing.Size(90, 21)
        Me.txtPIE.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "شیب اول g1 (%)"
        '
        'txtg1
        '
        Me.txtg1.Location = New System.Drawing.Point(140, 66)
        Me.txtg1.Name = "txtg1"
        Me.txtg1.Size = New System.Drawing.Size(90, 21)
        Me.txtg1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "شیب دوم g2 (%)"
        '
        'txtg2
        '
        Me.txtg2.Location = New System.Drawing.Point(140, 93)
        Me.txtg2.Name = "txtg2"
        Me.txtg2.Size = New System.Drawing.Size(90, 21)
        Me.txtg2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "طول قوس L"
        '
        'txtL
        '
        Me.txtL.Location = New System.Drawing.Point(140, 120)
        Me.txtL.Name = "txtL"
        Me.txtL.Size = New System.Drawing.Size(90, 21)
        Me.txtL.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "کیلومتراژ BVC"
        '
        'txtBVC
        '
        Me.txtBVC.Location = New System.Drawing.Point(140, 157)
        Me.txtBVC.Name = "txtBVC"
        Me.txtBVC.ReadOnly = True
        Me.txtBVC.Size = New System.Drawing.Size(90, 21)
        Me.txtBVC.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "ارتفاع BVC"
        '
        'txtBVCE
        '
        Me.txtBVCE.Location = New System.Drawing.Point(140, 184)
        Me.txtBVCE.Name = "txtBVCE"
        Me.txtBVCE.ReadOnly = True
        Me.txtBVCE.Size = New System.Drawing.Size(90, 21)
        Me.txtBVCE.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "کیلومتراژ EVC"
        '
        'txtEVC
        '
        Me.txtEVC.Location = New System.Drawing.Point(140, 211)
        Me.txtEVC.Name = "txtEVC"
        Me.txtEVC.ReadOnly = True
        Me.txtEVC.Size = New System.Drawing.Size(90, 21)
        Me.txtEVC.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 241)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "ارتفاع EVC"
        '
        'txtEVCE
        '
        Me.txtEVCE.Location = New System.Drawing.Point(140, 238)
        Me.txtEVCE.Name = "txtEVCE"
        Me.txtEVCE.ReadOnly = True
        Me.txtEVCE.Size = New System.Drawing.Size(90, 21)
        Me.txtEVCE.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Ev"
        '
        'txtEv
        '
        Me.txtEv.Location = New System.Drawing.Point(140, 265)
        Me.txtEv.Name = "txtEv"
        Me.txtEv.ReadOnly = True
        Me.txtEv.Size = New System.Drawing.Size(90, 21)
        Me.txtEv.TabIndex = 19
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(12, 302)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(90, 27)
        Me.Command1.TabIndex = 20
        Me.Command1.Text = "محاسبه"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(140, 302)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(90, 27)
        Me.Command2.TabIndex = 21
        Me.Command2.Text = "خروج"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'ghaem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 341)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.txtEv)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtEVCE)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtEVC)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtBVCE)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtBVC)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtg2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtg1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPIE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPI)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ghaem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "محاسبه قوس قائم"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPI As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPIE As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtg1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtL As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBVC As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBVCE As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEVC As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEVCE As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEv As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
End Class
