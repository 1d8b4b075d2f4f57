' Lets the user name a backup and creates it as a .zip in the backups folder from the minemain
' folder. While this form is open fm_main is disabled, and closing re-enables it. After the
' archive is written, the backup list is refreshed and the form closes.
Imports System.IO

Public Class fm_createbackup

    Private Sub fm_createbackup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        fm_main.Enabled = True
    End Sub

    Private Sub fm_createbackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fm_main.Enabled = False
    End Sub

    Private Sub bt_create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_create.Click
        Dim invalidch As Integer
        ' An empty name or an existing "<name>.zip" in backups is rejected first. Only then is the
        ' name checked for characters that are not allowed in file names.
        If IO.File.Exists(backups & "\" & tb_name.Text & ".zip") = True Or tb_name.TextLength < 1 Then
            MsgBox("存档名称己存在或者存在无效字符")
        Else
            ' invalidch counts how many distinct invalid file-name characters the name contains.
            ' For example, "a:b" contains ':' and gives 1, so no archive is made.
            For i = 0 To IO.Path.GetInvalidFileNameChars().Length - 1
                If tb_name.Text.Contains(IO.Path.GetInvalidFileNameChars()(i)) Then
                    invalidch += 1
                End If
            Next
            If invalidch = 0 Then
                bt_create.Enabled = False
                f_zip(minemain, backups & "\" & tb_name.Text & ".zip")
                f_updatebackups()
                bt_create.Enabled = True
                Me.Close()
            Else
                MsgBox("the name has invalid charachers(mostly symbols), please rename it")
            End If
        End If
    End Sub
End Class
