' Keeps a text file of eight-field records named after masirs.masir1 plus "_SpiralCurves.js",
' lists each record's first field in Combo1, and reloads all eight fields into the text boxes when
' Text1 matches a saved name. Three handlers work on the same shared values v2, e2, f2 and r22
' using r22 = v2^2 / (127.2 * (e2 + f2)): one derives txt1 from txt3, txt4 and Text3, and one
' derives txt3 back from txt1. Drawing goes through draw2, which is kept docked to this form's
' right edge while chdraw is checked.
Imports VB = Microsoft.VisualBasic
Partial Friend Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the whole file one record at a time, eight Input calls per record, and adds only the
    ''' first field to Combo1, so each saved record appears once in the list.
    ''' </summary>
    Private Sub activation()
        Combo1.Items.Clear()
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        Dim c As Short = FreeFile()
        FileOpen(c, tmasir1.Text, OpenMode.Input)
        Do While Not EOF(c)
            Input(c, m1) : Input(c, m2) : Input(c, m3)
            Input(c, m4) : Input(c, m5) : Input(c, m6)
            Input(c, m7) : Input(c, m8)
            Combo1.Items.Add(m1)
        Loop
        ' FileClose with no argument closes every open file, not only channel c.
        FileClose()
    End Sub

    Private Sub Form8_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        draw2.Close()
    End Sub

    Private Sub Form8_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        language.zaban()
        chk1.CheckState = CheckState.Checked
        chk1.Enabled = False
        ' Opening in Append mode and closing at once creates an empty file if none exists, so the
        ' later Input opens in activation and Text1_TextChanged do not fail on a first run.
        tmasir1.Text = masirs.masir1.Text & "_SpiralCurves.js"
        Dim c As Short = FreeFile()
        FileOpen(c, tmasir1.Text, OpenMode.Append)
        FileClose()
        ' Command22 runs before activation, so the combo is filled after that handler has
        ' finished.
        Command22_Click(Command22, New System.EventArgs())
        activation()
    End Sub

    Public Sub g_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub

    Public Sub oiuy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        fopen.Show()
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        ' Every record is scanned with no early exit, so if several records share the name, the
        ' last one fills the boxes.
        Dim c As Object = Text1.Text
        Dim i As Short = FreeFile()
        FileOpen(i, tmasir1.Text, OpenMode.Input)
        Do While Not (EOF(i))
            Input(i, m1) : Input(i, m2) : Input(i, m3)
            Input(i, m4) : Input(i, m5) : Input(i, m6)
            Input(i, m7) : Input(i, m8)
            If c = m1 Then
                Command11.Enabled = False
                Command33.Enabled = True
                Command99.Enabled = True
                ' Assigning the same text does not raise TextChanged again, so this does not
                ' recurse.
                Text1.Text = m1
                txt1.Text = m2 : txt2.Text = m3
                Text2.Text = m4 : txt3.Text = m5
                txt4.Text = m6 : Text3.Text = m7
                txta.Text = m8
            End If
        Loop
        FileClose()
    End Sub

    Private Sub Text1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Any key in Text1 means the name may no longer match a saved record, so Command11 is
        ' enabled again and Command33 and Command99 are disabled until a match is found.
        Command11.Enabled = True
        Command33.Enabled = False
        Command99.Enabled = False
    End Sub

    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        ' Any runtime error jumps to label 5 and leaves txt1 as it was.
        On Error GoTo 5
        v2 = Val(txt3.Text)
        e2 = Val(txt4.Text)
        f2 = Val(Text3.Text)
        ' Example: v2 = 80, e2 = 0.06, f2 = 0.14 gives 6400 / (127.2 * 0.2) = 6400 / 25.44 =
        ' 251.572 after rounding to three places.
        r22 = ((v2 ^ 2) / (127.2 * (e2 + f2)))
        r22 = Math.Round(r22, 3)
        txt1.Text = r22
