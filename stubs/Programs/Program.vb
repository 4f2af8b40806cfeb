' Stand-in for the Windows programs IEXPLORE.EXE and EXPLORER.EXE, which FmMain.Browse and
' FmMain.Explorer start by name: the scripts of those names in stubs/bin run it with their name
' first, and it prints that name and the arguments it was given.
Module Program
    Function Main(ByVal args() As String) As Integer
        Console.WriteLine(String.Join(" ", args))
        Return 0
    End Function
End Module
