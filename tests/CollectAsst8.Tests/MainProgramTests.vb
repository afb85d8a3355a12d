Public Class MainProgramTests

    <Fact>
    Public Sub M1_FirstStartCreatesPreferencesAndShowsTheSidebar()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Dim Prefs As New DBSupportV8.Defaults
            Prefs.MainDir = Dir
            Prefs.FileName = "UserPrefs"
            Prefs.FileExt = ".ms9"
            Prefs.DB_DefaultDBInit()
            Assert.Equal(5, Prefs.DBInfo.DBNumRecords)
            Prefs.DBFileGet(4)
            Assert.Equal("Main", Trim(Prefs.DefaultDBRec.DefUserName))
            Assert.True(Main.RTBHowTo.Text.Contains("Getting started"))
            Assert.False(Main.UCECollectibleType.Visible)
            Assert.Equal("Coin", Main.UCECollectibleType.Text)
            Assert.Equal("Show Group Totals", Main.StatusBar.Panels(0).Text)
            Assert.Contains("Get Started", Main.HowToToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        Finally
            CloseAll(Main)
        End Try
    End Sub
End Class
