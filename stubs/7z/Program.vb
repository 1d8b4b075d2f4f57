' Stand-in for 7-Zip's Windows console (7z.exe), which OmniTool writes into library\ and runs from
' f_zip and f_unzip. It takes the two forms those pass,
'   x "<archive>" -o"<folder>" -r -y      and      u -tzip "<archive>" "<folder>\*.*" -r -y
' turns their paths into this machine's form and hands the work on to Debian's 7z (p7zip-full).
' Its exit code is 7z's.
Module Program
    Function Main(ByVal args() As String) As Integer
        Dim info As New ProcessStartInfo("7z")
        info.UseShellExecute = False
        Dim given As New List(Of String)
        For Each arg As String In args
            given.Add(arg.Replace("\", "/"))
        Next
        If given.Count > 3 AndAlso given(0) = "u" Then
            ' Debian's 7z keeps only names with a dot for "*.*" and stores the folder's prefix, so
            ' it runs inside the folder on "*" to store every file from the archive's root.
            given(2) = IO.Path.GetFullPath(given(2))
            info.WorkingDirectory = given(3).Substring(0, given(3).LastIndexOf("/"))
            given(3) = "*"
        End If
        For Each arg As String In given
            info.Arguments &= " """ & arg & """"
        Next
        Dim sevenzip As Process = Process.Start(info)
        sevenzip.WaitForExit()
        Return sevenzip.ExitCode
    End Function
End Module
