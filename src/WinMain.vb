' Shows a form from one cUserDefault instance, activates drawing and sound on it, and plays sound
' 1 with a True flag; each frame it draws one text line until Escape is read, then releases
' everything in reverse order.
#Region "Imports"
Imports System
Imports System.Runtime
Imports UserDefault
#End Region

#Region "WinMain"
Module WinMain
#Region "MyDeviceLost"
    Public MyDeviceLost As Boolean
#End Region

#Region "Main"
    ''' <summary>
    ''' Wird ausgeführt wenn das Programm geladen wird
    ''' </summary>
    <STAThread>
    Public Sub Main()
        ' End stops the program as soon as the loop's cleanup returns.
        MyOnEventUser()
        End
    End Sub
#End Region

#Region "OnEventUser()"
    ''' <summary>
    ''' Every call in this module goes through this single shared instance.
    ''' </summary>
    Public MYUSER As New UserDefault.cUserDefault
    Public Sub MyOnEventUser()
        MYUSER.ShowDirectX2DForm()
        MYUSER.MYMK2DDRAW.Aktiviere(MYUSER.GetDirectX2DForm(), True, False)
        MYUSER.MYMK2DSOUND.Aktiviere(MYUSER.GetDirectX2DForm())
        ' The sound is registered under id 1, the same id used to play, stop and delete it.
        MYUSER.MYMK2DSOUND.LeseSound(1, "sound.wav")
        MYUSER.MYMK2DSOUND.SpieleSound(1, True)
        Dim bExit As Boolean
        Do

            ' The loop condition is checked at the end, so the
            ' current frame is still drawn before exiting.
            If MYUSER.GetKeyAsci() = Keys.Escape Then
                bExit = True
            End If

            ' Each frame's drawing sits between this call and EndeSynchronisation, which receives
            ' FPS60.
            MYUSER.MYMK2DDRAW.BeginSynchronisation()

            MYUSER.MYMK2DDRAW.FontText(0, 5, "Hello Engine World", True, True)

            MYUSER.MYMK2DDRAW.EndeSynchronisation(UserDefault.MKDRAW.FRAMES.FPS60)

        Loop While bExit = False

        ' Cleanup reverses setup: the sound is freed before both deactivations, and the form is
        ' deleted last.
        MYUSER.MYMK2DSOUND.StoppeSound(1)
        MYUSER.MYMK2DSOUND.LöscheSound(1)
        MYUSER.MYMK2DSOUND.DeAktiviere(MYUSER.GetDirectX2DForm())
        MYUSER.MYMK2DDRAW.DeAktiviere(MYUSER.GetDirectX2DForm(), True, False)
        MYUSER.DeleteDirectX2DForm()
    End Sub
#End Region
End Module
#End Region
