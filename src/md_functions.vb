' Provides copy, move and delete helpers that swallow their errors, 7z calls that pack and unpack
' a jar, and routines that keep mod set text files in step with the list views on fm_main. Set
' files share one layout: a header line, then a name line and an "enabled" or "disabled" line for
' each mod. Folder paths such as temp, sets, mods and minemain, and the nochanges counter, are
' module-level state that these routines read and change. f_install runs the helpers in a fixed
' order: clear temp, save options, strip the game folder, copy the base files, unpack the jar, lay
' each enabled mod over it, restore options, then repack.
Imports System.IO
Imports System.Collections.Specialized

Module md_functions
    ''' <summary>
    ''' Returns False when a file or folder could not be copied.
    ''' </summary>
    Public Function f_xcopy(ByVal source As String, ByVal output As String) As Boolean
        ' The result starts True and is only ever lowered. A source that can't be listed lands in
        ' the outer Catch and returns False with nothing copied. A failure on one item lands in
        ' the inner Catch, so later items are still copied.
        f_xcopy = True
        Try
            Dim mysource As New DirectoryInfo(source)
            Dim myitem As FileSystemInfo
            Dim mydestination As String
            If Directory.Exists(output) = False Then
                Directory.CreateDirectory(output)
            End If
            ' Recurses into subfolders and overwrites existing files; a file that can't be copied
            ' is passed over and the rest are still copied.
            For Each myitem In mysource.GetFileSystemInfos
                mydestination = Path.Combine(output, myitem.Name)
                Try
                    If TypeOf myitem Is FileInfo Then
                        File.Copy(myitem.FullName, mydestination, True)
                    ElseIf f_xcopy(myitem.FullName, mydestination) = False Then
                        f_xcopy = False
                    End If
                Catch ex As Exception : f_xcopy = False : End Try
            Next
        Catch ex As Exception : f_xcopy = False : End Try
    End Function

    ''' <summary>
    ''' Copies one file into the folder output under its own name, creating the folder first and
    ''' overwriting any file already there. A missing source or any error is ignored without notice.
    ''' </summary>
    Public Sub f_copy(ByVal source As String, ByVal output As String)
        Try
            If File.Exists(source) Then
                If Directory.Exists(output) = False Then
                    Directory.CreateDirectory(output)
                End If
                File.Copy(source, output & "\" & Path.GetFileName(source), True)
            End If
        Catch ex As Exception : End Try
    End Sub

    Public Sub f_move(ByVal source As String, ByVal output As String)
        Try
            If File.Exists(source) Then
                If Directory.Exists(output) = False Then
                    Directory.CreateDirectory(output)
                End If
                ' File.Move throws when the target already exists, so in that case the file is
                ' copied over the target and the source deleted instead, which leaves the same end
                ' state.
                If File.Exists(output & "\" & Path.GetFileName(source)) Then
                    File.Copy(source, output & "\" & Path.GetFileName(source), True)
                    f_del(source)
                Else
                    File.Move(source, output & "\" & Path.GetFileName(source))
                End If
            End If
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Deletes one file if it is present. A failure, such as a locked file, is ignored, so callers
    ''' can't tell whether the file went.
    ''' </summary>
    Public Sub f_del(ByVal source As String)
        Try
            If File.Exists(source) Then
                File.Delete(source)
            End If
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Deletes a folder with everything in it. Errors are swallowed, so the folder may be left
    ''' partly deleted.
    ''' </summary>
    Public Sub f_rd(ByVal source As String)
        Try
            If Directory.Exists(source) Then
                Directory.Delete(source, True)
            End If
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Deletes only the files directly inside source and leaves subfolders and their contents
    ''' alone. A missing or empty folder returns at once.
    ''' </summary>
    Public Sub f_purge(ByVal source As String)
        Try
            Dim tmp As Integer
            Dim fl As StringCollection
            If Directory.Exists(source) Then
            Else
                Exit Sub
            End If
            If Directory.GetFiles(source).GetLength(0) > 0 Then
            Else
                Exit Sub
            End If
            fl = New StringCollection
            ' The file list is taken once before any deletion, so the loop walks a fixed snapshot.
            fl.AddRange(Directory.GetFiles(source))
            For tmp = 0 To fl.Count - 1
                f_del(fl(tmp))
            Next
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Empties temp by removing and recreating it. When temp doesn't exist it stays missing rather
    ''' than being created.
    ''' </summary>
    Public Sub f_cleantemp()
        Try
            If Directory.Exists(temp) Then
                f_rd(temp)
                Directory.CreateDirectory(temp)
            End If
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the archiver ran and exited with 0.
    ''' </summary>
    Public Function f_zip(ByVal source As String, ByVal output As String) As Boolean
        Try
            Dim myprocessinfo As ProcessStartInfo
            myprocessinfo = New ProcessStartInfo
            myprocessinfo.FileName = library & "\7z.exe"
            ' 7z "u" with -tzip adds or updates entries in a zip archive; -r takes in subfolders
            ' and -y answers yes to prompts. Each path is wrapped in quotes so that spaces
            ' survive.
            myprocessinfo.Arguments = "u -tzip " & """" & output & """ " & """" & source & "\*.*"" -r -y"
            myprocessinfo.WindowStyle = ProcessWindowStyle.Hidden
            Using myprocess As Process = Process.Start(myprocessinfo)
                ' The call blocks until the archiver exits. If the process can't be started, the
                ' exception returns False.
                myprocess.WaitForExit()
                Return myprocess.ExitCode = 0
            End Using
        Catch ex As Exception : Return False : End Try
    End Function

    ''' <summary>
    ''' Returns True only when the archiver ran and exited with 0.
    ''' </summary>
    Public Function f_unzip(ByVal source As String, ByVal output As String) As Boolean
        Try
            Dim myprocessinfo As ProcessStartInfo
            myprocessinfo = New ProcessStartInfo
            myprocessinfo.FileName = library & "\7z.exe"
            ' "x" extracts with folder paths kept. The -o switch takes the target folder directly
            ' after it with no space, so the opening quote follows it at once.
            myprocessinfo.Arguments = "x " & """" & source & """ " & "-o" & """" & output & """ -r -y"
            myprocessinfo.WindowStyle = ProcessWindowStyle.Hidden
            Using myprocess As Process = Process.Start(myprocessinfo)
                myprocess.WaitForExit()
                Return myprocess.ExitCode = 0
            End Using
        Catch ex As Exception : Return False : End Try
    End Function

    ''' <summary>
    ''' Counts how often ch occurs in value; for "a.b.c" and "." it returns 2.
    ''' </summary>
    Public Function f_ccount(ByVal value As String, ByVal ch As Char) As Integer
        Dim cnt As Integer = 0
        For Each c As Char In value
            If c = ch Then
                cnt += 1
            End If
        Next
        Return cnt
    End Function

    Public Sub f_updatemodlist()
        Dim myarray() As String
        ' Reads the set file named after the current set label. A missing file throws here,
        ' because this routine has no Try.
        myarray = File.ReadAllLines(sets & "\" & fm_main.l_cset.Text & ".txt")
        ' A header plus N pairs makes 2N+1 lines, so (Length-1)/2 gives N; for example, 7 lines
        ' give 3 mods. The division is floating-point and is rounded when stored in the Integer.
        Dim count As Integer = (myarray.Length - 1) / 2
        Dim tmp As Integer
        fm_main.lv_mods.Clear()
        fm_main.lv_mods.Columns.Add("名称", 270)
        fm_main.lv_mods.Columns.Add("排序", 45)
        For tmp = 0 To count - 1
            fm_main.lv_mods.Items.Add(myarray(tmp * 2 + 1))
            fm_main.lv_mods.Items(tmp).SubItems.Add(tmp + 1)
            ' Any state other than exactly "enabled" leaves the mod unchecked.
            If myarray((tmp * 2) + 2) = "enabled" Then
                fm_main.lv_mods.Items(tmp).Checked = True
            Else
                fm_main.lv_mods.Items(tmp).Checked = False
            End If
        Next
        ' The set is rewritten from the whole list, as the last ItemChecked of the loop does on
        ' Windows; Mono raises ItemChecked only when Checked changes, not on Items.Add.
        f_updatetextfileedit()
    End Sub

    ''' <summary>
    ''' Appends the new mod to every set file, enabled in the current set and disabled in all the
    ''' others. Each call also raises the pending-change count shown on the apply button and the
    ''' label.
    ''' </summary>
    Public Sub f_updatetextfilesadd(ByVal modname As String)
        nochanges += 1
        fm_main.bt_apply.Text = "应用修改(" & nochanges & ")"
        fm_main.l_changecount.Text = nochanges
        Dim myarray() As String = Directory.GetFiles(sets)
        Dim cset As String = sets & "\" & fm_main.l_cset.Text & ".txt"
        Dim tmp As Integer
        For tmp = 1 To myarray.GetLength(0)
            If myarray(tmp - 1) = cset Then
                ' Each entry starts with a newline so that it begins on its own line after the
                ' file's last line.
                File.AppendAllText(myarray(tmp - 1), Environment.NewLine & modname & Environment.NewLine & "enabled")
            Else
                File.AppendAllText(myarray(tmp - 1), Environment.NewLine & modname & Environment.NewLine & "disabled")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rewrites the current set from the list view in list order, saving checked items as enabled.
    ''' Writing the header first replaces the old content.
    ''' </summary>
    Public Sub f_updatetextfileedit()
        nochanges += 1
        fm_main.bt_apply.Text = "应用修改(" & nochanges & ")"
        fm_main.l_changecount.Text = nochanges
        Dim modscount As Integer = fm_main.lv_mods.Items.Count
        Dim cset As String = sets & "\" & fm_main.l_cset.Text & ".txt"
        File.WriteAllText(cset, "this is a mod set file")
        Dim tmp As Integer
        Dim mystatus As String
        For tmp = 1 To modscount
            If fm_main.lv_mods.Items(tmp - 1).Checked Then
                mystatus = "enabled"
            Else
                mystatus = "disabled"
            End If
            File.AppendAllText(cset, Environment.NewLine & fm_main.lv_mods.Items(tmp - 1).Text & Environment.NewLine & mystatus)
        Next
    End Sub

    ''' <summary>
    ''' Removes the named mod from every set file. Each file is reread, its header written back, and
    ''' every pair whose name doesn't match is appended again.
    ''' </summary>
    Public Sub f_updatetextfiledelete(ByVal deletedfile As String)
        nochanges += 1
        fm_main.bt_apply.Text = "应用修改(" & nochanges & ")"
        fm_main.l_changecount.Text = nochanges
        Dim myarray() As String = Directory.GetFiles(sets)
        Dim modscount As Integer = fm_main.lv_mods.Items.Count
        Dim tmp As Integer, tmp2 As Integer
        Dim mylines() As String
        For tmp = 1 To myarray.GetLength(0)
            mylines = File.ReadAllLines(myarray(tmp - 1))
            File.WriteAllText(myarray(tmp - 1), "this is a mod set file")
            For tmp2 = 1 To (mylines.GetLength(0) - 1) / 2
                If mylines((2 * tmp2) - 1) = deletedfile Then
                    Continue For
                End If
                File.AppendAllText(myarray(tmp - 1), Environment.NewLine & mylines((2 * tmp2) - 1) & Environment.NewLine & mylines(2 * tmp2))
            Next
        Next
    End Sub

    ''' <summary>
    ''' line is a zero-based index into the file's lines, so 0 removes the first line.
    ''' </summary>
    Public Sub f_deleteline(ByRef FileAddress As String, ByRef line As Int32)
        Dim sourceArray As New List(Of String)
        'Put the content of the FileAddress into the string array
        sourceArray.AddRange(File.ReadAllLines(FileAddress))
        'if the line is equal or greater than the list's count
        'don't remove the line, just exit sub()
        If line >= sourceArray.Count Then
            Exit Sub
        End If
        'Remove the specific line from the List
        sourceArray.RemoveAt(line)
        'write all the data to the file
        File.WriteAllLines(FileAddress, sourceArray.ToArray)
    End Sub

    ''' <summary>
    ''' Fills the set list with the name of each file in the sets folder, extension removed.
    ''' </summary>
    Public Sub f_updatesets()
        fm_main.lb_modset.Items.Clear()
        Dim myarray() As String = Directory.GetFiles(sets)
        Dim count As Integer = myarray.GetLength(0)
        Dim tmp As Integer
        For tmp = 1 To count
            fm_main.lb_modset.Items.Add(Path.GetFileNameWithoutExtension(myarray(tmp - 1)))
        Next
    End Sub

    ''' <summary>
    ''' Lists each backup with its creation time and its size in whole megabytes, rounded down.
    ''' </summary>
    Public Sub f_updatebackups()
        fm_main.lv_backups.Items.Clear()
        Dim myarray() As String = Directory.GetFiles(backups)
        Dim count As Integer = myarray.GetLength(0)
        Dim tmp As Integer
        If count > 0 Then
            For tmp = 1 To count
                fm_main.lv_backups.Items.Add(Path.GetFileNameWithoutExtension(myarray(tmp - 1)))
                fm_main.lv_backups.Items(tmp - 1).SubItems.Add(File.GetCreationTime(myarray(tmp - 1)))
                ' The whole file is read only to measure it; 3,000,000 bytes gives 2.86, floored
                ' to "2 MB".
                fm_main.lv_backups.Items(tmp - 1).SubItems.Add(Math.Floor(File.ReadAllBytes(myarray(tmp - 1)).Length / 1048576) & " MB")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns False, after saying so, when a file could not be copied or the archiver failed.
    ''' </summary>
    Public Function f_install() As Boolean
        Dim tmp1 As Integer, incbar As Integer
        Dim inst_source As String, inst_output As String
        Dim modname As String
        Dim modstatus As Boolean
        Dim main As String, bin As String, modfiles As String, rsc As String, jar As String, txp As String
        ' options.txt is saved to temp before the purge, which removes every top-level file in the
        ' game folder, and it is copied back near the end.
        f_cleantemp()
        If File.Exists(minemain & "\options.txt") Then
            f_copy(minemain & "\options.txt", temp)
        End If
        f_purge(minemain)
        Dim myarray As StringCollection
        myarray = New StringCollection
        myarray.AddRange(Directory.GetDirectories(minemain))
        For tmp1 = 0 To myarray.Count - 1
            ' Stats, saves and texture packs are kept; every other game subfolder is removed
            ' before the base files are copied back. Full paths are compared, as Mono lists
            ' "<minemain>/saves" where minesaves is "<minemain>\saves".
            Dim subfolder As String = Path.GetFullPath(myarray(tmp1))
            If subfolder = Path.GetFullPath(minestats) Or subfolder = Path.GetFullPath(minesaves) Or subfolder = Path.GetFullPath(texturepacks) Then
                Continue For
            End If
            f_rd(myarray(tmp1))
        Next
        ' The base files from core are copied back into the stripped folder. This result starts
        ' the done flag, which each later step can only lower.
        Dim done As Boolean = f_xcopy(core, minemain)
        inst_source = minemain & "\bin\mmmm_jar"
        inst_output = minemain & "\bin\minecraft.jar"
        ' The archive is unpacked into a staging folder and then deleted, so f_zip builds a new
        ' archive rather than updating the old one. An archive that can't be unpacked is kept.
        If f_unzip(inst_output, inst_source) Then
            f_del(inst_output)
        Else
            done = False
        End If
        ' The unpacked META-INF folder is removed, so it is absent from the rebuilt archive.
        If Directory.Exists(inst_source & "\META-INF") Then
            f_rd(inst_source & "\META-INF")
        End If
        Dim modscount As Integer = fm_main.lv_mods.Items.Count
        For tmp1 = 1 To modscount
            ' The bar rises by 100/modscount per mod from its current value, rounded when stored
            ' and capped at 100. With 3 mods and a start of 0 it shows 33, 66 and 99, then is set
            ' to 100 after the loop. Disabled mods advance it too.
            incbar = fm_main.pb_mod.Value + (1 / modscount) * 100
            If incbar > 100 Then
                fm_main.pb_mod.Value = 100
            Else
                fm_main.pb_mod.Value = incbar
            End If
            modname = fm_main.lv_mods.Items(tmp1 - 1).Text
            modstatus = fm_main.lv_mods.Items(tmp1 - 1).Checked
            ' Each enabled mod may hold up to six folders, each copied over its own target: jar
            ' goes into the staging folder and the rest into game folders. Folders that don't
            ' exist are skipped. Mods are applied in list order, so a later mod overwrites files
            ' laid down by an earlier one.
            If modstatus Then
                jar = mods & "\" & modname & "\jar"
                bin = mods & "\" & modname & "\bin"
                main = mods & "\" & modname & "\main"
                modfiles = mods & "\" & modname & "\mods"
                rsc = mods & "\" & modname & "\resources"
                txp = mods & "\" & modname & "\texturepacks"
                If Directory.Exists(jar) Then
                    ' The copy runs first and its result is joined to done with And, so a failed
                    ' copy lowers the flag without skipping later copies.
                    done = f_xcopy(jar, inst_source) And done
                End If
                If Directory.Exists(bin) Then
                    done = f_xcopy(bin, minebin) And done
                End If
                If Directory.Exists(main) Then
                    done = f_xcopy(main, minemain) And done
                End If
                If Directory.Exists(modfiles) Then
                    done = f_xcopy(modfiles, minemods) And done
                End If
                If Directory.Exists(rsc) Then
                    done = f_xcopy(rsc, mineresources) And done
                End If
                If Directory.Exists(txp) Then
                    done = f_xcopy(txp, texturepacks) And done
                End If
            End If
        Next
        If File.Exists(temp & "\options.txt") Then
            f_copy(temp & "\options.txt", minemain)
        End If
        ' The staging folder is removed only after the archiver has packed it.
        If f_zip(inst_source, inst_output) Then
            f_rd(inst_source)
        Else
            done = False
        End If
        fm_main.pb_mod.Value = 100
        ' On failure a message asks the user to close the game and try again, and the False return
        ' tells the caller as well.
        If done = False Then
            MsgBox("修改失败！有文件未能复制或打包，请确保你的Minecraft己经关闭后再试。")
        End If
        Return done
    End Function
End Module
