' Constructs the main form through InitializeComponent and, when disposed, releases the components
' container before the base Form's own cleanup.
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.Math

Partial Public Class main
    Inherits System.Windows.Forms.Form

    Private m_ChildFormNumber As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped on finalizer calls, where disposing is False, and when no components container
        ' exists.
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
