''' <summary>
''' Installs a zipped mod package chosen elsewhere as packpath. On load the archive is extracted
''' into the shared temp folder, and its modname.txt fills the name box. The install button checks
''' the name and copies temp into a folder of that name under mods. It then adds a checked row to
''' fm_main's mod list. fm_main stays disabled while this form is open.
''' </summary>
Public Class fm_add_package
    Private Sub fm_add_package_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        fm_main.Enabled = True
    End Sub
    Private Sub fm_add_package_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IO.File.Exists(packpath) Then
            fm_main.Enabled = False
            l_selected.Text = packpath
            f_cleantemp()
            f_unzip(packpath, temp)
            ' A package counts as valid only if modname.txt sits at the root of the extracted
            ' files.
            If IO.File.Exists(temp & "\modname.txt") Then
                tb_name.Text = IO.File.ReadAllText(temp & "\modname.txt")
            Else
                MsgBox("所选择的文件不是一个有效的自动安装包")
                f_cleantemp()
                Me.Close()
            End If
        Else
            MsgBox("所选择的文件不存在")
            f_cleantemp()
            Me.Close()
        End If
    End Sub

    Private Sub bt_install_Click(sender As Object, e As EventArgs) Handles bt_install.Click
        Dim Count As Integer
        ' Rejects an empty name or one whose folder already exists under mods.
        If (IO.Directory.Exists(mods & "\" & tb_name.Text)) Or (tb_name.TextLength < 1) Then
            MsgBox("你试图安装的Mod己经存在，或者你没有填写Mod的名称")
            Return
        Else

            ' Count tallies invalid file-name characters, and any nonzero total blocks the
            ' install.
            For i = 0 To IO.Path.GetInvalidFileNameChars().Length - 1
                If tb_name.Text.Contains(IO.Path.GetInvalidFileNameChars()(i)) Then
                    Count += 1
                End If
            Next

            ' A name like ".." has no invalid characters but resolves to the parent of mods, so it
            ' fails this check.
            If Count = 0 AndAlso Not f_isdirectchild(tb_name.Text) Then
                Count += 1
            End If

            If Count = 0 Then
                bt_install.Enabled = False
                ' Writes the final name back into modname.txt so the copied folder carries the
                ' name it was installed under.
                IO.File.WriteAllText(temp & "\modname.txt", tb_name.Text)
                f_xcopy(temp, mods & "\" & tb_name.Text)
                fm_main.lv_mods.Items.Add(tb_name.Text)
                f_updatetextfilesadd(tb_name.Text)
                ' The new row is last; its subitem holds its 1-based position, so a third row gets
                ' "3".
                fm_main.lv_mods.Items.Item(fm_main.lv_mods.Items.Count - 1).SubItems.Add(CStr(fm_main.lv_mods.Items.Count))
                fm_main.lv_mods.Items.Item(fm_main.lv_mods.Items.Count - 1).Checked = True
                f_cleantemp()
                pb_addpack.Value = 100
                MsgBox("Mod添加成功！")
                bt_install.Enabled = True
                Me.Close()
            Else
                MsgBox("名称存在无效字符(mostly symbols)，请重试！")
                Exit Sub
            End If


        End If
    End Sub

    Private Function f_isdirectchild(ByVal name As String) As Boolean
        ' Trailing separators are trimmed so the result matches GetDirectoryName output, which has
        ' none.
        Dim basePath As String = IO.Path.GetFullPath(mods & "\").TrimEnd("\"c, "/"c)
        Dim target As String = IO.Path.GetFullPath(mods & "\" & name)
        Dim parent As String = IO.Path.GetDirectoryName(target)
        Return parent IsNot Nothing AndAlso String.Equals(parent.TrimEnd("\"c), basePath, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
