''' <summary>
''' When the form opens, it loads the file at the shared path pickedhelp into the text box.
''' </summary>
Public Class fm_helpviewer

    Private Sub fm_helpviewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.LoadFile(pickedhelp)
    End Sub
End Class
