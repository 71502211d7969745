' Declares the controls and calculation state of a Windows Forms form that opens as a child window
' inside the main form. InitializeComponent assigns the control fields, and the constructor runs
' it before attaching the form to its parent, so the controls exist before anything else uses
' them. The numeric fields belong to each instance, start at zero, and are shared by whatever
' methods of this partial class read or write them. Dispose releases the components container, if
' one was created, and then hands off to the base form.
Option Strict Off
Option Explicit On
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form8
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls with Handles clauses. Because
    ''' the fields are Public, other forms can also read and change the controls directly.
    ''' </summary>
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents tmasir1 As System.Windows.Forms.TextBox
    Public WithEvents Command99 As System.Windows.Forms.Button
    Public WithEvents Command66 As System.Windows.Forms.Button
    Public WithEvents Command33 As System.Windows.Forms.Button
    Public WithEvents Command22 As System.Windows.Forms.Button
    Public WithEvents Command11 As System.Windows.Forms.Button
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents txta As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents cmd44 As System.Windows.Forms.Button
    Public WithEvents cm15 As System.Windows.Forms.Button
    Public WithEvents cm0 As System.Windows.Forms.Button
    Public WithEvents cm6 As System.Windows.Forms.Button
    Public WithEvents cm7 As System.Windows.Forms.Button
    Public WithEvents cm8 As System.Windows.Forms.Button
    Public WithEvents cm9 As System.Windows.Forms.Button
    Public WithEvents cm10 As System.Windows.Forms.Button
    Public WithEvents cm11 As System.Windows.Forms.Button
    Public WithEvents cm12 As System.Windows.Forms.Button
    Public WithEvents cm13 As System.Windows.Forms.Button
    Public WithEvents cm14 As System.Windows.Forms.Button
    Public WithEvents cm16 As System.Windows.Forms.Button
    Public WithEvents cm4 As System.Windows.Forms.Button
    Public WithEvents cm3 As System.Windows.Forms.Button
    Public WithEvents cm5 As System.Windows.Forms.Button
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents txt4 As System.Windows.Forms.TextBox
    Public WithEvents txt3 As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents chk1 As System.Windows.Forms.CheckBox
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents txt1 As System.Windows.Forms.TextBox
    Public WithEvents cmd1 As System.Windows.Forms.Button
    Public WithEvents txt2 As System.Windows.Forms.TextBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim makes these fields private to the form. Each Single starts at 0 and keeps
    ''' its value between method calls until it is overwritten.
    ''' </summary>
    Dim Y As Single 'cm
    Dim tou As Single 'cm
    Dim T As Single 'Nm
    Dim r As Single 'cm
    Dim Ls2 As Single 'cm
    Dim Ls As Single 'cm
    Dim delr As Single 'mm
    Dim V As Single 'Cm/St
    Dim del As Single ' Cal/Nm
    Dim e As Single 'cm
    Dim Ls1 As Single 'Cm
    Dim DR As Single 'Cm
    Dim t1 As Single 'St
    Dim a As Single 'Dar
    Dim X As Single 'Cm
    Dim x0 As Single
    Dim y0 As Single
    ''' <summary>
    ''' A Single holds roughly seven significant digits, so this constant is already π rounded to
    ''' single precision.
    ''' </summary>
    Const pi As Single = 3.1415927 'Rad
    Dim y1 As Single
    Dim N As Single
    Dim li As Single
    Dim k As Single
    Dim x1 As Single
    Dim yi As Single
    Dim aa As Single
    ''' <summary>
    ''' In VB.NET the trailing As clause applies to every name in the list, so all three are Object.
    ''' With Option Strict Off, operations on them are late bound and resolved at run time.
    ''' </summary>
    Dim e2, v2, f2 As Object
    Dim r22 As Single
    ''' <summary>
    ''' All eight are String, again because the As clause covers the whole list.
    ''' </summary>
    Dim m1, m2, m3, m4, m5, m6, m7, m8 As String
    Dim m9 As Single
    ''' <summary>
    ''' True when the last calculation refused its inputs; nothing is then listed or drawn.
    ''' </summary>
    Dim refused As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' My.Forms.main returns the project's default instance of the main form and creates it on
        ' first use. Assigning MdiParent throws unless that form is an MDI container.
        MdiParent = My.Forms.main
        ' Makes the parent visible, so that when this child is shown later it appears inside a
        ' window the user can see.
        My.Forms.main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the finalizer calls this method. In that case managed components
        ' are left alone and only the base class cleans up.
        If Disposing Then
            ' components stays Nothing when no designer component needed a container, so this
            ' check prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
