''' <summary>
''' Parses a service duration quote sheet into accessory lines; it returns no quote number and no
''' groups. The sheet is recognised by "End Customer:" at row 8, column 1 and "Service Duration" at
''' row 24, column 6. Item rows run from below the "Part Number" header in column 2 to four rows
''' above the first "Total List Price" cell in column 7. A "Discount %" header at row 24, column 12
''' switches to a column mapping that also fills Discount, removes extra decimal points from the
''' part number and rewrites dashes in lead times.
''' </summary>
Public Class CiscoServiceDurationExcel : Inherits CiscoExcelBase

    Sub New(excel As Array)
        MyBase.New(excel)
    End Sub

    Public Overrides Function QuoteAccessories() As System.Collections.Generic.List(Of QuoteWerksQuoteImporterObject.Accessories)
        Dim lstAcc As New List(Of QuoteWerksQuoteImporterObject.Accessories)

        ' Repeats the layout test that selects this class, so a sheet of another layout yields an
        ' empty list rather than misread rows.
        If ExcelItems(8, 1) IsNot Nothing AndAlso ExcelItems(8, 1).ToString().Trim() = "End Customer:" AndAlso ExcelItems(24, 6) IsNot Nothing AndAlso ExcelItems(24, 6).ToString().Trim() = "Service Duration" Then

            Dim startRow = 0
            For i As Integer = 1 To ExcelItems.GetLength(0)
                If Not String.IsNullOrEmpty(ExcelItems(i, 2)) AndAlso ExcelItems(i, 2).ToString().Trim() = "Part Number" Then
                    ' Items start on the row after the header. A startRow of 0 means no header row
                    ' exists, and the method returns Nothing.
                    startRow = i + 1
                    Exit For
                End If
            Next

            If startRow = 0 Then
                Return Nothing
            End If

            Dim hasDiscountColumn As Boolean = False

            Dim endRow = 0
            For i2 As Integer = startRow To ExcelItems.GetLength(0)
                If Not String.IsNullOrEmpty(ExcelItems(i2, 7)) AndAlso ExcelItems(i2, 7).ToString().Contains("Total List Price") Then
                    ' The three rows directly above the total are excluded as well. With the
                    ' header on row 24 and "Total List Price" on row 40, endRow is 37 and rows 25
                    ' to 36 are read.
                    endRow = i2 - 3
                    Exit For
                End If
            Next

            If endRow = 0 Then
                Return Nothing
            End If

            ' The discount header is read at the fixed row 24, not at the detected header row.
            If ExcelItems(24, 12) IsNot Nothing AndAlso ExcelItems(24, 12).ToString().Trim() = "Discount %" Then
                hasDiscountColumn = True
            End If

            For acc As Integer = startRow To endRow - 1
                Dim newAccessories As New QuoteWerksQuoteImporterObject.Accessories

                Dim quantityModifier As String = Nothing
                If ExcelItems(acc, 6) IsNot Nothing Then
                    quantityModifier = ExcelItems(acc, 6).ToString()
                End If

                ' A numeric column 6 value is divided by 12 and stored back as a string, so 36
                ' becomes "3" and 18 becomes "1.5". Blank or non-numeric values leave the modifier
                ' as Nothing.
                If Not String.IsNullOrEmpty(quantityModifier) AndAlso IsNumeric(quantityModifier) Then
                    quantityModifier = CDbl(quantityModifier) / 12
                Else
                    quantityModifier = Nothing
                End If

                Dim partNumber As String = If(ExcelItems(acc, 1) Is Nothing, Nothing, ExcelItems(acc, 1).ToString())
                Dim formattedString As String = String.Empty

                ' Keeps only the first decimal point of the column 1 value, so "1.2.3" becomes
                ' "1.23". A blank cell leaves formattedString empty rather than Nothing.
                If partNumber IsNot Nothing Then
                    Dim decimalExists As Boolean = False
                    For i3 As Integer = 0 To partNumber.Length - 1
                        Dim nextChar As String = partNumber(i3)

                        If partNumber(i3) = "." Then
                            If decimalExists Then
                                nextChar = ""
                            Else
                                decimalExists = True
                            End If
                        End If

                        formattedString = formattedString & nextChar
                    Next
                End If

                ' Both branches read the description from column 3, the part number from column 2,
                ' the quantity from column 9, and both list and unit price from column 8. Only the
                ' discount layout uses the cleaned number and column 12.
                If hasDiscountColumn = True Then
                    With newAccessories
                        .Description = ExcelItems(acc, 3)
                        .PartNumber = ExcelItems(acc, 2)
                        .CiscoNumber = formattedString
                        .Quantity = ExcelItems(acc, 9)
                        ' Each "-" in the lead time becomes "0", so a bare dash reads as "0".
                        .LeadTime = If(ExcelItems(acc, 10) Is Nothing, Nothing, ExcelItems(acc, 10).ToString().Replace("-", "0"))
                        .UnitPrice = If(ExcelItems(acc, 8) Is Nothing, Nothing, ExcelItems(acc, 8).ToString().OnlyMoney())
                        .ListPrice = If(ExcelItems(acc, 8) Is Nothing, Nothing, ExcelItems(acc, 8).ToString().OnlyMoney())
                        .Discount = ExcelItems(acc, 12)
                        .IncludedItem = If(ExcelItems(acc, 18) Is Nothing, Nothing, ExcelItems(acc, 18).ToString())
                        .QuantityModifier = quantityModifier
                    End With
                Else
                    With newAccessories
                        .Description = ExcelItems(acc, 3)
                        .PartNumber = ExcelItems(acc, 2)
                        ' Without the discount column, the raw column 1 text is kept, extra
                        ' decimal points included.
                        .CiscoNumber = If(ExcelItems(acc, 1) Is Nothing, Nothing, ExcelItems(acc, 1).ToString())
                        .Quantity = ExcelItems(acc, 9)
                        .LeadTime = If(ExcelItems(acc, 10) Is Nothing, Nothing, ExcelItems(acc, 10).ToString())
                        .UnitPrice = If(ExcelItems(acc, 8) Is Nothing, Nothing, ExcelItems(acc, 8).ToString().OnlyMoney())
                        .ListPrice = If(ExcelItems(acc, 8) Is Nothing, Nothing, ExcelItems(acc, 8).ToString().OnlyMoney())
                        .IncludedItem = If(ExcelItems(acc, 18) Is Nothing, Nothing, ExcelItems(acc, 18).ToString())
                        .QuantityModifier = quantityModifier
                    End With
                End If

                lstAcc.Add(newAccessories)
            Next

        End If

        Return lstAcc
    End Function

    Public Overrides Function QuoteNumber() As String
        Return String.Empty
    End Function

    Public Overrides Function QuoteGroups() As List(Of QuoteWerksQuoteImporterObject.Group)
        Return New List(Of QuoteWerksQuoteImporterObject.Group)
    End Function
End Class
