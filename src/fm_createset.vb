''' <summary>
''' Copies the set file named by fm_main.l_cset to a new set file under sets, named after tb_name,
''' then refreshes the sets through f_updatesets. fm_main stays disabled while this form is open.
''' </summary>
Public Class fm_createset

    Private Sub fm_createset_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fm_main.Enabled = True
    End Sub

    Private Sub fm_createset_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        fm_main.Enabled = False
    End Sub

    Private Sub bt_create_Click(sender As System.Object, e As System.EventArgs) Handles bt_create.Click
        ' A taken or empty name is refused before any character check runs.
        If IO.File.Exists(sets & "\" & tb_name.Text & ".txt") Or tb_name.TextLength < 1 Then
            MsgBox("存档名称己存在或者存在无效字符")
        Else
            Dim fail As Integer
            ' Each invalid filename character found adds one to fail. For example, "a/b" contains
            ' '/', so fail becomes 1 and the copy is skipped.
            For i As Integer = 0 To IO.Path.GetInvalidFileNameChars.Length - 1
                If tb_name.Text.Contains(IO.Path.GetInvalidFileNameChars(i)) Then
                    fail += 1
                End If
            Next
            If fail = 0 Then
                System.IO.File.Copy(sets & "\" & fm_main.l_cset.Text & ".txt", sets & "\" & tb_name.Text & ".txt")
                f_updatesets()
                Close()
            Else
                MsgBox("the name has invalid charachers(mostly symbols), please rename it")
            End If
        End If
    End Sub
End Class
