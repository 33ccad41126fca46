' Used by the street-view forms: lets a page script move the form to a position.
Namespace MISAVEL.WebControlInWinforms

    Public Interface IMapControlInteractable
        Sub SetLatLong(ByVal lat As Single, ByVal lng As Single)
    End Interface

End Namespace
