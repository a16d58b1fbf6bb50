' Stand-in for the controller program's deck layout.
Namespace MileVia.Maestro.DeckArrangement
    Public Class CDeckArrangement
    End Class
End Namespace
