''' <summary>
''' Renames a saved set. Loading disables the main form and shows selecteditem as the old name, the
''' change button checks the new name and moves sets\old.txt to sets\new.txt, and closing by any
''' route re-enables the main form.
''' </summary>
Public Class fm_editset

    Private Sub fm_editset_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        fm_main.Enabled = True
    End Sub

    Private Sub fm_editset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fm_main.Enabled = False 'disable main form

        l_oldname.Text = selecteditem
    End Sub

    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        ' This check runs before the character scan, so an empty box, or a new name of "a" while
        ' sets\a.txt already exists, only shows the message.
        If IO.File.Exists(sets & "\" & tb_name.Text & ".txt") Or tb_name.TextLength < 1 Then
            MsgBox("存档名称己存在或者存在无效字符")
        Else
            Dim tempinvalidcharchecker As Integer
            For i = 0 To System.IO.Path.GetInvalidFileNameChars().Length - 1
                If tb_name.Text.Contains(System.IO.Path.GetInvalidFileNameChars(i)) Then
                    tempinvalidcharchecker += 1
                End If
            Next

            If tempinvalidcharchecker = 0 Then
                ' The file is moved before f_updatesets runs, so the refreshed list already holds
                ' the new name.
                IO.File.Move(sets & "\" & l_oldname.Text & ".txt", sets & "\" & tb_name.Text & ".txt")

                f_updatesets()
                ' The renamed set was the selected, current one: selecting it again under its new
                ' name makes the current set follow, as deleting a set selects "default".
                fm_main.lb_modset.SelectedItem = tb_name.Text

                Me.Close()
            Else
                MsgBox("the name has invalid charachers(mostly symbols), please rename it")
            End If
        End If
    End Sub
End Class
