' Sorts the contents of a chosen archive into a new mod folder. Load checks that the path in
' smartmod exists, disables fm_main, calls f_cleantemp and passes the file to f_unzip with
' temp\input as the target. The install button then walks every file under input and files each
' one by extension into temp\output\jar, main, bin or resources. It then writes the mod name,
' copies output to mods\<name> and adds the mod to fm_main's list. FormClosing re-enables fm_main,
' and the install step relies on Load having filled temp\input first.
Imports System.IO


Public Class fm_addsmart

    Private Sub fm_addsmart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fm_main.Enabled = True
    End Sub

    Private Sub fm_addsmart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' fm_main is disabled only on this branch. temp is cleared before unpacking so that files
        ' left from an earlier run do not end up in input.
        If File.Exists(smartmod) Then
            fm_main.Enabled = False
            l_selected.Text = smartmod
            Call f_cleantemp()
            Call f_unzip(smartmod, temp & "\" & "input")
        Else
            MsgBox("Selected file does not exist")
            Call f_cleantemp()
            Me.Close()
        End If
    End Sub

    Private Sub bt_install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_install.Click
        ' A name is rejected if it is empty or if a folder with that name already exists under
        ' mods.
        If Directory.Exists(mods & "\" & tb_name.Text) Or tb_name.TextLength < 1 Then
            MsgBox("The mod you are trying to install either already exists or you didnt fill in a name for the mod.")
        Else

            ' This counts how many invalid file-name characters the name has. Zero means the
            ' name is accepted.
            Dim invalidch As Integer
            For i As Integer = 0 To Path.GetInvalidFileNameChars().Length - 1
                If tb_name.Text.Contains(Path.GetInvalidFileNameChars()(i)) Then invalidch += 1
            Next
            If invalidch = 0 Then
                Dim files() As String
                files = Directory.GetFiles(temp & "\input", "*.*", SearchOption.AllDirectories)
                ' Mono gives "<temp>\input/sub/a.class"; the parsing below reads "\" after input.
                For i As Integer = 0 To files.Length - 1
                    files(i) = temp & "\input" & files(i).Substring((temp & "\input").Length).Replace("/", "\")
                Next
                Dim currentFile As String
                Dim type As Integer
                ' Files are handled in the order GetFiles returned them. Some later steps move or
                ' remove whole folders, so entries in this snapshot may already be gone, and the
                ' File.Exists check skips them.
                For Each currentFile In files
                    If File.Exists(currentFile) Then
                        type = 6
                        ' Extensions are compared in lower case, so ".ZIP" counts as ".zip". Any
                        ' other extension stays type 6, is left in input and is not copied.
                        If LCase(Path.GetExtension(currentFile)) = ".zip" Then
                            type = 0
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".rar" Then
                            type = 0
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".7z" Then
                            type = 0
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".properties" Then
                            type = 1
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".jar" Then
                            type = 2
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".class" Then
                            type = 3
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".ogg" Then
                            type = 4
                        ElseIf LCase(Path.GetExtension(currentFile)) = ".txt" Then
                            type = 5
                        End If
                        ' Archives (type 0) are unpacked into output\jar and then deleted.
                        ' .properties and .txt files go to output\main, and .jar files go to
                        ' output\bin.
                        Select Case type
                            Case 0
                                Call f_unzip(currentFile, temp & "\" & "output" & "\" & "jar")
                                Call f_del(currentFile)
                            Case 1
                                Call f_move(currentFile, temp & "\" & "output" & "\" & "main")
                            Case 2
                                Call f_move(currentFile, temp & "\" & "output" & "\" & "bin")
                            Case 3
                                ' The part of the path before the last backslash decides the case.
                                ' A .class file lying directly in input sends all of input to
                                ' output\jar and removes input, so every remaining entry then
                                ' fails the File.Exists check.
                                If currentFile.Substring(0, currentFile.LastIndexOf("\")) = temp & "\" & "input" Then
                                    Call f_xcopy(temp & "\" & "input", temp & "\" & "output" & "\" & "jar")
                                    Call f_rd(temp & "\" & "input")
                                Else


                                    ' Otherwise the path is cut back to the first folder below
                                    ' input. Example: temp\input\mod\com\a.class gives
                                    ' input\mod\com\a.class, which has three backslashes. Two
                                    ' trims leave input\mod, and that whole folder is copied to
                                    ' output\jar and then removed.
                                    Dim topfolder As String = currentFile.Substring(currentFile.LastIndexOf("input\"), currentFile.Length - currentFile.LastIndexOf("input\"))
                                    Dim backslashes As Integer = f_ccount(topfolder, "\"c)
                                    For x As Integer = 1 To backslashes - 1
                                        topfolder = topfolder.Substring(0, topfolder.LastIndexOf("\"))
                                    Next
                                    MsgBox(topfolder)
                                    Call f_xcopy(temp & "\" & topfolder, temp & "\" & "output" & "\" & "jar")
                                    Call f_rd(temp & "\" & topfolder)
                                End If
                            Case 4
                                ' .ogg files follow the same rule as .class files, but the folder
                                ' goes to output\resources.
                                If currentFile.Substring(0, currentFile.LastIndexOf("\")) = temp & "\" & "input" Then
                                    Call f_xcopy(temp & "\" & "input", temp & "\" & "output" & "\" & "resources")
                                    Call f_rd(temp & "\" & "input")
                                Else
                                    Dim topfolder As String = currentFile.Substring(currentFile.LastIndexOf("input\"), currentFile.Length - currentFile.LastIndexOf("input\"))
                                    Dim backslashes As Integer = f_ccount(topfolder, "\"c)
                                    For x As Integer = 1 To backslashes - 1
                                        topfolder = topfolder.Substring(0, topfolder.LastIndexOf("\"))
                                    Next
                                    Call f_xcopy(temp & "\" & topfolder, temp & "\" & "output" & "\" & "resources")
                                    Call f_rd(temp & "\" & topfolder)
                                End If

                            Case 5
                                Call f_move(currentFile, temp & "\" & "output" & "\" & "main")
                            Case Else

                        End Select

                    End If
                Next

                ' modname.txt is written into output before the copy, so it ends up inside the new
                ' mod folder.
                File.WriteAllText(temp & "\" & "output" & "\" & "modname.txt", tb_name.Text)
                Call f_xcopy(temp & "\" & "output", mods & "\" & tb_name.Text)
                fm_main.lv_mods.Items.Add(tb_name.Text)
                Call f_updatetextfilesadd(tb_name.Text)
                ' The new row is the last item, so Count - 1 addresses it. Its subitem is the
                ' count after adding, which is its 1-based position: with three mods already
                ' listed, the new one gets 4.
                fm_main.lv_mods.Items(fm_main.lv_mods.Items.Count - 1).SubItems.Add(fm_main.lv_mods.Items.Count)
                fm_main.lv_mods.Items(fm_main.lv_mods.Items.Count - 1).Checked = True
                ' temp is cleared only after the copy to mods has finished. The progress bar goes
                ' straight to 100 with no intermediate steps.
                Call f_cleantemp()
                pb_smart.Value = 100
                MsgBox("Mod addition is completed.")
                Me.Close()
            Else
                MsgBox("the name has invalid charachers(mostly symbols), please rename it")
            End If
        End If
    End Sub
End Class
