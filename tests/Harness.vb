<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of every test class: a clean tool folder, a stand-in game folder in %appdata%\.minecraft
''' (bin\minecraft.jar, options.txt, saves, stats, texturepacks) and a timer that answers the
''' message boxes the program shows, recording their texts.
''' </summary>
Public MustInherit Class Harness
    Implements IDisposable

    Protected ReadOnly game As String = appdata & "\.minecraft"
    Protected ReadOnly messages As New List(Of String)
    ''' <summary>Answers for the next message boxes; with none queued, the first button (OK or Yes).</summary>
    Protected ReadOnly answers As New Queue(Of DialogResult)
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

    ''' <summary>A zip holding the given entries, each with its own name as content.</summary>
    Protected Shared Sub MakeZip(ByVal zip As String, ByVal ParamArray entries() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(zip))
        Using archive As Compression.ZipArchive = Compression.ZipFile.Open(zip, Compression.ZipArchiveMode.Create)
            For Each entry As String In entries
                Using writer As New StreamWriter(archive.CreateEntry(entry).Open())
                    writer.Write(entry)
                End Using
            Next
        End Using
    End Sub

    Protected Shared Function ZipEntries(ByVal zip As String) As List(Of String)
        Using archive As Compression.ZipArchive = Compression.ZipFile.OpenRead(zip)
            Return archive.Entries.Select(Function(entry) entry.FullName).ToList()
        End Using
    End Function

    ''' <summary>Starts the program's main form as the program does, its first-run boxes answered.</summary>
    Protected Function StartMain() As fm_main
        My.Forms.fm_main.Show()
        Return My.Forms.fm_main
    End Function

    ''' <summary>Raises a control's Click, as a click of the user does.</summary>
    Protected Shared Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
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
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Stop()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
            open.Dispose()
        Next
    End Sub
End Class
