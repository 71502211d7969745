''' <summary>
''' A form that edits one named record in a comma-delimited data file, whose path is another form's
''' masir1 text plus "_vol4.dat". On load it makes sure the file holds at least a default record. It
''' then fills the text boxes and check box from the record whose second field equals tname.Text, or
''' from fixed defaults if no record matches. Button1 copies every record to a temporary file,
''' replacing the matching record's first seven fields with the form's values, and then swaps that
''' file in for the original. tmasir1.Text carries the file path from the load handler to Button1.
''' nberm keeps the Txtn choice between openings of the form.
''' </summary>
Public Class berm
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    ''' <summary>
    ''' The check box only enables or disables the group box of inputs, so the values stay visible
    ''' but can't be edited while it is off.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            GroupBox1.Enabled = False
        ElseIf CheckBox1.Checked = True Then
            GroupBox1.Enabled = True
        End If
    End Sub
    Private Sub berm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Txtn.Text = nberm
        Me.AcceptButton = Button1
        Me.CancelButton = Button2
        Me.Text = "برم"
        ' Captions switch to English only when main's ttt1 reads exactly "English".
        If main.ttt1.Text = "English" Then
            CheckBox1.Text = "Activation"
            Me.Text = "Berm"
        End If
        ' Input reads one comma-separated field per call, so this loop counts fields rather than
        ' lines.
        Dim lineCount As Integer = 0
        Dim txtLine As String = ""
        Dim FN As Integer = FreeFile()
        FileOpen(FN, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
        Do While Not EOF(FN)
            Input(FN, txtLine)
            lineCount = lineCount + 1
        Loop
        FileClose()
        ' With fewer than two fields read, for example 0 from an empty file, a default 20-field
        ' record is appended below.
        If lineCount >= 2 Then GoTo area5
        Dim FN1 As Integer = FreeFile()
        FileOpen(FN1, masirs.masir1.Text & "_vol4.dat", OpenMode.Append, , )
        WriteLine(FN1, "0", "berm", "", "", "", "", "", "", "", "", "0", "shib1", "", "", "", "", "", "", "", "")
        FileClose()
area5:  tmasir1.Text = masirs.masir1.Text & "_vol4.dat"
        GroupBox1.Enabled = False
        Dim st(20) As String
        Dim b As Integer
        b = FreeFile()
        FileOpen(b, tmasir1.Text, OpenMode.Input)
        ' Each pass consumes exactly 20 fields, so records are expected to hold 20 fields each.
        Do While Not EOF(b)
            Input(b, st(1))
            Input(b, st(2))
            Input(b, st(3))
            Input(b, st(4))
            Input(b, st(5))
            Input(b, st(6))
            Input(b, st(7))
            Input(b, st(8))
            Input(b, st(9))
            Input(b, st(10))
            Input(b, st(11))
            Input(b, st(12))
            Input(b, st(13))
            Input(b, st(14))
            Input(b, st(15))
            Input(b, st(16))
            Input(b, st(17))
            Input(b, st(18))
            Input(b, st(19))
            Input(b, st(20))
            ' If several records share the name, the last one read wins.
            If tname.Text = st(2) Then
                ' The stored text converts to Boolean, so "0" unchecks and "1" checks the box.
                CheckBox1.Checked = st(1)
                tm.Text = st(3)
                th.Text = st(4)
                txb.Text = st(5)
                tyb.Text = st(6)
                tmb.Text = st(7)
            End If
        Loop
        FileClose()
        ' An empty th means no matching record set it, so the defaults are used.
        If th.Text = "" Then
            tm.Text = "1"
            th.Text = "2"
            txb.Text = "1.5"
            tyb.Text = "1.5"
            tmb.Text = "2"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim st(20) As String
        Dim b As Integer
        b = FreeFile()
        FileOpen(b, tmasir1.Text, OpenMode.Input)
        FileOpen(2, tmasir1.Text + "sytalin1.jpg", OpenMode.Append)
        Do While Not EOF(b)
            Input(b, st(1))
            Input(b, st(2))
            Input(b, st(3))
            Input(b, st(4))
            Input(b, st(5))
            Input(b, st(6))
            Input(b, st(7))
            Input(b, st(8))
            Input(b, st(9))
            Input(b, st(10))
            Input(b, st(11))
            Input(b, st(12))
            Input(b, st(13))
            Input(b, st(14))
            Input(b, st(15))
            Input(b, st(16))
            Input(b, st(17))
            Input(b, st(18))
            Input(b, st(19))
            Input(b, st(20))
            If tname.Text = st(2) Then
                ' The first field is written as 0 or 1 from CheckState, which matches what the
                ' load handler reads back. The record is split over two lines of 7 and 13 fields,
                ' and field-by-field reading still sees 20 fields.
                WriteLine(2, CStr(CInt(CheckBox1.CheckState)), st(2), tm.Text, th.Text, txb.Text, tyb.Text, tmb.Text)
                WriteLine(2, st(8), st(9), st(10), st(11), st(12), st(13), st(14), st(15), st(16), st(17), st(18), st(19), st(20))
            Else
                WriteLine(2, st(1), st(2), st(3), st(4), st(5), st(6), st(7), st(8), st(9), st(10), st(11), st(12), st(13), st(14), st(15), st(16), st(17), st(18), st(19), st(20))
            End If
        Loop
        FileClose()
        FileClose(2)
        ' Only the archive attribute is set before deleting. The renamed copy is hidden again
        ' afterwards.
        SetAttr(tmasir1.Text, vbArchive)
        Kill(tmasir1.Text)
        Rename(tmasir1.Text + "sytalin1.jpg", tmasir1.Text)
        SetAttr(tmasir1.Text, vbHidden)
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Txtn_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtn.SelectedItemChanged
        ' The load handler copies nberm back into Txtn, so the last selection reappears the next
        ' time the form opens.
        nberm = Txtn.Text
    End Sub
End Class
