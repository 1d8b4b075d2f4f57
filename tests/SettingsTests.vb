''' <summary>Apply on exit, running the game, settings, forums and help.</summary>
Public Class SettingsTests
    Inherits Harness

    <Fact>
    Public Sub RunCopiesTheDesktopLauncherToRootAndStartsIt()
        Dim main As fm_main = StartMain()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/minecraft/bin/minecraft.exe"), desktop & "\minecraft.exe")

        Click(main.bt_run)

        Assert.True(File.Exists(root & "\minecraft.exe"))
        Dim waited As Integer = 0
        ' The started game runs as its own process, so the test polls up to 300 times 100 ms, 30
        ' seconds, for the log it writes.
        While Not File.Exists(game & "\ModLoader.txt") AndAlso waited < 300
            Threading.Thread.Sleep(100)
            waited += 1
        End While
        Assert.Contains("net/Base.class", File.ReadAllLines(game & "\ModLoader.txt"))
    End Sub

    <Fact>
    Public Sub ApplyOnExitIsKeptAndAppliesWhenClosing()
        Dim main As fm_main = StartMain()
        main.cb_applyonexit.Checked = True
        ' Ticking the box writes "True" at once, and a newly started main form reads it back.
        Assert.Equal("True", File.ReadAllText(saveonexit))
        main.Dispose()
        main = StartMain()
        Assert.True(main.cb_applyonexit.Checked)
        StoreMods("A")
        WriteSet("default", "A", "enabled")
        ShowSet(main, "default")

        ' Closing the main form runs Apply when apply-on-exit is ticked.
        main.Close()

        Assert.Contains("修改完成！", messages)
        Assert.Contains("net/A.class|A", ZipContents(game & "\bin\minecraft.jar"))
    End Sub

    <Fact>
    Public Sub ChangeSourceRebuildsCoreFromTheDefaultGameFolder()
        Dim main As fm_main = StartMain()
        File.WriteAllText(game & "\newer.txt", "newer")
        ' The saved location points elsewhere, so the change must reset it to the default game
        ' folder.
        File.WriteAllText(minelocate, desktop)

        Click(main.bt_changeminesource)

        Assert.Equal(game, File.ReadAllText(minelocate))
        Assert.Equal(game, minemain)
        Assert.Equal(game & "\saves", minesaves)
        Assert.Equal("newer", File.ReadAllText(core & "\newer.txt"))
        ' Core is rebuilt from the game folder but without saves, stats and texturepacks, which
        ' stay only in the game folder.
        Assert.False(Directory.Exists(core & "\saves"))
        Assert.False(Directory.Exists(core & "\stats"))
        Assert.False(Directory.Exists(core & "\texturepacks"))

        ' Answering No to the box refuses the change, leaving the main form visible and the game
        ' folder unchanged.
        answers.Enqueue(DialogResult.No)
        Click(main.bt_changeminesource)
        Assert.Equal("You must select a copy of .minecraft,  please retry.", messages.Last())
        Assert.True(main.Visible)
        Assert.Equal(game, minemain)
    End Sub

    <Fact>
    Public Sub ModLoaderLogIsReportedMissing()
        Dim main As fm_main = StartMain()

        Click(main.bt_readmodloaderlog)

        Assert.Equal("工具无法找到你的Modloader日志！ file", messages.Last())
    End Sub

    <Fact>
    Public Sub ModLoaderLogIsHandedToXdgOpen()
        Dim main As fm_main = StartMain()
        File.WriteAllText(game & "\ModLoader.txt", "log")
        Dim bin As String = Path.GetFullPath(desktop & "\bin")
        Dim recorded As String = Path.Combine(bin, "opened.txt")
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > '" & recorded & ".part' && mv '" & recorded & ".part' '" & recorded & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim searched As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & searched)
        Try
            Click(main.bt_readmodloaderlog)
        Finally
            Environment.SetEnvironmentVariable("PATH", searched)
        End Try

        Dim waited As Integer = 0
        ' The opener runs as its own process, so the test polls up to 100 times 100 ms for its
        ' record.
        While Not File.Exists(recorded) AndAlso waited < 100
            Threading.Thread.Sleep(100)
            waited += 1
        End While
        Assert.Equal(Path.GetFullPath(game & "\ModLoader.txt"), File.ReadAllText(recorded))
        Assert.True(main.Enabled)
    End Sub

    <Fact>
    Public Sub ForumButtonsAndPageListSendTheBrowserToTheirAddresses()
        Dim main As fm_main = StartMain()
        Dim buttons As New Dictionary(Of Button, String) From {
            {main.bt_forumhome, "http://www.minecraftforum.net/"},
            {main.bt_forummaps, "http://www.minecraftforum.net/forum/53-maps/"},
            {main.bt_forummods, "http://www.minecraftforum.net/forum/51-minecraft-mods/"},
            {main.bt_forumtextures, "http://www.minecraftforum.net/forum/41-texture-packs/"},
            {main.bt_forumtools, "http://www.minecraftforum.net/forum/42-minecraft-tools/"},
            {main.bt_forumtutorials, "http://www.minecraftforum.net/forum/55-tutorials/"}}
        For Each pair As KeyValuePair(Of Button, String) In buttons
            Click(pair.Key)
            ' Each button sets the page address and shows the browser form, which is closed before
            ' the next button.
            Assert.Equal(pair.Value, browseuri)
            Assert.True(My.Forms.fm_forumbrowser.Visible)
            My.Forms.fm_forumbrowser.Close()
        Next

        Click(main.bt_forummods)
        ' Picking an entry in the mods page's link list sends the browser to that entry's page.
        My.Forms.fm_forumbrowser.lb_links.SelectedIndex = 3

        Assert.StartsWith("http://www.minecraftforum.net/topic/682920-181-buildcraft", browseuri)
    End Sub

    <Fact>
    Public Sub HelpButtonsOpenTheirDocuments()
        Dim main As fm_main = StartMain()
        Dim buttons As New Dictionary(Of Button, String) From {
            {main.bt_helpaddmod, "How to add a mod?"},
            {main.bt_helpbackup, "How to backup my files?"},
            {main.bt_helpchangesource, "How to reset the source of .minecraft?"}}
        For Each pair As KeyValuePair(Of Button, String) In buttons
            Click(pair.Key)
            ' Each help document begins with its own question as a title.
            Assert.StartsWith(pair.Value, My.Forms.fm_helpviewer.RichTextBox1.Text)
            My.Forms.fm_helpviewer.Close()
        Next
    End Sub
End Class
