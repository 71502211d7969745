' Holds the main MDI window's startup, shutdown and menu wiring. On load it sets up the CAD save
' dialog, applies the language, keeps a Recent.txt list of project paths, shows today's date,
' disables most commands and runs a year-and-month check stored in the registry. Inside that check
' it also opens a project path given on the command line, but only if the file's last field is the
' project marker. Most menu and toolbar handlers either show another form, send a numeric command
' code to the drawing in draw1 through CadApi.CadExecute, or hand saving to justonefile. The
' shared state is masirs.masir1.Text, the current project path, which the recent list, load, save
' and close code all read.
Imports Microsoft.VisualBasic.Compatibility
Imports System.ComponentModel
Imports System.Timers
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Threading.Thread

Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes sure Recent.txt exists and then appends the current project path to it. Control jumps
    ''' straight to label 5 to read the file. If opening it for input fails, handler 4 recreates it
    ''' and falls back into label 5 to read again. If the rebuild fails as well, handler 6 leaves
    ''' quietly.
    ''' </summary>
    Private Sub recent_write()
        Dim a As String
        GoTo 5
4:
        ' GoTo -1 clears the error that is still active, because a new handler cannot take effect
        ' while a handler is already running.
        On Error GoTo -1
        On Error GoTo 6
        ' The rebuilt file gets four placeholder lines, so recent_read always has at least four
        ' entries and its indexes a-1 to a-4 never go below 1.
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Output)
        PrintLine(2, "Empty")
        PrintLine(2, "Empty")
        PrintLine(2, "Empty")
        PrintLine(2, "Empty")
        FileClose(2)
5:
        ' A failed open here jumps to label 4, which rebuilds the file and then returns to this
        ' label.
        On Error GoTo 4
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Input)
        ' Reads every line so that a ends up holding the last entry. Appending is then skipped
        ' when the current path equals that entry, which prevents the same path being written
        ' twice in a row.
        While Not EOF(2)
            a = LineInput(2)
        End While
        FileClose(2)
        ' After reading, any error goes to label 6 and the sub ends without writing.
        On Error GoTo 6

        ' Nothing is recorded for no project (empty or "FendeBex"), for the marker text "sytalin",
        ' or for a path that repeats the last entry.
        If masirs.masir1.Text = "FendeBex" Or masirs.masir1.Text = a Or masirs.masir1.Text = "" Or masirs.masir1.Text = "sytalin" Then

            Exit Sub
        Else

            ' Append adds the path at the end of the file, and recent_read treats the last line as
            ' the newest entry.
            FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Append)
            PrintLine(2, masirs.masir1.Text)
            FileClose(2)
        End If
