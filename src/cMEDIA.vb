''' <summary>
''' Keeps the strings that the inherited Load returns, one per wave slot plus one module, and passes
''' them back to the play, stop and free calls.
''' </summary>
Public Class MEDIA
    Inherits MidasEngine
    Private Modul$, Waves$(255)

    Sub LoadMidasModul(Datei$, Lautstaerke%, Schleife As Boolean)
        Modul = Load(Datei, Schleife)
        PlayModule(Modul, Lautstaerke)
    End Sub
    Sub LoadMidasWave(Nr%, Datei$, Schleife As Boolean)
        Waves(Nr) = Load(Datei, Schleife)
    End Sub
    Sub PlayMidasWave(Nr%, Kanal%, Rate%, Panorama%, Lautstaerke%)
        PlayWave(Waves(Nr), Kanal, Rate, Panorama, Lautstaerke)
    End Sub
    Sub StoppMidasWave(Nr%)
        StopWave(Waves(Nr))
    End Sub
    Sub FreeMidasWave(Nr%)
        Free(Waves(Nr))
    End Sub
    Sub FreeMidasModul()
        Free(Modul)
    End Sub
End Class
