' Reads a service quote sheet recognised by an "Items with Discounts" label at row 23 and a
' "Service Duration" header at row 24, column 6. It finds the item rows the same way as the price
' quotation reader, using the "Part Number" header and the "Total List Price" row. For each row it
' also derives a quantity modifier from the service duration, a model number with extra dots
' removed, a lead time and an included-item value. The quote number and groups are always empty.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoServiceDurationExcel2
    Inherits CiscoExcelBase


    Public Sub New(excel As Array)
        MyBase.New(excel)
    End Sub


    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Dim ret As New List(Of Accessories)
        ' Both label cells must match, or an empty list is returned.
        If ExcelItems(23, 1) IsNot Nothing AndAlso ExcelItems(23, 1).ToString.Trim.StartsWith("Items with Discounts") AndAlso ExcelItems(24, 6) IsNot Nothing AndAlso ExcelItems(24, 6).ToString.Trim = "Service Duration" Then

            Dim itemStartRow As Integer = 0
            For i As Integer = 1 To ExcelItems.GetLength(0)
                If Not String.IsNullOrEmpty(ExcelItems(i, 2)) AndAlso ExcelItems(i, 2).ToString().Trim = "Part Number" Then
                    itemStartRow = i + 1
                    Exit For
                End If
            Next

            If itemStartRow = 0 Then
                Return Nothing
            End If

            Dim EndRow As Integer = 0
            For i As Integer = itemStartRow To ExcelItems.GetLength(0)
                If Not String.IsNullOrEmpty(ExcelItems(i, 7)) AndAlso ExcelItems(i, 7).ToString().Contains("Total List Price") Then
                    ' Worked example: with the totals in row 50, EndRow is 47, and the loop below
                    ' stops at row 46, so three rows above the totals are excluded.
                    EndRow = i - 3 'Last 2 blank rows
                    Exit For
                End If
            Next

            If EndRow = 0 Then
                Return Nothing
            End If


            For row As Integer = itemStartRow To EndRow - 1

                Dim part As New Accessories

                Dim quantityModifier As String = Nothing
                If ExcelItems(row, 6) IsNot Nothing Then
                    quantityModifier = ExcelItems(row, 6).ToString()
                End If

                ' A numeric duration is divided by 12 and stored back as a string; for example,
                ' "36" becomes "3". A blank or non-numeric duration leaves the modifier as
                ' Nothing.
                If Not String.IsNullOrEmpty(quantityModifier) AndAlso IsNumeric(quantityModifier) Then
                    quantityModifier = CDbl(quantityModifier) / 12
                Else
                    quantityModifier = Nothing
                End If

                Dim modelnumber As String = If(ExcelItems(row, 1) Is Nothing, Nothing, ExcelItems(row, 1).ToString())
                Dim modelNum As String = String.Empty

                ' If column 1 is empty, CiscoNumber ends up as an empty string rather than
                ' Nothing.
                If modelnumber IsNot Nothing Then

                    Dim decimalExists As Boolean = False
                    ' Only the first dot is kept and any later dots are dropped, so "1.2.3"
                    ' becomes "1.23".
                    For j As Integer = 0 To modelnumber.Length - 1
                        Dim c As String = modelnumber(j)
                        If modelnumber(j) = "." Then
                            If decimalExists Then
                                c = ""
                            Else
                                decimalExists = True
                            End If
                        End If
                        modelNum &= c
                    Next

                End If

                With part
                    .Description = ExcelItems(row, 3)
                    .PartNumber = ExcelItems(row, 2)
                    .CiscoNumber = modelNum
                    .Quantity = ExcelItems(row, 9)
                    ' Every dash in the lead time becomes "0"; for example, a lone "-" becomes
                    ' "0".
                    .LeadTime = If(ExcelItems(row, 10) Is Nothing, Nothing, ExcelItems(row, 10).ToString.Replace("-", "0"))
                    .UnitPrice = If(ExcelItems(row, 8) Is Nothing, Nothing, ExcelItems(row, 8).ToString.OnlyMoney)
                    .ListPrice = If(ExcelItems(row, 8) Is Nothing, Nothing, ExcelItems(row, 8).ToString.OnlyMoney)
                    .QuantityModifier = quantityModifier
                    ' Column 12 is copied as text, or left as Nothing when the cell is empty.
                    .IncludedItem = If(ExcelItems(row, 12) Is Nothing, Nothing, ExcelItems(row, 12).ToString)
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
