''' <summary>
''' Checks what main does on its first and later start-ups, the language choice made in seting, and
''' the Persian date and time text. The first-run test clears the program's registry key and three
''' other values under the current user. It then runs main in a child process and reads back what
''' start-up wrote. The second-run test makes sure a first run has already happened before it starts
''' main again. Registry reads all go through Setting, and the language test puts Persian back in
''' Finally, so later runs start the same way.
''' </summary>
Public Class MainStartTests
    Private Const Key As String = "SOFTWARE\SYTALIN\FendeBex"
    Private Const Url As String = "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\URL"

    ''' <summary>
    ''' Reads a string value under HKEY_CURRENT_USER through the program's own registry module;
    ''' subKey defaults to the program's key.
    ''' </summary>
    Private Shared Function Setting(ByVal name As String, Optional ByVal subKey As String = Key) As String
        Return FendeBex.registry.QueryValue(FendeBex.registry.HKEY_CURRENT_USER, subKey, name)
    End Function

    <Fact>
    Public Sub FirstRunWritesSettingsAndDisablesProjectMenus()
        Dim user = Microsoft.Win32.Registry.CurrentUser
        ' With False as the second argument, neither a missing key nor a missing value throws, so
        ' the clean-up also works on a machine that never ran the program.
        user.DeleteSubKeyTree("SOFTWARE\SYTALIN", False)
        Using k = user.OpenSubKey(Url, True)
            If k IsNot Nothing Then
                k.DeleteValue("Home", False)
                k.DeleteValue("Site", False)
            End If
        End Using
        Using k = user.OpenSubKey("SOFTWARE\MICROSOFT\Notepad", True)
            If k IsNot Nothing Then k.DeleteValue("Value", False)
        End Using
        Child.Run("MainStartTests.LoadMainFirstRun")
        Assert.Equal("1", Setting("First"))
        Assert.Equal("Persian", Setting("Language"))
        Assert.Equal(CStr(Today.Year), Setting("Home", Url))
        Assert.Equal(CStr(Today.Month), Setting("Site", Url))
        ' Start-up leaves a 200-character value here; only its length is checked.
        Assert.Equal(200, Setting("Value", "SOFTWARE\MICROSOFT\Notepad").Length)
    End Sub

    Public Shared Sub LoadMainFirstRun()
        Dim main = Ui.Forms.main
        main.Show()
        Ui.Pump()
        Assert.True(Ui.Forms.seting.Visible)
        Assert.False(main.SaveToolStripMenuItem.Enabled)
        Assert.False(main.JToolStripMenuItem6.Enabled)
        Assert.False(main.ToolStripButton9.Enabled)
        Assert.False(main.Tcode.Enabled)
        ' The date must be a year 14xx, a month 01 to 12 and a day 01 to 31, each padded to two
        ' digits.
        Assert.Matches("^14\d\d/(0[1-9]|1[0-2])/(0[1-9]|[12]\d|3[01])$", main.tarikhshamsi.Text)
    End Sub

    <Fact>
    Public Sub SecondRunRaisesNoSecurityAlarm()
        ' Run on its own, this test first needs a completed start-up, so a plain LoadMain child is
        ' run when First is not yet "1".
        If Setting("First") <> "1" Then Child.Run("MainStartTests.LoadMain")
        Child.Run("MainStartTests.LoadMainSecondRun")
    End Sub

    Public Shared Sub LoadMain()
        Ui.Forms.main.Show()
    End Sub

    Public Shared Sub LoadMainSecondRun()
        Dim main = Ui.Forms.main
        main.Show()
        Ui.Pump()
        Assert.False(main.Tcode.Enabled)
        Assert.False(Application.OpenForms.OfType(Of FendeBex.seting)().Any())
    End Sub

    <Fact>
    Public Sub SetingWritesTheChosenLanguage()
        Try
            Child.Run("MainStartTests.ChooseEnglish")
            Assert.Equal("English", Setting("Language"))
        Finally
            ' Runs whether or not the child failed, so no later test starts in English.
            FendeBex.registry.SetKeyValue(FendeBex.registry.HKEY_CURRENT_USER, Key, "Language", "Persian", FendeBex.registry.REG_SZ)
        End Try
    End Sub

    Public Shared Sub ChooseEnglish()
        Dim main = Ui.Forms.main
        main.Show()
        Dim seting = Ui.Forms.seting
        seting.Show()
        seting.rbEnglish.Checked = True
        seting.Button1.PerformClick()
        Assert.Equal("Plan", main.ToolStripMenuItem5.Text)
        Assert.False(seting.Visible)
    End Sub

    ''' <summary>
    ''' The status-bar date against .NET's Persian calendar, every day from Nowruz 1375 to the end
    ''' of 1407 (March 1996 to March 2029), the span FarsiDate's four-year leap rule covers.
    ''' </summary>
    <Fact>
    Public Sub PersianDateMatchesPersianCalendar()
        Dim pc As New Globalization.PersianCalendar()
        Dim d As Date = #3/20/1996#
        ' The end date is excluded, so the last day checked is the one before it.
        Do While d < #3/20/2029#
            Dim want As String = String.Format("{0}/{1:00}/{2:00}", pc.GetYear(d), pc.GetMonth(d), pc.GetDayOfMonth(d))
            Assert.Equal(want, FendeBex.FarsiDateTimeMdu.FarsiDate(FendeBex.FarsiDateTimeMdu.DateAppearance.Shamsi, FendeBex.FarsiDateTimeMdu.ReturnAppearance.Numerical, d))
            d = d.AddDays(1)
        Loop
    End Sub

    ''' <summary>
    ''' The word forms: a year ending in 21 to 29 keeps its twenty, and the time keeps its hour and
    ''' day-part word.
    ''' </summary>
    <Fact>
    Public Sub WordFormsSpellYearAndTime()
        Dim m = FendeBex.FarsiDateTimeMdu.DateAppearance.Milady
        Dim words = FendeBex.FarsiDateTimeMdu.ReturnAppearance.Alphabetical
        Assert.EndsWith("دو هزار و بیست و پنج", FendeBex.FarsiDateTimeMdu.FarsiDate(m, words, #5/1/2025#))
        ' The time comes from the clock, so only its shape is checked: two-digit hour, minute and
        ' second, then one of the two day-part words.
        Assert.Matches("^\d\d:\d\d:\d\d (صبح|عصر)$", FendeBex.FarsiDateTimeMdu.FarsiTime(words))
    End Sub
End Class
