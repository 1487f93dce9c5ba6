''' <summary>
''' All behaviour comes from HPBase.
''' </summary>
Public Class HPiQuote : Inherits HPBase

End Class
