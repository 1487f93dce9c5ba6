''' <summary>
''' Parses a quote sheet whose top-left cell reads "Quote:". The quote number comes from the cell
''' beside that label. Line items come from the rows between the "Technology" heading and the "Total
''' Excl. Taxes:" row. QuoteGroups always returns an empty list. All three overrides only read the
''' same ExcelItems grid, so they can be called in any order.
''' </summary>
Public Class CiscoQTPExcel : Inherits CiscoExcelBase

    Sub New(excel As Array)
        MyBase.New(excel)
    End Sub

    Public Overrides Function QuoteAccessories() As System.Collections.Generic.List(Of QuoteWerksQuoteImporterObject.Accessories)

        Dim lstAcc As New List(Of QuoteWerksQuoteImporterObject.Accessories)

        ' Any other sheet gives an empty list. A "Quote:" sheet that is missing either marker row
        ' gives Nothing instead, so callers can see two different empty results.
        If ExcelItems(1, 1) = "Quote:" Then

            Dim startRow = 0
            For i As Integer = 1 To ExcelItems.GetLength(0)
                If Not String.IsNullOrEmpty(ExcelItems(i, 1)) AndAlso ExcelItems(i, 1).ToString().Trim() = "Technology" Then
                    ' Items begin on the row after the heading, and the loop starts at row 1, so
                    ' startRow stays 0 only when no heading was found.
                    startRow = i + 1
                    Exit For
                End If
            Next

            If startRow = 0 Then
                Return Nothing
            End If

            Dim endRow = 0
            For i2 As Integer = startRow To ExcelItems.GetLength(0)
                If Not String.IsNullOrEmpty(ExcelItems(i2, 1)) AndAlso ExcelItems(i2, 1).ToString().Trim() = "Total Excl. Taxes:" Then
                    endRow = i2
                    Exit For
                End If
            Next

            If endRow = 0 Then
                Return Nothing
            End If

            ' The total row itself is excluded. With the heading on row 10 and the total on row
            ' 14, rows 11 to 13 become three accessories.
            For acc As Integer = startRow To endRow - 1
                Dim newAccessories As New QuoteWerksQuoteImporterObject.Accessories
                With newAccessories
                    .Description = ExcelItems(acc, 4)
                    .PartNumber = ExcelItems(acc, 3)
                    .Quantity = ExcelItems(acc, 6)
                    .UnitPrice = If(ExcelItems(acc, 7) Is Nothing, Nothing, ExcelItems(acc, 7).ToString.OnlyMoney)
                    ' Section takes column 1, which is the same column scanned for the heading and
                    ' total markers.
                    .Section = ExcelItems(acc, 1)
                    .PromoDate = ExcelItems(acc, 8)
                End With

                lstAcc.Add(newAccessories)
            Next

        End If

        Return lstAcc
    End Function

    Public Overrides Function QuoteGroups() As List(Of QuoteWerksQuoteImporterObject.Group)
        Return New List(Of QuoteWerksQuoteImporterObject.Group)
    End Function

    Public Overrides Function QuoteNumber() As String

        ' Assigning to the function name sets the return value, so String.Empty is returned unless
        ' the sheet starts with "Quote:".
        QuoteNumber = String.Empty

        If ExcelItems(1, 1) = "Quote:" Then
            QuoteNumber = ExcelItems(1, 2)
        End If

    End Function
End Class
