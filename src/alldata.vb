' Copies msf1's Clip text into Txtclip on each click, and onto the clipboard when it is non-empty.
' Button1 recopies Txtclip to the clipboard unless the year check stops it.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Public Class alldata

    Private Sub msf1_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles msf1.ClickEvent
        ' Clipboard.SetText rejects empty text, hence the guard. Txtclip is still set, even when
        ' the text is blank.
        If msf1.Clip <> "" Then My.Computer.Clipboard.SetText(msf1.Clip)
        Txtclip.Text = msf1.Clip
    End Sub

    Private Sub msf1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles msf1.Enter

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' From that clock year on, only the two notices appear and the clipboard is left
        ' untouched.
        If Date.Now.Year >= 2009 Then

            MsgBox("برای ذخیره مقاطع ترسیمی باید ورژن جدید تر برنامه را تهیه نمایید.ورژن موجود یک نسخه آزمایشی جهت آشنایی شما با راهکار میباشد ", MsgBoxStyle.Information, "عدم ذخیره")
            MsgBox("This is a Demo version! Please buy full versian.", , "Soory")
        Else

            My.Computer.Clipboard.Clear()

            My.Computer.Clipboard.SetText(Txtclip.Text)
        End If


    End Sub

    Private Sub alldata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        zaban()
    End Sub

    Private Sub alldata_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' Margins are kept in twips. At 15 twips per pixel, an 800-pixel form gives 12000 - 500 =
        ' 11500 twips, about 766 pixels for msf1.
        msf1.Width = TwipsToPixelsX(PixelsToTwipsX(Me.Width) - 500)
        msf1.Height = TwipsToPixelsY(PixelsToTwipsY(Me.Height) - 1300)
    End Sub

End Class
