' Turns a worksheet into quote items when its top-left cell reads "Vendor", making one Accessories
' item from each row below the header. The quote number is the trimmed cell to the right of a
' "Quote No:" label in row 2. The array given to the constructor goes to CiscoExcelBase, and the
' methods read it through ExcelItems. Groups are always an empty list.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoQTPExcelSimple
    Inherits CiscoExcelBase


    Public Sub New(excel As Array)
        MyBase.New(excel)
    End Sub


    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Dim ret As New List(Of Accessories)
        ' Any other layout yields an empty list rather than Nothing.
        If ExcelItems(1, 1) IsNot Nothing AndAlso ExcelItems(1, 1).ToString.Trim = "Vendor" Then

            Dim lastRow As Integer = ExcelItems.GetLength(0)

            ' Blank rows do not end the loop, so every row from 2 up to the row count becomes an
            ' item, with Nothing in its empty fields.
            For row As Integer = 2 To lastRow

                Dim part As New Accessories

                With part
                    .Description = ExcelItems(row, 4)
                    .PartNumber = ExcelItems(row, 3)
                    .Quantity = ExcelItems(row, 5)
                    ' The price cells go through OnlyMoney as strings, and an empty cell stays
                    ' Nothing.
                    .ListPrice = If(ExcelItems(row, 8) Is Nothing, Nothing, ExcelItems(row, 8).ToString.OnlyMoney)
                    .Discount = If(ExcelItems(row, 9) Is Nothing, Nothing, ExcelItems(row, 9).ToString.OnlyMoney)
                    .UnitPrice = If(ExcelItems(row, 10) Is Nothing, Nothing, ExcelItems(row, 10).ToString.OnlyMoney)
                    .Vendor = ExcelItems(row, 1)
                    .Section = ExcelItems(row, 2)
                End With
                ret.Add(part)
            Next
        End If

        Return ret
    End Function

    Public Overrides Function QuoteNumber() As String
        Dim ret As String = String.Empty
        ' The label and the value cell must both be present, or the result is an empty string.
        If ExcelItems(2, 2) IsNot Nothing AndAlso ExcelItems(2, 2).ToString.Trim = "Quote No:" AndAlso ExcelItems(2, 3) IsNot Nothing Then
            ret = ExcelItems(2, 3).ToString.Trim()
        End If
        Return ret
    End Function

    Public Overrides Function QuoteGroups() As List(Of Group)
        Return New List(Of Group)
    End Function
End Class
