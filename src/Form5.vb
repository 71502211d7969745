' Holds the designer-side part of a form that sits inside the main window as an MDI child, with
' its text boxes, buttons, labels, check box and picture box, plus a block of numeric and text
' fields kept per form instance. The constructor builds the controls, then attaches the form to
' the main window and shows that window. Dispose releases the component container before handing
' off to the base form.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As ToolTip
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls, and assigning a new
    ''' control to one of these fields moves those handlers to it.
    ''' </summary>
    Public WithEvents tmasir4 As System.Windows.Forms.TextBox
    Public WithEvents tmasir1 As System.Windows.Forms.TextBox
    Public WithEvents tmasir2 As System.Windows.Forms.TextBox
    Public WithEvents tmasir3 As System.Windows.Forms.TextBox
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbl7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents txt2 As System.Windows.Forms.TextBox
    Public WithEvents cmd1 As System.Windows.Forms.Button
    Public WithEvents txt1 As System.Windows.Forms.TextBox
    Public WithEvents txt3 As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents chk1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Friend keeps these controls visible inside the assembly only, unlike the Public ones above.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label

    ''' <summary>
    ''' These Single fields keep their values between event calls for as long as this form instance
    ''' lives, and each starts at 0 until assigned.
    ''' </summary>
    Dim del1r As Single
    Dim n2 As Single
    Dim t2 As Single
    Dim del As Single
    Dim del2 As Single
    Dim R3 As Single
    Dim R1 As Single
    Dim R2 As Single
    Dim del1 As Single
    Dim del3 As Single
    Dim t1 As Single
    Dim n1 As Single
    Dim delr As Single
    Dim del2r As Single
    Dim del3r As Single
    Dim t2x As Single
    Dim p2 As Single
    Dim t22 As Single
    Dim l3 As Single
    Dim l1 As Single
    Dim L As Single
    Dim l2 As Single
    Dim t11 As Single
    Dim p1 As Single
    Dim t1x As Single
    Dim m As Single
    Dim N As Single
    ''' <summary>
    ''' The String fields start as Nothing rather than an empty string until something assigns them.
    ''' </summary>
    Dim Ms1 As String
    Dim m1 As String
    Dim m2 As String
    Dim m3 As String
    Dim m4 As String
    Dim m5 As String
    Dim m6 As String
    Dim m7 As String
    Dim m8 As String
    Dim m9 As String
    Dim m10 As String
    Dim a As Single
    ''' <summary>
    ''' The F suffix makes the literal a Single, so arithmetic with this constant stays in single
    ''' precision (about seven digits), unlike the Double Math.PI.
    ''' </summary>
    Private Const pi As Single = 3.1415927F ' value of pi

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent so the controls exist before the form is parented.
        ' My.Forms.main returns that form's default instance and creates it if needed, and setting
        ' MdiParent throws if that form is not an MDI container.
        MdiParent = My.Forms.main
        ' Showing the parent ensures the child has a visible container window to appear in.
        My.Forms.main.Show()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, not from the finalizer, so managed
        ' components are released only on that path.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths and releases the window handle and the child controls.
        MyBase.Dispose(Disposing)
    End Sub

End Class
