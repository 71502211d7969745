''' <summary>
''' Edits the settings held in fields 11 to 20 of each record in a comma-delimited data file, whose
''' path is masirs.masir1.Text plus "_vol4.dat". On load, the form adds a default 20-field record if
''' the file holds fewer than two fields, then fills the controls from the records, and the last
''' record wins. Saving copies every record into a side file, keeping fields 1 to 10 and taking
''' fields 11 to 20 from the controls, then puts that file in place of the original and hides it.
''' The check box turns both option groups on or off, and the three radio buttons choose the name
''' and which panel is visible.
''' </summary>
Public Class shib
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = main
        ' Setting MdiParent before showing main makes this form a child window of main.
        main.Show()

    End Sub


    Private Sub shib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AcceptButton = Button1
        Me.CancelButton = Button2

        '-------------------Test ariane file has textline------------------
        Dim txtline As String = ""
        Dim c As Integer
        ' Counts fields, not text lines, because each Input call reads one field separated by a
        ' comma or a newline.
        Dim lineNo As Integer = 0
        c = FreeFile()
        FileOpen(c, masirs.masir1.Text + "_vol4.dat", OpenMode.Input)
        While Not EOF(c)
            Input(c, txtline)
            lineNo += 1
        End While
        ' FileClose with no arguments closes every file opened through FileOpen.
        FileClose()
        '-------------------If arian file has no textline array is empty----------------

        If lineNo < 2 Then
            c = FreeFile()
            FileOpen(c, masirs.masir1.Text + "_vol4.dat", OpenMode.Append)
            WriteLine(c, "0", "berm" _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , "0" _
            , ("shib1") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            , ("") _
            )

            FileClose()
        End If

        '-------------------------------------------------------------

        GroupBox1.Enabled = False
        tmasir1.Text = masirs.masir1.Text + "_vol4.dat"
        Dim a(20) As String
        c = FreeFile()
        FileOpen(c, tmasir1.Text, OpenMode.Input)
        ' Each record overwrites the controls, so after the loop they show the last record's
        ' values.
        While Not EOF(c)
            Input(c, a(1))
            Input(c, a(2))
            Input(c, a(3))
            Input(c, a(4))
            Input(c, a(5))
            Input(c, a(6))
            Input(c, a(7))
            Input(c, a(8))
            Input(c, a(9))
            Input(c, a(10))
            Input(c, a(11))
            Input(c, a(12))
            Input(c, a(13))
            Input(c, a(14))
            Input(c, a(15))
            Input(c, a(16))
            Input(c, a(17))
            Input(c, a(18))
            Input(c, a(19))
            Input(c, a(20))
            ' Checking a radio button fires its CheckedChanged handler, which sets tname and the
            ' visible panel.
            If a(12) = "shib1" Then
                Me.RadioButton1.Checked = True
            ElseIf a(12) = "shib2" Then
                Me.RadioButton2.Checked = True
            ElseIf a(12) = "shib3" Then
                Me.RadioButton3.Checked = True
            End If
            ' The string converts to Boolean: "0" gives False and "1" gives True, matching what
            ' Button1_Click writes with CStr of CheckState.
            Me.CheckBox1.Checked = a(11)

            If Me.CheckBox1.Checked = False Then
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
            ElseIf Me.CheckBox1.Checked = True Then
                GroupBox1.Enabled = True
                GroupBox2.Enabled = True
            End If
            tname.Text = a(12)
            th1.Text = a(13)
            tm1.Text = a(14)
            th2.Text = a(15)
            tm2.Text = a(16)
            th3.Text = a(17)
            tm3.Text = a(18)
            tm4.Text = a(20)

        End While
        FileClose()


        ' An empty th1 means nothing has been saved yet, so fixed default values are shown.
        If th1.Text = "" Then
            th1.Text = "2"
            tm1.Text = "1.5"
            th2.Text = "2"
            tm2.Text = "1"
            th3.Text = "3"
            tm3.Text = "0.5"
            tm4.Text = "0.3"
        End If

    End Sub


    ''' <summary>
    ''' Applies the same enable rule as on load, so both groups follow the check box whenever it
    ''' changes.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Me.CheckBox1.Checked = False Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False

        ElseIf Me.CheckBox1.Checked = True Then
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Save Data
        '==========
        Dim a(20) As String
        Dim c As Integer
        c = FreeFile()
        FileOpen(c, tmasir1.Text, OpenMode.Input)
        ' The side file is named from the original path plus a suffix, so Rename can later put it
        ' in the original's place.
        FileOpen(2, tmasir1.Text + "sytalin1.jpg", OpenMode.Append)

        While Not EOF(c)

            Input(c, a(1))
            Input(c, a(2))
            Input(c, a(3))
            Input(c, a(4))
            Input(c, a(5))
            Input(c, a(6))
            Input(c, a(7))
            Input(c, a(8))
            Input(c, a(9))
            Input(c, a(10))
            Input(c, a(11))
            Input(c, a(12))
            Input(c, a(13))
            Input(c, a(14))
            Input(c, a(15))
            Input(c, a(16))
            Input(c, a(17))
            Input(c, a(18))
            Input(c, a(19))
            Input(c, a(20))

            ' Fields 1 to 10 are copied unchanged, and the next WriteLine supplies the other ten,
            ' so each record still reads back as 20 fields.
            WriteLine(2, a(1), a(2), a(3), a(4), a(5), a(6), a(7), a(8), a(9), a(10))
            ' CheckState writes "1" when checked and "0" when clear, which the load code turns
            ' back into the check box state.
            WriteLine(2, CStr(Me.CheckBox1.CheckState), tname.Text, th1.Text, tm1.Text, th2.Text, tm2.Text, th3.Text, tm3.Text, "user@mail.example", tm4.Text)

        End While

        FileClose()
        FileClose(2)

        ' Sets the attributes to Archive only, removing the Hidden flag left by an earlier save,
        ' before the file is deleted and replaced.
        SetAttr(tmasir1.Text, FileAttribute.Archive)
        Kill(tmasir1.Text)
        Rename(tmasir1.Text + "sytalin1.jpg", tmasir1.Text)

        ' Every save leaves the data file hidden again.
        SetAttr(tmasir1.Text, FileAttribute.Hidden)
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Each radio handler acts only for the button being checked, so the unchecking event of the
    ''' button it replaces changes nothing.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If Me.RadioButton1.Checked = True Then
            tname.Text = "shib1"
            GroupBox6.Visible = True
            GroupBox4.Visible = False
            GroupBox3.Visible = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If Me.RadioButton2.Checked = True Then
            tname.Text = "shib2"
            GroupBox6.Visible = False
            GroupBox4.Visible = True
            GroupBox3.Visible = False
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If Me.RadioButton3.Checked = True Then
            tname.Text = "shib3"
            GroupBox6.Visible = False
            GroupBox4.Visible = False
            GroupBox3.Visible = True
        End If
    End Sub
End Class
