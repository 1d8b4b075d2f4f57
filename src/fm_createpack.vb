' Builds a package from files and folders chosen in six categories: jar, main, bin, resources,
' texturepacks and mods. Each category's buttons open fm_addmanual_items with mantype set, and the
' items are held in the lists manjar through manmods. On install, a subfolder is created under
' temp for each category and the chosen items are copied into it. A modname.txt holding the
' package name is written, and temp is then zipped to "<name>.zip" on the desktop. fm_main stays
' disabled from Load until the package is made or the form closes.
Imports System.IO

Public Class fm_createpack

    ''' <summary>
    ''' Each category button stores its own number in mantype before showing the same
    ''' fm_addmanual_items form. The six handlers differ only in that number: 1 for jar, then in
    ''' button order up to 6 for mods.
    ''' </summary>
    Private Sub bt_jar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_jar.Click
        mantype = 1
        fm_addmanual_items.Show()
    End Sub

    Private Sub bt_main_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_main.Click
        mantype = 2
        fm_addmanual_items.Show()
    End Sub

    Private Sub bt_bin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_bin.Click
        mantype = 3
        fm_addmanual_items.Show()
    End Sub

    Private Sub bt_resources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_resources.Click
        mantype = 4
        fm_addmanual_items.Show()
    End Sub

    Private Sub bt_texturepacks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_texturepacks.Click
        mantype = 5
        fm_addmanual_items.Show()
    End Sub

    Private Sub bt_mods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_mods.Click
        mantype = 6
        fm_addmanual_items.Show()
    End Sub

    Private Sub fm_createpack_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        fm_main.Enabled = True
    End Sub

    Private Sub fm_createpack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opening the form empties temp and all six item lists, so a new package never includes
        ' choices or staged files from an earlier session.
        fm_main.Enabled = False
        f_cleantemp()
        manjar.Clear()
        manmain.Clear()
        manbin.Clear()
        manresources.Clear()
        mantexture.Clear()
        manmods.Clear()
    End Sub
    Private Sub bt_install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_install.Click
        Dim diri As Integer
        Dim jardir As String
        Dim maindir As String
        Dim bindir As String
        Dim resourcesdir As String
        Dim texturepackdir As String
        Dim modsdir As String
        Dim jarfolder As String
        Dim mainfolder As String
        Dim binfolder As String
        Dim resourcesfolder As String
        Dim texturepackfolder As String
        Dim modsfolder As String
        Dim ext As String
        Dim diricount As Integer
        Dim invalidch As Integer

        ' The package needs at least one item across all six lists. If there is none, temp is
        ' cleared, the form closes, and the name is never checked.
        If manjar.Count + manmain.Count + manbin.Count + manresources.Count + mantexture.Count + manmods.Count >= 1 Then
            Me.Enabled = False
            ' temp is emptied again before staging, because everything under it later goes into
            ' the archive.
            f_cleantemp()
            jardir = temp & "\jar"
            maindir = temp & "\main"
            bindir = temp & "\bin"
            resourcesdir = temp & "\resources"
            texturepackdir = temp & "\texturepacks"
            modsdir = temp & "\mods"
            Directory.CreateDirectory(jardir)
            Directory.CreateDirectory(maindir)
            Directory.CreateDirectory(bindir)
            Directory.CreateDirectory(resourcesdir)
            Directory.CreateDirectory(texturepackdir)
            Directory.CreateDirectory(modsdir)

            ' Each entry is tested as a folder first and then as a file. A folder is copied whole
            ' under its own last name, so "C:\x\foo" ends up at temp\jar\foo. A single file goes
            ' directly into the category folder. An entry that is neither is skipped without
            ' notice. The next four blocks follow the same pattern for their own folders.
            If manjar.Count > 0 Then
                For diri = 0 To manjar.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manjar.Item(diri)) = True Then
                        jarfolder = My.Computer.FileSystem.GetDirectoryInfo(manjar.Item(diri)).Name
                        f_xcopy(manjar.Item(diri), jardir & "\" & jarfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manjar.Item(diri)) = True Then
                        f_copy(manjar.Item(diri), jardir)
                    End If
                Next
            End If

            If manmain.Count > 0 Then
                For diri = 0 To manmain.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manmain.Item(diri)) = True Then
                        mainfolder = My.Computer.FileSystem.GetDirectoryInfo(manmain.Item(diri)).Name
                        f_xcopy(manmain.Item(diri), maindir & "\" & mainfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manmain.Item(diri)) = True Then
                        f_copy(manmain.Item(diri), maindir)
                    End If
                Next
            End If

            If manbin.Count > 0 Then
                For diri = 0 To manbin.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manbin.Item(diri)) = True Then
                        binfolder = My.Computer.FileSystem.GetDirectoryInfo(manbin.Item(diri)).Name
                        f_xcopy(manbin.Item(diri), bindir & "\" & binfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manbin.Item(diri)) = True Then
                        f_copy(manbin.Item(diri), bindir)
                    End If
                Next
            End If

            If manresources.Count > 0 Then
                For diri = 0 To manresources.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manresources.Item(diri)) = True Then
                        resourcesfolder = My.Computer.FileSystem.GetDirectoryInfo(manresources.Item(diri)).Name
                        f_xcopy(manresources.Item(diri), resourcesdir & "\" & resourcesfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manresources.Item(diri)) = True Then
                        f_copy(manresources.Item(diri), resourcesdir)
                    End If
                Next
            End If

            If mantexture.Count > 0 Then
                For diri = 0 To mantexture.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(mantexture.Item(diri)) = True Then
                        texturepackfolder = My.Computer.FileSystem.GetDirectoryInfo(mantexture.Item(diri)).Name
                        f_xcopy(mantexture.Item(diri), texturepackdir & "\" & texturepackfolder)
                    ElseIf My.Computer.FileSystem.FileExists(mantexture.Item(diri)) = True Then
                        f_copy(mantexture.Item(diri), texturepackdir)
                    End If
                Next
            End If

            If manmods.Count > 0 Then
                For diri = 0 To manmods.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manmods.Item(diri)) = True Then
                        modsfolder = My.Computer.FileSystem.GetDirectoryInfo(manmods.Item(diri)).Name
                        f_xcopy(manmods.Item(diri), modsdir & "\" & modsfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manmods.Item(diri)) = True Then
                        ' Only the mods category handles archives differently. The extension is
                        ' lower-cased, so "Pack.ZIP" gives ".zip" and is passed to f_unzip into
                        ' temp\mods rather than copied as one file.
                        ext = LCase(Path.GetExtension(manmods.Item(diri)))
                        If ext = ".zip" Then
                            f_unzip(manmods.Item(diri), modsdir)
                        Else
                            f_copy(manmods.Item(diri), modsdir)
                        End If
                    End If
                Next
            End If

        Else
            f_cleantemp()
            MsgBox("你没有选择任何东西，程序将不会作出任何改变")
            Me.Close()
            Exit Sub
        End If


        ' The name is validated only after all items have been staged in temp. On an empty name,
        ' the form is enabled again so the user can enter one and press install again, which
        ' restages everything from scratch.
        If tb_name.TextLength < 1 Then
            MsgBox("你必须填写一个名字")
            Me.Enabled = True
        Else
            ' This uses the same test as the backup form: every invalid file-name character found
            ' in the name adds one to invalidch, and any non-zero count blocks the package.
            For diricount = 0 To IO.Path.GetInvalidFileNameChars().Length - 1
                If tb_name.Text.Contains(IO.Path.GetInvalidFileNameChars()(diricount)) Then
                    invalidch += 1
                End If
            Next
            If invalidch = 0 Then
                ' modname.txt is written into temp before zipping, so it goes into the archive
                ' alongside the six category folders.
                System.IO.File.WriteAllText(temp & "\modname.txt", tb_name.Text)
                f_zip(temp, desktop & "\" & tb_name.Text & ".zip")
                ' temp is cleared once the desktop archive has been created, leaving no staged
                ' copies behind.
                f_cleantemp()
                pb_man.Value = 100
                MsgBox("Package is created, it is located on your desktop.")
                fm_main.Enabled = True
                ' Mono ignores Close on a disabled form.
                Me.Enabled = True
                Me.Close()
            Else
                ' When the name contains invalid characters, the form is only re-enabled with no
                ' message shown. The staged files remain in temp until the next install or Load
                ' clears them.
                Me.Enabled = True
            End If
        End If

    End Sub

    Private Sub bt_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        ' Closing the form goes through FormClosing, which is where fm_main is re-enabled.
        bt_install.Enabled = True
        Me.Close()
    End Sub
End Class
