' Declares part of a Windows Forms form: the constructor builds the base form and then calls
' InitializeComponent, and Dispose releases the designer's component container before the base
' form's own cleanup. The class also holds public text boxes and private numeric working fields.
' Option Strict Off lets the Object-typed fields below take part in arithmetic through late
' binding and implicit conversion.
Option Strict Off
Option Explicit On

Partial Friend Class mokhtasat1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' The base Form is constructed first so that InitializeComponent works on a fully created
	''' form.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only when Disposing is True; when it is False, only the
		' base cleanup runs.
		If Disposing Then
			' The components field can be Nothing, so it is checked before Dispose is called on
			' it.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whether Disposing is True or False, so the form's own resources are
		' always released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets handlers declared with Handles attach to these text boxes, and Public
	''' exposes them to other code.
	''' </summary>
	Public WithEvents txt55h As System.Windows.Forms.TextBox
	Public WithEvents txt53h As System.Windows.Forms.TextBox
	Public WithEvents txt51h As System.Windows.Forms.TextBox
	Public WithEvents txt49h As System.Windows.Forms.TextBox
	Public WithEvents txt43h As System.Windows.Forms.TextBox
	Public WithEvents txt45h As System.Windows.Forms.TextBox
	Public WithEvents txt41h As System.Windows.Forms.TextBox
	Public WithEvents txt47h As System.Windows.Forms.TextBox
	Public WithEvents txt54a As System.Windows.Forms.TextBox
	Public WithEvents txt53a As System.Windows.Forms.TextBox
	Public WithEvents txt52a As System.Windows.Forms.TextBox
	Public WithEvents txt51a As System.Windows.Forms.TextBox
	Public WithEvents txt50a As System.Windows.Forms.TextBox
	Public WithEvents txt49a As System.Windows.Forms.TextBox
	Public WithEvents txt48a As System.Windows.Forms.TextBox
	Public WithEvents txt47a As System.Windows.Forms.TextBox
	Public WithEvents txt42a As System.Windows.Forms.TextBox
	Public WithEvents txt41a As System.Windows.Forms.TextBox
	Public WithEvents txt46a As System.Windows.Forms.TextBox
	Public WithEvents txt45a As System.Windows.Forms.TextBox
	Public WithEvents txt44a As System.Windows.Forms.TextBox
	Public WithEvents txt43a As System.Windows.Forms.TextBox
	Public WithEvents txt56a As System.Windows.Forms.TextBox
	Public WithEvents txt55a As System.Windows.Forms.TextBox
	Public WithEvents txtmax2 As System.Windows.Forms.TextBox
	Public WithEvents txtmax As System.Windows.Forms.TextBox
	Public WithEvents txth As System.Windows.Forms.TextBox
	Public WithEvents txt55 As System.Windows.Forms.TextBox
	Public WithEvents txt56 As System.Windows.Forms.TextBox
	Public WithEvents txt53 As System.Windows.Forms.TextBox
	Public WithEvents txt54 As System.Windows.Forms.TextBox
	Public WithEvents txt51 As System.Windows.Forms.TextBox
	Public WithEvents txt52 As System.Windows.Forms.TextBox
	Public WithEvents txt49 As System.Windows.Forms.TextBox
	Public WithEvents txt50 As System.Windows.Forms.TextBox
	Public WithEvents txt43 As System.Windows.Forms.TextBox
	Public WithEvents txt44 As System.Windows.Forms.TextBox
	Public WithEvents txt45 As System.Windows.Forms.TextBox
	Public WithEvents txt46 As System.Windows.Forms.TextBox
	Public WithEvents txt47 As System.Windows.Forms.TextBox
	Public WithEvents txt48 As System.Windows.Forms.TextBox
	Public WithEvents txt42 As System.Windows.Forms.TextBox
	Public WithEvents txt41 As System.Windows.Forms.TextBox
#End Region 

    ''' <summary>
    ''' As a Single, pi keeps only about seven significant digits, so results built from it carry
    ''' that precision.
    ''' </summary>
    Const pi As Single = 3.1415927
    ''' <summary>
    ''' A single As Object clause types every name in the list, so each of these is an Object and
    ''' its arithmetic is resolved at run time.
    ''' </summary>
    Dim yrastz2, xrastz1, yrastp4, ychapp4, yrastp3, ychapp3, yrastp2, ychapp2 As Object
    Dim yrastp1, ychapp1, hzamin, hproje, xchapp1, xrastp1, xchapp2, xrastp2 As Object
    Dim xchapp3, xrastp3, xchapp4, xrastp4, xchapz1, ychapz2 As Object
    Dim xtagh As Object
    ''' <summary>
    ''' ytagh and x04 are the only Single fields here, and every other working field is an Object.
    ''' </summary>
    Dim ytagh As Single
    Dim x02, y02, m1, x, y, y01, x01, m2, x03 As Object
    Dim x04 As Single
End Class
