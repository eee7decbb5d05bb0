''' <summary>
''' Form whose KeyPress handler, added by ShowDirectX2DForm, stores the typed character's code for
''' polling.
''' </summary>
Public Class cUserDefault
    Inherits Form

    Public MYMK2DDRAW As New MKDRAW
    Public MYMK2DSOUND As New MKSOUND
    Private iKey As Integer

    Public Sub ShowDirectX2DForm()
        AddHandler KeyPress, Sub(s, e) iKey = AscW(e.KeyChar)
        Show()
    End Sub

    Public Function GetDirectX2DForm() As Form
        Return Me
    End Function

    Public Function GetKeyAsci() As Integer
        Application.DoEvents()
        GetKeyAsci = iKey
        ' Clearing makes each key read once, so later polls return 0 until another press.
        iKey = 0
    End Function

    Public Sub DeleteDirectX2DForm()
        Dispose()
    End Sub
End Class
