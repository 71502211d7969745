Imports System.Windows.Forms
Partial Public Class main
    Inherits System.Windows.Forms.Form

    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents H2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HgToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JhToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HgToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FghToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HhToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JhToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HgfToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UyToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HgfToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GfgToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GhToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GhToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JkjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
