' Looks up road design figures from two choices: a road type in com1 and a region type in com2.
' Load fills both lists with captions in English or in the other language, depending on main.ttt1.
' It keeps each caption in a field so that later comparisons work in either language. Choosing a
' road type sets txt1 and enables com2. Choosing a region then fills a class code in txt2, a
' number in txt3 taken from that code, txt5 taken from the region and txt3, and txt6 taken from
' txt5. Each box's TextChanged handler passes its value on to the next box.
Option Strict Off
Option Explicit On
Friend Class terafic
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These fields hold the region captions (c2a to c2c) and the road captions (c1a to c1f), all
    ''' set in Load. Every lookup compares the combo Text with these fields, never with
    ''' SelectedIndex.
    ''' </summary>
    Dim c2a As Object
    Dim c1e As Object
    Dim c1c As Object
    Dim c1a As Object
    Dim c1b As Object
    Dim c1d As Object
    Dim c1f As Object
    Dim c2b As Object
    Dim c2c As String

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Makes this form an MDI child of main and shows main, so the child has a visible
        ' container.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub com1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles com1.SelectedIndexChanged
        ' The region list stays disabled from Load until a road type is chosen here, so the com2
        ' handler normally runs with both choices made.
        Me.com2.Enabled = True
        ' Road types a, b and c share one width. Only a matching caption writes txt1, so text that
        ' matches none leaves txt1 unchanged.
        If Me.com1.Text = Me.c1a Then Me.txt1.Text = "3.65 m"
        If Me.com1.Text = Me.c1b Then Me.txt1.Text = "3.65 m"
        If Me.com1.Text = Me.c1c Then Me.txt1.Text = "3.65 m"
        If Me.com1.Text = Me.c1d Then Me.txt1.Text = "3.50 m"
        If Me.com1.Text = Me.c1e Then Me.txt1.Text = "3.25 m"
        If Me.com1.Text = Me.c1f Then Me.txt1.Text = "2.75 m"
        ' If a region is already selected, its handler runs again so the derived values follow the
        ' new road type instead of keeping the old pair.
        If Me.com2.SelectedIndex >= 0 Then com2_SelectedIndexChanged(Me.com2, New System.EventArgs())
    End Sub

    Private Sub com2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles com2.SelectedIndexChanged
        ' There is one check for each of the eighteen region and road pairs, and for any pair of
        ' list captions exactly one matches. For example, flat region c2c with road c1a is the
        ' only pair that gives V5.
        If ((Me.com2.Text = Me.c2a) And (Me.com1.Text = Me.c1a)) Then Me.txt2.Text = "V3"
        If ((Me.com2.Text = Me.c2a) And (Me.com1.Text = Me.c1b)) Then Me.txt2.Text = "V3"
        If ((Me.com2.Text = Me.c2a) And (Me.com1.Text = Me.c1c)) Then Me.txt2.Text = "V3"
        If ((Me.com2.Text = Me.c2a) And (Me.com1.Text = Me.c1d)) Then Me.txt2.Text = "V2"
        If ((Me.com2.Text = Me.c2a) And (Me.com1.Text = Me.c1e)) Then Me.txt2.Text = "V1"
        If ((Me.com2.Text = Me.c2a) And (Me.com1.Text = Me.c1f)) Then Me.txt2.Text = "V1"
        If ((Me.com2.Text = Me.c2b) And (Me.com1.Text = Me.c1a)) Then Me.txt2.Text = "V4"
        If ((Me.com2.Text = Me.c2b) And (Me.com1.Text = Me.c1b)) Then Me.txt2.Text = "V4"
        If ((Me.com2.Text = Me.c2b) And (Me.com1.Text = Me.c1c)) Then Me.txt2.Text = "V4"
        If ((Me.com2.Text = Me.c2b) And (Me.com1.Text = Me.c1d)) Then Me.txt2.Text = "V3"
        If ((Me.com2.Text = Me.c2b) And (Me.com1.Text = Me.c1e)) Then Me.txt2.Text = "V2"
        If ((Me.com2.Text = Me.c2b) And (Me.com1.Text = Me.c1f)) Then Me.txt2.Text = "V2"
        If ((Me.com2.Text = Me.c2c) And (Me.com1.Text = Me.c1a)) Then Me.txt2.Text = "V5"
        If ((Me.com2.Text = Me.c2c) And (Me.com1.Text = Me.c1b)) Then Me.txt2.Text = "V4"
        If ((Me.com2.Text = Me.c2c) And (Me.com1.Text = Me.c1c)) Then Me.txt2.Text = "V4"
        If ((Me.com2.Text = Me.c2c) And (Me.com1.Text = Me.c1d)) Then Me.txt2.Text = "V4"
        If ((Me.com2.Text = Me.c2c) And (Me.com1.Text = Me.c1e)) Then Me.txt2.Text = "V3"
        If ((Me.com2.Text = Me.c2c) And (Me.com1.Text = Me.c1f)) Then Me.txt2.Text = "V3"

        ' Writing txt2 above has already raised txt2_TextChanged, which does this same mapping.
        ' Here it is repeated: V1 to V5 give 40, 70, 90, 110 and 130.
        If Me.txt2.Text = "V1" Then Me.txt3.Text = 40
        If Me.txt2.Text = "V2" Then Me.txt3.Text = 70
        If Me.txt2.Text = "V3" Then Me.txt3.Text = 90
        If Me.txt2.Text = "V4" Then Me.txt3.Text = 110
        If Me.txt2.Text = "V5" Then Me.txt3.Text = 130


        ' With Option Strict Off, txt3.Text is converted to a number for each comparison. The
        ' checks run in order and a later match overwrites an earlier one. Rolling region c2b with
        ' 110 first gets 5 from the >= 60 line, then 4 from the >= 110 line. Flat c2c with 130
        ' ends at 3, and mountainous c2a with 70 gives 6.
        If Me.com2.Text = Me.c2a And Me.txt3.Text <= 60 Then Me.txt5.Text = 8
        If Me.com2.Text = Me.c2a And Me.txt3.Text > 60 Then Me.txt5.Text = 6
        If Me.com2.Text = Me.c2b And Me.txt3.Text < 60 Then Me.txt5.Text = 6
        If Me.com2.Text = Me.c2b And Me.txt3.Text >= 60 Then Me.txt5.Text = 5
        If Me.com2.Text = Me.c2b And Me.txt3.Text > 60 Then Me.txt5.Text = 5
        If Me.com2.Text = Me.c2b And Me.txt3.Text >= 110 Then Me.txt5.Text = 4
        If Me.com2.Text = Me.c2c And Me.txt3.Text <= 60 Then Me.txt5.Text = 5
        If Me.com2.Text = Me.c2c And Me.txt3.Text > 60 Then Me.txt5.Text = 4
        If Me.com2.Text = Me.c2c And Me.txt3.Text >= 110 Then Me.txt5.Text = 3
        ' This is called directly because TextChanged fires only when the text changes, so txt6 is
        ' recomputed even when txt5 kept its value.
        txt5_TextChanged(Me.txt5, New System.EventArgs())
    End Sub


    Private Sub terafic_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Labels are replaced only for English; otherwise the designer text stays.
        If main.ttt1.Text = "English" Then
            Me.Text = "Traffic Research"
            Me.Label1.Text = "Road Type"
            Me.Label2.Text = "Region Type"
            Me.Label4.Text = "Road Wide"
            Me.Label5.Text = "Velocity Group"
            Me.Label6.Text = "Plan Velocity"
            Me.Label7.Text = "Maximum Longitudinal Gradient"
            Me.Label9.Text = "Critical Length"
            Me.Button1.Text = "Exit"
        End If
        ' Stays off until com1 has a selection.
        Me.com2.Enabled = False

        '------------------------------------------------------------------
        '   set list in comboes and other tools

        If main.ttt1.Text = "English" Then
            ' The captions are stored before being added, because both combo handlers identify a
            ' choice by comparing its text with these fields.
            c1a = "Freeway"
            c1b = "highway"
            c1c = "Major Road-degree 1"
            c1d = "Major Road-degree 2"
            c1e = "Minor Road-degree 1"
            c1f = "Minor Road-degree 2"
        Else
            c1a = "آزاد راه"
            c1b = "بزرگراه"
            c1c = "راه اصلي درجه يک"
            c1d = "راه اصلي درجه دو"
            c1e = "راه فرعي درجه يک"
            c1f = "راه فرعي درجه دو"
        End If

        With com1
            .Items.Add(c1a)
            .Items.Add(c1b)
            .Items.Add(c1c)
            .Items.Add(c1d)
            .Items.Add(c1e)
            .Items.Add(c1f)
        End With

        If main.ttt1.Text = "English" Then
            c2a = "Mountainous Road"
            c2b = "Rolling Road"
            c2c = "Flat Road"
        Else
            c2a = "کوهستاني"
            c2b = "تپه ماهور"
            c2c = "هموار"
        End If

        With com2
            .Items.Add(c2a)
            .Items.Add(c2b)
            .Items.Add(c2c)
        End With

    End Sub


    ''' <summary>
    ''' Closes the form just as Button1 does; it has no Handles clause.
    ''' </summary>
    Sub re_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub txt2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt2.TextChanged

        ' Upper and lower case codes give the same value, so V3 or v3 both give 90.
        If Me.txt2.Text = "V1" Then Me.txt3.Text = 40
        If Me.txt2.Text = "V2" Then Me.txt3.Text = 70
        If Me.txt2.Text = "V3" Then Me.txt3.Text = 90
        If Me.txt2.Text = "V4" Then Me.txt3.Text = 110
        If Me.txt2.Text = "V5" Then Me.txt3.Text = 130

        If Me.txt2.Text = "v1" Then Me.txt3.Text = 40
        If Me.txt2.Text = "v2" Then Me.txt3.Text = 70
        If Me.txt2.Text = "v3" Then Me.txt3.Text = 90
        If Me.txt2.Text = "v4" Then Me.txt3.Text = 110
        If Me.txt2.Text = "v5" Then Me.txt3.Text = 130
    End Sub

    Private Sub txt3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt3.TextChanged
        ' Non-numeric text such as an empty box exits here, before the numeric comparisons. The
        ' overwrite order matches the com2 handler, but c2b uses < 60 where the others use <= 60,
        ' so c2b at 60 gives 5 while c2a at 60 gives 8.
        If Not IsNumeric(Me.txt3.Text) Then Exit Sub
        If Me.com2.Text = Me.c2a And Me.txt3.Text <= 60 Then Me.txt5.Text = 8
        If Me.com2.Text = Me.c2a And Me.txt3.Text > 60 Then Me.txt5.Text = 6
        If Me.com2.Text = Me.c2b And Me.txt3.Text < 60 Then Me.txt5.Text = 6 ' eslahi
        If Me.com2.Text = Me.c2b And Me.txt3.Text >= 60 Then Me.txt5.Text = 5
        If Me.com2.Text = Me.c2b And Me.txt3.Text > 60 Then Me.txt5.Text = 5
        If Me.com2.Text = Me.c2b And Me.txt3.Text >= 110 Then Me.txt5.Text = 4
        If Me.com2.Text = Me.c2c And Me.txt3.Text <= 60 Then Me.txt5.Text = 5
        If Me.com2.Text = Me.c2c And Me.txt3.Text > 60 Then Me.txt5.Text = 4
        If Me.com2.Text = Me.c2c And Me.txt3.Text >= 110 Then Me.txt5.Text = 3
    End Sub
    Private Sub txt5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt5.TextChanged
        ' Maps 3 to 8 onto txt6, with 7 and 8 both giving 300. Any other number leaves txt6 as it
        ' was.
        If Not IsNumeric(Me.txt5.Text) Then Exit Sub
        If Me.txt5.Text = 3 Then Me.txt6.Text = 1100
        If Me.txt5.Text = 4 Then Me.txt6.Text = 700
        If Me.txt5.Text = 5 Then Me.txt6.Text = 475
        If Me.txt5.Text = 6 Then Me.txt6.Text = 375
        If Me.txt5.Text = 7 Then Me.txt6.Text = 300
        If Me.txt5.Text = 8 Then Me.txt6.Text = 300
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
