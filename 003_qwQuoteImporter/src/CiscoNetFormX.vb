''' <summary>
''' Adds nothing to NetFormXBase; every member is inherited from it.
''' </summary>
Public Class CiscoNetFormX : Inherits NetFormXBase

End Class
