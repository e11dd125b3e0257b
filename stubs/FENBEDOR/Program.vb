' Stand-in for FENBEDOR.exe, the handheld app that JALNELIO downloads and launches: it only
' says that it started and from which path.
Module Program

    Sub Main()
        Console.WriteLine("FENBEDOR started from " & System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Sub

End Module
