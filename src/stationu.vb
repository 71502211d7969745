''' <summary>
''' Appends evenly spaced stations to the grid on the station form. It takes a starting and ending
''' kilometre and a spacing, checks them, and writes one row per station, each named with the prefix
''' and a running number. On load, the grid's current row count becomes the next station number, so
''' each run continues after the rows already there. The row counts below keep one trailing row
''' beyond the data, and the dialog closes itself once the rows are written.
''' </summary>
Public Class stationu

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If IsNumeric(tfrom.Text) And IsNumeric(tto.Text) And IsNumeric(tdis.Text) Then

        Else
            MsgBox("خطا در عددی بودن داده های ورودی", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If txtfirst.Text <> 1 Then
            ' Row txtfirst-2 is the last filled row, because the count includes a trailing row,
            ' and the new start must lie past its kilometre.
            If Val(tfrom.Text) <= Val(station.DG1.Rows(txtfirst.Text - 2).Cells(1).Value) Then
                MsgBox("کیلومتراژ مبدا باید بزرگتر از آخرین داده معرفی شده باشد", MsgBoxStyle.Critical)
                tfrom.Focus()
                tfrom.SelectAll()
                Exit Sub
            End If
        End If


        If Val(tfrom.Text) >= Val(tto.Text) Then
            MsgBox("کیلومتراژ مقصد باید بزرگتر از کیلومتراژ مبدا باشد", MsgBoxStyle.Critical)
            tto.Focus()
            tto.SelectAll()
            Exit Sub
        End If

        Dim a, b As Single
        Dim j As Integer

        ' Whole spacings, rounded down: 0 to 1000 at 350 gives 2.86, so 2 steps (0, 350, 700),
        ' and 1000 is appended below.
        b = Math.Floor((Val(tto.Text) - Val(tfrom.Text)) / Val(tdis.Text))

        ' This makes room for the start row, b stepped rows and one trailing row, so 0 to 1000 at
        ' 350 with txtfirst 1 gives 4 rows.
        station.DG1.RowCount = txtfirst.Text - 1 + b + 2

        station.DG1.Rows(0 + txtfirst.Text - 1).Cells(0).Value = txtpishvand.Text & txtfirst.Text
        station.DG1.Rows(0 + txtfirst.Text - 1).Cells(1).Value = tfrom.Text
        a = 0
        For j = 1 To b
            a = Val(tfrom.Text) + j * Val(tdis.Text)

            station.DG1.Rows(j + txtfirst.Text - 1).Cells(0).Value = txtpishvand.Text & j + 1 + (txtfirst.Text - 1)
            station.DG1.Rows(j + txtfirst.Text - 1).Cells(1).Value = a

        Next

        ' After the loop j is b+1, so the end kilometre goes in the row after the last step. In
        ' the example, row 3 gets 1000 and the count grows to 5 to keep the trailing row. An exact
        ' multiple already ends on the end kilometre, so no row is added.
        If a <> tto.Text Then
            station.DG1.RowCount += 1
            station.DG1.Rows(j + txtfirst.Text - 1).Cells(0).Value = txtpishvand.Text & j + 1 + (txtfirst.Text - 1)
            station.DG1.Rows(j + txtfirst.Text - 1).Cells(1).Value = tto.Text
        End If

        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub stationu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The next station number is one more than the index of the row it is written to.
        txtfirst.Text = station.DG1.RowCount
        Me.AcceptButton = Button1
        Me.CancelButton = Button2
    End Sub

    Private Sub txtpishvand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpishvand.TextChanged

    End Sub
End Class
