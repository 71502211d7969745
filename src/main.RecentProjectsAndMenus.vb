' Menu and toolbar handlers for the main form: opening the help file, storing the interface
' language in the registry, reopening recent projects and opening tool and drawing forms. The four
' recent-project handlers share one path: offer to save the open project, read Recent.txt, take a
' line counted back from its end as the new path in masirs.masir1, check that file by copying it,
' set the title and menus, then draw a loading message and call extract_one_file.
' masirs.masir1.Text is the shared current-project path, and ttt1.Text picks the language of error
' messages. The save choice has to run before masir1 is overwritten.
Partial Public Class main
    Inherits System.Windows.Forms.Form

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Any error raised while opening the help, not only a missing file, also lands at 554 and
        ' shows the wait form instead.
        On Error GoTo 554
        ' Help.ShowHelp raises no error for a missing file (Mono's does nothing at all), so that
        ' case is sent to 554 here.
        If Not System.IO.File.Exists("Help.chm") Then GoTo 554
        ' Help.chm is a relative path, so both the existence check and this call resolve it
        ' against the process's current directory, which need not be the program folder.
        Help.ShowHelp(Me, "Help.chm", HelpNavigator.Topic)
        GoTo 555
554:
        ' Reached only from the error handler or the missing-file check; the normal path jumps
        ' past it to 555.
        wait.Show()
555:

    End Sub

    Private Sub tarikhshamsi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tarikhshamsi.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click

        ' Stores the choice as the Language string value under SOFTWARE\SYTALIN\FendeBex, then
        ' language.zaban applies it; unlike the Persian item, no restart notice is shown here.
        SetKeyValue(&H80000001, "SOFTWARE\SYTALIN\FendeBex", "Language", "English", REG_SZ)
        Call language.zaban()

    End Sub

    Private Sub SdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SdToolStripMenuItem.Click

        SetKeyValue(&H80000001, "SOFTWARE\SYTALIN\FendeBex", "Language", "Persian", REG_SZ)
        Call language.zaban()
        ' The notice says the change will be visible after the program is restarted.
        MsgBox("تغییرات پس از راه اندازی مجدد برنامه قابل مشاهده خواهد بود", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Reopens the last line of Recent.txt. recent2 to recent4 repeat these steps and differ only
    ''' in how far back from the last line they read.
    ''' </summary>
    Private Sub recent1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recent1.Click
        Dim b As String()
        Dim i As Integer
        Dim nit As String

        ' "FendeBex" is the placeholder path meaning no project is open, so there is nothing to save
        ' and the prompt is skipped.
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            GoTo y
        End If

        ' The answer is kept as a String, and the comparisons below convert it back to match the
        ' MsgBoxResult constants. Closing the box with its close button counts as Cancel.
        nit = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "] befor continue?", MsgBoxStyle.YesNoCancel, "Exit")
        ' Yes and No both end with nazme_file and differ only in the first call, many_to_one for
        ' Yes and many_to_killee for No. Both run while masir1 still holds the old project's path.
        If nit = vbYes Then

            loding.Show()
            Call many_to_one()
            Call nazme_file()
            loding.Close()
        ElseIf nit = vbNo Then
            Call many_to_killee()
            Call nazme_file()

        ElseIf nit = vbCancel Then
            ' Cancel leaves the current project, the title and the menus untouched.
            Exit Sub


        End If
y:
        ' Showing and at once hiding masirs makes sure that form has been created before its
        ' masir1 box is read and written below, without leaving it on screen.
        masirs.Show()
        masirs.Hide()


