Imports QuoteWerksQuoteImporterObject
Imports System.Xml.Serialization

''' <summary>
''' Contract for a source that supplies a quote number together with lists of accessories and groups
''' built from the importer object types.
''' </summary>
Public Interface IExcell

    Property ExcelItems As Array
    Function QuoteNumber() As String
    Function QuoteAccessories() As List(Of QuoteWerksQuoteImporterObject.Accessories)
    Function QuoteGroups() As List(Of QuoteWerksQuoteImporterObject.Group)

End Interface
Public Interface IStart

    Sub Start(ByVal workingobject As GroupClass)

End Interface
