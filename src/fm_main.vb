' Main window of a Minecraft mod manager. On Load it builds a working folder tree under appdata,
' writes out the bundled 7-Zip and help files, and finds or asks for a clean .minecraft folder.
' That folder is copied into core, and the game subfolder paths are stored in md_variables. The
' other handlers manage mods, mod sets, backups and launching the game, mostly by setting shared
' md_variables fields and then opening another form or calling an md_functions routine. Fields
' such as selecteditem, selectedid, browseuri and pickedhelp are filled before the form that
' follows is shown. Mods are applied only through md_functions.f_install, either from the apply
' button or on close when apply-on-exit is checked.
Imports System.IO
Public Class fm_main

    Private Sub fm_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On close with apply-on-exit checked, the apply steps run before the window goes. The
        ' checkbox state is read from the saveonexit file at Load.
        If cb_applyonexit.Checked = True Then
            MsgBox("Auto-apply is set the program will now apply the mods.")
            Dim answer As MsgBoxResult
            answer = MsgBox("Please make sure minecraft is closed before proceeding or the mod addition process may fail.", MsgBoxStyle.OkCancel, "Minecraft State Confirmation")
            ' Cancel skips applying, and the form still closes because e.Cancel is never set.
            If answer = MsgBoxResult.Ok Then
                ' The pending-change count is zeroed first and shown in both the button caption
                ' and l_changecount. The form is then disabled so nothing can be clicked while
                ' f_install runs. The success message appears only when f_install returns True,
                ' and the progress bar is reset either way.
                md_variables.nochanges = 0
                bt_apply.Text = "应用修改(" & md_variables.nochanges & ")"
                l_changecount.Text = md_variables.nochanges
                Me.Enabled = False
                If md_functions.f_install() Then MsgBox("修改完成！")
                pb_mod.Value = 0
                Me.Enabled = True
            End If
        End If
    End Sub

    Private Sub fm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The appdata\omnitool folder acts as the first-run marker. When it is absent, every
        ' working folder is created and the set, current-set, apply-on-exit and version files are
        ' seeded. The empty then-branch means nothing is done when it exists.
        If Directory.Exists(md_variables.appdata & "\omnitool") Then
        Else
            Directory.CreateDirectory(md_variables.root)
            Directory.CreateDirectory(md_variables.temp)
            Directory.CreateDirectory(md_variables.core)
            Directory.CreateDirectory(md_variables.mods)
            Directory.CreateDirectory(md_variables.library)
            Directory.CreateDirectory(md_variables.config)
            Directory.CreateDirectory(md_variables.template)
            Directory.CreateDirectory(md_variables.sets)
            Directory.CreateDirectory(md_variables.docs)
            Directory.CreateDirectory(md_variables.backups)
            ' Seeds a "default" set so the set list has an entry, names it as the current set, and
            ' writes "False" so the apply-on-exit checkbox can be parsed at the end of Load.
            File.WriteAllText(md_variables.sets & "\default.txt", "this is a mod set file")
            File.WriteAllText(md_variables.currentset, "default")
            File.WriteAllText(md_variables.saveonexit, "False")
            File.WriteAllText(md_variables.version, "R1.0")
        End If
        ' l_cset shows the stored set name here, and is set again by
        ' lb_modset_SelectedIndexChanged once the set list is filled.
        If File.Exists(md_variables.currentset) Then
            l_cset.Text = File.ReadAllText(md_variables.currentset)
        End If

        ' Only 7z.exe is tested, yet 7z.exe and 7z.dll are both written from resources together.
        ' Both are in place before the help zip below is unpacked.
        If File.Exists(md_variables.library & "\7z.exe") Then
        Else
            File.WriteAllBytes(md_variables.library & "\7z.exe", My.Resources._7z)
            File.WriteAllBytes(md_variables.library & "\7z.dll", My.Resources._7zd)
        End If

        ' howhowbackup.rtf alone stands for the whole help set. If it is missing, the helpfiles
        ' resource is written to temp as documents.zip and unpacked into docs, where the help
        ' buttons look for their .rtf files.
        If File.Exists(md_variables.docs & "\howhowbackup.rtf") Then
        Else
            File.WriteAllBytes(md_variables.temp & "\documents.zip", My.Resources.helpfiles)
            md_functions.f_unzip(md_variables.temp & "\documents.zip", md_variables.docs)
        End If

        ' minelocate holds the game folder path. When it exists and that folder is present, each
        ' game path is built from it: for example "C:\x\.minecraft" gives minebin
        ' "C:\x\.minecraft\bin". If the file exists but the folder does not, the paths are left as
        ' they were.
        If File.Exists(md_variables.minelocate) Then
            If Directory.Exists(File.ReadAllText(md_variables.minelocate)) Then
                md_variables.minemain = File.ReadAllText(md_variables.minelocate)
                md_variables.minebin = md_variables.minemain & "\bin"
                md_variables.mineconfig = md_variables.minemain & "\config"
                md_variables.minemods = md_variables.minemain & "\mods"
                md_variables.mineresources = md_variables.minemain & "\resources"
                md_variables.minesaves = md_variables.minemain & "\saves"
                md_variables.minescreenshots = md_variables.minemain & "\screenshots"
                md_variables.minestats = md_variables.minemain & "\stats"
                md_variables.texturepacks = md_variables.minemain & "\texturepacks"
            End If
        Else

            ' No minelocate file means a first run. The default appdata\.minecraft is used if it
            ' has bin\minecraft.jar; otherwise the user must pick a folder that has it.
            MsgBox("Mod管理器检测到这是你第一次开启本软件，请确保你的.Minecraft文件夹己经清空并重新下载全新的Minecraft")

            If File.Exists(md_variables.appdata & "\.minecraft\bin\minecraft.jar") Then
                File.WriteAllText(md_variables.minelocate, md_variables.appdata & "\.minecraft")
                ' The accepted folder's path is stored in minelocate and its contents are copied
                ' into core.
                md_functions.f_xcopy(md_variables.appdata & "\.minecraft", md_variables.core)
            Else
                MsgBox("工具不能侦测你的Minecraft文件夹，请确定Minecraft己经完整下载好！")
                ' The browser opens at the desktop and offers no new-folder button. A folder
                ' without bin\minecraft.jar, or a cancelled dialog, closes the window and leaves
                ' Load at once, so minelocate is never written.
                Dim minesource As New FolderBrowserDialog()
                minesource.Description = "Please select a clean version of minecaft."
                minesource.RootFolder = Environment.SpecialFolder.Desktop
                minesource.ShowNewFolderButton = False
                minesource.SelectedPath = md_variables.desktop

                If minesource.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If File.Exists(minesource.SelectedPath & "\bin\minecraft.jar") Then
                        File.WriteAllText(md_variables.minelocate, minesource.SelectedPath)
                        md_functions.f_xcopy(minesource.SelectedPath, md_variables.core)
                    Else
                        MsgBox("You have selected an invalid copy of .minecraft, minecraft.jar is missing, the program will now exit automatically to prevent damage.")
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    MsgBox("You must select a copy of .minecraft, the program will now exit automatically to prevent damage.")
                    Me.Close()
                    Exit Sub
                End If

            End If

            ' Reached only once minelocate has just been written, so the game paths are built from
            ' the newly stored path, the same way as in the first branch.
            md_variables.minemain = File.ReadAllText(md_variables.minelocate)
            md_variables.minebin = md_variables.minemain & "\bin"
            md_variables.mineconfig = md_variables.minemain & "\config"
            md_variables.minemods = md_variables.minemain & "\mods"
            md_variables.mineresources = md_variables.minemain & "\resources"
            md_variables.minesaves = md_variables.minemain & "\saves"
            md_variables.minescreenshots = md_variables.minemain & "\screenshots"
            md_variables.minestats = md_variables.minemain & "\stats"
            md_variables.texturepacks = md_variables.minemain & "\texturepacks"

            ' The copy in core is stripped of saves, stats and texturepacks, so it keeps the game
            ' files but no worlds, statistics or texture packs.
            If Directory.Exists(md_variables.core & "\saves") Then
                md_functions.f_rd(md_variables.core & "\saves")
            End If

            If Directory.Exists(md_variables.core & "\stats") Then
                md_functions.f_rd(md_variables.core & "\stats")
            End If

            If Directory.Exists(md_variables.core & "\texturepacks") Then
                md_functions.f_rd(md_variables.core & "\texturepacks")
            End If

        End If

        ' The text "True" or "False" written by cb_applyonexit_CheckedChanged is converted to a
        ' Boolean here. Setting Checked can raise CheckedChanged, which writes the value straight
        ' back.
        cb_applyonexit.Checked = File.ReadAllText(md_variables.saveonexit)
        ' The set and backup lists are filled before a set is selected, so the selection below can
        ' find the stored name.
        md_functions.f_updatesets()
        md_functions.f_updatebackups()
        ' If the stored name is in the list, selecting it raises lb_modset_SelectedIndexChanged.
        ' That handler rewrites currentset, updates l_cset and calls f_updatemodlist.
        lb_modset.SelectedItem = File.ReadAllText(md_variables.currentset)

    End Sub

    Private Sub bt_addpack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addpack.Click
        ' Only one rar, zip or 7z archive can be chosen. Its path goes into md_variables.packpath
        ' before fm_add_package is shown, and a cancelled dialog opens nothing.
        Dim minepackage As New OpenFileDialog()
        minepackage.Title = "请选择一个有效的自动安装包"
        minepackage.Filter = "Compressed files|*.rar;*.zip;*.7z"
        minepackage.InitialDirectory = md_variables.desktop
        minepackage.Multiselect = False
        If minepackage.ShowDialog() = Windows.Forms.DialogResult.OK Then
            md_variables.packpath = minepackage.FileName
            My.Forms.fm_add_package.Show()
        End If
    End Sub

    Private Sub bt_addmanual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_addmanual.Click
        My.Forms.fm_addmanual.Show()
    End Sub

    Private Sub bt_smartadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_smartadd.Click
        ' Same pattern as bt_addpack_Click, but the archive path goes into md_variables.smartmod
        ' and fm_addsmart is opened.
        Dim minesmartadd As New OpenFileDialog()
        minesmartadd.Title = "请选择Mod的压缩档"
        minesmartadd.Filter = "Compressed files|*.rar;*.zip;*.7z"
        minesmartadd.InitialDirectory = md_variables.desktop
        minesmartadd.Multiselect = False
        If minesmartadd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            md_variables.smartmod = minesmartadd.FileName
            My.Forms.fm_addsmart.Show()
        End If
    End Sub

    Private Sub bt_createpack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_createpack.Click
        My.Forms.fm_createpack.Show()
    End Sub

    ''' <summary>
    ''' Moves the one selected mod (MultiSelect is off) to just after the drop target, in either
    ''' direction. Example with items 0-4: dragging 1 onto 3 removes it and inserts it at 3, after
    ''' the old item 3. Dragging 3 onto 1 removes it and inserts it at 2.
    ''' </summary>
    Private Sub lv_mods_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lv_mods.DragDrop
        ' With no selection, or a drop onto empty space, the handler ends without changing the
        ' list.
        If lv_mods.SelectedItems.Count = 0 Then Exit Sub
        Dim dropPoint As Point = lv_mods.PointToClient(New Point(e.X, e.Y))
        Dim dragToItem As ListViewItem = lv_mods.GetItemAt(dropPoint.X, dropPoint.Y)
        If dragToItem Is Nothing Then Exit Sub
        Dim dragIndex As Integer = dragToItem.Index
        Dim i As Integer
        ' The selected items are copied out first, because the Remove and Insert below change the
        ' SelectedItems collection the loop counts on.
        Dim dragItems(0 To lv_mods.SelectedItems.Count) As ListViewItem
        For i = 0 To lv_mods.SelectedItems.Count - 1
            dragItems(i) = lv_mods.SelectedItems(i)
        Next i
        Dim insertitem As ListViewItem
        For i = 0 To lv_mods.SelectedItems.Count - 1
            insertitem = dragItems(i)
            Dim insertIndex As Integer = dragIndex
            ' Dropping an item on itself leaves the list as it is and skips the renumbering and
            ' the f_updatetextfileedit call below.
            If insertitem.Index = insertIndex Then Exit Sub
            ' The item itself is moved, as Mono's ListView keeps the item a drag started on.
            ' Removing it first shifts a later target down by one, so it goes in at the target's
            ' index; before an earlier target it goes in one past it.
            If insertitem.Index > insertIndex Then
                insertIndex = dragIndex + 1
            End If
            lv_mods.Items.Remove(insertitem)
            lv_mods.Items.Insert(insertIndex, insertitem)
        Next i
        Dim y As Integer
        ' Every row is renumbered in its second column by its 1-based position, so the third row
        ' gets "3". SubItems(0) is the row's own text, so Clear wipes the name; the name is saved
        ' first and written back before the number is added.
        For y = 0 To lv_mods.Items.Count - 1
            Dim dragname As String = lv_mods.Items(y).Text
            lv_mods.Items(y).SubItems.Clear()
            lv_mods.Items(y).Text = dragname
            lv_mods.Items(y).SubItems.Add(y + 1)
        Next
        ' f_updatetextfileedit is called with the list in its new order; the same call follows
        ' every check-box change.
        md_functions.f_updatetextfileedit()
    End Sub

    Private Sub lv_mods_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lv_mods.DragEnter
        ' The drag is accepted as a move only when its data carries the ListView selected-items
        ' format that lv_mods_ItemDrag hands to DoDragDrop. Only then is Effect set to Move.
        For i As Integer = 0 To e.Data.GetFormats.Length - 1
            If e.Data.GetFormats()(i).Equals("System.Windows.Forms.ListView+SelectedListViewItemCollection") Then
                e.Effect = DragDropEffects.Move
            End If
        Next
    End Sub

    Private Sub lv_mods_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv_mods.ItemChecked
        ' Every check or uncheck is passed on to f_updatetextfileedit at once.
        md_functions.f_updatetextfileedit()
    End Sub

    Private Sub lv_mods_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv_mods.ItemDrag
        ' The whole SelectedItems collection is the drag payload, and its type name is the format
        ' that lv_mods_DragEnter tests for.
        lv_mods.DoDragDrop(lv_mods.SelectedItems, DragDropEffects.Move)
    End Sub

    Private Sub bt_editmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_editmod.Click
        ' The first selected row's name and index are put in md_variables before fm_editmod opens.
        ' With nothing selected, only a message is shown.
        If lv_mods.SelectedItems.Count > 0 Then
            md_variables.selecteditem = lv_mods.SelectedItems(0).Text
            md_variables.selectedid = lv_mods.SelectedItems(0).Index
            My.Forms.fm_editmod.Show()
        Else
            MsgBox("你必须先从清单里面选择一个Mod！")
        End If
    End Sub

    Private Sub bt_deletemod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_deletemod.Click
        If lv_mods.SelectedItems.Count > 0 Then
            ' The name and index are taken before the row goes. The index removes the row, and the
            ' name gives both the mods subfolder to delete and the argument to
            ' f_updatetextfiledelete.
            md_variables.selecteditem = lv_mods.SelectedItems(0).Text
            md_variables.selectedid = lv_mods.SelectedItems(0).Index
            Dim answer As MsgBoxResult
            answer = MsgBox("你确定要删除Mod套装︰ " & md_variables.quote & md_variables.selecteditem & md_variables.quote & "?", MsgBoxStyle.YesNo, "Mod Deletion Verification")
            If answer = MsgBoxResult.Yes Then
                Dim minefolder As String = md_variables.mods & "\" & md_variables.selecteditem
                lv_mods.Items(md_variables.selectedid).Remove()
                md_functions.f_rd(minefolder)
                md_functions.f_updatetextfiledelete(md_variables.selecteditem)
            End If
        Else
            MsgBox("你必须先从清单里面选择一个Mod！")
        End If
    End Sub

    Private Sub lb_modset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_modset.SelectedIndexChanged
        ' Each change of set is written to currentset at once, so Load can reselect it on the next
        ' start. f_updatemodlist then refreshes the mod list.
        File.WriteAllText(md_variables.currentset, lb_modset.SelectedItem.ToString())
        l_cset.Text = lb_modset.SelectedItem.ToString()
        md_functions.f_updatemodlist()
    End Sub

    Private Sub bt_createset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_createset.Click
        My.Forms.fm_createset.Show()
    End Sub

    Private Sub bt_deleteset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_deleteset.Click
        If lb_modset.SelectedItems.Count > 0 Then
            md_variables.selecteditem = lb_modset.SelectedItem.ToString()
            md_variables.selectedid = lb_modset.SelectedIndex
            Dim answer As MsgBoxResult
            answer = MsgBox("你确定要删除Mod套装︰ " & md_variables.quote & md_variables.selecteditem & md_variables.quote & "?", MsgBoxStyle.YesNo, "Set Deletion Verification")
            If answer = MsgBoxResult.Yes Then
                ' Tested only after Yes: the "default" set is never deleted, so there is always a
                ' set to switch to.
                If md_variables.selecteditem = "default" Then
                    MsgBox("预设Mod套装无法删除")
                Else
                    ' Switching to "default" first raises lb_modset_SelectedIndexChanged.
                    ' currentset and the mod list therefore move off the set before its file,
                    ' sets\name.txt, is deleted and the list rebuilt. selecteditem was captured
                    ' above and still holds the deleted name.
                    lb_modset.SelectedItem = "default"
                    Dim mineset As String = md_variables.sets & "\" & md_variables.selecteditem & ".txt"
                    md_functions.f_del(mineset)
                    md_functions.f_updatesets()
                End If
            End If
        Else
            MsgBox("你必须先从清单里面选择一个Mod套装！")
        End If
    End Sub

    Private Sub bt_editset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_editset.Click
        If lb_modset.SelectedItems.Count > 0 Then
            md_variables.selecteditem = lb_modset.SelectedItem.ToString()
            md_variables.selectedid = lb_modset.SelectedIndex
            ' The default set cannot be renamed, keeping the name that Load and bt_deleteset_Click
            ' depend on.
            If md_variables.selecteditem = "default" Then
                MsgBox("预设Mod套装无法更改名字")
            Else
                My.Forms.fm_editset.Show()
            End If
        Else
            MsgBox("你必须先从清单里面选择一个Mod套装！")
        End If
    End Sub

    Private Sub bt_run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_run.Click
        ' The launcher is looked for in this order: root\minecraft.exe, desktop minecraft.exe,
        ' desktop Minecraft.exe (the two spellings differ on case-sensitive file systems), then a
        ' file picker. A launcher found elsewhere is copied into root, so the next click takes the
        ' first branch.
        If File.Exists(md_variables.root & "\minecraft.exe") Then
            Shell(md_variables.root & "\minecraft.exe", AppWinStyle.MinimizedFocus)
        Else
            If File.Exists(md_variables.desktop & "\minecraft.exe") Then
                File.Copy(md_variables.desktop & "\minecraft.exe", md_variables.root & "\minecraft.exe")
                Shell(md_variables.desktop & "\minecraft.exe", AppWinStyle.MinimizedFocus)
            Else
                If File.Exists(md_variables.desktop & "\Minecraft.exe") Then
                    File.Copy(md_variables.desktop & "\Minecraft.exe", md_variables.root & "\minecraft.exe")
                    Shell(md_variables.desktop & "\minecraft.exe", AppWinStyle.MinimizedFocus)
                Else
                    MsgBox("Minecraft.exe自动侦测位置失败，请手动选择！")
                    Dim runminecraft As New OpenFileDialog()
                    runminecraft.Title = "请选择你的Minecraft.exe"
                    runminecraft.Filter = "Executable files|*.exe"
                    runminecraft.InitialDirectory = md_variables.desktop
                    runminecraft.Multiselect = False
                    ' Cancelling the picker starts nothing and copies nothing.
                    If runminecraft.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        File.Copy(runminecraft.FileName, md_variables.root & "\minecraft.exe")
                        Shell(md_variables.root & "\minecraft.exe", AppWinStyle.MinimizedFocus)
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub bt_apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_apply.Click
        Dim answer As MsgBoxResult
        answer = MsgBox("请确保你的Minecraft己经关闭，不然你所做的动作将会失败！", MsgBoxStyle.OkCancel, "Minecraft State Confirmation")
        ' Cancel leaves the change counter untouched and does not call f_install; OK runs the same
        ' steps as the apply-on-exit path in fm_main_FormClosing.
        If answer = MsgBoxResult.Ok Then
            md_variables.nochanges = 0
            bt_apply.Text = "应用修改(" & md_variables.nochanges & ")"
            l_changecount.Text = md_variables.nochanges
            Me.Enabled = False
            If md_functions.f_install() Then MsgBox("修改完成！")
            pb_mod.Value = 0
            Me.Enabled = True
        End If
    End Sub

    Private Sub bt_deletebackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_deletebackup.Click
        If lv_backups.SelectedItems.Count > 0 Then
            md_variables.selecteditem = lv_backups.SelectedItems(0).Text
            md_variables.selectedid = lv_backups.SelectedItems(0).Index
            Dim answer As MsgBoxResult
            answer = MsgBox("你确定要删除备份存档︰ " & md_variables.quote & md_variables.selecteditem & md_variables.quote & "?", MsgBoxStyle.YesNo, "Set Deletion Verification")
            If answer = MsgBoxResult.Yes Then
                bt_deletebackup.Enabled = False
                ' A backup's file is backups\name.zip, so "world1" maps to backups\world1.zip. The
                ' row is dropped, the file deleted, and the list reloaded by f_updatebackups while
                ' the button stays disabled.
                Dim minebackup As String = md_variables.backups & "\" & md_variables.selecteditem & ".zip"
                lv_backups.Items(md_variables.selectedid).Remove()
                md_functions.f_del(minebackup)
                md_functions.f_updatebackups()
                bt_deletebackup.Enabled = True
            End If
        Else
            MsgBox("你必须先从清单里选择一个存档")
        End If
    End Sub

    Private Sub bt_editbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_editbackup.Click
        If lv_backups.SelectedItems.Count > 0 Then
            md_variables.selecteditem = lv_backups.SelectedItems(0).Text
            ' InputBox returns an empty string when cancelled, so Cancel is refused by the length
            ' check. Keeping the old name is refused too, since that zip already exists.
            Dim newname As String = InputBox("存档名称:", "修改存档名称", md_variables.selecteditem)
            ' Refused as fm_createbackup refuses a name: empty, already a backup, or invalid.
            If newname.Length < 1 Or File.Exists(md_variables.backups & "\" & newname & ".zip") Or newname.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
                MsgBox("存档名称己存在或者存在无效字符")
            Else
                ' File.Move renames the zip, and f_updatebackups then reloads the list.
                File.Move(md_variables.backups & "\" & md_variables.selecteditem & ".zip", md_variables.backups & "\" & newname & ".zip")
                md_functions.f_updatebackups()
            End If
        Else
            MsgBox("你必须先从清单里选择一个存档")
        End If
    End Sub

    Private Sub bt_createbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_createbackup.Click
        My.Forms.fm_createbackup.Show()
    End Sub

    Private Sub bt_forumhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_forumhome.Click
        ' Each forum button only sets browseuri and then opens fm_forumbrowser, so the address is
        ' in place before Show.
        md_variables.browseuri = "http://www.minecraftforum.net/"
        My.Forms.fm_forumbrowser.Show()
    End Sub

    Private Sub bt_forummaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_forummaps.Click
        md_variables.browseuri = "http://www.minecraftforum.net/forum/53-maps/"
        My.Forms.fm_forumbrowser.Show()
    End Sub

    Private Sub bt_forummods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_forummods.Click
        md_variables.browseuri = "http://www.minecraftforum.net/forum/51-minecraft-mods/"
        My.Forms.fm_forumbrowser.Show()
    End Sub

    Private Sub bt_forumtextures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_forumtextures.Click
        md_variables.browseuri = "http://www.minecraftforum.net/forum/41-texture-packs/"
        My.Forms.fm_forumbrowser.Show()
    End Sub

    Private Sub bt_forumtools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_forumtools.Click
        md_variables.browseuri = "http://www.minecraftforum.net/forum/42-minecraft-tools/"
        My.Forms.fm_forumbrowser.Show()
    End Sub

    Private Sub bt_forumtutorials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_forumtutorials.Click
        md_variables.browseuri = "http://www.minecraftforum.net/forum/55-tutorials/"
        My.Forms.fm_forumbrowser.Show()
    End Sub

    ''' <summary>
    ''' Restore removes the whole game folder before extracting, so nothing outside the backup zip
    ''' survives. The two prompts are the only guard: Yes, then OK.
    ''' </summary>
    Private Sub bt_restorefrombackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_restorefrombackup.Click
        If lv_backups.SelectedItems.Count > 0 Then
            md_variables.selecteditem = lv_backups.SelectedItems(0).Text
            Dim answer As MsgBoxResult
            ' Chr(39) wraps the backup name in apostrophes in the prompt.
            answer = MsgBox("你确定要还原到" & Chr(39) & md_variables.selecteditem & Chr(39) & "? 进行操作后无法还原！", MsgBoxStyle.YesNo, "Restoration Verification")
            If answer = MsgBoxResult.Yes Then
                Dim secondanswer As MsgBoxResult
                secondanswer = MsgBox("Please make sure minecraft is closed before proceeding.", MsgBoxStyle.OkCancel, "Minecraft State Confirmation")
                If secondanswer = MsgBoxResult.Ok Then
                    Me.Enabled = False
                    ' The game folder is removed only if it exists, and the chosen
                    ' backups\name.zip is then unpacked into that same path.
                    If Directory.Exists(md_variables.minemain) Then md_functions.f_rd(md_variables.minemain)
                    md_functions.f_unzip(md_variables.backups & "\" & md_variables.selecteditem & ".zip", md_variables.minemain)
                    ' The progress bar jumps to 100 after extraction and is reset to 0 once the
                    ' message is closed.
                    pb_backups.Value = 100
                    Me.Enabled = True
                    MsgBox("Minecraft has been restored")
                    pb_backups.Value = 0
                End If
            End If
        Else
            MsgBox("你必须先从清单里选择一个存档")
        End If
    End Sub

    Private Sub bt_readmodloaderlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_readmodloaderlog.Click
        ' The log is looked for as ModLoader.txt directly inside the game folder; if it is absent,
        ' only a message is shown.
        If File.Exists(md_variables.minemain & "\ModLoader.txt") Then
            ' Opens the log with whatever program Windows associates with .txt. Mono opens no
            ' document itself, so on Unix the desktop's xdg-open is handed the log's full path.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", md_variables.quote & Path.GetFullPath(md_variables.minemain & "\ModLoader.txt") & md_variables.quote)
            Else
                Process.Start(md_variables.minemain & "\ModLoader.txt")
            End If
        Else
            MsgBox("工具无法找到你的Modloader日志！ file")
        End If
    End Sub

    ''' <summary>
    ''' Does nothing at all unless appdata\.minecraft exists. Yes takes that folder as the source.
    ''' No lets the user pick one.
    ''' </summary>
    Private Sub bt_changeminesource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_changeminesource.Click
        If Directory.Exists(md_variables.appdata & "\.minecraft") Then
            Dim answer As MsgBoxResult
            answer = MsgBox("MineMod Omni Tool found minecraft at the default appdata location, would you like to use it as your minecraft source?", MsgBoxStyle.YesNo, "Source Change Default Verification")
            If answer = MsgBoxResult.Yes Then
                File.WriteAllText(md_variables.minelocate, md_variables.appdata & "\.minecraft")
                ' core is removed before the copy, so no files from the previous source stay in
                ' it.
                md_functions.f_rd(md_variables.core)
                md_functions.f_xcopy(md_variables.appdata & "\.minecraft", md_variables.core)
            ElseIf answer = MsgBoxResult.No Then
                MsgBox("Please make sure you select a clean version of minecraft with no mods")
                Dim minesource As New FolderBrowserDialog()
                minesource.Description = "Please select a clean version of minecaft."
                minesource.RootFolder = Environment.SpecialFolder.Desktop
                minesource.ShowNewFolderButton = False
                minesource.SelectedPath = md_variables.desktop

                If minesource.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The picked folder must contain bin\minecraft.jar. If it does not, or the
                    ' dialog is cancelled, minelocate and core stay as they were.
                    If File.Exists(minesource.SelectedPath & "\bin\minecraft.jar") Then
                        File.WriteAllText(md_variables.minelocate, minesource.SelectedPath)
                        md_functions.f_rd(md_variables.core)
                        md_functions.f_xcopy(minesource.SelectedPath, md_variables.core)
                    Else
                        MsgBox("You have selected an invalid copy of .minecraft, please retry.")
                    End If
                Else
                    MsgBox("You must select a copy of .minecraft,  please retry.")
                End If
            End If

            ' Runs after any answer, so the game paths are rebuilt from minelocate whether it
            ' changed or not. core is then stripped of saves, stats and texturepacks, as on a
            ' first run.
            md_variables.minemain = File.ReadAllText(md_variables.minelocate)
            md_variables.minebin = md_variables.minemain & "\bin"
            md_variables.mineconfig = md_variables.minemain & "\config"
            md_variables.minemods = md_variables.minemain & "\mods"
            md_variables.mineresources = md_variables.minemain & "\resources"
            md_variables.minesaves = md_variables.minemain & "\saves"
            md_variables.minescreenshots = md_variables.minemain & "\screenshots"
            md_variables.minestats = md_variables.minemain & "\stats"
            md_variables.texturepacks = md_variables.minemain & "\texturepacks"

            If Directory.Exists(md_variables.core & "\saves") Then
                md_functions.f_rd(md_variables.core & "\saves")
            End If

            If Directory.Exists(md_variables.core & "\stats") Then
                md_functions.f_rd(md_variables.core & "\stats")
            End If

            If Directory.Exists(md_variables.core & "\texturepacks") Then
                md_functions.f_rd(md_variables.core & "\texturepacks")
            End If

        End If
    End Sub

    Private Sub cb_applyonexit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_applyonexit.CheckedChanged
        ' Stores "True" or "False" as text, which Load reads back into the checkbox.
        File.WriteAllText(md_variables.saveonexit, cb_applyonexit.Checked.ToString)
    End Sub

    Private Sub bt_helpaddmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_helpaddmod.Click
        ' pickedhelp is set to a file in docs before fm_helpviewer is shown. docs is filled from
        ' the helpfiles resource at Load.
        md_variables.pickedhelp = md_variables.docs & "\howtoaddmods.rtf"
        My.Forms.fm_helpviewer.Show()
    End Sub

    Private Sub bt_helpbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_helpbackup.Click
        ' Same pattern as bt_helpaddmod_Click. howhowbackup.rtf is also the file whose absence
        ' makes Load unpack the help zip again.
        md_variables.pickedhelp = md_variables.docs & "\howhowbackup.rtf"
        My.Forms.fm_helpviewer.Show()
    End Sub

    Private Sub bt_helpchangesource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_helpchangesource.Click
        md_variables.pickedhelp = md_variables.docs & "\howtoresetsource.rtf"
        My.Forms.fm_helpviewer.Show()
    End Sub

End Class
