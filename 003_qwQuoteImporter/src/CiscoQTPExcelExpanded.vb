' Reads a quote sheet marked by "Quote No:" in row 2, column 2 into a flat list of accessory
' lines, plus the quote number next to that label; it returns no groups. QuoteAccessories finds
' the "Catalog Num" header, checks the header rows for a "Description" column, and then finds the
' end of the data from one of two footer texts. Which footer was found, and whether the
' description column exists, choose one of three column layouts that is used for every row.
' QuoteNumber and QuoteAccessories each test the marker cell themselves, so they can be called in
' either order.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoQTPExcelExpanded
    Inherits CiscoExcelBase

    Public Sub New(ByVal excel As Array)
        MyBase.New(excel)
    End Sub

    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Dim accessoriesList As New List(Of Accessories)()
        Dim hasDescriptionColumn As Boolean = False
        Dim singleRowHeaders As Boolean = False
        ' A sheet without the marker returns an empty list. A marked sheet that lacks the "Catalog
        ' Num" header or both footer texts returns Nothing.
        If ExcelItems(2, 2) IsNot Nothing Then
            If ExcelItems(2, 2).ToString().Trim() = "Quote No:" Then

                Dim startRow As Integer = 0

                ' Column 3 is searched from row 1 for the exact trimmed text "Catalog Num", and
                ' the data starts on the next row.
                For i As Integer = 1 To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(CStr(ExcelItems(i, 3))) AndAlso ExcelItems(i, 3).ToString().Trim() = "Catalog Num" Then
                        'we are starting our rows of data
                        startRow = i + 1
                        Exit For
                    End If
                Next
                If startRow = 0 Then
                    Return Nothing
                End If

                'Cisco has started to include a description column which changes all the columns for the extensions
                '12-03-14
                'Cisco is back to not including a description column
                If Not String.IsNullOrEmpty(CStr(ExcelItems(startRow - 2, 4))) AndAlso ExcelItems(startRow - 2, 4).ToString().Trim() = "Description" OrElse
                    Not String.IsNullOrEmpty(CStr(ExcelItems(startRow - 1, 4))) AndAlso ExcelItems(startRow - 1, 4).ToString().Trim() = "Description" Then
                    ' The layout has a description column when column 4 of the header row, or of
                    ' the row above it, reads "Description". AndAlso binds tighter than OrElse, so
                    ' the two rows are tested separately.
                    hasDescriptionColumn = True
                End If

                ' rowCount stays 0 unless a footer is found, and a 0 leads to the Nothing result
                ' below.
                Dim rowCount As Integer = 0
                For i As Integer = startRow To ExcelItems.GetLength(0)
                    ' The "The Expiration Date specified" footer in column 2 puts the end two rows
                    ' above it. If the first data row has an empty column 3, the data is taken to
                    ' start one row later.
                    If Not String.IsNullOrEmpty(CStr(ExcelItems(i, 2))) AndAlso ExcelItems(i, 2).ToString().Contains("The Expiration Date specified") Then
                        'this is the ending cell
                        rowCount = i - 2
                        If Not String.IsNullOrEmpty(CStr(ExcelItems(startRow, 3))) Then
                            Exit For
                        End If
                        startRow += 1
                        Exit For
                    ElseIf Not String.IsNullOrEmpty(CStr(ExcelItems(i, 3))) AndAlso ExcelItems(i, 3).ToString().Contains("Total(USD)") Then
                        rowCount = CInt(i) - 2
                        singleRowHeaders = True
                        Exit For
                    End If
                Next
                'unable to find our line number, I'm assuming we are not in the configurator if we are stopping
                If rowCount = 0 Then
                    Return Nothing
                End If

                ' The bound is rowCount - 1, so the last row read is three rows above the footer;
                ' a footer on row 30 gives rowCount 28 and reads rows up to 27.
                For i As Integer = startRow To rowCount - 1
                    ' singleRowHeaders matters only when a description column exists; without one,
                    ' the same column map is used whichever footer ended the data.
                    If hasDescriptionColumn Then
                        If singleRowHeaders Then
                            ' In the single-row layout, description is in column 4, quantity in 8,
                            ' unit and list price both in 5, and discount in 6.
                            Dim accessory As New Accessories() With {
                                .Description = CStr(ExcelItems(i, 4)),
                                .PartNumber = CStr(ExcelItems(i, 3)),
                                .Quantity = CStr(ExcelItems(i, 8)),
                                .UnitPrice = If(ExcelItems(i, 5) Is Nothing, Nothing, ExcelItems(i, 5).ToString().OnlyMoney()),
                                .Discount = If(ExcelItems(i, 6) Is Nothing, Nothing, ExcelItems(i, 6).ToString().OnlyMoney()),
                                .ListPrice = If(ExcelItems(i, 5) Is Nothing, Nothing, ExcelItems(i, 5).ToString().OnlyMoney()),
                                .Section = CStr(ExcelItems(i, 2))
                            }
                            accessoriesList.Add(accessory)
                        Else
                            ' In the two-row layout, description is in column 4, quantity in 11,
                            ' unit and list price both in 8, and discount in 9.
                            Dim accessory As New Accessories() With {
                                .Description = CStr(ExcelItems(i, 4)),
                                .PartNumber = CStr(ExcelItems(i, 3)),
                                .Quantity = CStr(ExcelItems(i, 11)),
                                .UnitPrice = If(ExcelItems(i, 8) Is Nothing, Nothing, ExcelItems(i, 8).ToString().OnlyMoney()),
                                .Discount = If(ExcelItems(i, 9) Is Nothing, Nothing, ExcelItems(i, 9).ToString().OnlyMoney()),
                                .ListPrice = If(ExcelItems(i, 8) Is Nothing, Nothing, ExcelItems(i, 8).ToString().OnlyMoney()),
                                .Section = CStr(ExcelItems(i, 2))
                            }
                            accessoriesList.Add(accessory)
                        End If
                    Else
                        ' Without a description column, description is in column 5, quantity in 9,
                        ' unit price in 6, discount in 7 and list price in 8. Part number stays in
                        ' column 3 and section in column 2 in every layout.
                        Dim accessory As New Accessories() With {
                            .Description = CStr(ExcelItems(i, 5)),
                            .PartNumber = CStr(ExcelItems(i, 3)),
                            .Quantity = CStr(ExcelItems(i, 9)),
                            .UnitPrice = If(ExcelItems(i, 6) Is Nothing, Nothing, ExcelItems(i, 6).ToString().OnlyMoney()),
                            .Discount = If(ExcelItems(i, 7) Is Nothing, Nothing, ExcelItems(i, 7).ToString().OnlyMoney()),
                            .ListPrice = If(ExcelItems(i, 8) Is Nothing, Nothing, ExcelItems(i, 8).ToString().OnlyMoney()),
                            .Section = CStr(ExcelItems(i, 2))
                        }
                        accessoriesList.Add(accessory)
                    End If
                Next
            End If
        End If
        Return accessoriesList
    End Function

    Public Overrides Function QuoteNumber() As String
        Dim quote As String = String.Empty
        If ExcelItems(2, 2) IsNot Nothing Then
            If ExcelItems(2, 2).ToString().Trim() = "Quote No:" AndAlso ExcelItems(2, 3) IsNot Nothing Then
                ' The quote number sits beside its label in row 2, column 3. A blank cell or any
                ' other sheet returns an empty string.
                quote = ExcelItems(2, 3).ToString().Trim()
            End If
        End If
        Return quote
    End Function

    Public Overrides Function QuoteGroups() As List(Of Group)
        Dim groupInfos As New List(Of Group)()

        ' No groups are read from this layout, so an empty list is returned.
        Return groupInfos
    End Function
End Class
