<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class alldata
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = main
        main.Show()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(alldata))
        Me.msf1 = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.txtnn = New System.Windows.Forms.TextBox()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me.Txtclip = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'msf1
        '
        Me.msf1.Location = New System.Drawing.Point(12, 36)
        Me.msf1.Name = "msf1"
        Me.msf1.OcxState = CType(resources.GetObject("msf1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.msf1.Size = New System.Drawing.Size(188, 89)
        Me.msf1.TabIndex = 0
        '
        'txtnn
        '
        Me.txtnn.AcceptsReturn = True
        Me.txtnn.BackColor = System.Drawing.SystemColors.Window
        Me.txtnn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtnn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtnn.Location = New System.Drawing.Point(181, 7)
        Me.txtnn.MaxLength = 0
        Me.txtnn.Name = "txtnn"
        Me.txtnn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtnn.Size = New System.Drawing.Size(41, 20)
        Me.txtnn.TabIndex = 3
        '
        '_Label3_3
        '
        Me._Label3_3.AutoSize = True
        Me._Label3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.Location = New System.Drawing.Point(93, 9)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(65, 13)
        Me._Label3_3.TabIndex = 4
        Me._Label3_3.Text = "تعداد داده ها"
        '
        'Txtclip
        '
        Me.Txtclip.AcceptsReturn = True
        Me.Txtclip.BackColor = System.Drawing.SystemColors.Window
        Me.Txtclip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtclip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtclip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtclip.Location = New System.Drawing.Point(53, 353)
        Me.Txtclip.MaxLength = 0
        Me.Txtclip.Multiline = True
        Me.Txtclip.Name = "Txtclip"
        Me.Txtclip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtclip.Size = New System.Drawing.Size(25, 25)
        Me.Txtclip.TabIndex = 12
        Me.Txtclip.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "copy"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'alldata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 390)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Txtclip)
        Me.Controls.Add(Me.txtnn)
        Me.Controls.Add(Me._Label3_3)
        Me.Controls.Add(Me.msf1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "alldata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "All Data"
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msf1 As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents txtnn As System.Windows.Forms.TextBox
    Public WithEvents _Label3_3 As System.Windows.Forms.Label
    Public WithEvents Txtclip As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
