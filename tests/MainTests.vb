Imports IconCache_Rebuilder
Imports System.IO
Imports Xunit

' The tests share one WinForms UI.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainTests

    ' Points the local application data folder (XDG_DATA_HOME on Mono) at a new folder holding an
    ' old cache, and returns the cache's path as main.vb builds it.
    Private Shared Function OldCache() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", folder)
        Dim cache As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db"
        File.WriteAllText(cache, "old")
        Return cache
    End Function

    <Fact>
    Public Sub OpensWithItsResourcesAndTheLoadSize()
        Using form As New main, plain As New Form
            form.Show()
            Assert.NotSame(plain.Icon, form.Icon)
            Assert.NotNull(form.picdonate.BackgroundImage)
            Assert.Equal(280, form.Height)
            Assert.Equal(300, form.Width)
        End Using
    End Sub

    <Fact>
    Public Sub LoadOnAnUnknownOsChecksNoBoxAndLeavesRebuildDisabled()
        ' A cache is present, so only the OS name ("Unix" on Mono) keeps Rebuild disabled.
        OldCache()
        Using form As New main
            form.Show()
            Assert.False(form.chkvista7.Checked)
            Assert.False(form.chkxp.Checked)
            Assert.False(form.btnrebuild.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsMainAndCloseEndsTheProgramButNoOtherCaption()
        Dim openAfterOtherCaption As Boolean
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim form As main = Application.OpenForms.OfType(Of main).Single()
                                   form.btnclose.Text = "Cancel"
                                   form.btnclose.PerformClick()
                                   openAfterOtherCaption = form.Visible
                                   form.btnclose.Text = "Close"
                                   form.btnclose.PerformClick()
                               End Sub
        timer.Start()
        ' The program's own start: it returns once the program has ended.
        Global.IconCache_Rebuilder.My.MyProject.Application.Run(New String() {})
        Assert.True(openAfterOtherCaption)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub LoadFindsTheCacheAndRebuildReplacesItOnVista7OrXp(xp As Boolean)
        Dim cache As String = OldCache()
        Using form As New main, timer As New Timer With {.Interval = 200}
            ' The box that main_Load checks on Windows 7 or on XP. The OS name on Mono matches
            ' neither, so main_Load keeps this box and looks for the cache by it.
            form.chkvista7.Checked = Not xp
            form.chkxp.Checked = xp
            form.Show()
            Assert.Equal(cache, form.lblfolder.Text)
            Assert.True(form.btnrebuild.Enabled)
            ' Closes each message box as it appears.
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If box IsNot form Then box.Close()
                                       Next
                                   End Sub
            timer.Start()
            form.btnrebuild.PerformClick()
            Assert.Equal("", File.ReadAllText(cache))
            Assert.Equal("Icon Cache Rebuilt", form.lblcheck.Text)
            Assert.Equal("Restart PC", form.btnclose.Text)
            Assert.False(form.btnrebuild.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RestartPcRunsShutdownWithRestart()
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("SHUTDOWN_LOG", log)
        Using form As New main
            form.Show()
            form.btnclose.Text = "Restart PC"
            form.btnclose.PerformClick()
        End Using
        For wait As Integer = 1 To 50
            If New FileInfo(log).Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("ShutDown /r", File.ReadAllText(log).Trim())
    End Sub
End Class
