<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of every test class: a clean tool folder, a stand-in game folder in %appdata%\.minecraft
''' (bin\minecraft.jar, options.txt, saves, stats, texturepacks) and a timer that answers the
''' message boxes the program shows, recording their texts, and cancels its folder dialogs.
''' </summary>
Public MustInherit Class Harness
    Implements IDisposable

    Protected ReadOnly game As String = appdata & "\.minecraft"
    Protected ReadOnly messages As New List(Of String)
    ''' <summary>Answers for the next message boxes; with none queued, the first button (OK or Yes).</summary>
    Protected ReadOnly answers As New Queue(Of DialogResult)
    ''' <summary>Texts typed into the next input boxes, each then closed with OK.</summary>
    Protected ReadOnly inputs As New Queue(Of String)
    Private WithEvents closer As New Timer With {.Interval = 30}

    Protected Sub New()
        f_rd(root)
        f_rd(game)
        f_rd(desktop)
        Directory.CreateDirectory(desktop)
        Directory.CreateDirectory(game & "\saves\world")
        Directory.CreateDirectory(game & "\stats")
        Directory.CreateDirectory(game & "\texturepacks")
        File.WriteAllText(game & "\saves\world\level.dat", "level")
        File.WriteAllText(game & "\stats\stats.dat", "stats")
        File.WriteAllText(game & "\texturepacks\pack.zip", "pack")
        File.WriteAllText(game & "\options.txt", "options")
        MakeZip(game & "\bin\minecraft.jar", "net/Base.class", "META-INF/MANIFEST.MF")
        minemain = Nothing
        nochanges = 0
        closer.Start()
    End Sub

    ''' <summary>A zip of the given entries, "name" or "name|content"; content is the name where none is given.</summary>
    Protected Shared Function MakeZip(ByVal zip As String, ByVal ParamArray entries() As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(zip))
        Using archive As Compression.ZipArchive = Compression.ZipFile.Open(zip, Compression.ZipArchiveMode.Create)
            For Each entry As String In entries
                Using writer As New StreamWriter(archive.CreateEntry(entry.Split("|"c)(0)).Open())
                    writer.Write(entry.Split("|"c).Last())
                End Using
            Next
        End Using
        Return zip
    End Function

    ''' <summary>Each file entry of a zip with its content, "name|content".</summary>
    Protected Shared Function ZipContents(ByVal zip As String) As List(Of String)
        Using archive As Compression.ZipArchive = Compression.ZipFile.OpenRead(zip)
            Return archive.Entries.Where(Function(entry) Not entry.FullName.EndsWith("/")).Select(Function(entry) entry.FullName & "|" & New StreamReader(entry.Open()).ReadToEnd()).ToList()
        End Using
    End Function

    ''' <summary>A set file holding the given name/status pairs.</summary>
    Protected Shared Sub WriteSet(ByVal name As String, ByVal ParamArray pairs() As String)
        File.WriteAllLines(sets & "\" & name & ".txt", {"this is a mod set file"}.Concat(pairs))
    End Sub

    Protected Shared Function ReadSet(ByVal name As String) As String()
        Return File.ReadAllLines(sets & "\" & name & ".txt").Skip(1).ToArray()
    End Function

    ''' <summary>Mods stored under mods, each with jar\net\&lt;name&gt;.class.</summary>
    Protected Shared Sub StoreMods(ByVal ParamArray names() As String)
        For Each name As String In names
            Directory.CreateDirectory(mods & "\" & name & "\jar\net")
            File.WriteAllText(mods & "\" & name & "\jar\net\" & name & ".class", name)
        Next
    End Sub

    ''' <summary>Starts the program's main form as the program does, its first-run boxes answered.</summary>
    Protected Function StartMain() As fm_main
        My.Forms.fm_main.Show()
        Return My.Forms.fm_main
    End Function

    ''' <summary>Shows a set as a pick in the list does.</summary>
    Protected Shared Sub ShowSet(ByVal main As fm_main, ByVal name As String)
        f_updatesets()
        main.lb_modset.SelectedItem = name
    End Sub

    ''' <summary>Raises a control's Click, as a click of the user does.</summary>
    Protected Shared Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Picks files for one location: its button, the files dropped onto the items window, Add.</summary>
    Protected Shared Sub PickFiles(ByVal location As Button, ByVal ParamArray paths() As String)
        Click(location)
        DropFiles(My.Forms.fm_addmanual_items.lb_files, paths)
        Click(My.Forms.fm_addmanual_items.bt_add)
    End Sub

    ''' <summary>Drops files from the file manager onto a control.</summary>
    Protected Shared Sub DropFiles(ByVal control As Control, ByVal ParamArray paths() As String)
        Raise(control, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
    End Sub

    Protected Shared Sub Raise(ByVal control As Control, ByVal handler As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    Private Sub closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles closer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                Dim buttons As MessageBoxButtons = CType(box.GetType().GetField("msgbox_buttons", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box), MessageBoxButtons)
                If answers.Count > 0 Then
                    box.DialogResult = answers.Dequeue()
                ElseIf buttons = MessageBoxButtons.YesNo Then
                    box.DialogResult = DialogResult.Yes
                Else
                    box.DialogResult = DialogResult.OK
                End If
            ElseIf box.GetType() Is GetType(Form) AndAlso box.Modal AndAlso inputs.Count > 0 Then
                box.Controls.OfType(Of TextBox)().Single().Text = inputs.Dequeue()
                box.DialogResult = DialogResult.OK
            ElseIf box.GetType().Name = "DialogForm" AndAlso box.Visible Then
                box.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Stop()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
            open.Dispose()
        Next
        ' A main form closed in its Load was never shown, so it is not among the open forms.
        My.Forms.fm_main = Nothing
    End Sub
End Class
