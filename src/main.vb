' Declares, as part of the partial class for the main window form, the toolbar buttons, menu
' items, separators, tool strip panels, a timer and a save dialog that the form's designer code
' creates and its handlers use, plus two Win32 functions called through Declare. Option Explicit
' On makes every variable in the file need a declaration before use. Because the controls are
' WithEvents fields, event handlers elsewhere in the class can bind to them with Handles clauses.
' The designer's setup must assign them before any of those events can fire.
Option Explicit On
Imports AxTINYLib

'شکلی که مادر است و فرزندان در آن قرار می گیرند
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields keep their handlers attached to whatever object is currently assigned, so
    ''' replacing one of these items at run time moves the Handles bindings to the new item.
    ''' </summary>
    Friend WithEvents JToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' These four edge panels and the content panel are the regions a ToolStripContainer exposes; a
    ''' toolbar docked to an edge sits in the matching panel.
    ''' </summary>
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Tcode raises Tick on the UI thread only while Enabled, after each Interval in milliseconds,
    ''' so its handler can touch these controls directly.
    ''' </summary>
    Friend WithEvents Tcode As System.Windows.Forms.Timer
    ''' <summary>
    ''' After ShowDialog returns DialogResult.OK, FileName holds the chosen path; any other result
    ''' means the user cancelled.
    ''' </summary>
    Friend WithEvents SaveCadFile1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem

    'برای نشان دادن هارد دیسک فعال در سی دی آرکادها
    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
    'تغییر دادن آیکون مربوط به یک فایل در ویندوز 
    Private Declare Sub SHChangeNotify Lib "shell32.dll" (ByVal wEventId As Integer, ByVal uFlags As Integer, ByRef dwItem1 As Short, ByRef dwItem2 As Short)
End Class
