' Runs a startup splash form that checks the installation and a hardware lock before opening the
' main form. The Load handler first checks a CRC-32 of a bundled control file and a machine
' registry marker, then launches a support executable. It then calls dorvonor, which asks the lock
' for its serial and compares it with a fixed list. If any step fails, the process ends. Otherwise
' main is shown, and two one-shot timers later hide the splash and play a startup sound.
Imports System.io

Public NotInheritable Class kaSplashScreen
    ''' <summary>
    ''' Set to True only by dorvonor, when the lock's serial matches the list. Load reads it
    ''' afterwards to decide between showing main and ending.
    ''' </summary>
    Public sytalin_lock As Boolean
    ''' <summary>
    ''' The ANSI Win32 calls below write into a caller-supplied String buffer and report the size
    ''' through the ByRef length argument.
    ''' </summary>
    Private Declare Function GetComputerName Lib "kernel32" Alias _
    "GetComputerNameA" (ByVal lpBuffer As String, _
    ByRef nSize As Integer) As Integer
    Private Declare Function GetUserName Lib "advapi32.dll" Alias _
    "GetUserNameA" (ByVal lpBuffer As String, _
    ByRef nSize As Integer) As Integer
    Private Declare Function sndPlaySound Lib "winmm.dll" _
    Alias "sndPlaySoundA" (ByVal lpszSoundName As _
    String, ByVal uFlags As Integer) As Integer

    ''' <summary>
    ''' Makes sndPlaySound return at once while the sound keeps playing, so the timer tick is not
    ''' blocked.
    ''' </summary>
    Private Const SND_ASYNC As Short = &H1

    Private Declare Function CopyFile Lib "kernel32" Alias _
        "CopyFileA" _
        (ByVal lpExistingFileName As String, _
        ByVal lpNewFileName As String, _
        ByVal bFailIfExists As Long) As Long

    ''' <summary>
    ''' Fills a 250-space buffer through the API, then keeps the text before the first null
    ''' character; the trailing spaces after it are dropped by Split(...)(0).
    ''' </summary>
    Private Function ComputerName() As String
        Dim sBuffer As String
        Dim lRetVal As Integer
        sBuffer = Space(250)
        lRetVal = 251
        GetComputerName(sBuffer, lRetVal)
        ComputerName = Split(sBuffer, Chr(0))(0)
    End Function

    Private Function userName() As String
        Dim sBuffer As String
        Dim lRetVal As Integer
        sBuffer = Space(250)
        lRetVal = 251
        GetUserName(sBuffer, lRetVal)
        userName = Split(sBuffer, Chr(0))(0)
    End Function
    ''' <summary>
    ''' The order matters: the file integrity check, the registry checks and the component launch
    ''' all run before the lock check, and any failure ends the process before main is shown.
    ''' </summary>
    Private Sub kaSplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim s As String
        ' GetCRC32 returns an uppercase hex string, or an empty string if the file cannot be read.
        ' A missing file therefore fails this comparison and ends the program.
        s = GetCRC32(My.Application.Info.DirectoryPath & "\Tiny.ocx")
        If s <> "F62AC4D9" Then
            If MsgBox("فایل های برنامه آسیب دیده اند , لطفا برنامه را دوباره نصب کنید", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "خطا") = MsgBoxResult.Ok Then
                End
            End If

        End If


        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' Version.Text acts as a format template, and its placeholders receive the major and minor
        ' version numbers.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
        tt1.Text = registry.QueryValue(HKEY_CURRENT_USER, "SOFTWARE\SYTALIN\FendeBex", "Language")
        If tt1.Text = "English" Then
            Copyright.Text = "All Rights Reserved For SYTALIN VELVATO."
        Else : Copyright.Text = "تمامی حقوق این برنامه متعلق به مهندس آرش رستمی میباشد"
        End If

        ' The same tt1 is reused for the machine-wide marker that the installer is expected to
        ' write. Any other value, including an absent one, stops the program.
        tt1.Text = registry.QueryValue(HKEY_LOCAL_MACHINE, "SOFTWARE\Sytalin Velvato", "actor")
        If tt1.Text = "sytalin velvato" Then
        Else
            MsgBox("Error on setup application", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            End
        End If
        ' Reloads the language into tt1, because the marker check above overwrote it.
        tt1.Text = registry.QueryValue(HKEY_CURRENT_USER, "SOFTWARE\SYTALIN\FendeBex", "Language")

        ' If Shell raises an error, for example because the executable is missing, control jumps
        ' to label 555, which shows an error and ends the process.
        On Error GoTo 555
        Shell(My.Application.Info.DirectoryPath.ToString & "\support\component.exe", AppWinStyle.MinimizedFocus)
        GoTo 444
555:    MsgBox("در اجرای برنامه مشکلی به وجود آمده است لطفا برنامه را دوباره راه اندازی کنید", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "خطا")
        End

444:    dorvonor()
        ' dorvonor returns only after setting sytalin_lock, and every other path ends the
        ' process. This check repeats that guard.
        If sytalin_lock Then
            main.Show()
        Else
            End
        End If
        ' Both timers start only after main has been shown. Their intervals come from the
        ' designer.
        Timer1.Enabled = True

        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Timer1 hides the splash once, then disables itself so the tick does not repeat.
        Me.Visible = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim songname As String
        songname = My.Application.Info.DirectoryPath.ToString & "\sound\FendeBex" & ".wav"
        ' The path is built from the application folder, so the wav file must sit in its sound
        ' subfolder.
        sndPlaySound(songname, SND_ASYNC)
        Timer2.Enabled = False

    End Sub

    ''' <summary>
    ''' Any runtime error here jumps to L, which shows the text for the lock's current error code
    ''' and ends the process. Normal return happens only through label 444, after a serial match.
    ''' </summary>
    Sub dorvonor()
        On Error GoTo L
        ' Only a(12) is passed to the lock. The other entries are filled in but not read in this
        ' method.
        Dim a(100) As String
        a(0) = "2E1AEEEEBB58CA0CE57690DBE7CC1BE2"
        a(1) = "AAA0EC29BCD335131E94ECD74D8CBE57"
        a(2) = "DDEB788348CDA24C38DADED3440AE3B5"
        a(3) = "DCA3AA44ABCCA15DBDCA8D77B68A9A73"
        a(4) = "4013CC4EE0BDC93E5D984E2C17DEAA3D"
        a(5) = "E5A1AED5E7DACCADC97A9E8055B21A68"
        a(6) = "DE579A0BBC14D9DE3E0335ABBD729C0D"
        a(7) = "C245B7A68E1B7E303ECA64C0BDCA8A3C"
        a(8) = "C437502AC533E0CE3D9A7092E2AB5D33"
        a(9) = "462619CA0AD5448A25E4CA63BD2EDBA1"
        a(10) = "B31CEDAA4DB35C6A39BD04B1ABD2E6D7"
        a(11) = "8575BA2AB877383D72CEDDDDED69AA84"
        a(22) = "97489EDBA5DAB1DC82006E2D07B4C7DC"
        a(13) = "4EA2DA11E95C806BD338C1DD852887B8"
        a(14) = "B703CCEE9D6A41C188EAAA7B47041A7A"
        a(15) = "E237A6BE7E64B196EE28E16D431DA71D"
        a(16) = "8EA08C3C7C5D8A480ACAC3DE1C9DC35E"
        a(17) = "CED8ECE9ECE299C2A1B0BA1D2173AECE"
        a(18) = "5CBA98C8EC51143182D39DC7481465DB"
        a(19) = "C0CEDEC0E6AB7D548AEA4A1D973772DB"
        a(20) = "84E4C004D82B5C54DDEDC7E2A3186DBC"
        a(21) = "ED85A28D01B9DBB23BAEB2C48E2B7681"
        a(12) = "CB5886E22F2EEAF69C85C523399982C"
        a(23) = "D39CC3E6E6AAA2550341C211B89C48"
        a(24) = "E34245A4A3BDB2CBCD2D3CE32ADE62CE"
        a(25) = "47B3EDDC0823D9ECCB4B2566BB98CED3"
        ' Opens the lock. Its outcome is read from TinyErrCode rather than from a return value.
        mini1.FirstTinyHID(a(12))

        ' When the lock opened without error, the serial is compared with each listed value in
        ' turn. The first match sets sytalin_lock and jumps to 444. If nothing matches, the End
        ' after the list terminates the process.
        If mini1.TinyErrCode = TINYMODULE.NO_ERROR Then
            If mini1.GetSerialNumberHID = "2210-8911-2527" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9004-4962" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9004-8095" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9004-4828" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9004-8004" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9005-8268" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9005-8465" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9005-6641" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9005-6672" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9005-6679" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9005-8315" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9011-8062" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9011-6869" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9011-6985" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9011-6863" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9011-6802" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9011-6840" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9011-4953" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2210-9011-6992" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9011-6039" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9105-2907" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9105-4371" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2210-9105-6490" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9105-6763" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2310-9105-4987" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9105-4407" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2210-9105-4305" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9105-2912" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "3110-9112-2535" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "3110-9112-2567" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "3110-9112-2289" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2010-9112-8510" Then
                sytalin_lock = True
                GoTo 444
            End If
            If mini1.GetSerialNumberHID = "2110-9112-8753" Then
                sytalin_lock = True
                GoTo 444
            End If
            End
        End If
' This is reached either from On Error or by falling through when TinyErrCode is not NO_ERROR. In
' both cases the process ends after the message, whatever button is pressed.
L:      If MsgBox(GetSuitableMsg(mini1.TinyErrCode), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error") = MsgBoxResult.Ok Then
            End
        End If
        End
444:
        ' Runs only after a serial match. It closes the connection used for the check and turns on
        ' the lock's automatic checking.
        mini1.DisconnectFromTinyHID()
        mini1.AutoCheckingTiny = True
    End Sub
    ''' <summary>
    ''' Standard reflected CRC-32 with polynomial EDB88320, an all-ones start value and a final
    ''' bitwise Not. It reads the file in 4096-byte blocks until Read returns 0.
    ''' </summary>
    Function GetCRC32(ByVal sFileName As String) As String
        Try
            Dim FS As FileStream = New FileStream(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read, 8192)
            ' &HFFFFFFFF is -1 as an Integer, which gives the all-ones start state.
            Dim CRC32Result As Integer = &HFFFFFFFF
            Dim Buffer(4096) As Byte
            Dim ReadSize As Integer = 4096
            Dim Count As Integer = FS.Read(Buffer, 0, ReadSize)
            Dim CRC32Table(256) As Integer
            Dim DWPolynomial As Integer = &HEDB88320
            Dim DWCRC As Integer
            Dim i, j, nTemp As Integer
            For i = 0 To 255
                DWCRC = i
                For j = 8 To 1 Step -1
                    If (DWCRC And 1) Then
                        ' Integer only shifts arithmetically. The code clears bit 0 so that \ 2
                        ' divides exactly, then masks off the sign bit, which gives a logical
                        ' right shift by one.
                        DWCRC = ((DWCRC And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                        DWCRC = DWCRC Xor DWPolynomial
                    Else
                        DWCRC = ((DWCRC And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    End If
                Next j
                ' Each entry is the result of eight shift-or-xor steps on its index. For example,
                ' index 0 stays 0 through every step, so entry 0 is 0.
                CRC32Table(i) = DWCRC
            Next i

            Do While (Count > 0)
                For i = 0 To Count - 1
                    nTemp = (CRC32Result And &HFF) Xor Buffer(i)
                    ' This is a logical shift right by 8. For example, with -1: And &HFFFFFF00
                    ' gives -256, \ &H100 gives -1, and And &HFFFFFF gives &H00FFFFFF.
                    CRC32Result = ((CRC32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
                    CRC32Result = CRC32Result Xor CRC32Table(nTemp)
                Next i
                Count = FS.Read(Buffer, 0, ReadSize)
            Loop
            ' Hex omits leading zeros, so a checksum below &H10000000 comes out with fewer than
            ' eight digits.
            GetCRC32 = Hex(Not (CRC32Result))
        Catch ex As Exception
            ' Any exception, such as a missing or locked file, returns an empty string, which
            ' never matches an expected checksum.
            GetCRC32 = ""
        End Try
    End Function


    ''' <summary>
    ''' Maps a lock error code to display text for the message in dorvonor. Codes not listed fall to
    ''' "Unknown Lock".
    ''' </summary>
    Function GetSuitableMsg(ByVal iErrNbr As Integer) As String
        '----------------------------------------------------
        Select Case iErrNbr

            Case TINYMODULE.NO_ERROR : Return ("Error None")

            Case TINYMODULE.NO_LOCK : Return ("قفل سخت افزاری پیدا نشد")

            Case TINYMODULE.MISSING_KEY_USER : Return ("Error Missing Key User")

            Case TINYMODULE.LOCK_CHANGE : Return ("Lock Change")

            Case TINYMODULE.LOCK_WRITE_ERROR : Return ("Error Writing")

            Case TINYMODULE.LOCK_NETWORK_INIT_ERROR : Return ("Error Network Init")

            Case TINYMODULE.LOCK_SENDRECIEVE_ERROR : Return ("Error Send Recieve")

            Case TINYMODULE.LOCK_PERMISSION : Return ("Error Login Permission")

            Case TINYMODULE.ACTIVEX_LISTENING : Return ("Error ActiveX Listening")

            Case TINYMODULE.ISVALID_DATAPACKET : Return ("Error Invalid Data")

            Case TINYMODULE.ISVALID_LOCK : Return ("Error Invalid Lock")

            Case Else

                Return ("Unknown Lock")

        End Select
        '----------------------------------------------------
    End Function

    ''' <summary>
    ''' Ends the whole process as soon as it runs, with no cleanup.
    ''' </summary>
    Private Sub Tiny1_TinyDisconnect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub Tiny1_TinyHIDDidconnect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub ApplicationTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationTitle.Click

    End Sub

    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub
End Class
