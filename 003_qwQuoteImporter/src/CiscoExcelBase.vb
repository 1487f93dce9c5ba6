' Abstract base that keeps an array supplied at construction in ExcelItems and satisfies IExcell;
' each subclass decides how to read that array into the quote number, groups and accessories.
Imports QuoteWerksQuoteImporterObject
Public MustInherit Class CiscoExcelBase : Inherits CiscoBase : Implements IExcell

    ''' <summary>
    ''' The array reference is stored as passed, so a Nothing argument leaves ExcelItems Nothing for
    ''' subclasses.
    ''' </summary>
    Sub New(excel As Array)
        ExcelItems = excel
    End Sub

    Public Property ExcelItems As Array Implements IExcell.ExcelItems
    Public MustOverride Function QuoteNumber() As String Implements IExcell.QuoteNumber
    Public MustOverride Function QuoteGroups() As List(Of Group) Implements IExcell.QuoteGroups
    Public MustOverride Function QuoteAccessories() As List(Of Accessories) Implements IExcell.QuoteAccessories

End Class
