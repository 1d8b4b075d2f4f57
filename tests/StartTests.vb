''' <summary>
''' Checks what the tool does the first time its main form starts, using paths and a message log
''' supplied by Harness. One test starts against a complete game folder and checks the tool's files,
''' the copy into core and the form's state. The other removes the game's jar, records any exception
''' raised on the UI thread, and checks that startup ends with an exit warning, a hidden form and no
''' saved game location.
''' </summary>
Public Class StartTests
    Inherits Harness

    <Fact>
    Public Sub FirstStartLaysOutTheToolAndCopiesTheGameIntoCore()
        Dim main As fm_main = StartMain()

        Assert.Equal("this is a mod set file", File.ReadAllText(sets & "\default.txt"))
        Assert.Equal("default", File.ReadAllText(currentset))
        Assert.Equal("False", File.ReadAllText(saveonexit))
        Assert.Equal(game, File.ReadAllText(minelocate))
        Assert.True(File.Exists(library & "\7z.exe"))
        ' Each help document only has to begin with the RTF header.
        For Each document As String In {"howtoaddmods.rtf", "howhowbackup.rtf", "howtoresetsource.rtf"}
            Assert.StartsWith("{\rtf1", File.ReadAllText(docs & "\" & document))
        Next
        Assert.True(File.Exists(core & "\bin\minecraft.jar"))
        Assert.True(File.Exists(core & "\options.txt"))
        ' The copy into core must leave out these three folders.
        Assert.False(Directory.Exists(core & "\saves"))
        Assert.False(Directory.Exists(core & "\stats"))
        Assert.False(Directory.Exists(core & "\texturepacks"))
        Assert.Equal("default", main.lb_modset.SelectedItem)
        Assert.Equal("default", main.l_cset.Text)
        ' First start should show exactly one message.
        Assert.Single(messages)
        Assert.StartsWith("MineMod Omni-Tool Reborn", main.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub FirstStartWithoutAGameFolderClosesWhenThePickIsCancelled()
        File.Delete(game & "\bin\minecraft.jar")
        Dim thrown As New List(Of Exception)
        ' Catches exceptions on the UI thread so that closing during startup can be shown not to
        ' throw.
        Dim record As Threading.ThreadExceptionEventHandler = Sub(sender, e) thrown.Add(e.Exception)
        AddHandler Application.ThreadException, record

        Dim main As fm_main = StartMain()

        ' Application.ThreadException is shared, so the handler is removed before any assert can
        ' fail.
        RemoveHandler Application.ThreadException, record
        Assert.Empty(thrown)
        Assert.Equal("You must select a copy of .minecraft, the program will now exit automatically to prevent damage.", messages.Last())
        Assert.False(main.Visible)
        ' Cancelling the pick must leave no game location saved.
        Assert.False(File.Exists(minelocate))
    End Sub
End Class
