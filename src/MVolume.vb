Option Strict Off
Option Explicit On
Imports System.Math
Partial Module Mvolume
	
	'.......byte 1 byte 2 byte3 byte4
	'ColorQ=
	'ColorB=23                1                   123456
	'ColorW=11                 1              121   3456
	'BX =*   BB= * 
	'ColorT=                             carriageway form
	'ColorS=123456                        1234 56
	'ColorV=1234  Color C =1234
	'Colorf=1234  For HideAlignmentOffice 
	'Colorg=12345    extannted of slop
	'ColorP=*        multi polyline

	Private Const C_Color As Integer = 31, F_Color As Integer = 61
	Private Const G_Color As Integer = 85, S_Color As Integer = 161
	Private Const P_Color As Integer = 251
	Private Const H_txt_project As Integer = 3
    Private Const H_txt_ekhtelaf_e_ertefa As Single = 3
    Private Const H_txt_ver_curv As Single = 1

    Private L_CL As Single, L_CR As Single, L_FL As Single, L_FR As Single
    Private R_CL As Single, R_CR As Single, R_FL As Single, R_FR As Single
    ''' <summary>
    ''' Upper bounds are inclusive, so each array holds 10,000,000 entries, about 40 MB for each
    ''' Single array.
    ''' </summary>
    Private Lxg(9999999) As Single, Lyg(9999999) As Single
    Private Lyp(9999999) As Single, SName(9999999) As String
    Private KK1 As Integer, thmin As Single, thmax As Single
    Private h1 As Single, h2 As Single, k1 As Single, k2 As Single, N As Integer
    ''' <summary>
    ''' Indexes 0 to 20, so each holds 21 entries.
    ''' </summary>
    Private Sh(20) As String, Be(20) As String
	Public nberm As Integer = 5
    ''' <summary>
    ''' Never returns: ss is set to 2 on every pass, so the GoTo always jumps back and Beep repeats
    ''' on the calling thread.
    ''' </summary>
    Public Sub allan()
        Dim ss As Integer
a:
        Beep()
        ss = 2
        If ss = 2 Then GoTo a
    End Sub
End Module
