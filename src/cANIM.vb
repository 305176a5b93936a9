''' <summary>
''' Per-slot frame counters: each Animation call returns a slot's current frame within its set range
''' and advances it.
''' </summary>
Public Class ANIM
    Public GetObjektBildX%(255), GetObjektBildY%(255)
    Private VonBild%(255), BisBild%(255), Tempo%(255), Schritt%(255)
    Private Schleife(255) As Boolean, Objekte(255) As Object

    Sub SetzeObjektBild(Nr%, X%, Y%, B%, H%)
        GetObjektBildX(Nr) = X
        GetObjektBildY(Nr) = Y
    End Sub
    Sub SetzeObjekt(X%, Y%, BildNr%, QuelleX%, QuelleY%, B%, H%, Nr%)
        Objekte(Nr) = {X, Y, BildNr, QuelleX, QuelleY, B, H}
    End Sub
    Sub SetzeAnimation(Von%, Bis%, Schritte%, Wiederholen As Boolean, Nr%)
        VonBild(Nr) = Von
        BisBild(Nr) = Bis
        Tempo(Nr) = Schritte
        Schleife(Nr) = Wiederholen
    End Sub
    Function Animation(Nr%) As Byte
        ' \ binds before Mod, so Von 0, Bis 1, Tempo 2 gives 0, 0, 1, 1, 0 on successive calls;
        ' Tempo 0 throws.
        Animation = VonBild(Nr) + Schritt(Nr) \ Tempo(Nr) Mod (BisBild(Nr) - VonBild(Nr) + 1)
        ' Unlooped slots stop counting at Bis: Von 3, Bis 4, Tempo 1 gives 3, 4, 4.
        If Schleife(Nr) Or Animation < BisBild(Nr) Then Schritt(Nr) += 1
    End Function
End Class
