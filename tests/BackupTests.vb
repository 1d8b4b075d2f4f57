''' <summary>The Backups tab.</summary>
Public Class BackupTests
    Inherits Harness

    ''' <summary>
    ''' Opens the main form, switches to the second tab page and fills in the create-backup form
    ''' with the given name; callers rely on the returned form's backup list already holding the new
    ''' zip.
    ''' </summary>
    Private Function CreateBackup(ByVal name As String) As fm_main
        Dim main As fm_main = StartMain()
        main.TabControl1.SelectedTab = main.TabPage2
        Click(main.bt_createbackup)
        My.Forms.fm_createbackup.tb_name.Text = name
        Click(My.Forms.fm_createbackup.bt_create)
        Return main
    End Function

    <Fact>
    Public Sub CreateBackupZipsTheGameFolderFromItsRoot()
        Dim main As fm_main = CreateBackup("first")

        ' The harness game folder holds options.txt, saves, stats, texturepacks and
        ' bin\minecraft.jar, so these entries at the zip's root show it was packed from inside the
        ' folder.
        Dim contents As List(Of String) = ZipContents(backups & "\first.zip")
        Assert.Contains("options.txt|options", contents)
        Assert.Contains("saves/world/level.dat|level", contents)
        ' The jar is itself a zip, so its stored bytes aren't plain text; only the entry name
        ' before the "|" is compared.
        Assert.Contains("bin/minecraft.jar", contents.Select(Function(entry) entry.Split("|"c)(0)))
        Dim listed As ListViewItem = main.lv_backups.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal("first", listed.Text)
        Assert.Equal(File.GetCreationTime(backups & "\first.zip").ToString(), listed.SubItems(1).Text)
        ' The game folder holds only a few short test files, so the size column rounds down to 0
        ' MB.
        Assert.Equal("0 MB", listed.SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub RestoreReplacesTheGameFolderWithTheBackup()
        Dim main As fm_main = CreateBackup("first")
        ' Both files change after the backup, so the restore must overwrite options.txt and delete
        ' later.txt, replacing the folder rather than merging into it.
        File.WriteAllText(game & "\options.txt", "changed")
        File.WriteAllText(game & "\later.txt", "later")
        main.lv_backups.Items(0).Selected = True

        Click(main.bt_restorefrombackup)

        Assert.Contains("Minecraft has been restored", messages)
        Assert.Equal("options", File.ReadAllText(game & "\options.txt"))
        Assert.False(File.Exists(game & "\later.txt"))
        Assert.Equal("level", File.ReadAllText(game & "\saves\world\level.dat"))
    End Sub

    <Fact>
    Public Sub DeleteBackup()
        Dim main As fm_main = CreateBackup("first")
        main.lv_backups.Items(0).Selected = True

        Click(main.bt_deletebackup)

        Assert.False(File.Exists(backups & "\first.zip"))
        Assert.Equal(0, main.lv_backups.Items.Count)
    End Sub

    <Fact>
    Public Sub RenameBackup()
        Dim main As fm_main = CreateBackup("first")
        main.lv_backups.Items(0).Selected = True
        ' The harness timer types this text into the rename input box and confirms it with OK.
        inputs.Enqueue("second")

        Click(main.bt_editbackup)

        Assert.False(File.Exists(backups & "\first.zip"))
        Assert.Contains("options.txt|options", ZipContents(backups & "\second.zip"))
        Assert.Equal("second", main.lv_backups.Items.Cast(Of ListViewItem)().Single().Text)
    End Sub

    <Fact>
    Public Sub BackupButtonsRefuseWithoutASelection()
        Dim main As fm_main = CreateBackup("first")

        Click(main.bt_restorefrombackup)
        Click(main.bt_deletebackup)
        Click(main.bt_editbackup)

        ' Each of the three buttons shows this same message once, and the zip must survive the
        ' refused delete.
        Assert.Equal(3, messages.Where(Function(m) m = "你必须先从清单里选择一个存档").Count())
        Assert.True(File.Exists(backups & "\first.zip"))
    End Sub

    <Fact>
    Public Sub BackupNamesRefuseAnExistingOrEmptyName()
        Dim main As fm_main = CreateBackup("first")
        Click(main.bt_createbackup)
        My.Forms.fm_createbackup.tb_name.Text = "first"
        Click(My.Forms.fm_createbackup.bt_create)
        My.Forms.fm_createbackup.tb_name.Text = ""
        Click(My.Forms.fm_createbackup.bt_create)
        My.Forms.fm_createbackup.tb_name.Text = "a/b"
        Click(My.Forms.fm_createbackup.bt_create)
        Assert.Contains("the name has invalid charachers(mostly symbols), please rename it", messages)
        My.Forms.fm_createbackup.Close()
        main.lv_backups.Items(0).Selected = True
        inputs.Enqueue("first")
        Click(main.bt_editbackup)
        inputs.Enqueue("")
        Click(main.bt_editbackup)

        ' Four refusals: "first" and "" in the create form, then the same two names in the rename
        ' box; the "a/b" attempt is checked above by its own message.
        Assert.Equal(4, messages.Where(Function(m) m = "存档名称己存在或者存在无效字符").Count())
        ' Directory.GetFiles joins folder and name with "/" here, hence the separator; only
        ' first.zip remains, so no refused name created or renamed anything.
        Assert.Equal({backups & "/first.zip"}, Directory.GetFiles(backups))
    End Sub
End Class