44:
        ' From here, any failure, such as a missing Recent.txt, too few lines or a project file
        ' that cannot be read, goes to 6.
        On Error GoTo 6
        ' Lines are stored from index 1 up, and index 0 is never filled. A file with more than
        ' 10000 lines would run past the end of the array.
        ReDim b(10000)
        i = 1
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Input)
        ' After the loop i is one past the last stored line: for a 5-line file i ends at 6.
        Do Until EOF(2)
            b(i) = LineInput(2)
            i = i + 1
        Loop
        FileClose()

        ' i - 1 is the last line, so a 5-line file gives b(5). With an empty file i is 1 and b(0),
        ' which is Nothing, leaves masir1 empty, so the copy below fails and control goes to 6.
        masirs.masir1.Text = b(i - 1)
        ' Copying the file to its own path plus k and then deleting the copy checks that the
        ' project file exists and can be read. If it cannot, the copy raises and control goes to
        ' 6.
        FileCopy(masirs.masir1.Text, masirs.masir1.Text & "k")
        Kill(masirs.masir1.Text & "k")
        ' From here on, an error skips to 5, which falls straight through into 7.
        On Error GoTo 5
        Me.Text = "FendeBex" & " (" & masirs.masir1.Text & ")"
        ' The title reads "FendeBex (FendeBex)" only when masir1 holds the placeholder. In that case
        ' the project menus are turned off.
        If Me.Text = "" Or Me.Text = "FendeBex (FendeBex)" Then
            Call menu_dis()
        Else
            Call menu_ena()
        End If
        ' Jumps past the not-found handler so that a successful lookup goes on to loading.
        GoTo 7
6:
        ' Any ttt1 value other than English gets the Persian message, which also reads as file not
        ' found. Style 16 shows the critical icon.
        If ttt1.Text = "English" Then
            MsgBox("File Not Found!", 16, "Error")
        Else
            MsgBox("فایل مورد نظر یافت نشد ", 16, "خطا")
        End If
        ' Resetting to the placeholder makes the check at 7 return without loading anything, and
        ' the project menus are turned off as for no project.
        masirs.masir1.Text = "FendeBex"
        Call menu_dis()
5:

7:
        ' Reached after a successful lookup, after an error past the existence check, or after the
        ' not-found handler. Only the last has reset masir1 to the placeholder, so only a failed
        ' lookup stops here.
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            Exit Sub
        End If
        loding.Show()
        Dim mywinform As Graphics

        ' The text is drawn straight onto loding's window through a Graphics built from its
        ' handle, so it is not retained: any repaint of that form erases it.
        mywinform = System.Drawing.Graphics.FromHwnd(loding.Handle)

        Dim fnt As New Font("Tahoma", 20, FontStyle.Italic)
        ' Draws at 149,132 in loding's client area. The font and the Graphics are disposed right
        ' away because nothing else uses them.
        mywinform.DrawString("Loading...", fnt, Brushes.LightSkyBlue, 149, 132)
        fnt.Dispose()
        mywinform.Dispose()



        ' extract_one_file runs while masir1 holds the reopened path, and loding stays up until it
        ' returns.
        Call extract_one_file()
        loding.Close()

    End Sub

    ''' <summary>
    ''' Same flow as recent1, but it reads the second line from the end of Recent.txt.
    ''' </summary>
    Private Sub recent2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recent2.Click
        Dim b As String()
        Dim i As Integer

        Dim nit As String

        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            GoTo y
        End If

        nit = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "] befor continue?", MsgBoxStyle.YesNoCancel, "Exit")

        If nit = vbYes Then
            Call many_to_one()
            Call nazme_file()
        ElseIf nit = vbNo Then
            ' Here the loading form surrounds the No branch, and the Yes branch runs without it.
            ' recent1, recent3 and recent4 do the opposite.
            loding.Show()
            Call many_to_killee()
            Call nazme_file()
            loding.Close()
        ElseIf nit = vbCancel Then
            Exit Sub

        End If
y:
        masirs.Show()
        masirs.Hide()

44:
        On Error GoTo 6
        ReDim b(10000)
        i = 1
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Input)
        Do Until EOF(2)
            b(i) = LineInput(2)
            i = i + 1
        Loop
        FileClose()
        ' For a 5-line file i is 6, so b(4) is read. A 1-line file gives b(0), which is Nothing,
        ' so the existence check fails and the not-found message appears.
        masirs.masir1.Text = b(i - 2)
        FileCopy(masirs.masir1.Text, masirs.masir1.Text & "k")
        Kill(masirs.masir1.Text & "k")
        On Error GoTo 5
        Me.Text = "FendeBex" & " (" & masirs.masir1.Text & ")"
        If Me.Text = "" Or Me.Text = "FendeBex (FendeBex)" Then
            Call menu_dis()
        Else
            Call menu_ena()
        End If
        GoTo 7
6:
        If ttt1.Text = "English" Then
            MsgBox("File Not Found!", 16, "Error")
        Else
            MsgBox("فایل مورد نظر یافت نشد ", 16, "خطا")
        End If
        masirs.masir1.Text = "FendeBex"
        Call menu_dis()
5:


7:
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            Exit Sub
        End If
        loding.Show()
        Dim mywinform As Graphics

        mywinform = System.Drawing.Graphics.FromHwnd(loding.Handle)

        Dim fnt As New Font("Tahoma", 20, FontStyle.Italic)
        mywinform.DrawString("Loading...", fnt, Brushes.LightSkyBlue, 149, 132)
        fnt.Dispose()
        mywinform.Dispose()

        Call extract_one_file()
        loding.Close()

    End Sub

    ''' <summary>
    ''' Same flow as recent1, reading the third line from the end.
    ''' </summary>
    Private Sub recent3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recent3.Click
        Dim b As String()
        Dim i As Integer

        Dim nit As String

        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            GoTo y
        End If

        nit = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "] befor continue?", MsgBoxStyle.YesNoCancel, "Exit")

        If nit = vbYes Then
            loding.Show()
            Call many_to_one()
            Call nazme_file()
            loding.Close()
        ElseIf nit = vbNo Then
            Call many_to_killee()
            Call nazme_file()

        ElseIf nit = vbCancel Then
            Exit Sub

        End If
