''' <summary>
''' Draws text by copying each character's 16×16 cell from a glyph sheet that starts at code 32 with
''' Width\16 cells per row.
''' </summary>
Public Class FONT
    Sub TextAusgabe(X%, Y%, Text$, Maskiert As Boolean, Schrift As Bitmap, Maske As Bitmap, Ziel As Bitmap, Clip As Boolean, Breite%)
        For I = 0 To Text.Length - 1
            Dim Zeichen% = Asc(Text(I)) - 32, Reihe% = Schrift.Width \ 16
            GDI.Maskiert(Schrift, Maske, Ziel, X + I * 16, Y, (Zeichen Mod Reihe) * 16, (Zeichen \ Reihe) * 16, 16, 16)
        Next
    End Sub
End Class
