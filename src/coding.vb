' Hides today's date inside a 200-character scrambled string stored in the registry, and later
' recovers it and compares its month and year with two other registry values. cmdCode resets the
' shared public fields through NewC, reverses the date text and lets MakeCode scatter one
' character into each block of the template string. cmdDecode reads the string back, calls
' MakeDecode for each of the 200 positions, and reverses what was kept. Every routine works on the
' module-level fields, so NewC must run before each pass. GetSerialNumber reads a volume serial
' number through the Windows API.
Imports VB = Microsoft.VisualBasic
Module coding
    Public Text, CodedText, DecodedText As String
    Public TextLen, i, n As Long
    Public Char1, CChar1 As String
    Public CNum As Long
    Public CNums As String
    Public BNum As Boolean
    Public LS As String
    Public RS As String
    Public M2NorCoTe As String
    'Getting Serial Number of a Drive
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal pVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer
    Public Sub NewC()
        Text = ""
        CodedText = ""
        DecodedText = ""
        CChar1 = ""
        Char1 = ""
        TextLen = 0
        BNum = False
        LS = ""
        RS = ""
        i = 1
        n = 0
        M2NorCoTe = "aq5f7ri78$c6sko1inb4b7v1cip9se!3j6m,jh2v8nz@7f|1op3/4n2h1.zdgj28tv#5nm1q8z?sd1ncr>2yd9m3ah1ri!9.ajx2rtb3<5s^7l6g5m2n}c1z5i)i4wb[u3:]%a9u&fr1=8rd_=y57f@xcqg|68o41vf(5u6azqklp70*zxiyb2ro-6ijd5h~v05ecxv1"

    End Sub
    Public Sub MakeCode(ByVal Method As Long)
        Select Case Method
            Case 2
                Do Until i = TextLen + 1
                    Char1 = Mid(Text, i, 1)
                    BNum = False
                    Do While BNum = False
                        ' Picks a random position inside block i, which is n characters wide; with
                        ' n = 20 and i = 2, CNum falls between 21 and 40. The loop retries until
                        ' the template character there differs from Char1, so the decoder can tell
                        ' the change apart.
                        CNum = CLng((Int(Rnd() * n) + 1 + ((CLng(i) - 1) * n)))
                        If Char1 <> Mid(CodedText, CNum, 1) Then BNum = True
                    Loop
                    LS = Left(CodedText, CNum - 1)
                    ' The left part has CNum - 1 characters, so with the inserted character the
                    ' result stays 200 long and only position CNum changes.
                    RS = Right(CodedText, 200 - CNum)
                    CodedText = LS & Char1 & RS
                    i = i + 1
                Loop
        End Select
    End Sub
    Public Sub MakeDecode(ByVal Method As Long)
        Select Case Method
            Case 2
                Char1 = Mid(M2NorCoTe, i, 1)
                CChar1 = Mid(CodedText, i, 1)
                ' Positions still equal to the template are skipped, so only the substituted
                ' characters are collected, in order.
                If Char1 <> CChar1 Then DecodedText = DecodedText & CChar1
        End Select
    End Sub
    Public Sub cmdCode()
        Call NewC()

        Call Randomize()
        Text = Today
        Text = StrReverse(Text)
        TextLen = Len(Text)
        If TextLen > 100 Then End
        ' Integer division gives the block width; for example, a 10-character date gives blocks of
        ' 20.
        n = 200 \ TextLen
        CodedText = M2NorCoTe

        Call MakeCode(2)
        Call SetKeyValue(&H80000001, "SOFTWARE\MICROSOFT\Notepad", "Value", CodedText, 1)
    End Sub
    Public Sub cmdDecode()
        Dim Month1 As String
        Dim Year1 As String
        On Error GoTo Err1

        Call NewC()

        CodedText = QueryValue(&H80000001, "SOFTWARE\MICROSOFT\Notepad", "Value")
        i = 1
        Do
            MakeDecode(2)
            i = i + 1
        Loop Until i = 201
        DecodedText = StrReverse(DecodedText)
        Month1 = Val(VB.Month(DecodedText))
        Year1 = Val(VB.Year(DecodedText))
        ' A month or year that differs from the stored values enables the main form's Tcode
        ' control.
        If Month1 <> Val(QueryValue(&H80000001, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Site")) Or Year1 <> Val(QueryValue(&H80000001, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Home")) Then main.Tcode.Enabled = True

        Exit Sub
Err1:
        ' On any error, the routine returns quietly only if Home is empty or Site holds this
        ' literal; otherwise End stops the program.
        If QueryValue(&H80000001, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Home") = "" Or QueryValue(&H80000001, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Site") = "sytalin" Then Exit Sub
        End

    End Sub

    Public Function GetSerialNumber(ByVal sDrive As String) As Integer
        '** The root/network drive of interest
        '** Returns the serial number for the volume
        Dim SerialNum As Integer    '** serial number of the drive

        If Len(sDrive) Then
            If InStr(sDrive, "\\") = 1 Then
                If Right(sDrive, 1) <> "\" Then
                    sDrive = sDrive & "\"
                End If
            Else
                ' UNC paths keep their full text with a trailing backslash, while anything else is
                ' reduced to its first letter as a drive root.
                sDrive = Left(sDrive, 1) & ":\"
            End If
        Else
            sDrive = vbNullString
        End If

        GetVolumeInformation(sDrive, vbNullString, 0, SerialNum, 0, 0, vbNullString, 0)

        GetSerialNumber = SerialNum

    End Function

End Module
