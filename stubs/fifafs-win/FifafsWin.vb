''' <summary>
''' Stand-in for the helper that the program bundles as fifafs-win.exe (outside code that can't be
''' had here). It does the one command the program calls, -delfrombh "archive" entry: the archive's
''' index is the file of the same name with extension .bh beside it, plain text with one entry path
''' a line. It removes the line naming the entry exactly and writes the index back. An index or
''' entry not found leaves the index as it was and ends with an error.
''' </summary>
Module FifafsWin
    Function Main(ByVal args() As String) As Integer
        If args.Length <> 3 OrElse args(0) <> "-delfrombh" Then
            Console.Error.WriteLine("usage: fifafs-win -delfrombh ""<archive>"" <entry>")
            Return 2
        End If
        Dim index As String = IO.Path.ChangeExtension(args(1), ".bh")
        If Not IO.File.Exists(index) Then
            Console.Error.WriteLine("index not found: " & index)
            Return 1
        End If
        Dim lines As List(Of String) = IO.File.ReadAllLines(index).ToList()
        If lines.RemoveAll(Function(line) line = args(2)) = 0 Then
            Console.Error.WriteLine("entry not found: " & args(2))
            Return 1
        End If
        IO.File.WriteAllLines(index, lines)
        Return 0
    End Function
End Module
