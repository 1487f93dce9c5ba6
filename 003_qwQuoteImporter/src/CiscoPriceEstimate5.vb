' Reads a price-estimate sheet whose first cell contains "Estimate ID:" into groups of item rows,
' and returns an empty quote number and no accessories. QuoteGroups finds the "Line Number" header
' and walks the rows below it, keying each row on the integer before the dot in column 1. The
' first row of each key becomes the group, and the rows that follow with that key become its
' items. A numeric term in column 6 is turned from months into years and stored on both the group
' and its items. Blank line numbers are skipped, and no vendor is read.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoPriceEstimate5
    Inherits CiscoExcelBase

    Public Sub New(ByVal excel As Array)
        MyBase.New(excel)
    End Sub

    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Return New List(Of Accessories)()
    End Function

    Public Overrides Function QuoteNumber() As String
        Return String.Empty
    End Function

    Public Overrides Function QuoteGroups() As List(Of Group)
        Dim groupInfos As New List(Of Group)()
        ' A sheet without the marker in its first cell returns an empty list. A marked sheet with
        ' no exact "Line Number" cell in column 1 returns Nothing.
        If ExcelItems(1, 1) IsNot Nothing Then
            If ExcelItems(1, 1).ToString().Trim().Contains("Estimate ID:") Then
                Dim startRow As Integer = 0
                For i As Integer = 1 To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(CStr(ExcelItems(i, 1))) AndAlso ExcelItems(i, 1).ToString().Trim() = "Line Number" Then
                        'we are starting our rows of data
                        startRow = i + 1
                        Exit For
                    End If
                Next
                If startRow = 0 Then
                    Return Nothing
                End If

                ' The loop runs only to rowCount - 1, which is two rows short of the last row, so
                ' the final two rows are never read; with 50 rows, row 48 is the last one
                ' examined.
                Dim rowCount As Integer = ExcelItems.GetLength(0) - 1

                'unable to find our line number, I'm assuming we are not in the configurator if we are stopping
                If rowCount = 0 Then
                    Return Nothing
                End If

                Dim info As New Group()

                For i As Integer = startRow To rowCount - 1
                    Dim isGroup As Boolean = False
                    Dim lineNumber As String = If(ExcelItems(i, 1) Is Nothing, Nothing, ExcelItems(i, 1).ToString())
                    ' A blank line number skips the row instead of ending the data, so empty
                    ' spacer rows inside the list are passed over.
                    If String.IsNullOrEmpty(lineNumber) Then
                        Continue For
                    End If
                    ' A line number with no dot ends the data, and the group still being
                    ' filled is added after the loop.
                    If Not lineNumber.Contains(".") Then
                        Exit For
                    End If
                    ' The group key is the integer before the first dot, so "4.1" gives 4; a
                    ' non-numeric prefix makes CInt throw.
                    Dim itemId As Integer = CInt(lineNumber.Split("."c)(0))
                    ' A new key closes the current group. A key of 0 matches the empty starting
                    ' state, so each row keyed 0 becomes a fresh header that overwrites the
                    ' previous header's fields and clears its items.
                    If info.GroupID <> 0 AndAlso info.GroupID <> itemId Then
                        groupInfos.Add(info)
                        info = New Group()
                        info.GroupID = itemId
                        isGroup = True
                    ElseIf info.GroupID = 0 Then
                        info.GroupID = itemId
                        isGroup = True
                    End If

                    ' The term is worked out before the header/item split because both the group
                    ' and its items store it.
                    Dim quantityModifier As String = Nothing

                    If ExcelItems(i, 6) IsNot Nothing Then
                        quantityModifier = ExcelItems(i, 6).ToString()
                    End If

                    ' A numeric term becomes years, so "36" gives 3 and "18" gives 1.5 (written
                    ' with the current culture's decimal separator). Blank or non-numeric text
                    ' leaves the modifier Nothing.
                    If Not String.IsNullOrEmpty(quantityModifier) AndAlso IsNumeric(quantityModifier) Then
                        'Cisco's configurator is saying 12 months when its only 1 year support
                        quantityModifier = CStr(CDbl(quantityModifier) / 12)
                    Else
                        quantityModifier = Nothing
                    End If


                    If isGroup Then
                        ' Header row columns are 4 for description, 9 for quantity, 11 for price
                        ' passed through OnlyMoney, 2 for part number, 13 for discount and 7 for
                        ' lead time.
                        info.GroupDescription = If(ExcelItems(i, 4) Is Nothing, Nothing, ExcelItems(i, 4).ToString())
                        info.GroupQuantity = If(ExcelItems(i, 9) Is Nothing, Nothing, ExcelItems(i, 9).ToString())
                        info.SystemPrice = If(ExcelItems(i, 11) Is Nothing, Nothing, ExcelItems(i, 11).ToString().OnlyMoney())
                        info.PartNumber = If(ExcelItems(i, 2) Is Nothing, Nothing, ExcelItems(i, 2).ToString())
                        info.Discount = If(ExcelItems(i, 13) Is Nothing, Nothing, ExcelItems(i, 13).ToString())
                        info.QuantityModifier = quantityModifier
                        Dim leadTime As String = If(ExcelItems(i, 7) Is Nothing, Nothing, ExcelItems(i, 7).ToString())
                        If leadTime IsNot Nothing AndAlso leadTime.ToLower() = "n/a" Then
                            leadTime = ""
                        End If
                        info.LeadTime = leadTime
                        info.GroupItems = New List(Of GroupItems)()
                    Else
                        'fill in group items
                        Dim productItem As New GroupItems() With {
                            .Description = If(ExcelItems(i, 4) Is Nothing, Nothing, ExcelItems(i, 4).ToString()),
                            .PartNumber = If(ExcelItems(i, 2) Is Nothing, Nothing, ExcelItems(i, 2).ToString()),
                            .Quantity = If(ExcelItems(i, 9) Is Nothing, Nothing, ExcelItems(i, 9).ToString()),
                            .Price = If(ExcelItems(i, 11) Is Nothing, Nothing, ExcelItems(i, 11).ToString().OnlyMoney()),
                            .Discount = If(ExcelItems(i, 13) Is Nothing, Nothing, ExcelItems(i, 13).ToString())
                        }

                        Dim leadTime As String = If(ExcelItems(i, 7) Is Nothing, Nothing, ExcelItems(i, 7).ToString())
                        If leadTime IsNot Nothing AndAlso leadTime.ToLower() = "n/a" Then
                            leadTime = ""
                        End If
                        productItem.LeadTime = leadTime

                        productItem.QuantityModifier = quantityModifier
                        info.GroupItems.Add(productItem)
                    End If
                Next
                ' The group still open when the loop ends is added here. If no row qualified, it
                ' is an empty group with GroupID 0.
                groupInfos.Add(info)
            End If
        End If
        Return groupInfos
    End Function
End Class
