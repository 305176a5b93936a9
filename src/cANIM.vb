Public Class ANIM
    Public GetObjektBildX%(255), GetObjektBildY%(255)
    Private VonBild%(255), BisBild%(255), Tempo%(255), Schritt%(255)
    Private Objekte(255) As Object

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
        Schritt(Nr) = 0
    End Sub
    Function Animation(Nr%) As Byte
        Animation = VonBild(Nr) + Schritt(Nr) \ Tempo(Nr) Mod (BisBild(Nr) - VonBild(Nr) + 1)
        Schritt(Nr) += 1
    End Function
End Class
