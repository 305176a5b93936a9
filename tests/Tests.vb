''' <summary>
''' Each test gets a fresh instance, as xUnit does, whose constructor loads a 640×400 image with one
''' white pixel at (550, 5) into slot 0 and copies columns 300–619 to the back buffer, putting it at
''' x 250.
''' </summary>
Public Class Tests
    Private F As New cFullScreenAPI.FullScreenAPI, G As GDI = F.MYGDI, Bild As New Bitmap(640, 400), Datei = IO.Path.GetTempFileName(), Ausgabe As New IO.StringWriter

    ' (550, 5) is in glyph "B".
    Sub New()
        Bild.SetPixel(550, 5, Color.White)
        Bild.Save(Datei)
        G.LoadMemoryBitMap(0, Datei)
        G.DrawMemoryPicture(Nothing, G.GetBackBufferPointer, 0, 0, 0, 300, 0, 320, 200, True)
    End Sub

    Function Punkt%(X%)
        Return G.GetBackBufferPointer.GetPixel(X, 5).ToArgb
    End Function

    <Fact> Sub Window()
        F.ShowForms()
        F.Aktiviere()
        F.WaitVBL(F.The18Frames)
        F.CloseForms()
        Assert.True(F.GetIsClose)
    End Sub

    <Fact> Sub Picture()
        Assert.Equal(-1, Punkt(250))
    End Sub

    <Fact> Sub Sprite()
        Dim Folge = ""
        F.MYANIM.SetzeAnimation(0, 1, 2, True, 0)
        F.MYANIM.SetzeAnimation(3, 4, 1, False, 1)
        For I = 1 To 5
            Folge &= F.MYANIM.Animation(0) & F.MYANIM.Animation(1)
        Next
        G.DrawMemorySprite(Nothing, G.GetBackBufferPointer, 0, 0, -299, 0, 0, 0, 640, 400, True)
        ' Target 250 takes source 549, whose zero red passes the mask; white 550 is skipped, so
        ' 251 keeps the constructor's 0.
        Assert.Equal({"0304141404", 0, 0}, {Folge, Punkt(250), Punkt(251)})
    End Sub

    <Fact> Sub Text()
        F.MYFONT.TextAusgabe(16, 0, "AB", True, Bild, Nothing, G.GetBackBufferPointer, True, 320)
        ' "B" is code 34, cell x 544 with 40 per row; drawn at x 32, pixel 550 lands at 38.
        Assert.Equal(-1, Punkt(38))
    End Sub

    <Fact> Sub Sound()
        Console.SetOut(Ausgabe)
        F.MYMEDIA.LoadMidasWave(1, Datei, False)
        F.MYMEDIA.PlayMidasWave(1, 7, 44000, 0, 44)
        Assert.Contains(Datei & " on", Ausgabe.ToString)
    End Sub
End Class