y:
        masirs.Show()
        masirs.Hide()

44:
        On Error GoTo 6
        ReDim b(10000)
        i = 1
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Input)
        Do Until EOF(2)
            b(i) = LineInput(2)
            i = i + 1
        Loop
        FileClose()
        ' For a 5-line file i is 6, so b(3) is read. With one line i is 2 and the index is -1,
        ' which is outside the array; it raises, and control goes to 6 as a not-found error.
        masirs.masir1.Text = b(i - 3)
        FileCopy(masirs.masir1.Text, masirs.masir1.Text & "k")
        Kill(masirs.masir1.Text & "k")
        On Error GoTo 5
        Me.Text = "FendeBex" & " (" & masirs.masir1.Text & ")"

        If Me.Text = "" Or Me.Text = "FendeBex (FendeBex)" Then
            Call menu_dis()
        Else
            Call menu_ena()
        End If
        GoTo 7
6:
        If ttt1.Text = "English" Then
            MsgBox("File Not Found!", 16, "Error")
        Else
            MsgBox("فایل مورد نظر یافت نشد ", 16, "خطا")
        End If
        masirs.masir1.Text = "FendeBex"
        Call menu_dis()
5:
7:
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            Exit Sub
        End If
        loding.Show()
        Dim mywinform As Graphics

        mywinform = System.Drawing.Graphics.FromHwnd(loding.Handle)

        Dim fnt As New Font("Tahoma", 20, FontStyle.Italic)
        mywinform.DrawString("Loading...", fnt, Brushes.LightSkyBlue, 149, 132)
        fnt.Dispose()
        mywinform.Dispose()


        Call extract_one_file()
        loding.Close()

    End Sub

    ''' <summary>
    ''' Same flow as recent1, reading the fourth line from the end.
    ''' </summary>
    Private Sub recent4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recent4.Click
        Dim b As String()
        Dim i As Integer


        Dim nit As String

        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            GoTo y
        End If

        nit = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "] befor continue?", MsgBoxStyle.YesNoCancel, "Exit")

        If nit = vbYes Then
            loding.Show()
            Call many_to_one()
            Call nazme_file()
            loding.Close()
        ElseIf nit = vbNo Then
            Call many_to_killee()
            Call nazme_file()
        ElseIf nit = vbCancel Then
            Exit Sub

        End If
y:
        masirs.Show()
        masirs.Hide()

44:
        On Error GoTo 6
        ReDim b(10000)
        i = 1
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Input)
        Do Until EOF(2)
            b(i) = LineInput(2)
            i = i + 1
        Loop
        FileClose()
        ' For a 5-line file this reads b(2). With two lines i is 3, b(-1) is out of range, and the
        ' not-found message appears.
        masirs.masir1.Text = b(i - 4)
        FileCopy(masirs.masir1.Text, masirs.masir1.Text & "k")
        Kill(masirs.masir1.Text & "k")
        On Error GoTo 5
        Me.Text = "FendeBex" & " (" & masirs.masir1.Text & ")"

        If Me.Text = "" Or Me.Text = "FendeBex (FendeBex)" Then
            Call menu_dis()
        Else
            Call menu_ena()
        End If
        GoTo 7
6:
        If ttt1.Text = "English" Then
            MsgBox("File Not Found!", 16, "Error")
        Else
            MsgBox("فایل مورد نظر یافت نشد ", 16, "خطا")
        End If
        masirs.masir1.Text = "FendeBex"
        Call menu_dis()
5:
7:
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            Exit Sub
        End If
        loding.Show()
        Dim mywinform As Graphics
        mywinform = System.Drawing.Graphics.FromHwnd(loding.Handle)
        Dim fnt As New Font("Tahoma", 20, FontStyle.Italic)
        mywinform.DrawString("Loading...", fnt, Brushes.LightSkyBlue, 149, 132)
        fnt.Dispose()
        mywinform.Dispose()
        Call extract_one_file()
        loding.Close()
    End Sub

    ''' <summary>
    ''' Opens the form non-modally. Several other menu and toolbar items open the same forms, for
    ''' example station, profil and Horizontal.
    ''' </summary>
    Private Sub HToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem7.Click
        satherah.Show()
    End Sub

    Private Sub HToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem10.Click
        type.Show()
    End Sub

    Private Sub HToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem5.Click
        section.Show()
    End Sub

    Private Sub HToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem1.Click
        station.Show()
    End Sub

    Private Sub HToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem2.Click
        profil.Show()
    End Sub

    Private Sub HToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem3.Click
        projectelev.Show()
    End Sub

    Private Sub HToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem6.Click
        totalvolume.Show()
    End Sub

    Private Sub HToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem8.Click
        berm.Show()
    End Sub

    Private Sub HToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem9.Click
        shib.Show()
    End Sub

    Private Sub GToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GToolStripMenuItem1.Click

        pavshap.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        loding.Show()
    End Sub

    Private Sub DfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DfToolStripMenuItem.Click
        ' Only the drawing routine runs here. JToolStripMenuItem9 also shows and maximizes draw1
        ' and sends it command 914.
        Call drawground1()

    End Sub

    Private Sub DToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DToolStripMenuItem1.Click
        Call drawproject1()

    End Sub

    Private Sub HToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HToolStripMenuItem11.Click
        Horizontal.Show()

    End Sub

    Private Sub DToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DToolStripMenuItem2.Click
        Call Draw_HO_Curve()
    End Sub

    Private Sub GfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GfToolStripMenuItem.Click

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub JToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem.Click
        ' Showing print1 and then selecting index 0 picks the first entry of its DomainUpDown1.
        ' JhToolStripMenuItem2 and JToolStripMenuItem7 pick index 1 instead.
        print1.Show()
        print1.DomainUpDown1.SelectedIndex = 0

    End Sub

    Private Sub JhToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JhToolStripMenuItem2.Click
        print1.Show()

        print1.DomainUpDown1.SelectedIndex = 1
    End Sub

    Private Sub GToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GToolStripMenuItem2.Click
        totalvolume.Show()
        ' Opens totalvolume only long enough to run its Button1 handler, then closes it, so that
        ' handler's work is done without leaving the form open.
        totalvolume.Button1.PerformClick()
        totalvolume.Close()
    End Sub

    Private Sub GToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GToolStripMenuItem3.Click
        Bridg.Show()
    End Sub

    Private Sub JToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem1.Click
        Form3.Show()
    End Sub

    Private Sub JToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem2.Click
        Form4.Show()
    End Sub


    Private Sub JToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem4.Click
        Form7.Show()
    End Sub

    Private Sub JToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem3.Click
        Form5.Show()
    End Sub

    Private Sub JToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem5.Click
        Form8.Show()
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Horizontal.Show()
    End Sub

    Private Sub ErrorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorsToolStripMenuItem.Click
        error1.Show()
    End Sub

    Private Sub DToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DToolStripMenuItem3.Click
        ' If section is already open, its Button3 is clicked in place and the form stays open.
        ' Otherwise it is opened, clicked and closed again, so the user's window state is kept
        ' either way.
        If section.Visible = False Then
            section.Show()
            section.Button3.PerformClick()
            section.Close()
        Else

            section.Button3.PerformClick()
        End If
    End Sub

    Private Sub KToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem2.Click
        station.Show()
    End Sub

    Private Sub KToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem3.Click
        profil.Show()
    End Sub

    Private Sub KToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem4.Click
        projectelev.Show()
    End Sub

    Private Sub OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OToolStripMenuItem.Click
        satherah.Show()

    End Sub

    Private Sub KToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem5.Click
        berm.Show()
    End Sub

    Private Sub KToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem6.Click
        shib.Show()

    End Sub

    Private Sub KToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem7.Click
        type.Show()
    End Sub

    Private Sub k21ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles k21ToolStripMenuItem.Click
        pavshap.Show()
    End Sub

    Private Sub ToolStripMenuItemlk12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemlk12.Click
        Bridg.Show()
    End Sub

    Private Sub FToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FToolStripMenuItem.Click
        section.Show()
    End Sub

    Private Sub FToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FToolStripMenuItem1.Click
        totalvolume.Show()
    End Sub

    Private Sub JToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem6.Click
        print1.Show()
        print1.DomainUpDown1.SelectedIndex = 0
    End Sub

    Private Sub JToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem7.Click
        print1.Show()

        print1.DomainUpDown1.SelectedIndex = 1
    End Sub

    Private Sub JToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem8.Click
        ' Unlike the ground and project items, this one does not call draw1.Show itself before
        ' maximizing it. All four drawing items pass the same command 914 to CadApi.CadExecute
        ' with draw1's drawing and view handles.
        Call Draw_HO_Curve()
        draw1.WindowState = FormWindowState.Maximized
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 914)
    End Sub

    Private Sub JToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem9.Click
        ' draw1 is shown and maximized before drawground1 runs and before command 914 is sent to
        ' its drawing.
        draw1.Show()
        draw1.WindowState = FormWindowState.Maximized
        Call drawground1()
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 914)
    End Sub

    Private Sub JToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem10.Click
        draw1.Show()
        draw1.WindowState = FormWindowState.Maximized
        Call drawproject1()
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 914)
    End Sub

    Private Sub JToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem11.Click
        totalvolume.Show()
        totalvolume.Button1.PerformClick()
        totalvolume.Close()
        ' draw1 is maximized and sent command 914 only after totalvolume's Button1 handler has run
        ' and that form has closed.
        draw1.WindowState = FormWindowState.Maximized
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 914)
    End Sub

    Private Sub JToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JToolStripMenuItem12.Click
        ' ShowDialog blocks until section_print closes, so draw1 is maximized only afterward.
        section_print.ShowDialog()
        draw1.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub KToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem13.Click
        error1.Show()
    End Sub

    Private Sub KToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem8.Click
        ' berm2 and shib2 are separate forms from berm and shib, which other items open.
        berm2.Show()
    End Sub

    Private Sub KToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem9.Click
        shib2.Show()

    End Sub

    ''' <summary>
    ''' These toolbar buttons open the same forms as the Horizontal, station and profil menu items.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Horizontal.Show()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        station.Show()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        profil.Show()
    End Sub

End Class
