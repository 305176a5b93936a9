' Stand-in for the MIDAS sound engine: it reads each file and prints what it would play.
Public Class MidasEngine
    Sub InitMidasEngine()
        Console.WriteLine("MIDAS on")
    End Sub
    Function Load$(Datei$, Schleife As Boolean)
        IO.File.ReadAllBytes(Datei)
        Return Datei & If(Schleife, " looped", "")
    End Function
    Sub PlayModule(Modul$, Lautstaerke%)
        Console.WriteLine("play " & Modul & " at volume " & Lautstaerke)
    End Sub
    Sub PlayWave(Wave$, Kanal%, Rate%, Panorama%, Lautstaerke%)
        Console.WriteLine("play " & Wave & " on channel " & Kanal & " at " & Rate & " Hz, panning " & Panorama & ", volume " & Lautstaerke)
    End Sub
    Sub StopWave(Wave$)
        Console.WriteLine("stop " & Wave)
    End Sub
    Sub Free(Sound$)
        Console.WriteLine("free " & Sound)
    End Sub
    Sub DeInitMidasEngine()
        Console.WriteLine("MIDAS off")
    End Sub
End Class
