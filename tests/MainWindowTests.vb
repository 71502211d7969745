''' <summary>
''' The main window's File, Language, Help and Tables jobs, each driven through main in a child
''' process (main_Load reads the command line, and Exit ends the process), on projects in a temp
''' folder.
''' </summary>
Public Class MainWindowTests
    Private Const Key As String = "SOFTWARE\SYTALIN\FendeBex"

    ''' <summary>The project path of a test, the same in the test and in its child.</summary>
    Private Shared Function Spot(ByVal name As String) As String
        ' The path depends only on the name, so the parent and its child compute the same one
        ' without passing it. Parts sit beside it as road.kam plus a suffix.
        Return Path.Combine(Path.GetTempPath(), "FendeBexTests", name, "road.kam")
    End Function

    ''' <summary>Empties the test's folder and gives its project path.</summary>
    Private Shared Function Fresh(ByVal name As String) As String
        Dim dir As String = Path.GetDirectoryName(Spot(name))
        ' Deleting the whole folder removes parts left by an earlier run, which would otherwise be
        ' read as this run's data.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Return Spot(name)
    End Function

    ''' <summary>Shows main and makes a new project at p with File > New.</summary>
    Private Shared Function NewProject(ByVal p As String) As FendeBex.main
        Dim main = Ui.Forms.main
        main.Show()
        ' The answer is queued before the click, so the file dialog that New opens receives it.
        Ui.Answer(p)
        main.NewToolStripMenuItem.PerformClick()
        Return main
    End Function

    ''' <summary>Adds a station record to _vol1.dat as the station form writes it.</summary>
    Private Shared Sub AddStation(ByVal p As String, ByVal name As String, ByVal ch As Double, ByVal ground As Double, ByVal level As Double)
        ' VB's WriteLine quotes strings and writes numbers bare. Because the file is opened for
        ' Append, each call adds one record after the earlier ones.
        Dim f As Integer = FreeFile()
        FileOpen(f, p & "_vol1.dat", OpenMode.Append)
        WriteLine(f, name, ch, ground, level)
        FileClose(f)
    End Sub

    Private Shared Function Packed(ByVal p As String) As String
        Return File.ReadAllText(p)
    End Function

    ''' <summary>Runs a child that ends through End, and checks it failed nowhere before.</summary>
    Private Shared Sub RunToEnd(ByVal body As String, Optional ByVal commandLine As String = "")
        ' The body ends the process through End, so CHILD-OK must never appear; CHILD-FAIL would
        ' mean an assertion failed before the end.
        Dim output As String = Child.Start(body, commandLine)
        Assert.DoesNotContain("CHILD-FAIL", output)
        Assert.DoesNotContain("CHILD-OK", output)
    End Sub

    <Fact>
    Public Sub NewProjectCreatesPartsAndEnablesMenus()
        Fresh("new")
        Child.Run("MainWindowTests.MakeNewProject")
    End Sub

    Public Shared Sub MakeNewProject()
        Dim p As String = Spot("new")
        Dim main = NewProject(p)
        Assert.StartsWith("FendeBex (" & p & ")", main.Text)
        Assert.True(main.SaveToolStripMenuItem.Enabled)
        Assert.True(main.JToolStripMenuItem6.Enabled)
        For Each part As String In {"_vol1.dat", "_vol2.dat", "_Proje.dat", "_RLCurves.js", "_horizontal1.mpg", "_Lock.dat"}
            Assert.True(File.Exists(p & part), part)
        Next
        ' No to saving the open project, then Cancel in the dialog: no project is left open.
        Ui.Answer("No")
        Ui.Answer("Cancel")
        main.NewToolStripMenuItem.PerformClick()
        ' "FendeBex (FendeBex)" is the title shown when no project is open.
        Assert.StartsWith("FendeBex (FendeBex)", main.Text)
        Assert.False(main.SaveToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub SavedStationSurvivesExitAndReopen()
        Dim p As String = Fresh("save")
        RunToEnd("MainWindowTests.SaveThenExitNo")
        ' S1 was saved before the exit, but S2 was added after the save and the exit was answered
        ' No, so only S1 reaches the packed file. Its parts are gone from the folder.
        Assert.Contains("S1", Packed(p))
        Assert.DoesNotContain("S2", Packed(p))
        Assert.False(File.Exists(p & "_vol1.dat"))
        ' The second child gets p as its command line.
        Child.Run("MainWindowTests.Reopen", p)
    End Sub

    Public Shared Sub SaveThenExitNo()
        Dim p As String = Spot("save")
        Dim main = NewProject(p)
        AddStation(p, "S1", 1250, 100.5, 98.25)
        main.SaveToolStripMenuItem.PerformClick()
        AddStation(p, "S2", 1270, 101, 98.5)
        Ui.Answer("No")
        main.Close()
    End Sub

    Public Shared Sub Reopen()
        Dim p As String = Spot("save")
        Dim main = Ui.Forms.main
        main.Show()
        Assert.StartsWith("FendeBex (" & p & ")", main.Text)
        Assert.True(main.SaveToolStripMenuItem.Enabled)
        Assert.Equal({"S1", "1250", "100.5", "98.25"}, Ui.Fields(p & "_vol1.dat"))
        ' File > Open of the same project, after No to saving it.
        Ui.Answer("No")
        Ui.Answer(p)
        main.OpenToolStripMenuItem.PerformClick()
        Assert.StartsWith("FendeBex (" & p & ")", main.Text)
        Assert.Equal({"S1", "1250", "100.5", "98.25"}, Ui.Fields(p & "_vol1.dat"))
    End Sub

    <Fact>
    Public Sub ExitWithYesPacksTheChanges()
        Dim p As String = Fresh("exit")
        RunToEnd("MainWindowTests.ChangeThenExitYes")
        Assert.Contains("S1", Packed(p))
        ' The packed text ends with a fixed braced marker; trailing whitespace is ignored.
        Assert.EndsWith("{darius farahani}", Packed(p).TrimEnd())
        Assert.False(File.Exists(p & "_vol1.dat"))
        Assert.False(File.Exists(p & "_Lock.dat"))
    End Sub

    Public Shared Sub ChangeThenExitYes()
        Dim p As String = Spot("exit")
        Dim main = NewProject(p)
        AddStation(p, "S1", 1250, 100.5, 98.25)
        ' Cancel at the exit prompt leaves the project's windows open.
        Dim drawing = Ui.Forms.draw1
        Ui.Answer("Cancel")
        main.Close()
        Assert.False(drawing.IsDisposed)
        Ui.Answer("Yes")
        main.Close()
    End Sub

    <Fact>
    Public Sub FileRefusedAtStartIsLeftAsItWasOnExit()
        Dim p As String = Fresh("refused")
        File.WriteAllText(p, "notes, not a project" & vbCrLf)
        RunToEnd("MainWindowTests.ExitAfterRefusedFile", p)
        ' After the exit the file keeps its bytes, and it is the only file in the folder, so no
        ' parts were left beside it.
        Assert.Equal("notes, not a project" & vbCrLf, Packed(p))
        Assert.Single(Directory.GetFiles(Path.GetDirectoryName(p)))
    End Sub

    Public Shared Sub ExitAfterRefusedFile()
        Dim main = Ui.Forms.main
        main.Show()
        ' A file refused at start leaves masir1 with the no-project text.
        Assert.Equal("FendeBex", Ui.Forms.masirs.masir1.Text)
        Ui.Answer("No")
        main.ExitToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub RecentReopensNewestAndMissingFileDisablesMenus()
        Fresh("recent")
        Fresh("recent, comma")
        Child.Run("MainWindowTests.ReopenRecent")
    End Sub

    Public Shared Sub ReopenRecent()
        Dim p As String = Spot("recent")
        Dim main = NewProject(p)
        AddStation(p, "S1", 1250, 100.5, 98.25)
        ' Yes packs the open project before the newest entry, this same project, is reopened.
        Ui.Answer("Yes")
        main.recent1.PerformClick()
        Assert.Equal(p, Ui.Forms.masirs.masir1.Text)
        Assert.Equal({"S1", "1250", "100.5", "98.25"}, Ui.Fields(p & "_vol1.dat"))
        Assert.True(main.SaveToolStripMenuItem.Enabled)
        Dim f As Integer = FreeFile()
        ' Appended last, this path to a file that does not exist becomes the entry recent1 opens
        ' next.
        FileOpen(f, FendeBex.My.MyProject.Application.Info.DirectoryPath & "\Recent.txt", OpenMode.Append)
        PrintLine(f, p & "-missing.kam")
        FileClose(f)
        ' No answers the save prompt and OK dismisses the message about the missing file.
        Ui.Answer("No", "OK")
        main.recent1.PerformClick()
        Assert.Equal("FendeBex", Ui.Forms.masirs.masir1.Text)
        Assert.False(main.SaveToolStripMenuItem.Enabled)
        Assert.False(main.JToolStripMenuItem6.Enabled)
        ' A path with a comma is one entry: shown whole and reopened.
        Dim q As String = Spot("recent, comma")
        NewProject(q)
        ' The entry is numbered "[1] " and keeps the whole path, comma included.
        Assert.Equal("[1] " & q, main.recent1.Text)
        Ui.Answer("No")
        main.recent1.PerformClick()
        Assert.Equal(q, Ui.Forms.masirs.masir1.Text)
    End Sub

    <Fact>
    Public Sub LanguageEnglishSwitchesCaptionsAndPersianWritesValue()
        Try
            Child.Run("MainWindowTests.SwitchLanguage")
        Finally
            FendeBex.registry.SetKeyValue(FendeBex.registry.HKEY_CURRENT_USER, Key, "Language", "Persian", FendeBex.registry.REG_SZ)
        End Try
    End Sub

    Public Shared Sub SwitchLanguage()
        Dim main = Ui.Forms.main
        main.Show()
        ' English writes the registry value and renames captions on main and on other forms.
        main.EnglishToolStripMenuItem.PerformClick()
        Assert.Equal("English", FendeBex.registry.QueryValue(FendeBex.registry.HKEY_CURRENT_USER, Key, "Language"))
        Assert.Equal("Plan", main.ToolStripMenuItem5.Text)
        Assert.Equal("Input Data", main.JToolStripMenuItem6.Text)
        Assert.Equal("Radius of curve", Ui.Forms.Form2.Text)
        Assert.Equal("Tow Layer theory", Ui.Forms.dolaye.Text)
        Assert.True(main.EnglishToolStripMenuItem.Checked)
        main.SdToolStripMenuItem.PerformClick()
        Assert.Equal("Persian", FendeBex.registry.QueryValue(FendeBex.registry.HKEY_CURRENT_USER, Key, "Language"))
        Assert.True(main.SdToolStripMenuItem.Checked)
        ' Over both switches exactly one message was shown.
        Assert.Single(Ui.Messages)
    End Sub

    <Fact>
    Public Sub HelpContentsWithoutHelpFileShowsWait()
        Child.Run("MainWindowTests.OpenHelp")
    End Sub

    Public Shared Sub OpenHelp()
        Dim main = Ui.Forms.main
        main.Show()
        main.ContentsToolStripMenuItem.PerformClick()
        Assert.True(Ui.Forms.wait.Visible)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        Child.Run("MainWindowTests.OpenAbout")
    End Sub

    Public Shared Sub OpenAbout()
        Dim main = Ui.Forms.main
        main.Show()
        Dim seen As String = Nothing
        ' About is shown modally, so PerformClick blocks. The timer ticks inside the modal loop,
        ' does nothing until the form is visible, then stops itself, records the two labels and
        ' closes the form with OK.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    Dim about = Ui.Forms.frmA
                                    If Not about.Visible Then Return
                                    closer.Stop()
                                    seen = about.ApplicationTitle.Text & "|" & about.Version.Text
                                    about.OKButton.PerformClick()
                                End Sub
        closer.Start()
        main.AboutToolStripMenuItem.PerformClick()
        Dim info = FendeBex.My.MyProject.Application.Info
        ' The minor version is padded to two digits, so version 1.2 reads "Version 1.02".
        Assert.Equal(info.Title & "|Version " & info.Version.Major & "." & info.Version.Minor.ToString("00"), seen)
    End Sub

    <Fact>
    Public Sub TablesShowAndPreviewInputAndOutputOfSmallProject()
        Fresh("tables")
        Child.Run("MainWindowTests.ShowTables")
    End Sub

    Public Shared Sub ShowTables()
        Dim p As String = Spot("tables")
        Dim main = NewProject(p)
        AddStation(p, "S1", 1250, 100.5, 98.25)
        AddStation(p, "S2", 1270, 101, 98.5)
        Dim f As Integer = FreeFile()
        ' Each record is a header of six fields (name, type and four blanks) followed by 200 empty
        ' fields, 206 fields in all.
        FileOpen(f, p & "_vol2.dat", OpenMode.Append)
        For Each s As String In {"S1", "S2"}
            WriteLine(f, s, "T1", "", "", "", "")
            For k As Integer = 1 To 200
                WriteLine(f, "")
            Next
        Next
        FileClose(f)
        main.JToolStripMenuItem6.PerformClick()
        Dim t = Ui.Forms.print1.DG1
        Assert.Equal(2, t.RowCount)
        ' Chainage 1270 is shown as kilometre 1 plus 270 metres.
        Assert.Equal({"S2", "1 + 270", "101", "98.5", "T1"}, Enumerable.Range(0, 5).Select(Function(c) CStr(t.Rows(1).Cells(c).Value)))
        main.JToolStripMenuItem7.PerformClick()
        Dim v = Ui.Forms.print1.DG1
        Assert.Equal("S2", v.Rows(2).Cells(0).Value)
        ' 20 is the interval between the stations, 1270 minus 1250.
        Assert.Equal("20", v.Rows(1).Cells(6).Value)
        Assert.Equal("SUM", v.Rows(3).HeaderCell.Value)
        Assert.Equal("1270", v.Rows(3).Cells(6).Value)
        ' Showing the output table opens no totalvolume window.
        Assert.Empty(Application.OpenForms.OfType(Of FendeBex.totalvolume)())
        ' Print previews the table on the default printer's pages.
        Assert.True(Ui.PreviewPages(AddressOf Ui.Forms.print1.Button1.PerformClick) > 0)
    End Sub

    <Fact>
    Public Sub SaveAsOverThePackedFileKeepsTheEdits()
        Fresh("saveas")
        Child.Run("MainWindowTests.SaveAsOverItself")
    End Sub

    Public Shared Sub SaveAsOverItself()
        Dim p As String = Spot("saveas")
        Dim main = NewProject(p)
        AddStation(p, "S1", 1250, 100.5, 98.25)
        main.SaveToolStripMenuItem.PerformClick()
        AddStation(p, "S2", 1270, 101, 98.5)
        ' The dialog's replace question can't be answered from inside its own answer.
        Ui.Forms.masirs.cm1Save.OverwritePrompt = False
        Ui.Answer(p)
        main.SaveAsToolStripMenuItem.PerformClick()
        ' Saving over its own packed file keeps both stations, including S2 added after the last
        ' save.
        Assert.Equal({"S1", "1250", "100.5", "98.25", "S2", "1270", "101", "98.5"}, Ui.Fields(p & "_vol1.dat"))
        ' With a part missing the error is shown, and the loading form and handle 5 are closed.
        File.Delete(p & "_RLCurves.js")
        Ui.Answer(p & "2")
        main.SaveAsToolStripMenuItem.PerformClick()
        Assert.Contains("_RLCurves.js", Ui.Messages.Last())
        Assert.Empty(Application.OpenForms.OfType(Of FendeBex.loding)())
        ' VB's FileOpen throws if file number 5 is still in use, so this open shows that the
        ' failed save released it.
        FileOpen(5, p & "3", OpenMode.Output)
        FileClose(5)
    End Sub

    <Fact>
    Public Sub PackingWithAPartMissingIsReportedAndLosesNothing()
        Dim p As String = Fresh("missing")
        Child.Run("MainWindowTests.PackWithPartMissing")
        ' A second child opens p from the command line to check what the failed saves left on
        ' disk.
        Child.Run("MainWindowTests.ReopenAfterPartMissing", p)
    End Sub

    Public Shared Sub PackWithPartMissing()
        Dim p As String = Spot("missing")
        Dim main = NewProject(p)
        AddStation(p, "S1", 1250, 100.5, 98.25)
        Dim f As Integer = FreeFile()
        ' A lock record is written too, so the reopen can show that this part was also kept.
        FileOpen(f, p & "_Lock.dat", OpenMode.Append)
        WriteLine(f, "S1", 1250, 98.25)
        FileClose(f)
        File.Delete(p & "_RLCurves.js")
        main.SaveToolStripMenuItem.PerformClick()
        ' Exactly one message appears, and it names the missing part.
        Assert.Contains("_RLCurves.js", Ui.Messages.Single())
        ' Yes to saving before a new project; the error is shown and the new project cancelled.
        Ui.Answer("Yes")
        main.NewToolStripMenuItem.PerformClick()
        Assert.Contains("_RLCurves.js", Ui.Messages.Last())
    End Sub

    Public Shared Sub ReopenAfterPartMissing()
        Dim p As String = Spot("missing")
        Ui.Forms.main.Show()
        Assert.Equal(p, Ui.Forms.masirs.masir1.Text)
        ' The parts still hold the station and the lock record, so the failed packing lost
        ' nothing.
        Assert.Equal({"S1", "1250", "100.5", "98.25"}, Ui.Fields(p & "_vol1.dat"))
        Assert.Equal({"S1", "1250", "98.25"}, Ui.Fields(p & "_Lock.dat"))
    End Sub
End Class
