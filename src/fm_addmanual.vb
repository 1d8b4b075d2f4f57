' A dialog that gathers files and folders into six categories and installs them together as one
' new named folder under mods, adding it to the main window's mod list. Each category button
' records a number from 1 to 6 in the shared mantype and then shows fm_addmanual_items. The
' install handler reads six shared lists (manjar, manmain, manbin, manresources, mantexture and
' manmods). Load clears those lists and the temp folder, and it disables fm_main until this dialog
' closes. Install copies every listed path into a matching subfolder of temp, checks the name
' typed in tb_name, and then copies the whole of temp to mods\name.
Imports System.IO

Public Class fm_addmanual
    ''' <summary>
    ''' The six category buttons differ only in the number they set: 1 jar, 2 main, 3 bin, 4
    ''' resources, 5 texturepacks, 6 mods. mantype must be set before fm_addmanual_items is shown.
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

    ''' <summary>
    ''' Every way of closing passes through here, whether Cancel, a successful install, an empty
    ''' selection or the window's close box. This undoes the fm_main.Enabled = False set in Load.
    ''' </summary>
    Private Sub fm_addmanual_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fm_main.Enabled = True
    End Sub

    ''' <summary>
    ''' Clearing temp and all six lists on every Load means a reopened dialog starts empty, even
    ''' after a Cancel that left items behind.
    ''' </summary>
    Private Sub fm_addmanual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fm_main.Enabled = False
        '//////////////////////////////////////////////////////////////////////////[LIMPAR TEMP]//////////////////////////////////////////////////////////
        f_cleantemp()
        '/////////////////////////////////////////////////////////////////////////[LIMPAR LISTAS]////////////////////////////////////////////////////////
        manjar.Clear()
        manmain.Clear()
        manbin.Clear()
        manresources.Clear()
        mantexture.Clear()
        manmods.Clear()
    End Sub

    ''' <summary>
    ''' The install runs in a fixed order: stage into temp, validate the name, then copy temp to
    ''' mods\name and register the name in fm_main.lv_mods.
    ''' </summary>
    Private Sub bt_install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_install.Click
        Dim jarpath, mainpath, binpath, reccursospath, modspath, texturepackspath As String
        Dim i, contador As Integer
        '////////////////////////////////////////////////////////////////////////////////[COPIAR PARA TEMP]/////////////////////////////////
        If manjar.Count + manmain.Count + manbin.Count + manresources.Count + mantexture.Count + manmods.Count < 1 Then
            f_cleantemp()
            MsgBox("你没有选择任何东西，程序将不会作出任何改变")
            Me.Close()
            Exit Sub
        Else
            Me.Enabled = False
            ' Temp is cleared again before staging. Pressing Install a second time, after a
            ' rejected name, therefore restages from scratch instead of piling onto earlier
            ' copies.
            f_cleantemp()
            jarpath = temp & "\jar"
            mainpath = temp & "\main"
            binpath = temp & "\bin"
            reccursospath = temp & "\resources"
            texturepackspath = temp & "\texturepacks"
            modspath = temp & "\mods"
            ' All six subfolders are created even when their list is empty.
            Directory.CreateDirectory(jarpath)
            Directory.CreateDirectory(mainpath)
            Directory.CreateDirectory(binpath)
            Directory.CreateDirectory(reccursospath)
            Directory.CreateDirectory(texturepackspath)
            Directory.CreateDirectory(modspath)
            '///////////////////////////////////////////////////////////////////////////////////[manjar]/////////////////////////////////////
            If manjar.Count > 0 Then
                ' A listed folder is copied under its own name, so C:\x\assets lands in
                ' temp\jar\assets. A listed file is copied straight into temp\jar. A path that is
                ' neither is skipped without a message. The other five blocks below follow the
                ' same pattern.
                For i = 0 To manjar.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manjar.Item(i)) Then
                        Dim currentfolder As String
                        currentfolder = My.Computer.FileSystem.GetDirectoryInfo(manjar.Item(i)).Name
                        f_xcopy(manjar.Item(i), jarpath & "\" & currentfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manjar.Item(i)) Then
                        f_copy(manjar.Item(i), jarpath)
                    End If
                Next
            End If
            '/////////////////////////////////////////////////////////////////////////////////////[manmain]///////////////////////////////////
            If manmain.Count > 0 Then
                For i = 0 To manmain.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manmain.Item(i)) Then
                        Dim currentfolder As String
                        currentfolder = My.Computer.FileSystem.GetDirectoryInfo(manmain.Item(i)).Name
                        f_xcopy(manmain.Item(i), mainpath & "\" & currentfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manmain.Item(i)) Then
                        f_copy(manmain.Item(i), mainpath)
                    End If
                Next
            End If
            '////////////////////////////////////////////////////////////////////////////////////[manbin]/////////////////////////////////////
            If manbin.Count > 0 Then
                For i = 0 To manbin.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manbin.Item(i)) Then
                        Dim currentfolder As String
                        currentfolder = My.Computer.FileSystem.GetDirectoryInfo(manbin.Item(i)).Name
                        f_xcopy(manbin.Item(i), binpath & "\" & currentfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manbin.Item(i)) Then
                        f_copy(manbin.Item(i), binpath)
                    End If
                Next
            End If
            '////////////////////////////////////////////////////////////////////////////////////[manresources]///////////////////////////////
            If manresources.Count > 0 Then
                For i = 0 To manresources.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manresources.Item(i)) Then
                        Dim currentfolder As String
                        currentfolder = My.Computer.FileSystem.GetDirectoryInfo(manresources.Item(i)).Name
                        f_xcopy(manresources.Item(i), reccursospath & "\" & currentfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manresources.Item(i)) Then
                        f_copy(manresources.Item(i), reccursospath)
                    End If
                Next
            End If
            '/////////////////////////////////////////////////////////////////////////////////////[mantexture]///////////////////////////////
            If mantexture.Count > 0 Then
                For i = 0 To mantexture.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(mantexture.Item(i)) Then
                        Dim currentfolder As String
                        currentfolder = My.Computer.FileSystem.GetDirectoryInfo(mantexture.Item(i)).Name
                        f_xcopy(mantexture.Item(i), texturepackspath & "\" & currentfolder)
                    ElseIf My.Computer.FileSystem.FileExists(mantexture.Item(i)) Then
                        f_copy(mantexture.Item(i), texturepackspath)
                    End If
                Next
            End If
            '////////////////////////////////////////////////////////////////////////////////////[manmods]////////////////////////////////////
            If manmods.Count > 0 Then
                ' Folders and non-archive files in this list go to temp\mods. Archives are handled
                ' differently, as described below.
                For i = 0 To manmods.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(manmods.Item(i)) Then
                        Dim currentfolder As String
                        currentfolder = My.Computer.FileSystem.GetDirectoryInfo(manmods.Item(i)).Name
                        f_xcopy(manmods.Item(i), modspath & "\" & currentfolder)
                    ElseIf My.Computer.FileSystem.FileExists(manmods.Item(i)) Then
                        Dim fileext As String
                        fileext = LCase(Path.GetExtension(manmods.Item(i)))
                        ' Only these three extensions, in any case, are unpacked, and into the jar
                        ' staging folder rather than mods.
                        If fileext = ".zip" Or fileext = ".rar" Or fileext = ".7z" Then
                            f_unzip(manmods.Item(i), jarpath)
                        Else
                            f_copy(manmods.Item(i), modspath)
                        End If
                    End If
                Next
            End If
        End If
        '//////////////////////////////////////////////////////////////////////////////[validar debaixo do mods]//////////////////////////////////////////////
        If Directory.Exists(mods & "\" & tb_name.Text) Or tb_name.TextLength < 1 Then
            ' This check runs after staging. On rejection the staged files stay in temp and the
            ' dialog stays open, enabled again for another name.
            MsgBox("你试图安装的Mod己经存在，或者你没有填写Mod的名称")
            Me.Enabled = True
        Else
            ' GetInvalidFileNameChars also lists the folder separators, so the name stays one
            ' folder directly under mods.
            Dim InvalidChars() As Char = Path.GetInvalidFileNameChars
            ' contador counts how many of the invalid characters occur in the name. A name like
            ' "a:b" gives 1 and is refused, while "MyMod" gives 0 and is accepted.
            contador = 0
            For i = 0 To InvalidChars.Length - 1
                If tb_name.Text.Contains(InvalidChars(i)) Then
                    contador = contador + 1
                End If
            Next
            If contador = 0 Then
                ' The button stays disabled while the copy runs, so it cannot be pressed twice.
                bt_install.Enabled = False

                ' modname.txt is written inside temp so it is copied into the mod folder along
                ' with the staged files.
                File.WriteAllText(temp & "\modname.txt", tb_name.Text)
                ' The destination is built from the same name that was just checked, so it is one
                ' new folder directly under mods.
                f_xcopy(temp, mods & "\" & tb_name.Text)
                fm_main.lv_mods.Items.Add(tb_name.Text)
                f_updatetextfilesadd(tb_name.Text)
                ' The added subitem is the list's count after the new item was added. For example,
                ' with 3 mods already listed, the new row gets 4, its position in the list.
                fm_main.lv_mods.Items(fm_main.lv_mods.Items.Count - 1).SubItems.Add(fm_main.lv_mods.Items.Count)
                fm_main.lv_mods.Items(fm_main.lv_mods.Items.Count - 1).Checked = True
                ' Temp is emptied only after its contents have been copied into mods.
                f_cleantemp()
                pb_man.Value = 100
                MsgBox("Mod添加成功！")
                ' Mono ignores Close on a disabled form.
                Me.Enabled = True
                Me.Close()
                ' This runs after Close, so the button is already usable again the next time the
                ' dialog is shown.
                bt_install.Enabled = True
            Else
                MsgBox("Mod名称有无效字符！")
                Me.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves the lists and temp as they are. The next Load clears them, and FormClosing
    ''' re-enables fm_main.
    ''' </summary>
    Private Sub bt_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        bt_install.Enabled = True
        Me.Close()
    End Sub
End Class
