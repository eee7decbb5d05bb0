''' <summary>
''' While MyOnEventUser runs, timer ticks send Escape to the form via xdotool; afterwards some pixel
''' in row 12, columns 0–59, of the last frame needs red above 128.
''' </summary>
<TestClass>
Public Class WinMainTest
    <TestMethod, Timeout(60000)>
    Public Sub EscapeEndetNachDemLetztenBild()
        Dim oTimer As New Timer With {.Enabled = True}
        AddHandler oTimer.Tick, Sub() Shell("xdotool key --window " & MYUSER.GetDirectX2DForm().Handle.ToInt64() & " Escape")
        MyOnEventUser()
        Dim oBild As Bitmap = MYUSER.GetDirectX2DForm().BackgroundImage
        Assert.IsTrue(Enumerable.Range(0, 60).Any(Function(i) oBild.GetPixel(i, 12).R > 128))
    End Sub
End Class
