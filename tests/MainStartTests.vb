Public Class MainStartTests
    Private Const Key As String = "SOFTWARE\SYTALIN\FendeBex"

    Private Shared Function Setting(ByVal name As String) As String
        Return FendeBex.registry.QueryValue(FendeBex.registry.HKEY_CURRENT_USER, Key, name)
    End Function

    <Fact>
    Public Sub FirstRunWritesSettingsAndDisablesProjectMenus()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\SYTALIN", False)
        Child.Run("MainStartTests.LoadMainFirstRun")
        Assert.Equal("1", Setting("First"))
        Assert.Equal("Persian", Setting("Language"))
    End Sub

    Public Shared Sub LoadMainFirstRun()
        Dim main = Ui.Forms.main
        main.Show()
        Ui.Pump()
        Assert.True(Ui.Forms.seting.Visible)
        Assert.False(main.SaveToolStripMenuItem.Enabled)
        Assert.False(main.Tcode.Enabled)
        Assert.Matches("^1[34]\d\d/\d\d/\d\d$", main.tarikhshamsi.Text)
    End Sub
End Class
