' Declares a Windows Forms window: its text boxes, list boxes, buttons, labels, tab page, picture
' box and tooltip, plus a set of numeric instance fields and a constant. Construction builds the
' controls first and then attaches the form as a child of the `main` window, which it also shows.
' Dispose releases the designer component container before handing off to the base form. Option
' Strict Off lets the Object-typed fields below be used with late binding.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class Form4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Only the tooltip and the `components` container are non-WithEvents here; every other control
    ''' is declared WithEvents so Handles clauses can bind to its events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents tmasir3 As System.Windows.Forms.TextBox
    Public WithEvents tmasir2 As System.Windows.Forms.TextBox
    Public WithEvents tmasir1 As System.Windows.Forms.TextBox
    Public WithEvents lbl7 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents txt1 As System.Windows.Forms.TextBox
    Public WithEvents cmd1 As System.Windows.Forms.Button
    Public WithEvents txt2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents chk1 As System.Windows.Forms.CheckBox
    Public WithEvents txt3 As System.Windows.Forms.TextBox
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Command10 As System.Windows.Forms.Button
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents Command22 As System.Windows.Forms.Button
    Public WithEvents Command33 As System.Windows.Forms.Button
    Public WithEvents Command66 As System.Windows.Forms.Button
    Public WithEvents Command99 As System.Windows.Forms.Button
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents List2 As System.Windows.Forms.ListBox
    Public WithEvents txt35 As System.Windows.Forms.TextBox
    Public WithEvents txt34 As System.Windows.Forms.TextBox
    Public WithEvents txt33 As System.Windows.Forms.TextBox
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents txt32 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label

    ''' <summary>
    ''' Per-instance working values kept in Single precision, about seven significant digits, so any
    ''' result stored here is rounded to that precision.
    ''' </summary>
    Private delr As Single
    Private t2 As Single
    Private del As Single
    Private del1 As Single
    Private del2 As Single
    Private t1 As Single
    Private N As Single
    Private del1r As Single
    Private del2r As Single
    ''' <summary>
    ''' Typed as Object, so with Option Strict Off any arithmetic or member access on these is
    ''' resolved at run time rather than checked at compile time.
    ''' </summary>
    Private l2 As Object
    Private l1 As Object
    Private t11 As Object
    Private t22 As Single
    ''' <summary>
    ''' Single-precision pi, the closest Single to the true value; mixing it with Double math yields
    ''' the Single-rounded value rather than full Double pi.
    ''' </summary>
    Private Const pi As Single = 3.1415927

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent so the controls already exist when the form is
        ' reparented; WinForms throws ArgumentException if `main` is not an MDI container.
        Me.MdiParent = main
        ' Shows the parent so this child has a visible container to appear in once it is itself
        ' shown.
        main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not when running from
        ' the finalizer.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Always reached, so the base form frees its window handle and child controls whether or
        ' not Disposing is set.
        MyBase.Dispose(Disposing)
    End Sub
End Class
