' Stand-in for the maker's updater Update.exe, which Szinkronizálás downloads from its update
' server and starts before it ends (first start, new version). It only says what it is and ends.
Module Update
    Sub Main()
        Console.WriteLine("Update.exe: stand-in for the updater of Szinkronizálás; it updates nothing.")
    End Sub
End Module
