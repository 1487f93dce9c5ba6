' Turns a price-estimate sheet whose first cell starts with "Vendor" into a list of groups, each
' holding its item rows, while the quote number and accessories are left empty. QuoteGroups finds
' the header row and then walks the data rows below it in order, keying each row on the part of
' column 2 before the dot. The first row with a new key becomes the group itself, and later rows
' with the same key become its items, so the rows must be sorted by line number.
Imports QuoteWerksQuoteImporterObject

Public Class CiscoPriceEstimate4
    Inherits CiscoExcelBase

    Public Sub New(ByVal excel As Array)
        MyBase.New(excel)
    End Sub

    ''' <summary>
    ''' This layout has no accessories, so an empty list is returned rather than Nothing.
    ''' </summary>
    Public Overrides Function QuoteAccessories() As List(Of Accessories)
        Return New List(Of Accessories)()
    End Function

    Public Overrides Function QuoteNumber() As String
        Return String.Empty
    End Function

    Public Overrides Function QuoteGroups() As List(Of Group)
        Dim groupInfos As New List(Of Group)()
        ' Any other sheet falls through to an empty list. A sheet that starts with "Vendor" but
        ' has no cell that is exactly "Vendor" returns Nothing, for example when the only such
        ' cell reads "Vendor Name".
        If ExcelItems(1, 1) IsNot Nothing Then
            If ExcelItems(1, 1).ToString().Trim().StartsWith("Vendor") Then
                Dim startRow As Integer = 0
                ' Column 1 is scanned from row 1 for a cell that is exactly "Vendor" after
                ' trimming, and the data begins on the row below it.
                For i As Integer = 1 To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(CStr(ExcelItems(i, 1))) AndAlso ExcelItems(i, 1).ToString().Trim() = "Vendor" Then
                        'we are starting our rows of data
                        startRow = i + 1
                        Exit For
                    End If
                Next
                If startRow = 0 Then
                    Return Nothing
                End If

                ' Adding one makes the loop's bound, rowCount - 1, equal the last row, so every
                ' row after the header is read until a line number stops it.
                Dim rowCount As Integer = ExcelItems.GetLength(0) + 1

                'unable to find our line number, I'm assuming we are not in the configurator if we are stopping
                If rowCount = 0 Then
                    Return Nothing
                End If

                ' info is the group being filled, and a GroupID of 0 means no data row has been
                ' seen yet.
                Dim info As New Group()

                For i As Integer = startRow To rowCount - 1
                    Dim isGroup As Boolean = False
                    Dim lineNumber As String = If(ExcelItems(i, 2) Is Nothing, Nothing, ExcelItems(i, 2).ToString())
                    ' A blank or dotless line number ends the data; the group still being filled
                    ' is added after the loop.
                    If String.IsNullOrEmpty(lineNumber) Then
                        Exit For
                    End If
                    If Not lineNumber.Contains(".") Then
                        Exit For
                    End If
                    ' The group key is the integer before the first dot, so "3.2" gives 3; a
                    ' non-numeric prefix makes CInt throw.
                    Dim itemId As Integer = CInt(lineNumber.Split("."c)(0))
                    ' A key that differs from the current group closes that group and opens a new
                    ' one, so rows 1.0, 1.1 and 2.0 give group 1 with one item, then group 2. A
                    ' key of 0 looks the same as the empty starting state, so every row keyed 0 is
                    ' taken as a new header.
                    If info.GroupID <> 0 AndAlso info.GroupID <> itemId Then
                        groupInfos.Add(info)
                        info = New Group()
                        info.GroupID = itemId
                        isGroup = True
                    ElseIf info.GroupID = 0 Then
                        info.GroupID = itemId
                        isGroup = True
                    End If


                    ' The header row fills the group's own fields and starts a new item list;
                    ' later rows with the same key are appended to that list.
                    If isGroup Then
                        'group info
                        info.GroupDescription = If(ExcelItems(i, 5) Is Nothing, Nothing, ExcelItems(i, 5).ToString())
                        info.GroupQuantity = If(ExcelItems(i, 6) Is Nothing, Nothing, ExcelItems(i, 6).ToString())
                        info.SystemPrice = If(ExcelItems(i, 9) Is Nothing, Nothing, ExcelItems(i, 9).ToString().OnlyMoney())
                        info.PartNumber = If(ExcelItems(i, 3) Is Nothing, Nothing, ExcelItems(i, 3).ToString())
                        info.Vendor = If(ExcelItems(i, 1) Is Nothing, Nothing, ExcelItems(i, 1).ToString())
                        info.Discount = If(ExcelItems(i, 10) Is Nothing, Nothing, ExcelItems(i, 10).ToString())
                        info.QuantityModifier = String.Empty

                        Dim leadTime As String = If(ExcelItems(i, 12) Is Nothing, Nothing, ExcelItems(i, 12).ToString())
                        ' A lead time of "n/a" in any letter case is stored as an empty string,
                        ' and a blank cell stays Nothing.
                        If leadTime IsNot Nothing AndAlso leadTime.ToLower() = "n/a" Then
                            leadTime = ""
                        End If
                        info.LeadTime = leadTime
                        info.GroupItems = New List(Of GroupItems)()
                    Else
                        'fill in group items
                        Dim productItem As New GroupItems() With {
                            .Description = If(ExcelItems(i, 5) Is Nothing, Nothing, ExcelItems(i, 5).ToString()),
                            .PartNumber = If(ExcelItems(i, 3) Is Nothing, Nothing, ExcelItems(i, 3).ToString()),
                            .Quantity = If(ExcelItems(i, 6) Is Nothing, Nothing, ExcelItems(i, 6).ToString()),
                            .Price = If(ExcelItems(i, 9) Is Nothing, Nothing, ExcelItems(i, 9).ToString().OnlyMoney()),
                            .Vendor = If(ExcelItems(i, 1) Is Nothing, Nothing, ExcelItems(i, 1).ToString()),
                            .Discount = If(ExcelItems(i, 10) Is Nothing, Nothing, ExcelItems(i, 10).ToString())
                        }
                        Dim leadTime As String = If(ExcelItems(i, 12) Is Nothing, Nothing, ExcelItems(i, 12).ToString())
                        If leadTime IsNot Nothing AndAlso leadTime.ToLower() = "n/a" Then
                            leadTime = ""
                        End If
                        productItem.LeadTime = leadTime
                        productItem.QuantityModifier = String.Empty
                        info.GroupItems.Add(productItem)
                    End If
                Next
                ' The last open group is added after the loop. If the first data row already stops
                ' the loop, a single empty group with GroupID 0 is added.
                groupInfos.Add(info)
            End If
        End If
        Return groupInfos
    End Function
End Class
