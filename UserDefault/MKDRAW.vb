''' <summary>
''' Renders frames into a form-sized bitmap set as the form's background; calls run Aktiviere, then
''' per frame BeginSynchronisation, FontText and EndeSynchronisation, and finally DeAktiviere.
''' </summary>
Public Class MKDRAW
    Inherits Stopwatch

    Public Enum FRAMES
        FPS60 = 60
    End Enum

    Private oForm As Form
    Private oGrafik As Graphics

    Public Sub Aktiviere(oZiel As Form, bWert1 As Boolean, bWert2 As Boolean)
        oForm = oZiel
        oForm.BackgroundImage = New Bitmap(oForm.Width, oForm.Height)
        oGrafik = Graphics.FromImage(oForm.BackgroundImage)
    End Sub

    Public Sub BeginSynchronisation()
        Restart()
        oGrafik.Clear(Color.Black)
    End Sub

    Public Sub FontText(iX As Integer, iY As Integer, sText As String, bWert1 As Boolean, bWert2 As Boolean)
        oGrafik.DrawString(sText, oForm.Font, Brushes.White, iX, iY)
    End Sub

    Public Sub EndeSynchronisation(eFrames As FRAMES)
        oForm.Refresh()
        ' Pads each frame to 1000 \ 60 = 16 ms since Restart, so a 10 ms frame sleeps 6 ms and a
        ' 20 ms frame does not sleep.
        Threading.Thread.Sleep(Math.Max(0, 1000 \ eFrames - ElapsedMilliseconds))
    End Sub

    Public Sub DeAktiviere(oZiel As Form, bWert1 As Boolean, bWert2 As Boolean)
        oGrafik.Dispose()
    End Sub
End Class
