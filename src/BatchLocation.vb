''' <summary>
''' The BatchLocation element of an ItemLocation; with BinLocation present too, it sets QtyCheck.
''' </summary>
Public Class BatchLocation
End Class
