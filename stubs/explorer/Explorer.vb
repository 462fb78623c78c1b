' Stand-in for Windows Explorer (explorer.exe), the host program that the configurator starts after an
' export to show where the file went: "explorer.exe <folder>" shows the folder, "explorer.exe
' /select,<file>" shows the file's folder with the file picked out. Mono looks for explorer.exe in the
' current directory, so the program runs from its own folder, where TALRATIX.vbproj copies this one.
' It prints the folder's entries, marking the picked file with "*".
Imports System.IO

Module Explorer
    Function Main(args As String()) As Integer
        ' Mono splits the argument string on spaces, so it is joined back into one path.
        Dim target As String = String.Join(" ", args)
        Dim picked As String = ""
        If target.StartsWith("/select,", StringComparison.OrdinalIgnoreCase) Then
            picked = Path.GetFullPath(target.Substring("/select,".Length))
            target = Path.GetDirectoryName(picked)
        End If
        If target = "" Then target = Environment.CurrentDirectory
        target = Path.GetFullPath(target)
        If Not Directory.Exists(target) Then
            Console.WriteLine("explorer: " & target & " not found")
            Return 1
        End If
        Console.WriteLine("explorer: " & target)
        For Each entry In Directory.GetFileSystemEntries(target).OrderBy(Function(x) x)
            Console.WriteLine(If(entry = picked, " * ", "   ") & Path.GetFileName(entry) & If(Directory.Exists(entry), Path.DirectorySeparatorChar, ""))
        Next
        Return 0
    End Function
End Module
