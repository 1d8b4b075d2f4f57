''' <summary>
''' Collects file paths dropped onto the list box and, on confirmation, copies them into one of six
''' shared lists chosen by mantype. Load disables fm_addmanual and FormClosing re-enables it, so
''' every way out gives control back to that form: add, cancel, or the window's own close button.
''' Nothing is written to the shared lists until bt_add is pressed.
''' </summary>
Public Class fm_addmanual_items
    Private Sub lb_files_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lb_files.DragEnter
        ' Only file drops get an effect. For any other data the effect stays None, so DragDrop is
        ' not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub lb_files_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lb_files.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            ' Each dropped path is appended as it is, with no check for duplicates or folders, so
            ' dropping the same file twice lists it twice.
            For i As Integer = 0 To files.Length - 1

                lb_files.Items.Add(files(i))

            Next
        End If
    End Sub

    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        ' This empties the whole list, not just the selected entry.
        lb_files.Items.Clear()
    End Sub

    Private Sub bt_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        lb_files.Items.Clear()
        Me.Close()
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        Dim count As Integer = lb_files.Items.Count
        Dim i As Integer
        ' mantype picks the target: 1 manjar, 2 manmain, 3 manbin, 4 manresources, 5 mantexture, 6
        ' manmods. The target is cleared first, so the list box replaces its old contents, and an
        ' empty list box leaves it empty.
        Select Case mantype
            Case 1
                manjar.Clear()
                For i = 0 To count - 1
                    manjar.Add(lb_files.Items(i))
                Next
            Case 2
                manmain.Clear()
                For i = 0 To count - 1
                    manmain.Add(lb_files.Items(i))
                Next
            Case 3
                manbin.Clear()
                For i = 0 To count - 1
                    manbin.Add(lb_files.Items(i))
                Next
            Case 4
                manresources.Clear()
                For i = 0 To count - 1
                    manresources.Add(lb_files.Items(i))
                Next
            Case 5
                mantexture.Clear()
                For i = 0 To count - 1
                    mantexture.Add(lb_files.Items(i))
                Next
            Case 6
                manmods.Clear()
                For i = 0 To count - 1
                    manmods.Add(lb_files.Items(i))
                Next
            ' Any other mantype leaves all six lists untouched, but the form still closes below.
            Case Else
                MsgBox("Manual folder id error: maininstall value incorrect")
        End Select

        Me.Close()
    End Sub

    Private Sub fm_addmanual_items_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fm_addmanual.Enabled = True
    End Sub

    Private Sub fm_addmanual_items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        fm_addmanual.Enabled = False
    End Sub
End Class