6:
    End Sub
    ''' <summary>
    ''' Reads Recent.txt into line starting at index 1, then shows the last four lines with the
    ''' newest as [1]. Example: four "Empty" lines followed by pathA and pathB leave a at 7. That
    ''' gives recent1 = line(6) pathB, recent2 = line(5) pathA, and recent3 and recent4 show
    ''' "Empty". A file longer than the array raises an error, and the jump to 6 leaves the items
    ''' unchanged.
    ''' </summary>
    Private Sub recent_read()
        Dim line(10000) As String
        Dim a As Integer = 1
        ' A Recent.txt that recent_write could not create leaves the recent items as they are.
        On Error GoTo 6
        FileOpen(2, My.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Input)
        While Not EOF(2)
            line(a) = LineInput(2)
            a += 1
        End While
        ' FileClose with no arguments closes every file opened with FileOpen.
        FileClose()
        recent1.Text = "[1] " & line(a - 1)
        recent2.Text = "[2] " & line(a - 2)
        recent3.Text = "[3] " & line(a - 3)
        recent4.Text = "[4] " & line(a - 4)
6:
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        ' Save As is handled entirely by justonefile.
        justonefile.many_to_one_save_as()
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' The item's Checked state decides whether the toolbar is visible.
        ' Toolbar2ToolStripMenuItem does the same for the second strip.
        ToolStrip1.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        ' The next four handlers only rearrange the MDI child windows with the matching layout.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' MdiChildren returns an array of the current children, so closing them inside the loop
        ' does not disturb the iteration. The closing code reuses this handler through
        ' PerformClick.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        frmA.Show()
    End Sub

    Private Sub PrintPreviewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripButton.Click
        ' The print buttons send fixed command codes to the drawing held by draw1. The print menu
        ' items use the same codes.
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 903)
    End Sub


    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 901)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The toolbar button reuses the menu item's Click handler, so New, Open and Save behaviour
        ' lives in one place each.
        NewToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        OpenToolStripMenuItem.PerformClick()
    End Sub

    Private Sub mtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub M7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M7ToolStripMenuItem.Click
        fasele.Show()
    End Sub

    Private Sub GhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ghaem.Show()
    End Sub

    Private Sub M1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M1ToolStripMenuItem.Click
        ' Each M item shows its own calculation form without blocking the main window.
        Form2.Show()
    End Sub

    Private Sub M2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M2ToolStripMenuItem.Click
        Form3.Show()
    End Sub

    Private Sub M3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M3ToolStripMenuItem.Click
        Form4.Show()
    End Sub

    Private Sub M4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M4ToolStripMenuItem.Click
        Form5.Show()
    End Sub

    Private Sub M5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M5ToolStripMenuItem.Click
        Form7.Show()
    End Sub

    Private Sub M6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M6ToolStripMenuItem.Click
        Form8.Show()
    End Sub

    Private Sub H1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        hajm2.Show()
    End Sub

    Private Sub H2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub gfd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        SaveToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked

    End Sub

    ''' <summary>
    ''' The user is asked about saving the project, and child forms are closed only when the exit goes ahead.
    ''' </summary>
    Private Sub main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim x As String
        ' With no project open, the child forms are closed and End stops the process at once, so
        ' no save question is asked.
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "FendeBex" Then
            CloseAllToolStripMenuItem.PerformClick()
            End
        End If
        Dim gorang As Graphics
        ' The MsgBoxResult is kept as its number in text form, and the comparisons below convert
        ' it back to compare with vbYes, vbNo and vbCancel.
        x = MsgBox("Do you want to save the changhes to [" & masirs.masir1.Text & "]?", MsgBoxStyle.YesNoCancel, "Exit")
        ' Child forms are closed for both Yes and No before saving or discarding. On Cancel they
        ' stay open, so the user can keep working.
        If x <> vbCancel Then CloseAllToolStripMenuItem.PerformClick()
        If x = vbYes Then
            'save file, exit app

            loding.Show()
            ' "Saving..." is drawn directly onto the loding window through a Graphics from its
            ' handle. That text is not part of the form and is not repainted.
            gorang = Graphics.FromHwnd(loding.Handle)
            gorang.DrawString("Saving...", New System.Drawing.Font("Tahoma", 20, FontStyle.Italic), Brushes.LightSkyBlue, 149, 132)
            ' The Yes path runs many_to_one and then nazme_file, in that order, before End
            ' terminates the process.
            justonefile.many_to_one()
            justonefile.nazme_file()
            loding.Close()


            End
            e.Cancel = False
        ElseIf x = vbNo Then
            'do not saved, exit app
            justonefile.many_to_killee()
            justonefile.nazme_file()

            End
            e.Cancel = False
        ElseIf x = vbCancel Then
            'Cancel exit app
            e.Cancel = True
        End If

    End Sub


    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sets the formats and default name offered by the CAD save dialog.
        SaveCadFile1.Filter = "AutoCAD Drawing (*.dwg)| *.dwg | AoutoCAD Drawing eXchang Format (*.dxf)|*.dxf | VeCAD Drawing (*.vec)|*.vec"
        SaveCadFile1.fileName = "FendeBex.dwg"

        ' language.zaban runs first, and the date branch below then chooses its format from
        ' ttt1.Text.
        language.zaban()

        ' Writing before reading makes sure Recent.txt exists, so recent_read always has a file to
        ' show.
        recent_write()
        recent_read()

        ' The English interface gets a Gregorian date built by hand, and any other setting gets
        ' FarsiDate's numeric Shamsi date. Example: day 5 of month 3 gives "5 - March - " followed
        ' by the year.
        If ttt1.Text = "English" Then

            ' The twelve If checks cover months 1 to 12, so month is always set before it is used.
            Dim month, year As String
            year = Date.Now.Year
            If Now.Month = 1 Then month = "January"
            If Now.Month = 2 Then month = "February"
            If Now.Month = 3 Then month = "March"
            If Now.Month = 4 Then month = "April"
            If Now.Month = 5 Then month = "May"
            If Now.Month = 6 Then month = "June"
            If Now.Month = 7 Then month = "July"
            If Now.Month = 8 Then month = "August"
            If Now.Month = 9 Then month = "September"
            If Now.Month = 10 Then month = "October"
            If Now.Month = 11 Then month = "November"
            If Now.Month = 12 Then month = "December"
            tarikhshamsi.Text = Now.Day & " - " & month & " - " & Now.Year
        Else
            tarikhshamsi.Text = FarsiDate(DateAppearance.Shamsi, ReturnAppearance.Numerical)
        End If

        'denabl all buttonsa:
        language.menu_dis()

        ' The toolbar buttons and the print, preview, undo and redo items start disabled. Only
        ' menu_ena, called after a project loads, turns the menus back on.
        SaveToolStripButton.Enabled = False
        ToolStripButton4.Enabled = False
        ToolStripButton5.Enabled = False
        ToolStripButton6.Enabled = False
        PrintPreviewToolStripButton.Enabled = False
        PrintToolStripButton.Enabled = False
        HelpToolStripButton.Enabled = False

        PrintToolStripMenuItem.Enabled = False
        PrintPreviewToolStripMenuItem.Enabled = False
        UndoToolStripMenuItem.Enabled = False
        RedoToolStripMenuItem.Enabled = False

        ToolStripButton21.Enabled = False
        ToolStripButton18.Enabled = False
        ToolStripButton16.Enabled = False
        ToolStripButton20.Enabled = False
        ToolStripButton17.Enabled = False
        ToolStripButton19.Enabled = False
        ToolStripButton15.Enabled = False

        coding.cmdDecode() 'coding says me about expire date.
        '################### check tcode and expire the fendebex
        If Tcode.Enabled = 0 Then
            Dim lastdate, currentdate, currentmonth As String
            ' Despite the names, currentdate holds the year and currentmonth holds the month. The
            ' registry value "Home" stores the year and "Site" stores the month.
            currentdate = Year(Today)
            currentmonth = Month(Today)
            Dim value As String
            value = registry.QueryValue(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Home")
            lastdate = registry.QueryValue(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Site")
            ' Both keys are created before any value is set in them.
            registry.CreateNewKey(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL")
            registry.CreateNewKey(-2147483647, "SOFTWARE\MICROSOFT\Notepad")

            ' The stored pair is rewritten only when the stored month and the stored year are both
            ' at or below today's values, and cmdCode then runs. Example: stored month 3 with the
            ' current year stored, and today's month 4, passes both tests, so both values become
            ' today's year and month.
            If Val(lastdate) <= Val(currentmonth) Then
                If Val(value) <= Val(currentdate) Then
                    registry.SetKeyValue(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Home", currentdate, 1)
                    registry.SetKeyValue(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Site", currentmonth, 1)
                    coding.cmdCode()
                End If
            End If


            ' The values are read again because the block above may have just rewritten them.
            value = registry.QueryValue(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Home") 'check the expire date if expire close program, else to next line.
            lastdate = registry.QueryValue(-2147483647, "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL", "Site")


            ' Val returns 0 for text that is not a number, so non-numeric stored values also end
            ' the program here.
            If Val(value) = 0 Or Val(lastdate) = 0 Then ' is date of file is not exist, it will close. 
                MsgBox("Load of this Program has Faild. Reinstall program may fix the problem", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
                End
            End If

            ' cmdDecode runs again after cmdCode may have run above.
            coding.cmdDecode()

            ' The command-line text, passed through FixPath, becomes the current project path.
            masirs.masir1.Text = FixPath(Command())

            Dim read As String
            Dim variable As Integer
            If masirs.masir1.Text <> "" Then
                'code if path is not null
                read = ""
                ' FreeFile returns an unused file number, so this read cannot clash with a file
                ' number already in use.
                variable = FreeFile()
                FileOpen(variable, masirs.masir1.Text, OpenMode.Input)
                ' Input reads field by field, so read ends with the last field in the file. A
                ' project file is accepted only when that last field is exactly "{darius
                ' farahani}", the mark nazme_file puts at the end of every project it writes.
                While Not EOF(variable)
                    Input(variable, read)
                End While
                FileClose()
                If read = "{darius farahani}" Then

                    'code file load
                    masirs.Show()
                    masirs.Hide()
                    masirs.masir1.Text = masirs.masir1.Text
                    ' The title shows the path before extraction. The check below treats a path
                    ' that became "FendeBex" during extract_one_file as no project, so the menus
                    ' stay disabled.
                    Me.Text = "FendeBex (" & masirs.masir1.Text & ")"

                    ' extract_one_file unpacks the project named by masir1.Text.
                    justonefile.extract_one_file()

                    If Me.Text = "" Or Me.Text = "FendeBex (FendeBex)" Then
                        language.menu_dis()
                    Else
                        language.menu_ena()
                    End If


                Else
                    ' A file without the marker shows a message and leaves the sub with no project
                    ' open. recent_write below is then skipped, so that path is never added to the
                    ' recent list.
                    MsgBox("این فایل متعلق به راهکار نمی باشد")
                    masirs.masir1.Text = "FendeBex"
                    Exit Sub
                End If


            End If



            ' Records the opened path in Recent.txt. The path filters in recent_write skip the
            ' cases where nothing was opened.
            recent_write()
        End If

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' When the year check passes, command 202 is sent to the drawing before the Save As call.
        If Date.Now.Year >= 2010 Then
            CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 202)
        End If
        ' An error from CadFileSaveAs shows its description, and GoTo ok skips that message when
        ' the save succeeds.
        On Error GoTo error1
        CadApi.CadFileSaveAs(draw1.hDwg, draw1.hVecWnd, "")
        GoTo ok
error1:
        MsgBox(Err.Description)
ok:

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' These toolbar buttons send the same codes as the Fd, Line and Propertise menu handlers.
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 201)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 205)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 411)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmA.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        hajm.Show()

    End Sub

    Private Sub JkjToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JkjToolStripMenuItem.Click
        Form1.Show()
    End Sub

    Private Sub GToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GToolStripMenuItem.Click
        Form2.ShowDialog()
    End Sub

    Private Sub HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HgToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HgToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HgToolStripMenuItem1.Click
        fasele.Show()
    End Sub

    Private Sub KToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem.Click
        terafic.Show()
    End Sub

    Private Sub JhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JhToolStripMenuItem.Click
        ghaem.Show()
    End Sub

    Private Sub KjToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KjToolStripMenuItem.Click
        hajm.Show()

    End Sub

    Private Sub HgToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HgToolStripMenuItem2.Click
        hajm2.Show()

    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HjToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HjToolStripMenuItem.Click
        ' Calls hajm's own button handlers with the button as sender, which has the same effect as
        ' clicking c1 to c7 on that form.
        hajm.c1_Click(hajm.c1, New System.EventArgs)
    End Sub

    Private Sub FghToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FghToolStripMenuItem.Click
        hajm.c2_Click(hajm.c2, New System.EventArgs)
    End Sub

    Private Sub SfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SfToolStripMenuItem.Click
        hajm.c3_Click(hajm.c3, New System.EventArgs)
    End Sub

    Private Sub HhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HhToolStripMenuItem.Click
        hajm.c4_Click(hajm.c4, New System.EventArgs)
    End Sub

    Private Sub UnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnToolStripMenuItem.Click
        hajm.c5_Click(hajm.c5, New System.EventArgs)
    End Sub

    Private Sub HkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HkToolStripMenuItem.Click
        hajm.c6_Click(hajm.c6, New System.EventArgs)
    End Sub

    Private Sub GfgToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GfgToolStripMenuItem.Click
        hajm.c7_Click(hajm.c7, New System.EventArgs)
    End Sub

    Private Sub GhToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GhToolStripMenuItem2.Click
        ' Runs hajm3's fg handler in the same way.
        hajm3.fg_Click(hajm3.fg, New System.EventArgs)
    End Sub

    Private Sub FdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 201)
    End Sub

    Private Sub LineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 205)
    End Sub

    Private Sub PropertiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 411)
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 903)
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 901)

    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        ' Undo and redo are forwarded to the drawing as command codes, and both start disabled in
        ' main_Load.
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 107)
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 108)
    End Sub

    Private Sub Toolbar2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Toolbar2ToolStripMenuItem.Click
        ToolStrip.Visible = Toolbar2ToolStripMenuItem.Checked

    End Sub

    Private Sub LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LToolStripMenuItem.Click
        trafic2.Show()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' draw1 is shown before the call, and its hDwg and hVecWnd handles are passed to
        ' CadFileNew.
        draw1.Show()
        CadApi.CadFileNew(draw1.hDwg, draw1.hVecWnd)
    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        draw1.Show()
        ' Open passes an empty name to CadFileOpen, just as the Save button does for
        ' CadFileSaveAs.
        CadApi.CadFileOpen(draw1.hDwg, draw1.hVecWnd, "")
    End Sub

    Private Sub JhyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JhyToolStripMenuItem.Click
        tariz.Show()
    End Sub

    Private Sub KjuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KjuToolStripMenuItem.Click
        paksazi.Show()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Dim go As Graphics

        ' Draws the same "Saving..." text as the closing code, then disposes the font and the
        ' Graphics before many_to_one_save runs and the loding window closes.
        loding.Show()
        go = Graphics.FromHwnd(loding.Handle)
        Using f As New System.Drawing.Font("Tahoma", 20, FontStyle.Italic)
            go.DrawString("Saving...", f, Brushes.LightSkyBlue, 149, 132)
        End Using
        go.Dispose()
        justonefile.many_to_one_save()
        loding.Close()
    End Sub

    Private Sub StatusStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip.ItemClicked

    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        dolaye.Show()
    End Sub

    Private Sub JkgToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JkgToolStripMenuItem.Click
        trafic3.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click

    End Sub

    Private Sub HdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HdToolStripMenuItem.Click
        ' Notepad is started from the folder SystemDirectory returns, without waiting for it to
        ' finish.
        Shell(SystemDirectory() & "\notepad.exe")
    End Sub

    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        ' The status label opens the about form modally, as the About menu item does.
        frmA.ShowDialog()
    End Sub

    Private Sub VecadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Shell(My.Application.Info.DirectoryPath & "\support\vecad.exe")
    End Sub

    Private Sub IutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IutyToolStripMenuItem.Click
        ' Calc is launched the same way as Notepad.
        Shell(SystemDirectory() & "\calc.exe")
    End Sub
End Class
