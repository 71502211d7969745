''' <summary>
''' Packs 21 part files that share one base path into a single text file, and unpacks them again.
''' Each part is stored as a section: a start marker of s plus the part's tag, then each
''' comma-separated field of the part on its own quoted line, then an end marker of e plus the tag.
''' many_to_one, many_to_one_save and many_to_one_save_as build the packed file at the path in
''' masirs.masir1.Text. extract_one_file splits that file back into hidden part files,
''' many_to_killee deletes the parts, and nazme_file rewrites the packed file as comma-joined text.
''' Sections are written and searched in one fixed order, and extract_one_file depends on that
''' order. Handle 5 is hard-coded in each routine that opens a file.
''' </summary>
Module justonefile
    ''' <summary>
    ''' Count of fields that extract_one_file read from the packed file. It is set there and used as
    ''' the upper bound of that routine's marker scans.
    ''' </summary>
    Dim N As Integer
    ''' <summary>
    ''' Rebuilds the packed file from the parts and removes each part from disk once its section is
    ''' written, so after a full run the parts exist only inside the packed file.
    ''' </summary>
    Public Sub many_to_one()
        ' Any error jumps to the label at the end, which closes the files and shows the error. A
        ' part is deleted only after its section is written, so its data is still in the packed
        ' file or on disk.
        On Error GoTo fuck
        ' SetAttr raises an error when the packed file is missing, so it must already exist.
        ' Setting Archive alone clears Hidden and ReadOnly before Kill removes it, and the Append
        ' open below then starts a new, empty file.
        SetAttr(masirs.masir1.Text, vbArchive)
        Kill(masirs.masir1.Text)
        Dim s As String = ""
        Dim onef As Integer
        ' FreeFile is called while handle 5 is still unopened. onef is reused for every part, and
        ' each part is opened and closed in turn.
        onef = FreeFile()
        FileOpen(5, masirs.masir1.Text, OpenMode.Append)
        ' For a base path of road, this first section is the marker svol1, then the fields of
        ' road_vol1.dat, then evol1.
        WriteLine(5, "svol1")
        FileOpen(onef, masirs.masir1.Text + "_vol1.dat", OpenMode.Input)
        ' Input reads one comma-delimited field at a time and drops its quotes. WriteLine writes
        ' it back quoted on its own line, so a field keeps any commas inside its quotes and the
        ' section holds exactly the part's fields in order.
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        ' The end marker is written only after the part has been read to its end and closed.
        WriteLine(5, "evol1")

        ' Setting Archive alone clears the Hidden attribute that extract_one_file put on the part,
        ' just before the part is deleted.
        SetAttr(masirs.masir1.Text + "_vol1.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol1.dat")
        WriteLine(5, "svol2")
        FileOpen(onef, masirs.masir1.Text + "_vol2.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol2")

        SetAttr(masirs.masir1.Text + "_vol2.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol2.dat")
        WriteLine(5, "svol3")
        FileOpen(onef, masirs.masir1.Text + "_vol3.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol3")

        SetAttr(masirs.masir1.Text + "_vol3.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol3.dat")
        WriteLine(5, "svol4")
        FileOpen(onef, masirs.masir1.Text + "_vol4.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol4")

        SetAttr(masirs.masir1.Text + "_vol4.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol4.dat")
        WriteLine(5, "sProje")
        FileOpen(onef, masirs.masir1.Text + "_Proje.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eProje")

        SetAttr(masirs.masir1.Text + "_Proje.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Proje.dat")
        WriteLine(5, "s2CCCurves1")
        FileOpen(onef, masirs.masir1.Text + "_2CCCurves1.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves1")

        SetAttr(masirs.masir1.Text + "_2CCCurves1.js", vbArchive)
        Kill(masirs.masir1.Text + "_2CCCurves1.js")
        WriteLine(5, "s2CCCurves2")
        FileOpen(onef, masirs.masir1.Text + "_2CCCurves2.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves2")

        SetAttr(masirs.masir1.Text + "_2CCCurves2.js", vbArchive)
        Kill(masirs.masir1.Text + "_2CCCurves2.js")
        WriteLine(5, "s2CCCurves3")
        FileOpen(onef, masirs.masir1.Text + "_2CCCurves3.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef) : WriteLine(5, "e2CCCurves3")

        SetAttr(masirs.masir1.Text + "_2CCCurves3.js", vbArchive)
        Kill(masirs.masir1.Text + "_2CCCurves3.js")
        WriteLine(5, "s3CCCurves1")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves1.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef) : WriteLine(5, "e3CCCurves1")

        SetAttr(masirs.masir1.Text + "_3CCCurves1.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves1.js")
        WriteLine(5, "s3CCCurves2")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves2.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves2")

        SetAttr(masirs.masir1.Text + "_3CCCurves2.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves2.js")
        WriteLine(5, "s3CCCurves3")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves3.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves3")

        SetAttr(masirs.masir1.Text + "_3CCCurves3.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves3.js")
        WriteLine(5, "s3CCCurves4")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves4.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves4")

        SetAttr(masirs.masir1.Text + "_3CCCurves4.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves4.js")
        WriteLine(5, "sRLCurves")
        FileOpen(onef, masirs.masir1.Text + "_RLCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eRLCurves")

        SetAttr(masirs.masir1.Text + "_RLCurves.js", vbArchive)
        Kill(masirs.masir1.Text + "_RLCurves.js")
        WriteLine(5, "sSCCurves")
        FileOpen(onef, masirs.masir1.Text + "_SCCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eSCCurves")

        SetAttr(masirs.masir1.Text + "_SCCurves.js", vbArchive)
        Kill(masirs.masir1.Text + "_SCCurves.js")
        WriteLine(5, "sSpiralCurves")
        FileOpen(onef, masirs.masir1.Text + "_SpiralCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eSpiralCurves")

        SetAttr(masirs.masir1.Text + "_SpiralCurves.js", vbArchive)
        Kill(masirs.masir1.Text + "_SpiralCurves.js")
        ' The tag here is horizontal while the part file is _horizontal1.mpg. extract_one_file
        ' searches for the same shorizontal and ehorizontal markers.
        WriteLine(5, "shorizontal")
        FileOpen(onef, masirs.masir1.Text + "_horizontal1.mpg", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "ehorizontal")

        SetAttr(masirs.masir1.Text + "_horizontal1.mpg", vbArchive)
        Kill(masirs.masir1.Text + "_horizontal1.mpg")
        WriteLine(5, "sBridg")
        FileOpen(onef, masirs.masir1.Text + "_Bridg.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eBridg")

        SetAttr(masirs.masir1.Text + "_Bridg.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Bridg.dat")
        WriteLine(5, "sBerm")
        FileOpen(onef, masirs.masir1.Text + "_Berm.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eBerm")

        SetAttr(masirs.masir1.Text + "_Berm.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Berm.dat")
        WriteLine(5, "sShib")
        FileOpen(onef, masirs.masir1.Text + "_Shib.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eShib")

        SetAttr(masirs.masir1.Text + "_Shib.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Shib.dat")
        WriteLine(5, "sHorSide")
        FileOpen(onef, masirs.masir1.Text + "_HorSide.mpg", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eHorSide")

        SetAttr(masirs.masir1.Text + "_HorSide.mpg", vbArchive)
        Kill(masirs.masir1.Text + "_HorSide.mpg")
        ' Lock is the last section, so its end marker closes the packed data.
        WriteLine(5, "sLock")
        FileOpen(onef, masirs.masir1.Text + "_Lock.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eLock")

        SetAttr(masirs.masir1.Text + "_Lock.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Lock.dat")
        ' Handle 5 is closed here, or at the label after an error.
        FileClose(5)
        ' Exit Sub keeps the success path from running the error code below.
        Exit Sub
fuck:
        ' FileClose with no handle closes every open file, so both handle 5 and the current part's
        ' handle are released whichever step failed.
        FileClose()
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Writes the same sections in the same order as many_to_one but leaves every part file on disk
    ''' with its attributes unchanged, so the parts stay usable after saving.
    ''' </summary>
    Public Sub many_to_one_save()
        On Error GoTo fuck
        ' As in many_to_one, the packed file must already exist for SetAttr to succeed. It is
        ' deleted so that the Append open starts empty.
        SetAttr(masirs.masir1.Text, vbArchive)
        Kill(masirs.masir1.Text)
        Dim s As String = ""
        Dim onef As Integer
        onef = FreeFile()
        FileOpen(5, masirs.masir1.Text, OpenMode.Append)
        WriteLine(5, "svol1")
        FileOpen(onef, masirs.masir1.Text + "_vol1.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol1")
        WriteLine(5, "svol2")
        FileOpen(onef, masirs.masir1.Text + "_vol2.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol2")

        WriteLine(5, "svol3")
        FileOpen(onef, masirs.masir1.Text + "_vol3.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol3")

        WriteLine(5, "svol4")
        FileOpen(onef, masirs.masir1.Text + "_vol4.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol4")

        WriteLine(5, "sProje")
        FileOpen(onef, masirs.masir1.Text + "_Proje.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eProje")

        WriteLine(5, "s2CCCurves1")
        FileOpen(onef, masirs.masir1.Text + "_2CCCurves1.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves1")


        WriteLine(5, "s2CCCurves2")
        FileOpen(onef, masirs.masir1.Text + "_2CCCurves2.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves2")


        WriteLine(5, "s2CCCurves3")
        FileOpen(onef, masirs.masir1.Text + "_2CCCurves3.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves3")


        WriteLine(5, "s3CCCurves1")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves1.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves1")

        WriteLine(5, "s3CCCurves2")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves2.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves2")


        WriteLine(5, "s3CCCurves3")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves3.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves3")


        WriteLine(5, "s3CCCurves4")
        FileOpen(onef, masirs.masir1.Text + "_3CCCurves4.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves4")

        WriteLine(5, "sRLCurves")
        FileOpen(onef, masirs.masir1.Text + "_RLCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eRLCurves")


        WriteLine(5, "sSCCurves")
        FileOpen(onef, masirs.masir1.Text + "_SCCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eSCCurves")


        WriteLine(5, "sSpiralCurves")
        FileOpen(onef, masirs.masir1.Text + "_SpiralCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eSpiralCurves")


        WriteLine(5, "shorizontal")
        FileOpen(onef, masirs.masir1.Text + "_horizontal1.mpg", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "ehorizontal")


        WriteLine(5, "sBridg")
        FileOpen(onef, masirs.masir1.Text + "_Bridg.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eBridg")


        WriteLine(5, "sBerm")
        FileOpen(onef, masirs.masir1.Text + "_Berm.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eBerm")


        WriteLine(5, "sShib")
        FileOpen(onef, masirs.masir1.Text + "_Shib.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eShib")


        WriteLine(5, "sHorSide")
        FileOpen(onef, masirs.masir1.Text + "_HorSide.mpg", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eHorSide")


        WriteLine(5, "sLock")
        FileOpen(onef, masirs.masir1.Text + "_Lock.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eLock")
        ' Closing handle 5 completes the packed file; the parts were only read.
        FileClose(5)
        Exit Sub
fuck:
        ' On any error every file is closed and the message is shown. The packed file keeps
        ' whatever sections were written before the failure.
        FileClose()
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Saves under a new path. It packs the parts named after the old path into the new packed
    ''' file, deletes the old parts, then unpacks the new packed file so the parts carry the new
    ''' name.
    ''' </summary>
    Public Sub many_to_one_save_as()
        ' eski keeps the old path. After the dialog, masirs.masir1.Text holds the new one, and
        ' every part below is read and deleted through eski.
        Dim eski As String = masirs.masir1.Text
        On Error GoTo fuck
        masirs.cm1Save.ShowDialog()
        ' The main window caption is updated before the name is checked, and is set back below
        ' when the name is refused.
        masirs.masir1.Text = masirs.cm1Save.FileName
        main.Text = "FendeBex (" + masirs.masir1.Text + ")"
        ' An empty name or one fixed literal is refused: the old path and caption are restored and
        ' nothing is written.
        If masirs.masir1.Text = "" Or masirs.masir1.Text = "darius" Then
            masirs.masir1.Text = eski
            main.Text = "FendeBex (" + masirs.masir1.Text + ")"
            Exit Sub
        End If
        ' The loading form is shown and Saving... is drawn straight onto its surface at (149,
        ' 132). The form is closed on both the success and the error paths.
        loding.Show()
        Dim mygraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(loding.Handle)

        mygraphics.DrawString("Saving...", New Font("Tahoma", 20, FontStyle.Italic), Brushes.LightSkyBlue, 149, 132)

        Dim s As String = ""
        Dim onef As Integer
        onef = FreeFile()
        ' Output replaces any content the chosen file already holds, as the other save routines
        ' do by deleting it first.
        FileOpen(5, masirs.masir1.Text, OpenMode.Output)
        WriteLine(5, "svol1")
        ' Parts are read under the old path's names. For an old path a and a new path b,
        ' a_vol1.dat is copied into the svol1 section of b.
        FileOpen(onef, eski + "_vol1.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol1")
        WriteLine(5, "svol2")
        FileOpen(onef, eski + "_vol2.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol2")

        WriteLine(5, "svol3")
        FileOpen(onef, eski + "_vol3.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol3")

        WriteLine(5, "svol4")
        FileOpen(onef, eski + "_vol4.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "evol4")

        WriteLine(5, "sProje")
        FileOpen(onef, eski + "_Proje.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eProje")

        WriteLine(5, "s2CCCurves1")
        FileOpen(onef, eski + "_2CCCurves1.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves1")


        WriteLine(5, "s2CCCurves2")
        FileOpen(onef, eski + "_2CCCurves2.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves2")


        WriteLine(5, "s2CCCurves3")
        FileOpen(onef, eski + "_2CCCurves3.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e2CCCurves3")


        WriteLine(5, "s3CCCurves1")
        FileOpen(onef, eski + "_3CCCurves1.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves1")

        WriteLine(5, "s3CCCurves2")
        FileOpen(onef, eski + "_3CCCurves2.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves2")


        WriteLine(5, "s3CCCurves3")
        FileOpen(onef, eski + "_3CCCurves3.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves3")


        WriteLine(5, "s3CCCurves4")
        FileOpen(onef, eski + "_3CCCurves4.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "e3CCCurves4")

        WriteLine(5, "sRLCurves")
        FileOpen(onef, eski + "_RLCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eRLCurves")


        WriteLine(5, "sSCCurves")
        FileOpen(onef, eski + "_SCCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eSCCurves")


        WriteLine(5, "sSpiralCurves")
        FileOpen(onef, eski + "_SpiralCurves.js", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eSpiralCurves")


        WriteLine(5, "shorizontal")
        FileOpen(onef, eski + "_horizontal1.mpg", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "ehorizontal")


        WriteLine(5, "sBridg")
        FileOpen(onef, eski + "_Bridg.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eBridg")


        WriteLine(5, "sBerm")
        FileOpen(onef, eski + "_Berm.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eBerm")


        WriteLine(5, "sShib")
        FileOpen(onef, eski + "_Shib.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eShib")


        WriteLine(5, "sHorSide")
        FileOpen(onef, eski + "_HorSide.mpg", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eHorSide")


        WriteLine(5, "sLock")
        FileOpen(onef, eski + "_Lock.dat", OpenMode.Input)
        Do While Not EOF(onef)
            Input(onef, s)
            WriteLine(5, s)
        Loop
        FileClose(onef)
        WriteLine(5, "eLock")
        ' The new packed file is closed before any old part is deleted, so every section is on
        ' disk first.
        FileClose(5)

        ' The 21 old parts are deleted in the order they were packed. Archive alone is set on each
        ' first, which clears its Hidden attribute.
        SetAttr(eski + "_vol1.dat", vbArchive)
        Kill(eski + "_vol1.dat")
        SetAttr(eski + "_vol2.dat", vbArchive)
        Kill(eski + "_vol2.dat")
        SetAttr(eski + "_vol3.dat", vbArchive)
        Kill(eski + "_vol3.dat")
        SetAttr(eski + "_vol4.dat", vbArchive)
        Kill(eski + "_vol4.dat")

        SetAttr(eski + "_Proje.dat", vbArchive)
        Kill(eski + "_Proje.dat")

        SetAttr(eski + "_2CCCurves1.js", vbArchive)
        Kill(eski + "_2CCCurves1.js")
        SetAttr(eski + "_2CCCurves2.js", vbArchive)
        Kill(eski + "_2CCCurves2.js")
        SetAttr(eski + "_2CCCurves3.js", vbArchive)
        Kill(eski + "_2CCCurves3.js")

        SetAttr(eski + "_3CCCurves1.js", vbArchive)
        Kill(eski + "_3CCCurves1.js")
        SetAttr(eski + "_3CCCurves2.js", vbArchive)
        Kill(eski + "_3CCCurves2.js")
        SetAttr(eski + "_3CCCurves3.js", vbArchive)
        Kill(eski + "_3CCCurves3.js")
        SetAttr(eski + "_3CCCurves4.js", vbArchive)
        Kill(eski + "_3CCCurves4.js")

        SetAttr(eski + "_RLCurves.js", vbArchive)
        Kill(eski + "_RLCurves.js")

        SetAttr(eski + "_SCCurves.js", vbArchive)
        Kill(eski + "_SCCurves.js")

        SetAttr(eski + "_SpiralCurves.js", vbArchive)
        Kill(eski + "_SpiralCurves.js")

        SetAttr(eski + "_horizontal1.mpg", vbArchive)
        Kill(eski + "_horizontal1.mpg")

        SetAttr(eski + "_Bridg.dat", vbArchive)
        Kill(eski + "_Bridg.dat")
        SetAttr(eski + "_Berm.dat", vbArchive)
        Kill(eski + "_Berm.dat")
        SetAttr(eski + "_Shib.dat", vbArchive)
        Kill(eski + "_Shib.dat")

        SetAttr(eski + "_HorSide.mpg", vbArchive)
        Kill(eski + "_HorSide.mpg")

        SetAttr(eski + "_Lock.dat", vbArchive)
        Kill(eski + "_Lock.dat")

        ' extract_one_file reads masirs.masir1.Text, which is now the new path, and recreates each
        ' part next to it as a hidden file, such as b_vol1.dat.
        extract_one_file()

        loding.Close()
        Exit Sub
fuck:
        ' An error closes the files and the loading form, and shows the error.
        FileClose()
        loding.Close()
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Deletes the 21 part files of the current path, clearing each one's attributes first. The
    ''' first failure, such as a missing part, jumps to the label at the end, so the remaining parts
    ''' are kept and no message is shown.
    ''' </summary>
    Public Sub many_to_killee()
        On Error GoTo fuck
        SetAttr(masirs.masir1.Text + "_vol1.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol1.dat")
        SetAttr(masirs.masir1.Text + "_vol2.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol2.dat")
        SetAttr(masirs.masir1.Text + "_vol3.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol3.dat")
        SetAttr(masirs.masir1.Text + "_vol4.dat", vbArchive)
        Kill(masirs.masir1.Text + "_vol4.dat")

        SetAttr(masirs.masir1.Text + "_Proje.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Proje.dat")

        SetAttr(masirs.masir1.Text + "_2CCCurves1.js", vbArchive)
        Kill(masirs.masir1.Text + "_2CCCurves1.js")
        SetAttr(masirs.masir1.Text + "_2CCCurves2.js", vbArchive)
        Kill(masirs.masir1.Text + "_2CCCurves2.js")
        SetAttr(masirs.masir1.Text + "_2CCCurves3.js", vbArchive)
        Kill(masirs.masir1.Text + "_2CCCurves3.js")

        SetAttr(masirs.masir1.Text + "_3CCCurves1.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves1.js")
        SetAttr(masirs.masir1.Text + "_3CCCurves2.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves2.js")
        SetAttr(masirs.masir1.Text + "_3CCCurves3.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves3.js")
        SetAttr(masirs.masir1.Text + "_3CCCurves4.js", vbArchive)
        Kill(masirs.masir1.Text + "_3CCCurves4.js")

        SetAttr(masirs.masir1.Text + "_RLCurves.js", vbArchive)
        Kill(masirs.masir1.Text + "_RLCurves.js")

        SetAttr(masirs.masir1.Text + "_SCCurves.js", vbArchive)
        Kill(masirs.masir1.Text + "_SCCurves.js")

        SetAttr(masirs.masir1.Text + "_SpiralCurves.js", vbArchive)
        Kill(masirs.masir1.Text + "_SpiralCurves.js")

        SetAttr(masirs.masir1.Text + "_horizontal1.mpg", vbArchive)
        Kill(masirs.masir1.Text + "_horizontal1.mpg")

        SetAttr(masirs.masir1.Text + "_Bridg.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Bridg.dat")
        SetAttr(masirs.masir1.Text + "_Berm.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Berm.dat")
        SetAttr(masirs.masir1.Text + "_Shib.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Shib.dat")

        SetAttr(masirs.masir1.Text + "_HorSide.mpg", vbArchive)
        Kill(masirs.masir1.Text + "_HorSide.mpg")

        SetAttr(masirs.masir1.Text + "_Lock.dat", vbArchive)
        Kill(masirs.masir1.Text + "_Lock.dat")
' The label is also reached on normal completion, and nothing follows it.
fuck:
    End Sub
    ''' <summary>
    ''' Unpacks the file at masirs.masir1.Text into its 21 part files. All fields are read into
    ''' memory first. Then, for each tag in packing order, the lines between its start and end
    ''' markers are appended to the part file, which is then marked hidden. Any error ends the
    ''' routine silently at the label at the end.
    ''' </summary>
    Public Sub extract_one_file()
        On Error GoTo fuck
        Dim state() As String
        ' Fields are stored from index 1, and index 0 stays unused. The array must have more slots
        ' than the packed file has fields.
        ReDim state(99999999)

        Dim kami As Integer
        kami = FreeFile()
        ' kami comes from FreeFile, while the part files below are written through handle 5.
        FileOpen(kami, masirs.masir1.Text, OpenMode.Input)
        Dim ii As Integer
        ii = 1
        ' Each Input reads one field and strips the quotes that WriteLine added, so state(1) is
        ' the first field, normally svol1.
        Do While Not EOF(kami)
            Input(kami, state(ii))
            ii = ii + 1
        Loop

        ' With no handle given, FileClose closes every open file, which here is just kami.
        FileClose()
        ' ii has run one past the last filled slot, so N is the field count. For 50 fields, ii
        ' ends at 51 and N is 50.
        N = ii - 1
        Dim sita As Integer
        Dim eita As Integer
        ' sita keeps the last start marker seen before the end marker. Exit For leaves ii on the
        ' end marker.
        For ii = 1 To N
            If state(ii) = "svol1" Then
                sita = ii
            End If
            If state(ii) = "evol1" Then
                eita = ii
                Exit For
            End If
        Next

        ' Append creates the part file when it is absent and otherwise adds after its existing
        ' content.
        FileOpen(5, masirs.masir1.Text + "_vol1.dat", OpenMode.Append)
        ' Only the lines strictly between the markers are copied. If state(1) to state(4) are
        ' svol1, a, b, evol1, then sita is 1, eita is 4, a and b are written, and ii is 4 after
        ' the loop.
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        ' vbHidden replaces the part's attributes with Hidden alone. The packing and deleting
        ' routines set Archive back before Kill.
        SetAttr(masirs.masir1.Text + "_vol1.dat", vbHidden)

        ' Each scan starts at ii, where the previous section ended, so sections are found only in
        ' the order they were packed. In the example above, the search for svol2 begins at index
        ' 4.
        For ii = ii To N
            If state(ii) = "svol2" Then
                sita = ii
            End If
            If state(ii) = "evol2" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_vol2.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_vol2.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "svol3" Then
                sita = ii
            End If
            If state(ii) = "evol3" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_vol3.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_vol3.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "svol4" Then
                sita = ii
            End If
            If state(ii) = "evol4" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_vol4.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_vol4.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "sProje" Then
                sita = ii
            End If
            If state(ii) = "eProje" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_Proje.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_Proje.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "s2CCCurves1" Then
                sita = ii
            End If
            If state(ii) = "e2CCCurves1" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_2CCCurves1.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        FileOpen(5, masirs.masir1.Text + "_2CCCurves1.js", OpenMode.Append)
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_2CCCurves1.js", vbHidden)

        For ii = ii To N
            If state(ii) = "s2CCCurves2" Then
                sita = ii
            End If
            If state(ii) = "e2CCCurves2" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_2CCCurves2.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_2CCCurves2.js", vbHidden)

        For ii = ii To N
            If state(ii) = "s2CCCurves3" Then
                sita = ii
            End If
            If state(ii) = "e2CCCurves3" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_2CCCurves3.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_2CCCurves3.js", vbHidden)

        For ii = ii To N
            If state(ii) = "s3CCCurves1" Then
                sita = ii
            End If
            If state(ii) = "e3CCCurves1" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_3CCCurves1.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_3CCCurves1.js", vbHidden)

        For ii = ii To N
            If state(ii) = "s3CCCurves2" Then
                sita = ii
            End If
            If state(ii) = "e3CCCurves2" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_3CCCurves2.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_3CCCurves2.js", vbHidden)

        For ii = ii To N
            If state(ii) = "s3CCCurves3" Then
                sita = ii
            End If
            If state(ii) = "e3CCCurves3" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_3CCCurves3.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_3CCCurves3.js", vbHidden)

        For ii = ii To N
            If state(ii) = "s3CCCurves4" Then
                sita = ii
            End If
            If state(ii) = "e3CCCurves4" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_3CCCurves4.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_3CCCurves4.js", vbHidden)

        For ii = ii To N
            If state(ii) = "sRLCurves" Then
                sita = ii
            End If
            If state(ii) = "eRLCurves" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_RLCurves.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_RLCurves.js", vbHidden)

        For ii = ii To N
            If state(ii) = "sSCCurves" Then
                sita = ii
            End If
            If state(ii) = "eSCCurves" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_SCCurves.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_SCCurves.js", vbHidden)

        For ii = ii To N
            If state(ii) = "sSpiralCurves" Then
                sita = ii
            End If
            If state(ii) = "eSpiralCurves" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_SpiralCurves.js", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_SpiralCurves.js", vbHidden)

        For ii = ii To N
            If state(ii) = "shorizontal" Then
                sita = ii
            End If
            If state(ii) = "ehorizontal" Then
                eita = ii
                Exit For
            End If
        Next

        ' The markers searched are shorizontal and ehorizontal while the file written is
        ' _horizontal1.mpg, matching how the packing routines name them.
        FileOpen(5, masirs.masir1.Text + "_horizontal1.mpg", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_horizontal1.mpg", vbHidden)

        For ii = ii To N
            If state(ii) = "sBridg" Then
                sita = ii
            End If
            If state(ii) = "eBridg" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_Bridg.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_Bridg.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "sBerm" Then
                sita = ii
            End If
            If state(ii) = "eBerm" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_Berm.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_Berm.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "sShib" Then
                sita = ii
            End If
            If state(ii) = "eShib" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_Shib.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_Shib.dat", vbHidden)

        For ii = ii To N
            If state(ii) = "sHorSide" Then
                sita = ii
            End If
            If state(ii) = "eHorSide" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_HorSide.mpg", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_HorSide.mpg", vbHidden)

        ' Lock is the last tag, so fields after eLock are never copied.
        For ii = ii To N
            If state(ii) = "sLock" Then
                sita = ii
            End If
            If state(ii) = "eLock" Then
                eita = ii
                Exit For
            End If
        Next

        FileOpen(5, masirs.masir1.Text + "_Lock.dat", OpenMode.Append)
        For ii = sita + 1 To eita - 1
            WriteLine(5, state(ii))
        Next
        FileClose(5)

        SetAttr(masirs.masir1.Text + "_Lock.dat", vbHidden)
' The label ends the routine both after success and on any error, without a message.
fuck:
    End Sub
    ''' <summary>
    ''' Rewrites the packed file at masirs.masir1.Text as two lines. The first is a header with the
    ''' current date, time and a fixed text. The second holds each field of the packed file followed
    ''' by a comma, then a fixed closing text. The result goes to a side file first, which replaces
    ''' the packed file only after it is complete.
    ''' </summary>
    Public Sub nazme_file()
        On Error GoTo fuck
        Dim x As String = ""
        ' The side file is the packed path with wait.kam appended. It uses handle 2 so that handle
        ' 5 is free for reading.
        FileOpen(2, masirs.masir1.Text + "wait.kam", OpenMode.Output)
        ' Print with two arguments writes them in separate print zones and does not end the line,
        ' so the date, the time and the next call's fixed text share the first line.
        Print(2, CStr(Today()), CStr(TimeOfDay()))
        PrintLine(2, " {darius farahani}[darius.fa@mail.example][darius_fa@post.example][Web site : http://www.civilsite.example] {Tel:+00-000-000-0000},")

        FileOpen(5, masirs.masir1.Text, OpenMode.Input)
        Do While Not EOF(5)
            ' Print writes the field without quotes, so fields that WriteLine had quoted come out
            ' bare. A field that contains a comma then reads back as two fields.
            Input(5, x)
            Print(2, x)
            Print(2, ",")
        Loop
        FileClose(5)
        ' The closing text ends the second line right after the last field's comma.
        PrintLine(2, "{darius farahani}")
        FileClose(2)
        ' The packed file is deleted only after the side file is closed, and then the side file
        ' takes its name. An error in either step jumps to the label and leaves the side file on
        ' disk.
        Kill(masirs.masir1.Text)
        Rename(masirs.masir1.Text + "wait.kam", masirs.masir1.Text)

' Any error ends the routine here without a message, and the label is also reached after success.
fuck:
    End Sub
End Module
