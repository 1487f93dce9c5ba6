' Reads a sheet headed "Product" in its top-left cell, turning each row below the header into an
' Accessories item. Reading stops at the first row whose description is blank. The quote number
' and groups are always empty.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoQTPExcelSimple2
    Inherits CiscoExcelBase


    Public Sub New(excel As Array)
        MyBase.New(excel)
    End Sub


    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Dim ret As New List(Of Accessories)
        ' A sheet without this header gives an empty list.
        If ExcelItems(1, 1) IsNot Nothing AndAlso ExcelItems(1, 1).ToString.Trim = "Product" Then

            Dim lastRow As Integer = ExcelItems.GetLength(0)

            For row As Integer = 2 To lastRow

                ' A Nothing or empty cell in column 2 counts as blank and returns the items
                ' gathered so far, so any filled rows after it are ignored.
                If String.IsNullOrEmpty(ExcelItems(row, 2)) Then Return ret 'last row

                Dim part As New Accessories

                With part
                    .Description = ExcelItems(row, 2)
                    ' Part number is in column 1 and description in column 2, the reverse of the
                    ' "Vendor" layout.
                    .PartNumber = ExcelItems(row, 1)
                    .Quantity = ExcelItems(row, 3)
                    .UnitPrice = If(ExcelItems(row, 5) Is Nothing, Nothing, ExcelItems(row, 5).ToString.OnlyMoney)
                    .Discount = If(ExcelItems(row, 4) Is Nothing, Nothing, ExcelItems(row, 4).ToString.OnlyMoney)
                End With
                ret.Add(part)
            Next
        End If

        Return ret
    End Function

    Public Overrides Function QuoteNumber() As String
        Return String.Empty
    End Function

    Public Overrides Function QuoteGroups() As List(Of Group)
        Return New List(Of Group)
    End Function
End Class
