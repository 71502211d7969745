' Holds private module-level values and provides a routine that sounds the system beep repeatedly
' without returning.
Imports System.Windows.Forms
Imports MSFW = Microsoft.VisualBasic.Compatibility
Partial Module Mvolumekomaki
    '--------------------------------------- Var ------------------------------------

    '==============================private============================
    'chandta sokoot 
    Private L_CL, L_CR, L_FL, L_FR, R_CL, R_CR, R_FL, R_FR As Single
    ''' <summary>
    ''' Each of these arrays has 21 elements, with indices 0 through 20.
    ''' </summary>
    Private Be(20), Sh(20) As String

    Public Sub allan()
BeepAgain:
        Beep()
        Dim mode As Integer = 2
        ' mode is set to 2 on every pass, so this jump always runs and allan never returns.
        If mode = 2 Then
            GoTo BeepAgain
        End If
    End Sub
End Module
