''' <summary>
''' Keeps 256 bitmap slots and a 320×200 back buffer; the draw methods hand slots to Maskiert, which
''' copies pixels one by one through an optional mask.
''' </summary>
Public Class GDI
    Public GetMemoryBitMapPointer(255) As Bitmap, GetBackBufferPointer As New Bitmap(320, 200), BackBufferB% = 320

    Sub LoadMemoryBitMap(Nr%, Datei$)
        GetMemoryBitMapPointer(Nr) = New Bitmap(IO.File.OpenRead(Datei))
    End Sub
    Sub UnLoadMemoryBitMap(Nr%)
        GetMemoryBitMapPointer(Nr).Dispose()
    End Sub
    Sub DrawMemoryPicture(Fenster As Form, Ziel As Bitmap, Nr%, X%, Y%, QuelleX%, QuelleY%, B%, H%, ImPuffer As Boolean)
        Maskiert(GetMemoryBitMapPointer(Nr), Nothing, Ziel, X, Y, QuelleX, QuelleY, B, H)
    End Sub
    Sub DrawMemorySprite(Fenster As Form, Ziel As Bitmap, Nr%, MaskeNr%, X%, Y%, QuelleX%, QuelleY%, B%, H%, ImPuffer As Boolean)
        Maskiert(GetMemoryBitMapPointer(Nr), GetMemoryBitMapPointer(MaskeNr), Ziel, X, Y, QuelleX, QuelleY, B, H)
    End Sub
    Shared Sub Maskiert(Quelle As Bitmap, Maske As Bitmap, Ziel As Bitmap, X%, Y%, QuelleX%, QuelleY%, B%, H%)
        For I = Math.Max(0, -X) To Math.Min(B, Ziel.Width - X) - 1
            For J = Math.Max(0, -Y) To Math.Min(H, Ziel.Height - Y) - 1
                ' A mask pixel with red under 128 lets the source through; white leaves the target
                ' unchanged.
                If Maske Is Nothing OrElse Maske.GetPixel(QuelleX + I, QuelleY + J).R < 128 Then Ziel.SetPixel(X + I, Y + J, Quelle.GetPixel(QuelleX + I, QuelleY + J))
            Next
        Next
    End Sub
End Class
