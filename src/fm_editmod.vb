''' <summary>
''' Renames the mod folder selecteditem under mods to the name in tb_name and updates row selectedid
''' of fm_main.lv_mods. It then rewrites that name in every set file and calls f_updatetextfileedit.
''' fm_main is disabled from load until this form closes.
''' </summary>
Public Class fm_editmod

    Private Sub bt_done_Click(sender As System.Object, e As System.EventArgs) Handles bt_done.Click
        ' A name that already names a mod folder, or an empty name, is refused.
        If IO.Directory.Exists(mods & "\" & tb_name.Text) Or tb_name.TextLength < 1 Then
            MsgBox("The mod you are trying to rename to either already exists or you didnt fill in a name for the mod.")
        Else
            Dim fail As Integer
            For i As Integer = 0 To IO.Path.GetInvalidFileNameChars.Length - 1
                If tb_name.Text.Contains(IO.Path.GetInvalidFileNameChars(i)) Then
                    fail += 1
                End If
            Next
            If fail = 0 Then
                ' RenameDirectory takes a bare new name, not a path, which is why the character
                ' check above has to pass first.
                My.Computer.FileSystem.RenameDirectory(mods & "\" & selecteditem, tb_name.Text)
                ' Only the row text changes here; selecteditem still holds the old name, and the
                ' loop below relies on that.
                fm_main.lv_mods.Items(selectedid).Text = tb_name.Text
                ' Every set file holds the same mods in the same order, so the name changes in
                ' each, keeping its place and state, written like the others with no newline at
                ' the end.
                For Each setfile As String In IO.Directory.GetFiles(sets)
                    Dim mylines() As String = IO.File.ReadAllLines(setfile)
                    ' Starting at 1 with Step 2 visits only the odd-indexed lines. For example, in
                    ' {s0, modA, s1, modB}, only modA and modB are compared.
                    For tmp As Integer = 1 To mylines.Length - 1 Step 2
                        If mylines(tmp) = selecteditem Then mylines(tmp) = tb_name.Text
                    Next
                    IO.File.WriteAllText(setfile, String.Join(Environment.NewLine, mylines))
                Next
                f_updatetextfileedit()
                Close()
            Else
                MsgBox("Please do not use invalid characters to name the mod")
            End If
        End If
    End Sub

    Private Sub fm_editmod_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fm_main.Enabled = True
    End Sub

    Private Sub fm_editmod_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        fm_main.Enabled = False
        l_modname.Text = selecteditem
    End Sub

    Private Sub bt_cancel_Click(sender As System.Object, e As System.EventArgs) Handles bt_cancel.Click
        Me.Close()
    End Sub
End Class
