<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class masirs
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
        Me.masir1 = New System.Windows.Forms.TextBox
        Me.cm1Save = New System.Windows.Forms.SaveFileDialog
        Me.cm1Open = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'masir1
        '
        Me.masir1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.masir1.Location = New System.Drawing.Point(12, 12)
        Me.masir1.Name = "masir1"
        Me.masir1.Size = New System.Drawing.Size(360, 21)
        Me.masir1.TabIndex = 0
        Me.masir1.Text = "FendeBex"
        '
        'cm1Save
        '
        Me.cm1Save.DefaultExt = "kam"
        Me.cm1Save.Filter = "FendeBex Files(*.kam)|*.kam"
        Me.cm1Save.Title = "پروژه جدید"
        '
        'cm1Open
        '
        Me.cm1Open.DefaultExt = "kam"
        Me.cm1Open.Filter = "FendeBex Files(*.kam)|*.kam"
        Me.cm1Open.Title = "باز کردن پروژه"
        '
        'masirs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 45)
        Me.Controls.Add(Me.masir1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "masirs"
        Me.ShowInTaskbar = False
        Me.Text = "masirs"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents masir1 As System.Windows.Forms.TextBox
    Friend WithEvents cm1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cm1Open As System.Windows.Forms.OpenFileDialog
End Class
