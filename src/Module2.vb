''' <summary>
''' Maps two numeric text inputs onto fixed, hand-listed bands and writes each band's position and
''' bounds into other text boxes on Form1. The first input, txt2, is checked against fifteen
''' half-open bands from 0 up to 14. The second input, txt1, is checked against twenty-two bands
''' from 0 up to 10. Both raw inputs are echoed first, then the two band searches run, and fun is
''' called only after all of these fields have been written.
''' </summary>
Module Module2
    ''' <summary>
    ''' Each If compares a Text string with a number, so the string is converted to Double using the
    ''' current culture. Text that is empty or not numeric raises an InvalidCastException at the
    ''' first comparison, before any band field is written. Because And does not short-circuit, both
    ''' sides of each test are evaluated.
    ''' </summary>
    Sub fun2()
        ' These copies are made before any band test, so t18 and t7 show the current inputs even
        ' when a value falls outside every band.
        Form1.t18.Text = Form1.txt2.Text
        Form1.t7.Text = Form1.txt1.Text
 
        ' -------------------------------------------------------------------------
        'tabdil matlab zaban be adad
        '--------------------------------------------------------------------------
        ''''''''''''''''''''' ins     tanzim data
        
        '''''''''''''''''''''''''begin first
       
        If Form1.txt2.Text >= 0 And Form1.txt2.Text < 0.2 Then
            ' Each block in this first group writes four fields: t1 gets a zero-based band index,
            ' t3 gets that index plus one, t17 gets the inclusive lower bound and t19 gets the
            ' exclusive upper bound. CStr formats with the current culture, so decimals may be
            ' written with a comma.
            Form1.t1.Text = CStr(0)
            Form1.t3.Text = CStr(1)
            Form1.t17.Text = CStr(0)
            Form1.t19.Text = CStr(0.2)
        End If


        ' The bands are half-open and do not overlap, so at most one block fires. An input of
        ' exactly 0.2 fails the first block's test (< 0.2) and lands here, giving t1=1, t3=2,
        ' t17=0.2 and t19=0.4.
        If Form1.txt2.Text >= 0.2 And Form1.txt2.Text < 0.4 Then
            Form1.t1.Text = CStr(1)
            Form1.t3.Text = CStr(2)
            Form1.t17.Text = CStr(0.2)
            Form1.t19.Text = CStr(0.4)
        End If

        If Form1.txt2.Text >= 0.4 And Form1.txt2.Text < 0.6 Then
            Form1.t1.Text = CStr(2)
            Form1.t3.Text = CStr(3)
            Form1.t17.Text = CStr(0.4)
            Form1.t19.Text = CStr(0.6)
        End If

        If Form1.txt2.Text >= 0.6 And Form1.txt2.Text < 0.8 Then
            Form1.t1.Text = CStr(3)
            Form1.t3.Text = CStr(4)
            Form1.t17.Text = CStr(0.6)
            Form1.t19.Text = CStr(0.8)
        End If

        If Form1.txt2.Text >= 0.8 And Form1.txt2.Text < 1 Then
            Form1.t1.Text = CStr(4)
            Form1.t3.Text = CStr(5)
            Form1.t17.Text = CStr(0.8)
            Form1.t19.Text = CStr(1)
        End If

        If Form1.txt2.Text >= 1 And Form1.txt2.Text < 1.2 Then
            Form1.t1.Text = CStr(5)
            Form1.t3.Text = CStr(6)
            Form1.t17.Text = CStr(1)
            Form1.t19.Text = CStr(1.2)
        End If

        ' The band width grows from 0.2 to 0.3 here. For an input of 1.3, this block gives t1=6,
        ' t3=7, t17=1.2 and t19=1.5.
        If Form1.txt2.Text >= 1.2 And Form1.txt2.Text < 1.5 Then
            Form1.t1.Text = CStr(6)
            Form1.t3.Text = CStr(7)
            Form1.t17.Text = CStr(1.2)
            Form1.t19.Text = CStr(1.5)
        End If

        If Form1.txt2.Text >= 1.5 And Form1.txt2.Text < 2 Then
            Form1.t1.Text = CStr(7)
            Form1.t3.Text = CStr(8)
            Form1.t17.Text = CStr(1.5)
            Form1.t19.Text = CStr(2)
        End If

        ' From this point the bands are 1 wide, then 2 wide from 6 upward. The index still
        ' advances by exactly one per block.
        If Form1.txt2.Text >= 2 And Form1.txt2.Text < 3 Then
            Form1.t1.Text = CStr(8)
            Form1.t3.Text = CStr(9)
            Form1.t17.Text = CStr(2)
            Form1.t19.Text = CStr(3)
        End If

        If Form1.txt2.Text >= 3 And Form1.txt2.Text < 4 Then
            Form1.t1.Text = CStr(9)
            Form1.t3.Text = CStr(10)
            Form1.t17.Text = CStr(3)
            Form1.t19.Text = CStr(4)
        End If

        If Form1.txt2.Text >= 4 And Form1.txt2.Text < 5 Then
            Form1.t1.Text = CStr(10)
            Form1.t3.Text = CStr(11)
            Form1.t17.Text = CStr(4)
            Form1.t19.Text = CStr(5)
        End If

        If Form1.txt2.Text >= 5 And Form1.txt2.Text < 6 Then
            Form1.t1.Text = CStr(11)
            Form1.t3.Text = CStr(12)
            Form1.t17.Text = CStr(5)
            Form1.t19.Text = CStr(6)
        End If

        If Form1.txt2.Text >= 6 And Form1.txt2.Text < 8 Then
            Form1.t1.Text = CStr(12)
            Form1.t3.Text = CStr(13)
            Form1.t17.Text = CStr(6)
            Form1.t19.Text = CStr(8)
        End If

        If Form1.txt2.Text >= 8 And Form1.txt2.Text < 10 Then
            Form1.t1.Text = CStr(13)
            Form1.t3.Text = CStr(14)
            Form1.t17.Text = CStr(8)
            Form1.t19.Text = CStr(10)
        End If

        If Form1.txt2.Text >= 10 And Form1.txt2.Text < 12 Then
            Form1.t1.Text = CStr(14)
            Form1.t3.Text = CStr(15)
            Form1.t17.Text = CStr(10)
            Form1.t19.Text = CStr(12)
        End If

        ' This is the last band of the first group. An input below 0, or of 14 or more, matches no
        ' block, so t1, t3, t17 and t19 keep whatever values they held before this call.
        If Form1.txt2.Text >= 12 And Form1.txt2.Text < 14 Then
            Form1.t1.Text = CStr(15)
            Form1.t3.Text = CStr(16)
            Form1.t17.Text = CStr(12)
            Form1.t19.Text = CStr(14)
        End If
        ' '''''''''''''''''''end first
        ''''''''''''''' begin second
        If Form1.txt1.Text >= 0 And Form1.txt1.Text < 0.1 Then
            ' The second group repeats the same pattern for txt1. t14 gets the zero-based band
            ' index, t16 gets the index plus one, t4 gets the inclusive lower bound and t11 gets
            ' the exclusive upper bound. The bands here are 0.1 wide up to 1.
            Form1.t14.Text = CStr(0)
            Form1.t16.Text = CStr(1)
            Form1.t4.Text = CStr(0)
            Form1.t11.Text = CStr(0.1)
        End If


        If Form1.txt1.Text >= 0.1 And Form1.txt1.Text < 0.2 Then
            Form1.t14.Text = CStr(1)
            Form1.t16.Text = CStr(2)
            Form1.t4.Text = CStr(0.1)
            Form1.t11.Text = CStr(0.2)
        End If

        If Form1.txt1.Text >= 0.2 And Form1.txt1.Text < 0.3 Then
            Form1.t14.Text = CStr(2)
            Form1.t16.Text = CStr(3)
            Form1.t4.Text = CStr(0.2)
            Form1.t11.Text = CStr(0.3)
        End If

        If Form1.txt1.Text >= 0.3 And Form1.txt1.Text < 0.4 Then
            Form1.t14.Text = CStr(3)
            Form1.t16.Text = CStr(4)
            Form1.t4.Text = CStr(0.3)
            Form1.t11.Text = CStr(0.4)
        End If

        If Form1.txt1.Text >= 0.4 And Form1.txt1.Text < 0.5 Then
            Form1.t14.Text = CStr(4)
            Form1.t16.Text = CStr(5)
            Form1.t4.Text = CStr(0.4)
            Form1.t11.Text = CStr(0.5)
        End If

        If Form1.txt1.Text >= 0.5 And Form1.txt1.Text < 0.6 Then
            Form1.t14.Text = CStr(5)
            Form1.t16.Text = CStr(6)
            Form1.t4.Text = CStr(0.5)
            Form1.t11.Text = CStr(0.6)
        End If


        If Form1.txt1.Text >= 0.6 And Form1.txt1.Text < 0.7 Then
            Form1.t14.Text = CStr(6)
            Form1.t16.Text = CStr(7)
            Form1.t4.Text = CStr(0.6)
            Form1.t11.Text = CStr(0.7)
        End If

        If Form1.txt1.Text >= 0.7 And Form1.txt1.Text < 0.8 Then
            Form1.t14.Text = CStr(7)
            Form1.t16.Text = CStr(8)
            Form1.t4.Text = CStr(0.7)
            Form1.t11.Text = CStr(0.8)
        End If


        If Form1.txt1.Text >= 0.8 And Form1.txt1.Text < 0.9 Then
            Form1.t14.Text = CStr(8)
            Form1.t16.Text = CStr(9)
            Form1.t4.Text = CStr(0.8)
            Form1.t11.Text = CStr(0.9)
        End If

        If Form1.txt1.Text >= 0.9 And Form1.txt1.Text < 1 Then
            Form1.t14.Text = CStr(9)
            Form1.t16.Text = CStr(10)
            Form1.t4.Text = CStr(0.9)
            Form1.t11.Text = CStr(1)
        End If


        ' From 1 the widths become uneven: 0.2, then 0.3, then 0.5, then 0.5 again, and after that
        ' 1 each. Any edit to a bound must also keep the neighbouring block's matching bound, or a
        ' gap or overlap appears.
        If Form1.txt1.Text >= 1 And Form1.txt1.Text < 1.2 Then
            Form1.t14.Text = CStr(10)
            Form1.t16.Text = CStr(11)
            Form1.t4.Text = CStr(1)
            Form1.t11.Text = CStr(1.2)
        End If


        If Form1.txt1.Text >= 1.2 And Form1.txt1.Text < 1.5 Then
            Form1.t14.Text = CStr(11)
            Form1.t16.Text = CStr(12)
            Form1.t4.Text = CStr(1.2)
            Form1.t11.Text = CStr(1.5)
        End If


        If Form1.txt1.Text >= 1.5 And Form1.txt1.Text < 2 Then
            Form1.t14.Text = CStr(12)
            Form1.t16.Text = CStr(13)
            Form1.t4.Text = CStr(1.5)
            Form1.t11.Text = CStr(2)
        End If


        ' For txt1 = 2.7, only the next block matches, giving t14=14, t16=15, t4=2.5 and t11=3.
        If Form1.txt1.Text >= 2 And Form1.txt1.Text < 2.5 Then
            Form1.t14.Text = CStr(13)
            Form1.t16.Text = CStr(14)
            Form1.t4.Text = CStr(2)
            Form1.t11.Text = CStr(2.5)
        End If

        If Form1.txt1.Text >= 2.5 And Form1.txt1.Text < 3 Then
            Form1.t14.Text = CStr(14)
            Form1.t16.Text = CStr(15)
            Form1.t4.Text = CStr(2.5)
            Form1.t11.Text = CStr(3)
        End If


        If Form1.txt1.Text >= 3 And Form1.txt1.Text < 4 Then
            Form1.t14.Text = CStr(15)
            Form1.t16.Text = CStr(16)
            Form1.t4.Text = CStr(3)
            Form1.t11.Text = CStr(4)
        End If

        If Form1.txt1.Text >= 4 And Form1.txt1.Text < 5 Then
            Form1.t14.Text = CStr(16)
            Form1.t16.Text = CStr(17)
            Form1.t4.Text = CStr(4)
            Form1.t11.Text = CStr(5)
        End If

        If Form1.txt1.Text >= 5 And Form1.txt1.Text < 6 Then
            Form1.t14.Text = CStr(17)
            Form1.t16.Text = CStr(18)
            Form1.t4.Text = CStr(5)
            Form1.t11.Text = CStr(6)
        End If

        If Form1.txt1.Text >= 6 And Form1.txt1.Text < 7 Then
            Form1.t14.Text = CStr(18)
            Form1.t16.Text = CStr(19)
            Form1.t4.Text = CStr(6)
            Form1.t11.Text = CStr(7)
        End If


        If Form1.txt1.Text >= 7 And Form1.txt1.Text < 8 Then
            Form1.t14.Text = CStr(19)
            Form1.t16.Text = CStr(20)
            Form1.t4.Text = CStr(7)
            Form1.t11.Text = CStr(8)
        End If


        If Form1.txt1.Text >= 8 And Form1.txt1.Text < 9 Then

            Form1.t14.Text = CStr(20)
            Form1.t16.Text = CStr(21)
            Form1.t4.Text = CStr(8)
            Form1.t11.Text = CStr(9)
        End If

        ' This is the last band of the second group. Inputs below 0, or of 10 or more, leave t14,
        ' t16, t4 and t11 unchanged. After this block the routine calls fun, which therefore runs
        ' only once both groups of band fields have been written.
        If Form1.txt1.Text >= 9 And Form1.txt1.Text < 10 Then

            Form1.t14.Text = CStr(21)
            Form1.t16.Text = CStr(22)
            Form1.t4.Text = CStr(9)
            Form1.t11.Text = CStr(10)
        End If
        'fuz

        fun()

    End Sub
End Module
