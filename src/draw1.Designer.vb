<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class draw1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(draw1))
        Me.TDh = New System.Windows.Forms.TextBox
        Me.TDp = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TDh
        '
        Me.TDh.Location = New System.Drawing.Point(3, 12)
        Me.TDh.Name = "TDh"
        Me.TDh.Size = New System.Drawing.Size(0, 20)
        Me.TDh.TabIndex = 0
        '
        'TDp
        '
        Me.TDp.Location = New System.Drawing.Point(12, 12)
        Me.TDp.Name = "TDp"
        Me.TDp.Size = New System.Drawing.Size(0, 20)
        Me.TDp.TabIndex = 1
        '
        'draw1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 380)
        Me.Controls.Add(Me.TDp)
        Me.Controls.Add(Me.TDh)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "draw1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Drawing"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TDh As System.Windows.Forms.TextBox
    Friend WithEvents TDp As System.Windows.Forms.TextBox
End Class
