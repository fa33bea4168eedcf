' Stand-in for Windows Explorer (explorer.exe), a host program that is not on this machine.
' The program's IMG buttons call Process.Start("explorer.exe", folder); under Mono this managed
' explorer.exe, built into the program's output folder, runs instead and lists that folder.
Module Explorer
    Sub Main(ByVal args() As String)
        Dim folder As String = If(args.Length > 0, String.Join(" ", args), System.IO.Directory.GetCurrentDirectory())
        System.Console.WriteLine(folder)
        For Each entry As String In System.IO.Directory.GetFileSystemEntries(folder)
            System.Console.WriteLine("  " & System.IO.Path.GetFileName(entry))
        Next
    End Sub
End Module
