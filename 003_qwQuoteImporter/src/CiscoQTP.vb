' Defines a CiscoBase subclass whose only member is a parameterless constructor.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoQTP
    Inherits CiscoBase

#Region "Constructors"

    ''' <summary>
    ''' Empty body; VB implicitly calls MyBase.New() first.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region 'Constructors

End Class
