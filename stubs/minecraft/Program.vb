' Stand-in for the game and its launcher (minecraft.exe), which OmniTool starts from
' 运行Minecraft(正版). The game can't be had here. Started, this writes ModLoader.txt into the game
' folder the program looks for by default (%appdata%\.minecraft), listing the entries of
' bin\minecraft.jar and the files under mods, so that a run shows what Apply put in place.
Module Program
    Sub Main()
        Dim game As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ".minecraft")
        Dim log As New List(Of String)
        log.Add("bin/minecraft.jar:")
        Using jar As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(IO.Path.Combine(game, "bin", "minecraft.jar"))
            For Each entry As IO.Compression.ZipArchiveEntry In jar.Entries
                log.Add(entry.FullName)
            Next
        End Using
        log.Add("mods:")
        If IO.Directory.Exists(IO.Path.Combine(game, "mods")) Then
            For Each modfile As String In IO.Directory.GetFiles(IO.Path.Combine(game, "mods"), "*", IO.SearchOption.AllDirectories)
                log.Add(modfile.Substring(game.Length + 1))
            Next
        End If
        IO.File.WriteAllLines(IO.Path.Combine(game, "ModLoader.txt"), log)
    End Sub
End Module