5:
    End Sub

    Private Sub txt1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt1.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        On Error GoTo 5
        ' cmd1 is disabled while txt1 holds text and enabled when txt1 is empty.
        If txt1.Text <> "" Then cmd1.Enabled = False Else cmd1.Enabled = True
        r22 = Val(txt1.Text)
        e2 = Val(txt4.Text)
        f2 = Val(Text3.Text)
        ' Inverse of the radius formula: with r22 = 251.572, e2 = 0.06 and f2 = 0.14, the square
        ' root of 251.572 * 25.44 is about 80.00 after rounding to two places.
        v2 = ((r22 * (127.2 * (e2 + f2))) ^ (1 / 2))
        v2 = Math.Round(v2, 2)
        txt3.Text = v2
5:
    End Sub

    Private Sub txt3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt3.Click

    End Sub

    Private Sub txt3_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt3.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        On Error GoTo 5
        v2 = Val(txt3.Text)
        e2 = Val(txt4.Text)
        f2 = Val(Text3.Text)

        ' Same calculation as Text3_TextChanged and txt4_TextChanged, so editing speed, txt4 or
        ' Text3 all refresh txt1.
        r22 = ((v2 ^ 2) / (127.2 * (e2 + f2)))
        r22 = Math.Round(r22, 3)
        txt1.Text = r22


5:

    End Sub

    Private Sub txt4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt4.TextChanged
        On Error GoTo 5
        v2 = Val(txt3.Text)
        e2 = Val(txt4.Text)
        f2 = Val(Text3.Text)
        r22 = ((v2 ^ 2) / (127.2 * (e2 + f2)))
        r22 = Math.Round(r22, 3)
        txt1.Text = r22


5:
    End Sub

    Private Sub txt4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt4.Click

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Command1 is clicked before drawing and again after the two lines are added.
        Command1.PerformClick()
        Dim r As String
        Dim x1, y1, x2, y2 As Single
        x1 = 0 : y1 = 0
        x2 = -T : y2 = 0
        ' davaran receives x2 and y2 with the angle 180 - del. The values it leaves in them become
        ' the end point of the first line.
        Call mdavaran.davaran(x2, y2, 180 - del, False)
        Dim x3, y3 As Single
        x3 = rasmeghos1.tx.Text
        y3 = rasmeghos1.ty.Text
        draw2.Show()
        draw2.Top = Me.Top
        ' Places the drawing window flush against this form's right edge, the same placement
        ' Form8_Move keeps.
        draw2.Left = Me.Width + Me.Left
        CadApi.CadFileNew(draw2.hDwg, draw2.hVecWnd)
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw2.hDwg, "0"), -1)
        CadApi2.CadRegen(draw2.hDwg)
        ' Stops after the new drawing has been created and regenerated but before any line is
        ' added.
        If refused Then Exit Sub
        ' Both lines start at the origin: one runs to (x2, y2) and the other to the point read
        ' from rasmeghos1.tx and ty, and both get colour 5.
        r = CadApi.CadAddLine(draw2.hDwg, x1, y1, 0, x2, y2, 0)
        CadApi.CadEntityPutColor(r, 5)
        r = CadApi.CadAddLine(draw2.hDwg, x1, y1, 0, x3, y3, 0)
        CadApi.CadEntityPutColor(r, 5)
        Command1.PerformClick()
        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
    End Sub

    Private Sub chdraw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chdraw.CheckedChanged
        If chdraw.Checked = False Then
            draw2.Close()
        End If
    End Sub

    Private Sub Form8_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        If chdraw.Checked = True Then
            draw2.Top = Me.Top
            draw2.Left = Me.Width + Me.Left
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If chdraw.Checked = True Then
            ' With chdraw checked, Button1 draws and also clicks Command1. Otherwise only Command1
            ' runs.
            Button1.PerformClick()
        Else
            Command1.PerformClick()
        End If
    End Sub

    Private Sub txt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1.TextChanged

    End Sub
    ''' <summary>
    ''' Selects by layer -1 in draw2, rotates the selection about the origin by pi - delr, then
    ''' refreshes the drawing.
    ''' </summary>
    Sub rotat2()
        CadApi2.CadSelectByLayer(draw2.hDwg, -1)
        CadApi2.CadSelRotate(draw2.hDwg, 0, 0, 0, pi - delr)
        CadApi2.CadUpdate(draw2.hDwg)
    End Sub
End Class
