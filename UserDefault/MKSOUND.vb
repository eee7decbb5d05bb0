''' <summary>
''' Keeps sound players keyed by integer slot; LeseSound must fill a slot before SpieleSound,
''' StoppeSound or LöscheSound use it.
''' </summary>
Public Class MKSOUND
    Inherits Dictionary(Of Integer, Media.SoundPlayer)

    Public Sub Aktiviere(oZiel As Form)
    End Sub

    Public Sub DeAktiviere(oZiel As Form)
        Clear()
    End Sub

    Public Sub LeseSound(iSlot As Integer, sDatei As String)
        ' Assigning through the indexer adds the slot or replaces whatever player it held.
        Me(iSlot) = New Media.SoundPlayer(sDatei)
        Me(iSlot).Load()
    End Sub

    Public Sub SpieleSound(iSlot As Integer, bSchleife As Boolean)
        If bSchleife Then Me(iSlot).PlayLooping() Else Me(iSlot).Play()
    End Sub

    Public Sub StoppeSound(iSlot As Integer)
        Me(iSlot).Stop()
    End Sub

    Public Sub LöscheSound(iSlot As Integer)
        Me(iSlot).Dispose()
        Remove(iSlot)
    End Sub
End Class
