' Runs a full-screen demo that draws a background picture, a two-frame animated sprite following
' the mouse and a text line until the mouse button value 2 is read. MAIN shows the forms and hands
' control to MYMAIN, which loads five bitmap slots and the sound resources, draws one frame per
' WaitVBL call, then releases everything in reverse order. The module fields X, Y and Weiter carry
' state across loop iterations.
Imports cFullScreenAPI

Module mWinMain
    Dim MYFULLSCREEN As New FullScreenAPI
    ''' <summary>
    ''' Set to True when GetMausB returns 2, which ends the loop; nothing resets it.
    ''' </summary>
    Private Weiter As Boolean
    Private Ufo As Byte
    Private X As Integer
    Private Y As Integer
    <STAThread()> _
    Public Sub MAIN()

        MYFULLSCREEN.ShowForms()
        MYMAIN()
        ' Forms are closed and unloaded here only when GetIsClose reports False.
        If MYFULLSCREEN.GetIsClose = False Then
            MYFULLSCREEN.CloseForms()
            MYFULLSCREEN.UnloadForms()
        End If
        End
    End Sub
    Private Sub MYMAIN()
        MYFULLSCREEN.Aktiviere()
        MYFULLSCREEN.MYGDI.LoadMemoryBitMap(0, "bmp\fotobig.bmp")
        MYFULLSCREEN.MYGDI.LoadMemoryBitMap(1, "bmp\sprite.bmp")
        MYFULLSCREEN.MYGDI.LoadMemoryBitMap(2, "mas\sprite.mas")
        MYFULLSCREEN.MYGDI.LoadMemoryBitMap(3, "font16.bmp")
        MYFULLSCREEN.MYGDI.LoadMemoryBitMap(4, "font16.mas")
        MYFULLSCREEN.MYANIM.SetzeObjektBild(0, 0, 0, 32, 32)
        MYFULLSCREEN.MYANIM.SetzeObjektBild(1, 32, 0, 32, 32)
        MYFULLSCREEN.MYANIM.SetzeAnimation(0, 1, 5, True, 0)
        MYFULLSCREEN.MYANIM.SetzeObjekt(1584, 84, 0, 0, 0, 32, 32, 0)

        MYFULLSCREEN.MYMEDIA.InitMidasEngine()
        MYFULLSCREEN.MYMEDIA.LoadMidasModul("mod\mod1.mod", 33, True)
        MYFULLSCREEN.MYMEDIA.LoadMidasWave(0, "wav\sound.wav", True)
        MYFULLSCREEN.MYMEDIA.PlayMidasWave(0, 5, 22000, 0, 55)
        MYFULLSCREEN.MYMEDIA.LoadMidasWave(1, "wav\test.wav", False)
        MYFULLSCREEN.MYMEDIA.PlayMidasWave(1, 7, 44000, 0, 44)

        MYFULLSCREEN.MYANIM.SetzeObjektBild(0, 0, 0, 32, 32)
        MYFULLSCREEN.MYANIM.SetzeObjektBild(1, 32, 0, 32, 32)
        MYFULLSCREEN.MYANIM.SetzeObjekt(144, 84, 0, 0, 0, 32, 32, 0)
        MYFULLSCREEN.MYANIM.SetzeAnimation(0, 1, 5, True, 0)
        ' Es ist etwas einfacher einfach zwei variablen einzurichten für die x und y Objektkoordinaten

        X = 144
        Y = 84
        Do
            ' X and Y still hold the previous frame's mouse position here, because they are read
            ' from the mouse only after this draw.
            MYFULLSCREEN.MYGDI.DrawMemoryPicture(Nothing, MYFULLSCREEN.MYGDI.GetBackBufferPointer, 0, 0, 0, X, Y, 320, 200, True)
            Dim Bild As Byte = MYFULLSCREEN.MYANIM.Animation(0)
            X = MYFULLSCREEN.GetMausX
            Y = MYFULLSCREEN.GetMausY
            ' Animation(0) returning 0 selects object picture 0 (source x 0); any other value
            ' selects picture 1 (source x 32).
            If Bild = 0 Then
                ' Subtracting 16 centres the 32 by 32 sprite on the pointer, so a mouse at (100,
                ' 50) draws it at (84, 34).
                MYFULLSCREEN.MYGDI.DrawMemorySprite(Nothing, MYFULLSCREEN.MYGDI.GetBackBufferPointer, 1, 2, X - 16, Y - 16, MYFULLSCREEN.MYANIM.GetObjektBildX(0), MYFULLSCREEN.MYANIM.GetObjektBildY(0), 32, 32, True)
            Else
                MYFULLSCREEN.MYGDI.DrawMemorySprite(Nothing, MYFULLSCREEN.MYGDI.GetBackBufferPointer, 1, 2, X - 16, Y - 16, MYFULLSCREEN.MYANIM.GetObjektBildX(1), MYFULLSCREEN.MYANIM.GetObjektBildY(1), 32, 32, True)
            End If

            MYFULLSCREEN.MYFONT.TextAusgabe(0, 5, "right button to exit", True, MYFULLSCREEN.MYGDI.GetMemoryBitMapPointer(3), MYFULLSCREEN.MYGDI.GetMemoryBitMapPointer(4), MYFULLSCREEN.MYGDI.GetBackBufferPointer, True, MYFULLSCREEN.MYGDI.BackBufferB)

            MYFULLSCREEN.WaitVBL(MYFULLSCREEN.The18Frames)
            If MYFULLSCREEN.GetMausB = 2 Then
                Weiter = True
            End If
        Loop Until Weiter = True

        ' Each wave is stopped before it is freed, and the module is freed before the engine is
        ' deinitialised.
        MYFULLSCREEN.MYMEDIA.StoppMidasWave(1)
        MYFULLSCREEN.MYMEDIA.FreeMidasWave(1)
        MYFULLSCREEN.MYMEDIA.StoppMidasWave(0)
        MYFULLSCREEN.MYMEDIA.FreeMidasWave(0)

        MYFULLSCREEN.MYMEDIA.FreeMidasModul()
        MYFULLSCREEN.MYMEDIA.DeInitMidasEngine()

        MYFULLSCREEN.MYGDI.UnLoadMemoryBitMap(0)
        MYFULLSCREEN.MYGDI.UnLoadMemoryBitMap(1)
        MYFULLSCREEN.MYGDI.UnLoadMemoryBitMap(2)
        MYFULLSCREEN.MYGDI.UnLoadMemoryBitMap(3)
        MYFULLSCREEN.MYGDI.UnLoadMemoryBitMap(4)
        MYFULLSCREEN.DeAktiviere()

    End Sub
End Module
