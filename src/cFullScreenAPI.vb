Namespace cFullScreenAPI
    Public Class FullScreenAPI
        Inherits Form
        ''' <summary>
        ''' The18Frames is 1000 \ 18 = 55 ms, one frame at about 18 frames per second.
        ''' </summary>
        Public MYGDI As New GDI, MYANIM As New ANIM, MYMEDIA As New MEDIA, MYFONT As New FONT, The18Frames% = 1000 \ 18
        Private Uhr As New Stopwatch

        Sub ShowForms()
            Show()
        End Sub
        Sub CloseForms()
            Close()
        End Sub
        Sub UnloadForms()
            Dispose()
        End Sub
        Function GetIsClose() As Boolean
            Return IsDisposed
        End Function
        Sub Aktiviere()
            FormBorderStyle = FormBorderStyle.None
            Bounds = Screen.PrimaryScreen.Bounds
            Cursor.Hide()
        End Sub
        Sub DeAktiviere()
            Cursor.Show()
        End Sub
        Function GetMausX%()
            ' Scales screen coordinates to the 320×200 back buffer, e.g. x 960 on a 1920-wide form
            ' gives 160.
            Return MousePosition.X * MYGDI.BackBufferB \ Width
        End Function
        Function GetMausY%()
            Return MousePosition.Y * 200 \ Height
        End Function
        Function GetMausB%()
            ' Left is the lowest button flag, so this gives 1 for left, 2 for right and 3 for
            ' both.
            Return MouseButtons \ MouseButtons.Left
        End Function
        Sub WaitVBL(Zeit%)
            Application.DoEvents()
            ' Sleeps only the frame time left since the last call; an unstarted stopwatch reads 0,
            ' so the first call sleeps the full time.
            Threading.Thread.Sleep(Math.Max(0, Zeit - Uhr.ElapsedMilliseconds))
            Uhr.Restart()
            CreateGraphics.DrawImage(MYGDI.GetBackBufferPointer, ClientRectangle)
        End Sub
    End Class
End Namespace
