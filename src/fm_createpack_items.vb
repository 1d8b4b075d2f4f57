''' <summary>
''' Collects the paths of files dragged onto the list box and, on confirmation, copies them into
''' manjar, replacing what it held before. The copy happens only while mantype is 1; any other value
''' shows a message and stores nothing. Every way of closing the form re-enables fm_addmanual.
''' </summary>
Public Class fm_createpack_items
    Private Sub lb_files_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lb_files.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Setting an effect lets the drop be accepted; without it, DragDrop never fires for
            ' these files.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub lb_files_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lb_files.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim FileList() As String
            ' FileDrop yields one full path per dropped item, and duplicates are not checked, so
            ' dropping the same file twice lists it twice.
            FileList = e.Data.GetData(DataFormats.FileDrop)
            For i = 0 To FileList.Length - 1
                lb_files.Items.Add(FileList(i))
            Next i
        End If
    End Sub

    Private Sub bt_remove_Click(sender As System.Object, e As System.EventArgs) Handles bt_remove.Click
        ' This empties the whole list, not only a selected entry.
        lb_files.Items.Clear()
    End Sub

    Private Sub bt_cancel_Click(sender As System.Object, e As System.EventArgs) Handles bt_cancel.Click
        lb_files.Items.Clear()
        Close()
    End Sub

    Private Sub bt_add_Click(sender As System.Object, e As System.EventArgs) Handles bt_add.Click
        Dim n As Integer = lb_files.Items.Count
        Select Case mantype
            Case 1
                ' Clearing first makes manjar match the list exactly, so an empty list leaves
                ' manjar empty.
                manjar.Clear()
                For i = 0 To n - 1
                    manjar.Add(lb_files.Items.Item(i))
                Next i
            Case Else
                MsgBox("Manual folder id error: maininstall value incorrect")
        End Select
        Close()
    End Sub

    Private Sub fm_createpack_items_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fm_addmanual.Enabled = True
    End Sub
End Class
