''' <summary>
''' Adds nothing to DellBase; every member is inherited from it.
''' </summary>
Public Class DellClass : Inherits DellBase

End Class
