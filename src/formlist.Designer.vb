<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formlist
#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
        'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Txtclip As System.Windows.Forms.TextBox
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents msf1 As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents c As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents a2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formlist))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Txtclip = New System.Windows.Forms.TextBox
        Me.Command4 = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.msf1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.a2 = New System.Windows.Forms.ToolStripMenuItem
        Me.c = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txtclip
        '
        Me.Txtclip.AcceptsReturn = True
        Me.Txtclip.BackColor = System.Drawing.SystemColors.Window
        Me.Txtclip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtclip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtclip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtclip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtclip.Location = New System.Drawing.Point(64, 240)
        Me.Txtclip.MaxLength = 0
        Me.Txtclip.Multiline = True
        Me.Txtclip.Name = "Txtclip"
        Me.Txtclip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtclip.Size = New System.Drawing.Size(41, 41)
        Me.Txtclip.TabIndex = 3
        Me.Txtclip.Visible = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(32, 346)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(73, 17)
        Me.Command4.TabIndex = 1
        Me.Command4.Text = "خروج"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Location = New System.Drawing.Point(24, 312)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(65, 43)
        Me.List1.TabIndex = 0
        Me.List1.Visible = False
        '
        'msf1
        '
        Me.msf1.Location = New System.Drawing.Point(0, 27)
        Me.msf1.Name = "msf1"
        Me.msf1.OcxState = CType(resources.GetObject("msf1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.msf1.Size = New System.Drawing.Size(137, 313)
        Me.msf1.TabIndex = 2
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.a2})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(136, 24)
        Me.MainMenu1.TabIndex = 4
        '
        'a2
        '
        Me.a2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.c})
        Me.a2.Name = "a2"
        Me.a2.Size = New System.Drawing.Size(39, 20)
        Me.a2.Text = "Edit"
        '
        'c
        '
        Me.c.Name = "c"
        Me.c.Size = New System.Drawing.Size(100, 22)
        Me.c.Text = "copy"
        '
        'formlist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Command4
        Me.ClientSize = New System.Drawing.Size(136, 344)
        Me.Controls.Add(Me.Txtclip)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.msf1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(671, 83)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formlist"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Data List"
        CType(Me.msf1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
