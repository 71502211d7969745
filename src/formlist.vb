' Small form that copies text to the clipboard, either from Txtclip or from the clicked cell of
' the msf1 grid. A grid click also puts the cell text into Txtclip, so the c button can copy it
' again later.
Option Strict Off
Option Explicit On
Friend Class formlist
    Inherits System.Windows.Forms.Form
    Public Sub c_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles c.Click
        ' Clipboard errors are ignored. Setting empty text raises an error, and in that case the
        ' clipboard is simply left cleared.
        On Error Resume Next
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Txtclip.Text)
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub


    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Choosing any item in List1 hides the list.
        List1.Visible = False
    End Sub

    Private Sub msf1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msf1.ClickEvent
        ' The empty check avoids the error SetText raises on empty text. Txtclip is still updated,
        ' even when the cell is empty.
        If msf1.Clip <> "" Then My.Computer.Clipboard.SetText(msf1.Clip)
        Txtclip.Text = msf1.Clip
    End Sub

    Private Sub msf1_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseDownEvent) Handles msf1.MouseDownEvent
        If eventArgs.button = 2 Then 'OLDRIGHT BUTTON
        End If
    End Sub
End Class
