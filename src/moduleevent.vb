''' <summary>
''' Drawing-event callbacks that receive a drawing handle plus window and drawing coordinates. Mouse
''' movement writes the cursor's drawing X and Y, rounded to three decimals, into the Text of main's
''' tx and ty. A click with Button 1 replaces the current selection with the entity under the cursor
''' and redraws.
''' </summary>
Module Moduleevent
    Public Sub EventMouseMove( _
   ByVal hDwg As Integer, _
   ByVal Button As Integer, _
   ByVal Flags As Integer, _
   ByVal Xwin As Integer, _
   ByVal Ywin As Integer, _
   ByVal Xdwg As Double, _
   ByVal Ydwg As Double, _
   ByVal Zdwg As Double _
   )

        main.tx.Text = Math.Round(Xdwg, 3)
        main.ty.Text = Math.Round(Ydwg, 3)

    End Sub

    Public Sub EventMouseDown( _
       ByVal hDwg As Integer, _
       ByVal Button As Integer, _
       ByVal Flags As Integer, _
       ByVal Xwin As Integer, _
       ByVal Ywin As Integer, _
       ByVal Xdwg As Double, _
       ByVal Ydwg As Double, _
       ByVal Zdwg As Double _
       )

        Dim hEnt As Integer
        Dim eReDrw
        Dim ewnd As Integer

        ' The selection is cleared first, so a click on empty space leaves nothing selected but
        ' still redraws.
        If Button = 1 Then
            CadApi2.CadSelClear(hDwg)
            hEnt = CadApi.CadGetEntityByCursor(hDwg)
            ' A zero handle means no entity lies under the cursor.
            If hEnt <> 0 Then
                ewnd = CadApi.CadEntityGetID(hEnt)
                CadApi2.CadSelectEntity(hDwg, hEnt, 1)
            Else
            End If
            CadApi2.CadWndRedraw(eReDrw)
        End If

    End Sub

    Public Sub EventLoadSave( _
   ByVal hDwg As Integer, _
   ByVal Mode As Integer, _
   ByVal [Step] As Integer, _
   ByVal Percent As Integer _
   )

        If Mode = 0 Then
            If [Step] = 0 Then
            ElseIf [Step] = 1 Then
            End If
        Else
            If [Step] = 0 Then
            ElseIf [Step] = 1 Then
            End If
        End If
    End Sub

    Public Sub EventRegen( _
   ByVal hDwg As Integer, _
   ByVal [Step] As Integer, _
   ByVal Percent As Integer, _
   ByVal NumEnts As Integer _
   )

        If [Step] = 0 Then
        ElseIf [Step] = 1 Then
        Else
        End If
    End Sub


End Module
