' Reads a price quotation sheet identified by an "End Customer:" label at row 8, column 1. The
' item block is found by two scans. The first looks for the "Part Number" header in column 2. The
' second looks for the "Total List Price" row in column 7. Each row between them becomes an
' Accessories item. The quote number comes from a "Quote No:" label in row 2, and groups are
' always empty.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoQTPPriceQuotation
    Inherits CiscoExcelBase

    Public Sub New(excel As Array)
        MyBase.New(excel)
    End Sub

    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Dim ret As New List(Of Accessories)
        ' A sheet without the label returns an empty list, but a missing marker below returns
        ' Nothing, so callers can receive either.
        If ExcelItems(8, 1) IsNot Nothing AndAlso ExcelItems(8, 1).ToString().Trim = "End Customer:" Then
            'End Customer
            Dim itemStartRow As Integer = 0
            ' The scan runs from the top and stops at the first header match, and item rows start
            ' directly below it.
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
                    ' Worked example: with the totals in row 40, EndRow is 35, and the loop below
                    ' stops at row 34, so the five rows above the totals are skipped.
                    EndRow = i - 5
                    Exit For
                End If
            Next

            If EndRow = 0 Then
                Return Nothing
            End If


            ' If EndRow is not past itemStartRow, this loop does not run and the list comes back
            ' empty.
            For row As Integer = itemStartRow To EndRow - 1

                Dim part As New Accessories
                part.Description = ExcelItems(row, 3)
                part.PartNumber = ExcelItems(row, 2)
                part.Quantity = ExcelItems(row, 9)
                ' Unit price and list price both come from column 8.
                part.UnitPrice = If(ExcelItems(row, 8) Is Nothing, Nothing, ExcelItems(row, 8).ToString.OnlyMoney)
                part.ListPrice = If(ExcelItems(row, 8) Is Nothing, Nothing, ExcelItems(row, 8).ToString.OnlyMoney)
                ret.Add(part)
            Next
        End If
        Return ret
    End Function


    Public Overrides Function QuoteNumber() As String
        Dim ret As String = String.Empty
        If ExcelItems(2, 2) IsNot Nothing AndAlso ExcelItems(2, 2).ToString.Trim = "Quote No:" AndAlso ExcelItems(2, 3) IsNot Nothing Then
            ret = ExcelItems(2, 3).ToString.Trim()
        End If
        Return ret
    End Function

    Public Overrides Function QuoteGroups() As List(Of Group)
        Return New List(Of Group)
    End Function
End Class
