''' <summary>
''' Fills result fields by two-stage linear interpolation over Form1's text boxes, for five parallel
''' sets of fields (no suffix, b, c, f, h). Pairs t5/t12 and t6/t13 are first interpolated at t7
''' between the points t4 and t11 into t8 and t10. Then t8 and t10 are interpolated at t18 between
''' t17 and t19 into t9. fun3 reads and writes the form's controls directly, so its inputs must be
''' filled before it is called.
''' </summary>
Module Module3

    Sub fun3() '' مجموع_وزنی
        ' Comparison is textual, so "2" and "2.0" count as different. The first mismatching pair
        ' sends control to iL0, which recomputes all ten outputs, including those already copied.
        If Form1.t5.Text = Form1.t12.Text Then Form1.t8.Text = Form1.t5.Text : Else GoTo iL0
        If Form1.t6.Text = Form1.t13.Text Then Form1.t10.Text = Form1.t6.Text : Else GoTo iL0
        If Form1.t5b.Text = Form1.t12b.Text Then Form1.t8b.Text = Form1.t5b.Text : Else GoTo iL0
        If Form1.t6b.Text = Form1.t13b.Text Then Form1.t10b.Text = Form1.t6b.Text : Else GoTo iL0
        If Form1.t5c.Text = Form1.t12c.Text Then Form1.t8c.Text = Form1.t5c.Text : Else GoTo iL0
        If Form1.t6c.Text = Form1.t13c.Text Then Form1.t10c.Text = Form1.t6c.Text : Else GoTo iL0
        If Form1.t5f.Text = Form1.t12f.Text Then Form1.t8f.Text = Form1.t5f.Text : Else GoTo iL0
        If Form1.t6f.Text = Form1.t13f.Text Then Form1.t10f.Text = Form1.t6f.Text : Else GoTo iL0
        If Form1.t5h.Text = Form1.t12h.Text Then Form1.t8h.Text = Form1.t5h.Text : Else GoTo iL0
        If Form1.t6h.Text = Form1.t13h.Text Then Form1.t10h.Text = Form1.t6h.Text : Else GoTo iL0
        ' When all ten pairs match, only the interpolation along the offset remains.
        GoTo iL1
iL0:

            ' Example: t4=0, t11=10, t7=5, t5=2, t12=4 gives t8 = 5*2/10+2 = 3. Text is converted
            ' implicitly rather than through Val, so empty or non-numeric text raises a conversion
            ' error here, and t11 equal to t4 gives an infinite or NaN result.
            Form1.t8.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t12.Text - Form1.t5.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t5.Text
            Form1.t10.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t13.Text - Form1.t6.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t6.Text
            Form1.t8b.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t12b.Text - Form1.t5b.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t5b.Text
            Form1.t10b.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t13b.Text - Form1.t6b.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t6b.Text
            Form1.t8c.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t12c.Text - Form1.t5c.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t5c.Text
            Form1.t10c.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t13c.Text - Form1.t6c.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t6c.Text

            Form1.t8f.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t12f.Text - Form1.t5f.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t5f.Text
            Form1.t10f.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t13f.Text - Form1.t6f.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t6f.Text

            Form1.t8h.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t12h.Text - Form1.t5h.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t5h.Text
            Form1.t10h.Text = ((Form1.t7.Text - Form1.t4.Text) * (Form1.t13h.Text - Form1.t6h.Text) / (Form1.t11.Text - Form1.t4.Text)) + Form1.t6h.Text

iL1:
            ' Second stage, reached on both paths. With t17=0, t19=4, t18=2, t8=3 and t10=7, t9 =
            ' 2*4/4+3 = 5. Val reads blank text as 0.
            Form1.t9.Text = ((Val(Form1.t18.Text) - Val(Form1.t17.Text)) * (Val(Form1.t10.Text) - Val(Form1.t8.Text)) / (Val(Form1.t19.Text) - Val(Form1.t17.Text))) + Val(Form1.t8.Text)

            ' The same t17-t19 weights apply to each lettered set; only the t8/t10 pair changes.
            Form1.t9b.Text = ((Val(Form1.t18.Text) - Val(Form1.t17.Text)) * (Val(Form1.t10b.Text) - Val(Form1.t8b.Text)) / (Val(Form1.t19.Text) - Val(Form1.t17.Text))) + Val(Form1.t8b.Text)
            Form1.t9c.Text = ((Val(Form1.t18.Text) - Val(Form1.t17.Text)) * (Val(Form1.t10c.Text) - Val(Form1.t8c.Text)) / (Val(Form1.t19.Text) - Val(Form1.t17.Text))) + Val(Form1.t8c.Text)
            Form1.t9f.Text = ((Val(Form1.t18.Text) - Val(Form1.t17.Text)) * (Val(Form1.t10f.Text) - Val(Form1.t8f.Text)) / (Val(Form1.t19.Text) - Val(Form1.t17.Text))) + Val(Form1.t8f.Text)
            Form1.t9h.Text = ((Val(Form1.t18.Text) - Val(Form1.t17.Text)) * (Val(Form1.t10h.Text) - Val(Form1.t8h.Text)) / (Val(Form1.t19.Text) - Val(Form1.t17.Text))) + Val(Form1.t8h.Text)
    End Sub

End Module
