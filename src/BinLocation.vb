''' <summary>
''' The BinLocation element of an ItemLocation; with BatchLocation present too, it sets QtyCheck.
''' </summary>
Public Class BinLocation
End Class
