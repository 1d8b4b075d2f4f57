''' <summary>The Mods tab, its forms and Apply.</summary>
Public Class ModsTests
    Inherits Harness

    <Fact>
    Public Sub InstallFromPackage()
        Dim main As fm_main = StartMain()
        ' packpath is set before the form is shown, because the form reads modname.txt from the
        ' package to fill in its name box.
        packpath = MakeZip(desktop & "\cool.zip", "modname.txt|Cool Mod", "jar/net/Cool.class", "texturepacks/cool.zip")
        My.Forms.fm_add_package.Show()
        Assert.Equal("Cool Mod", My.Forms.fm_add_package.tb_name.Text)

        Click(My.Forms.fm_add_package.bt_install)

        Assert.Contains("Mod添加成功！", messages)
        Assert.True(File.Exists(mods & "\Cool Mod\jar\net\Cool.class"))
        Assert.True(File.Exists(mods & "\Cool Mod\texturepacks\cool.zip"))
        ' The new mod is added to the default set as enabled, and the main list shows it checked.
        Assert.Equal({"Cool Mod", "enabled"}, ReadSet("default"))
        Assert.True(main.lv_mods.Items(0).Checked)
    End Sub

    <Fact>
    Public Sub PackageRefusals()
        StartMain()
        packpath = MakeZip(desktop & "\plain.zip", "jar/net/Cool.class")
        ' A reference is kept because the form disposes itself when it refuses a package, and
        ' My.Forms would hand back a fresh instance after that.
        Dim refused As fm_add_package = My.Forms.fm_add_package
        refused.Show()
        Assert.Contains("所选择的文件不是一个有效的自动安装包", messages)
        Assert.True(refused.IsDisposed)

        ' The package's modname.txt names "Cool", which is already stored, so the first install is
        ' refused; the second, with an empty name, is refused with the same message, giving the
        ' count of two.
        StoreMods("Cool")
        packpath = MakeZip(desktop & "\cool.zip", "modname.txt|Cool")
        My.Forms.fm_add_package.Show()
        Click(My.Forms.fm_add_package.bt_install)
        My.Forms.fm_add_package.tb_name.Text = ""
        Click(My.Forms.fm_add_package.bt_install)
        Assert.Equal(2, messages.Where(Function(m) m.StartsWith("你试图安装的Mod己经存在")).Count())
        Assert.Empty(ReadSet("default"))
    End Sub

    <Fact>
    Public Sub SmartAddSortsFilesFromSubfolders()
        StartMain()
        ' Files are sorted by where they sit: classes under a folder go to jar keeping their
        ' subpath, a folder of other files goes to resources without its own name, and loose files
        ' go to main.
        smartmod = MakeZip(desktop & "\smart.zip", "mod/net/A.class", "sounds/b.ogg", "readme.txt")
        My.Forms.fm_addsmart.Show()
        ' The invalid name is refused on the same form, which stays usable for the corrected name.
        My.Forms.fm_addsmart.tb_name.Text = "a/b"
        Click(My.Forms.fm_addsmart.bt_install)
        Assert.Contains("the name has invalid charachers(mostly symbols), please rename it", messages)
        My.Forms.fm_addsmart.tb_name.Text = "Smart"

        Click(My.Forms.fm_addsmart.bt_install)

        Assert.Contains("Mod addition is completed.", messages)
        Assert.True(File.Exists(mods & "\Smart\jar\net\A.class"))
        Assert.True(File.Exists(mods & "\Smart\resources\b.ogg"))
        Assert.True(File.Exists(mods & "\Smart\main\readme.txt"))
        Assert.Equal({"Smart", "enabled"}, ReadSet("default"))
    End Sub

    <Fact>
    Public Sub SmartAddTakesClassesDirectlyInTheArchiveAsJarContent()
        StartMain()
        ' Classes at the archive's root have no folder, so they land directly in jar.
        smartmod = MakeZip(desktop & "\smart.zip", "A.class", "B.class")
        My.Forms.fm_addsmart.Show()
        My.Forms.fm_addsmart.tb_name.Text = "Smart"

        Click(My.Forms.fm_addsmart.bt_install)

        Assert.True(File.Exists(mods & "\Smart\jar\A.class"))
        Assert.True(File.Exists(mods & "\Smart\jar\B.class"))
    End Sub

    <Fact>
    Public Sub AddByHandAfterAnEmptyName()
        Dim main As fm_main = StartMain()
        File.WriteAllText(desktop & "\Hand.class", "hand")
        Directory.CreateDirectory(desktop & "\sounds")
        File.WriteAllText(desktop & "\sounds\x.ogg", "ogg")
        Dim add As fm_addmanual = My.Forms.fm_addmanual
        add.Show()
        ' PickFiles clicks a location's button, drops the files on the items window and clicks
        ' Add, so each location gets its own list.
        PickFiles(add.bt_jar, desktop & "\Hand.class")
        PickFiles(add.bt_resources, desktop & "\sounds")
        ' An empty name is refused and the form stays enabled, so the same picks can be installed
        ' once the name is filled in.
        Click(add.bt_install)
        Assert.Contains("你试图安装的Mod己经存在，或者你没有填写Mod的名称", messages)
        Assert.True(add.Enabled)
        add.tb_name.Text = "Hand"

        Click(add.bt_install)

        Assert.Contains("Mod添加成功！", messages)
        Assert.True(add.IsDisposed)
        Assert.True(main.Enabled)
        ' A picked file lands directly in its location folder, a picked folder keeps its name
        ' under it, and modname.txt is written with the mod's name.
        Assert.Equal("hand", File.ReadAllText(mods & "\Hand\jar\Hand.class"))
        Assert.True(File.Exists(mods & "\Hand\resources\sounds\x.ogg"))
        Assert.Equal("Hand", File.ReadAllText(mods & "\Hand\modname.txt"))
        Assert.Equal({"Hand", "enabled"}, ReadSet("default"))
    End Sub

    <Fact>
    Public Sub CreatePackage()
        Dim main As fm_main = StartMain()
        File.WriteAllText(desktop & "\Hand.class", "hand")
        File.WriteAllText(desktop & "\tp.zip", "tp")
        Dim pack As fm_createpack = My.Forms.fm_createpack
        pack.Show()
        PickFiles(pack.bt_jar, desktop & "\Hand.class")
        PickFiles(pack.bt_texturepacks, desktop & "\tp.zip")
        pack.tb_name.Text = "Pack"

        Click(pack.bt_install)

        ' The package holds modname.txt with the name plus each picked file under its location
        ' folder, the same layout an install from package reads.
        Dim contents As List(Of String) = ZipContents(desktop & "\Pack.zip")
        Assert.Contains("modname.txt|Pack", contents)
        Assert.Contains("jar/Hand.class|hand", contents)
        Assert.Contains("texturepacks/tp.zip|tp", contents)
        Assert.True(pack.IsDisposed)
        Assert.True(main.Enabled)
    End Sub

    <Fact>
    Public Sub CreatePackageRefusesAnEmptyNameAndCancelCloses()
        Dim main As fm_main = StartMain()
        File.WriteAllText(desktop & "\Hand.class", "hand")
        Dim pack As fm_createpack = My.Forms.fm_createpack
        pack.Show()
        ' Files are picked so only the name is missing when Install is clicked.
        PickFiles(pack.bt_main, desktop & "\Hand.class")
        Click(pack.bt_install)
        Assert.Contains("你必须填写一个名字", messages)
        pack.tb_name.Text = "a/b"
        Click(pack.bt_install)
        ' The invalid name is refused without closing the form or leaving it disabled.
        Assert.False(pack.IsDisposed)
        Assert.True(pack.Enabled)

        Click(pack.bt_cancel)

        Assert.True(pack.IsDisposed)
        Assert.True(main.Enabled)
        ' No package zip may have been written by any of the refused attempts.
        Assert.Empty(Directory.GetFiles(desktop, "*.zip"))
    End Sub

    <Fact>
    Public Sub RenameMod()
        Dim main As fm_main = StartMain()
        StoreMods("Old", "Other")
        ' The two sets give the mod opposite statuses, so the rename must keep each set's own
        ' status and order.
        WriteSet("default", "Old", "enabled", "Other", "disabled")
        WriteSet("second", "Old", "disabled", "Other", "enabled")
        ShowSet(main, "default")
        main.lv_mods.Items(0).Selected = True
        Click(main.bt_editmod)
        My.Forms.fm_editmod.tb_name.Text = "New"

        Click(My.Forms.fm_editmod.bt_done)

        Assert.True(File.Exists(mods & "\New\jar\net\Old.class"))
        Assert.False(Directory.Exists(mods & "\Old"))
        Assert.Equal({"New", "enabled", "Other", "disabled"}, ReadSet("default"))
        ' The whole text is compared, so the rewritten file must end right after its last line
        ' with no trailing line break.
        Assert.Equal(String.Join(Environment.NewLine, "this is a mod set file", "New", "disabled", "Other", "enabled"), File.ReadAllText(sets & "\second.txt"))
    End Sub

    <Fact>
    Public Sub RenameModRefusesAnEmptyOrExistingNameAndCancelCloses()
        Dim main As fm_main = StartMain()
        StoreMods("Old", "Other")
        WriteSet("default", "Old", "enabled", "Other", "enabled")
        ShowSet(main, "default")
        Click(main.bt_editmod)
        Assert.Contains("你必须先从清单里面选择一个Mod！", messages)
        main.lv_mods.Items(0).Selected = True
        Click(main.bt_editmod)
        Dim edit As fm_editmod = My.Forms.fm_editmod
        ' The first Done uses whatever name the form opened with; together with "Other" it
        ' accounts for the two refusals that start with this text.
        Click(edit.bt_done)
        edit.tb_name.Text = "Other"
        Click(edit.bt_done)
        edit.tb_name.Text = "a/b"
        Click(edit.bt_done)
        Assert.Contains("Please do not use invalid characters to name the mod", messages)
        Assert.Equal(2, messages.Where(Function(m) m.StartsWith("The mod you are trying to rename to")).Count())

        Click(edit.bt_cancel)

        Assert.True(edit.IsDisposed)
        Assert.True(main.Enabled)
        ' All refused names left the mod folder untouched.
        Assert.True(Directory.Exists(mods & "\Old"))
    End Sub

    <Fact>
    Public Sub DeleteModFromEverySet()
        Dim main As fm_main = StartMain()
        StoreMods("A", "B")
        WriteSet("default", "A", "enabled", "B", "enabled")
        WriteSet("other", "A", "disabled", "B", "enabled")
        ShowSet(main, "default")
        main.lv_mods.Items(0).Selected = True

        ' The mod is removed from its folder and from every set, including one where it was
        ' disabled.
        Click(main.bt_deletemod)

        Assert.False(Directory.Exists(mods & "\A"))
        Assert.Equal({"B", "enabled"}, ReadSet("default"))
        Assert.Equal({"B", "enabled"}, ReadSet("other"))
        Assert.Equal(1, main.lv_mods.Items.Count)
    End Sub

    <Fact>
    Public Sub EnableDisableAndReorder()
        Dim main As fm_main = StartMain()
        StoreMods("A", "B", "C")
        WriteSet("default", "A", "enabled", "B", "enabled", "C", "enabled")
        ShowSet(main, "default")

        ' Unchecking writes the disabled status to the set file at once, with no save step.
        main.lv_mods.Items(1).Checked = False
        Assert.Equal({"A", "enabled", "B", "disabled", "C", "enabled"}, ReadSet("default"))

        ' The dragged mod is placed right after its target: A onto C turns A, B, C into B, C, A,
        ' and the order column of the third row reads 3.
        DragOnto(main, 0, 2)
        Assert.Equal({"B", "disabled", "C", "enabled", "A", "enabled"}, ReadSet("default"))
        Assert.Equal("3", main.lv_mods.Items(2).SubItems(1).Text)

        ' A onto B turns B, C, A into B, A, C, so the second row's order column reads 2.
        DragOnto(main, 2, 0)
        Assert.Equal({"B", "disabled", "A", "enabled", "C", "enabled"}, ReadSet("default"))
        Assert.Equal("2", main.lv_mods.Items(1).SubItems(1).Text)
    End Sub

    ''' <summary>Drags one mod onto another as the list's own drag does: its SelectedItems, DragEnter, then DragDrop.</summary>
    Private Shared Sub DragOnto(ByVal main As fm_main, ByVal dragged As Integer, ByVal target As Integer)
        ' Selecting the dragged row fills SelectedItems, the data the list's own drag carries.
        main.lv_mods.Items(dragged).Selected = True
        ' A point a few pixels inside the target row, converted to screen coordinates because
        ' DragEventArgs carries screen positions.
        Dim point As Point = main.lv_mods.PointToScreen(main.lv_mods.Items(target).Bounds.Location + New Size(5, 3))
        Dim drag As New DragEventArgs(New DataObject(main.lv_mods.SelectedItems), 0, point.X, point.Y, DragDropEffects.Move, DragDropEffects.None)
        Raise(main.lv_mods, "OnDragEnter", drag)
        ' DragEnter must accept the move; the same event args are then passed to DragDrop, so the
        ' effect it set carries over.
        Assert.Equal(DragDropEffects.Move, drag.Effect)
        Raise(main.lv_mods, "OnDragDrop", drag)
    End Sub

    <Fact>
    Public Sub SetsCreateRenameDelete()
        Dim main As fm_main = StartMain()
        StoreMods("A")
        WriteSet("default", "A", "enabled")
        ShowSet(main, "default")

        Click(main.bt_createset)
        My.Forms.fm_createset.tb_name.Text = "second"
        Click(My.Forms.fm_createset.bt_create)
        ' A new set starts as a copy of the shown set's entries and statuses.
        Assert.Equal({"A", "enabled"}, ReadSet("second"))

        main.lb_modset.SelectedItem = "second"
        Click(main.bt_editset)
        My.Forms.fm_editset.tb_name.Text = "third"
        Click(My.Forms.fm_editset.bt_change)
        Assert.False(File.Exists(sets & "\second.txt"))
        Assert.Equal({"A", "enabled"}, ReadSet("third"))
        ' Renaming the current set also rewrites the current-set file and the label.
        Assert.Equal("third", File.ReadAllText(currentset))
        Assert.Equal("third", main.l_cset.Text)
        ' A fresh main form checks that the renamed set is still picked and listed after a
        ' restart.
        main.Dispose()
        main = StartMain()
        Assert.Equal("third", main.lb_modset.SelectedItem)
        Assert.Equal("A", main.lv_mods.Items(0).Text)

        main.lb_modset.SelectedItem = "third"
        Click(main.bt_deleteset)
        Assert.False(File.Exists(sets & "\third.txt"))
        ' Deleting the current set falls back to default, which is then the only set left.
        Assert.Equal("default", File.ReadAllText(currentset))
        Assert.Equal({"default"}, main.lb_modset.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SetsRefuseTheDefaultSetAndAnExistingName()
        Dim main As fm_main = StartMain()
        main.lb_modset.SelectedItem = "default"
        Click(main.bt_editset)
        Click(main.bt_deleteset)
        Click(main.bt_createset)
        My.Forms.fm_createset.tb_name.Text = "default"
        Click(My.Forms.fm_createset.bt_create)
        My.Forms.fm_createset.tb_name.Text = "a/b"
        Click(My.Forms.fm_createset.bt_create)

        ' Renaming and deleting are refused for the default set, and creating one with an existing
        ' or invalid name is refused too.
        Assert.Contains("预设Mod套装无法更改名字", messages)
        Assert.Contains("预设Mod套装无法删除", messages)
        Assert.Contains("存档名称己存在或者存在无效字符", messages)
        Assert.Contains("the name has invalid charachers(mostly symbols), please rename it", messages)
        Assert.True(File.Exists(sets & "\default.txt"))
    End Sub

    <Fact>
    Public Sub SelectingASetKeepsItsLastDisabledMods()
        Dim main As fm_main = StartMain()
        StoreMods("A", "B")
        WriteSet("other", "A", "enabled", "B", "disabled")

        ShowSet(main, "other")
        main.lb_modset.SelectedItem = "default"
        ' Leaving the set and coming back must not reset B to enabled.
        main.lb_modset.SelectedItem = "other"

        Assert.Equal({"A", "enabled", "B", "disabled"}, ReadSet("other"))
        Assert.Equal("other", File.ReadAllText(currentset))
        Assert.False(main.lv_mods.Items(1).Checked)
    End Sub

    <Fact>
    Public Sub ApplyMergesEnabledModsInListOrderAndKeepsThePlayersFiles()
        Dim main As fm_main = StartMain()
        StoreMods("A", "B", "C")
        ' C also carries net/A.class with content "C"; C comes after A in the list, so its copy
        ' must win in the merged jar.
        File.WriteAllText(mods & "\C\jar\net\A.class", "C")
        Directory.CreateDirectory(mods & "\A\mods")
        File.WriteAllText(mods & "\A\mods\extra.zip", "extra")
        WriteSet("default", "A", "enabled", "B", "disabled", "C", "enabled")
        ShowSet(main, "default")
        ' Changed after start, so Apply must keep the player's own options rather than restore
        ' them.
        File.WriteAllText(game & "\options.txt", "my options")

        Click(main.bt_apply)

        Assert.Contains("修改完成！", messages)
        Dim jar As List(Of String) = ZipContents(game & "\bin\minecraft.jar")
        ' B is disabled, so net/B.class is absent; the jar's own Base.class stays.
        Assert.Equal({"net/A.class|C", "net/Base.class|net/Base.class", "net/C.class|C"}, jar.OrderBy(Function(entry) entry))
        Assert.Equal("extra", File.ReadAllText(game & "\mods\extra.zip"))
        Assert.Equal("my options", File.ReadAllText(game & "\options.txt"))
        Assert.Equal("level", File.ReadAllText(game & "\saves\world\level.dat"))
        Assert.True(File.Exists(game & "\stats\stats.dat"))
        Assert.True(File.Exists(game & "\texturepacks\pack.zip"))
        ' Apply's working folder inside bin must be gone once it finishes.
        Assert.False(Directory.Exists(game & "\bin\mmmm_jar"))
    End Sub

    <Fact>
    Public Sub ApplyReportsAFileItCouldNotCopyAndAMissingArchiver()
        Dim main As fm_main = StartMain()
        StoreMods("A")
        WriteSet("default", "A", "enabled")
        ShowSet(main, "default")
        File.WriteAllText(core & "\extra.txt", "extra")
        ' An exclusive lock makes copying this one file fail; the apply is reported as failed but
        ' still rebuilds the jar with A.
        Using locked As New FileStream(core & "\extra.txt", FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Click(main.bt_apply)
        End Using
        Assert.Contains("net/A.class|A", ZipContents(game & "\bin\minecraft.jar"))

        ' With the archiver gone the second apply fails too, so exactly two failure messages and
        ' no success message appear, and the main form is enabled again.
        File.Delete(library & "\7z.exe")
        Click(main.bt_apply)

        Assert.Equal(2, messages.Where(Function(m) m.StartsWith("修改失败！")).Count())
        Assert.DoesNotContain("修改完成！", messages)
        Assert.Contains("net/Base.class|net/Base.class", ZipContents(game & "\bin\minecraft.jar"))
        Assert.True(main.Enabled)
    End Sub
End Class
