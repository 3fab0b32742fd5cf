' Stand-in for the Windows shell (explorer.exe), which this machine doesn't have. The program runs
' "explorer.exe mailto:<address>" to open a new e-mail and "explorer.exe <folder>" to show a folder;
' this one prints the address it would open a message to, or the folder it would show. The README's
' start command puts it on PATH.
Module explorer

    Function Main(ByVal args As String()) As Integer
        Dim target As String = String.Join(" ", args)
        If target.StartsWith("mailto:") Then
            Console.WriteLine("nouveau message à : " & target.Substring("mailto:".Length))
            Return 0
        End If
        Console.WriteLine("explorer (stand-in) : ouverture de " & target)
        Return 0
    End Function

End Module
