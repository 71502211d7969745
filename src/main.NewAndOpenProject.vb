' Handles the New and Open menu commands of the main form, plus two small helpers for path text
' and the Windows system directory. Both handlers run the same sequence: if masirs.masir1 names a
' real file, the user is asked whether to save it; then a path is chosen through masirs, the
' recent list is written and reread, and the title and menus are updated. Only when a real path
' results is draw1 shown maximized and justonefile.extract_one_file run behind the loding window.
' Cancel at the save prompt ends the handler before anything changes.
Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region "string"
    ''' <summary>
    ''' Strips at most one double quote from each end, so a quoted C:\a b comes back as C:\a b. An
    ''' empty string is returned as is, and the caller's variable is not changed even though it is
    ''' passed ByRef.
    ''' </summary>
    Public Function FixPath(ByRef strPath As String) As String
        Dim sTmp As String
        Dim sSearch As Object
        sSearch = Chr(34)
        sTmp = strPath
        If Len(sTmp) > 0 Then
            If Mid(sTmp, 1, 1) = sSearch Then sTmp = Strings.Right(sTmp, Len(sTmp) - 1)
            If Mid(sTmp, Len(sTmp), 1) = sSearch Then sTmp = Strings.Left(sTmp, Len(sTmp) - 1)
        End If
        Return sTmp
    End Function
#End Region
#Region "system kabond [bayad barresa shavad]"
    ''' <summary>
    ''' Passes a space-filled buffer to GetSystemDirectory and keeps the text before the first null
    ''' character, which drops the terminator and any unused padding.
    ''' </summary>
    Private Function SystemDirectory() As String
        Dim sys_info As String
        Dim sys_len As Integer
        sys_info = Space$(250)
        sys_len = 251
        Call GetSystemDirectory(sys_info, sys_len)
        SystemDirectory = Split(sys_info, vbNullChar)(0)
    End Function

#End Region
#Region "new file"
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' An empty path or the bare "FendeBex" placeholder means no file is open, so there is
        ' nothing to offer to save.
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
        Else
            Dim answer As String
            ' Yes saves through many_to_one and nazme_file while loding is on screen. No runs
            ' many_to_killee and nazme_file instead. Cancel leaves the current file untouched.
            answer = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "] befor continue?", MsgBoxStyle.YesNoCancel, "Exit")
            If answer = MsgBoxResult.Yes Then
                loding.Show()
                justonefile.many_to_one()
                justonefile.nazme_file()
                loding.Close()
            ElseIf answer = MsgBoxResult.No Then
                justonefile.many_to_killee()
                justonefile.nazme_file()
            ElseIf answer = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        Dim dt As Date = Date.Now
        Dim yer_f As Single = dt.Year

        masirs.save1()
        ' recent_write runs before recent_read, so the list read back includes what was just
        ' written.
        recent_write()
        recent_read()
        ' For a masir1 of C:\p, the title becomes "FendeBex (C:\p)".
        Me.Text = "FendeBex" + " " + "(" + masirs.masir1.Text + ")"
        ' masir1 holds the placeholder when no file was chosen, so the menus stay disabled until a
        ' real file is chosen. (The title can't be read back for this: with draw1 maximized it
        ' reads "FendeBex (FendeBex) - [Drawing]".)
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            language.menu_dis()

        Else
            draw1.Show()
            draw1.WindowState = FormWindowState.Maximized
            language.menu_ena()

        End If

        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
        Else
            loding.Show()
            Dim g As Graphics
            g = Graphics.FromHwnd(loding.Handle)
            ' The text is painted once, straight onto loding's window at 149,132 in 20-point
            ' italic Tahoma, just before the extraction runs.
            g.DrawString("Loading...", New System.Drawing.Font("Tahoma", 20, System.Drawing.FontStyle.Italic), Brushes.LightSkyBlue, 149, 132)
            justonefile.extract_one_file()
            loding.Close()
        End If
    End Sub
#End Region
#Region "bnaz kardan file"
    ''' <summary>
    ''' Follows the same steps as ShowNewForm, except that masirs.open1 picks the path instead of
    ''' masirs.save1.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
        Else
            Dim answer As String
            answer = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "] befor continue?", MsgBoxStyle.YesNoCancel, "Exit")
            If answer = MsgBoxResult.Yes Then
                loding.Show()
                justonefile.many_to_one()
                justonefile.nazme_file()
                loding.Close()
            ElseIf answer = MsgBoxResult.No Then
                justonefile.many_to_killee()
                justonefile.nazme_file()
            ElseIf answer = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        Dim dt As Date = Date.Now
        Dim yer_f As Single = dt.Year

        masirs.open1()
        recent_write()
        recent_read()
        Me.Text = "FendeBex" + " " + "(" + masirs.masir1.Text + ")"
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            language.menu_dis()

        Else
            draw1.Show()
            draw1.WindowState = FormWindowState.Maximized
            language.menu_ena()

        End If
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
        Else
            loding.Show()
            Dim g As Graphics
            g = Graphics.FromHwnd(loding.Handle)
            g.DrawString("Loading...", New System.Drawing.Font("Tahoma", 20, System.Drawing.FontStyle.Italic), Brushes.LightSkyBlue, 149, 132)
            justonefile.extract_one_file()
            loding.Close()
        End If
    End Sub
#End Region
End Class
