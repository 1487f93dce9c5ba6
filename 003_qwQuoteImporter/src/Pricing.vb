' Three readers, each built on CiscoExcelBase, turn a two-dimensional array of worksheet cells
' into quote groups. The array is passed to the constructor and read back through ExcelItems,
' indexed as (row, column) from 1. Each reader recognizes one layout by a marker cell and finds
' its header row. It then walks the rows below, where a row that opens a group fills the Group's
' own fields and the rows after it become GroupItems inside it. When the marker cell doesn't
' match, QuoteGroups returns an empty list; when the header row is missing, it returns Nothing.
Imports QuoteWerksQuoteImporterObject

' Cisco Price Estimate
Public Class CiscoPriceEstimate
    Inherits CiscoExcelBase

#Region "Constructurs"

    ''' <summary>
    ''' The cell array goes straight to CiscoExcelBase; the methods below read it only through
    ''' ExcelItems.
    ''' </summary>
    Public Sub New(ByVal excel As Array)
        MyBase.New(excel)
    End Sub

#End Region


    ''' <summary>
    ''' No accessory rows are read for this layout, so callers get a new, empty list rather than
    ''' Nothing.
    ''' </summary>
    Public Overrides Function QuoteAccessories() As System.Collections.Generic.List(Of Accessories)
        Return New List(Of Accessories)
    End Function

    Public Overrides Function QuoteNumber() As String
        ' "Part Number" in column two marks the header line
        ' From there find the line with a value like "Valid through: 04/17/2016" in column one;
        ' above it, the first line with a value in column nine holds the quote number in column eleven

        Dim partNumberline As Int32 = 0
        ' The header row is searched from row 1. partNumberline is the row after it, so 0 means no
        ' header was found; a header on row 18 gives 19.
        For i As Int32 = 1 To ExcelItems.GetLength(0)
            If Not String.IsNullOrEmpty(ExcelItems(i, 2)) Then
                If ExcelItems(i, 2).ToString().Trim() = "Part Number" Then
                    partNumberline = i + 1
                    Exit For
                End If
            End If
        Next

        If partNumberline = 0 Then
            Return String.Empty
        End If

        Dim validThroughLine As Int32 = 0
        ' The search starts below the header. The marker row minus three bounds the later scan, so
        ' "Valid through:" on row 30 gives 27.
        For i As Int32 = partNumberline To ExcelItems.GetLength(0)
            If Not String.IsNullOrEmpty(ExcelItems(i, 1)) Then
                If ExcelItems(i, 1).ToString().Contains("Valid through:") Then
                    validThroughLine = i - 3
                    Exit For
                End If
            End If
        Next

        ' A computed value of 0 is handled the same as a missing marker.
        If validThroughLine = 0 Then
            Return String.Empty
        Else
            ' This scan starts at row 1, not at the header, so a filled column nine above the
            ' header also matches. With validThroughLine 27, rows 1 to 26 are checked, and the
            ' first hit returns its column eleven.
            For i As Int32 = 1 To validThroughLine - 1
                If Not String.IsNullOrEmpty(ExcelItems(i, 9)?.ToString) Then
                    Return ExcelItems(i, 11).ToString()
                End If
            Next
            Return String.Empty
        End If
    End Function

    Public Overrides Function QuoteGroups() As System.Collections.Generic.List(Of Group)
        '(1.0) 	
        'Power Supply - CAB AC IEC Module 
        'Server 3 (MMP)	4	
        '1-Dec-2912	1.0	

        Dim _group As New List(Of Group)

        ' The layout is recognized only when the cell at row 17, column 1 starts with "Line
        ' Number". Otherwise the empty list is returned, while a missing header or end marker
        ' further down returns Nothing instead.
        If Not ExcelItems(17, 1) Is Nothing Then
            If (ExcelItems(17, 1).ToString().Trim().StartsWith("Line Number")) Then

                Dim partNumberline As Int32 = 0
                For i As Int32 = 1 To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(ExcelItems(i, 2)) Then
                        If ExcelItems(i, 2).ToString().Trim() = "Part Number" Then
                            partNumberline = i + 1
                            Exit For
                        End If
                    End If
                Next

                If partNumberline = 0 Then
                    Return Nothing
                End If

                Dim validThroughLine As Int32 = 0
                For i As Int32 = partNumberline To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(ExcelItems(i, 1)) Then
                        If ExcelItems(i, 1).ToString().Contains("Valid through:") Then
                            ' Two rows are subtracted here, not three as in QuoteNumber. With the
                            ' marker on row 30, validThroughLine is 28, so the loop reads up to
                            ' row 27 and skips the two rows just above the marker.
                            validThroughLine = i - 2
                            Exit For
                        End If
                    End If
                Next

                If validThroughLine = 0 Then
                    Return Nothing
                Else

                    Dim tmpGroup As New Group

                    For i As Int32 = partNumberline To validThroughLine - 1
                        Dim NewGroup As Boolean = False

                        Dim lineNumberText As String = ExcelItems(i, 1)?.ToString
                        If String.IsNullOrEmpty(lineNumberText) Then
                            ' No rows after this one are read; the group still being built is
                            ' added after the loop.
                            Exit For
                        End If

                        If Not lineNumberText.Contains(".") Then
                            Exit For
                        End If


                        ' Only the text before the first dot is used, converted to Integer: "1.0"
                        ' and "1.2" both give 1, "2.0" gives 2.
                        Dim groupID As Integer = lineNumberText.Split("."c)(0)
                        ' GroupID 0 marks that no group is open yet. A change of prefix closes the
                        ' open group and starts another, so line numbers 1.0, 1.1, 2.0 give two
                        ' groups, the first holding one item.
                        If Not tmpGroup.GroupID = 0 AndAlso Not tmpGroup.GroupID = groupID Then
                            ' Save the current group and create a new one
                            _group.Add(tmpGroup)
                            tmpGroup = New Group
                            tmpGroup.GroupID = groupID
                            NewGroup = True
                        ElseIf tmpGroup.GroupID = 0 Then
                            tmpGroup.GroupID = groupID
                            NewGroup = True
                        End If

                        Dim quantityModifier As String = Nothing
                        ' The quantity modifier is taken from column 6 of the same row.
                        If Not ExcelItems(i, 6) Is Nothing Then
                            quantityModifier = ExcelItems(i, 6)?.ToString
                        End If

                        If Not String.IsNullOrEmpty(quantityModifier) AndAlso IsNumeric(quantityModifier) Then
                            ' A numeric value is divided by 12 and stored back as text, so 36
                            ' becomes "3". An empty or non-numeric cell leaves it Nothing.
                            quantityModifier = CDbl(quantityModifier) / 12
                        Else
                            quantityModifier = Nothing
                        End If

                        ' The row that opens a group fills the group's own fields and creates its
                        ' item list. Because every open goes through here, the Else branch only
                        ' runs once a list exists.
                        If NewGroup Then
                            tmpGroup.GroupDescription = ExcelItems(i, 4)?.ToString
                            tmpGroup.GroupQuantity = ExcelItems(i, 10)?.ToString
                            ' Column 8 goes through OnlyMoney only when the cell holds something;
                            ' an empty cell leaves the price Nothing. The same applies to item
                            ' prices.
                            tmpGroup.SystemPrice = If(ExcelItems(i, 8) Is Nothing, Nothing, ExcelItems(i, 8).ToString().OnlyMoney)
                            tmpGroup.PartNumber = ExcelItems(i, 2)?.ToString
                            tmpGroup.QuantityModifier = quantityModifier
                            tmpGroup.GroupItems = New List(Of GroupItems)
                        Else
                            Dim part As New GroupItems With {
                                .Description = ExcelItems(i, 4)?.ToString,
                                .PartNumber = ExcelItems(i, 2)?.ToString,
                                .Quantity = ExcelItems(i, 10)?.ToString,
                                .Price = If(ExcelItems(i, 8) Is Nothing, Nothing, ExcelItems(i, 8).ToString().OnlyMoney)}
                            part.QuantityModifier = quantityModifier
                            tmpGroup.GroupItems.Add(part)
                        End If


                    Next

                    ' Add the final item
                    _group.Add(tmpGroup)

                End If
            End If
        End If

        ' If the first data row already ends the read, the list holds a single Group that was
        ' never filled.
        Return _group
    End Function

End Class

' Cisco Price Estimate 2
Public Class CiscoPriceEstimate2
    Inherits CiscoExcelBase

#Region "Constructurs"

    Public Sub New(ByVal excel As Array)
        MyBase.New(excel)
    End Sub

#End Region


    ''' <summary>
    ''' No accessory rows are read for this layout; a new, empty list is returned.
    ''' </summary>
    Public Overrides Function QuoteAccessories() As System.Collections.Generic.List(Of Accessories)
        Return New List(Of Accessories)
    End Function

    ''' <summary>
    ''' This layout has no quote number, so an empty string is always returned.
    ''' </summary>
    Public Overrides Function QuoteNumber() As String
        Return String.Empty
    End Function

    Public Overrides Function QuoteGroups() As System.Collections.Generic.List(Of Group)
        '(1.0) 	
        'Power Supply - CAB AC IEC Module 
        'Server 3 (MMP)	4	
        '1-Dec-2912	1.0	

        Dim _group As New List(Of Group)

        ' The layout is recognized when row 1, column 1 starts with "Part Number". The header
        ' search below needs an exact trimmed match, so when that cell is exactly "Part Number"
        ' the data starts at row 2.
        If Not ExcelItems(1, 1) Is Nothing Then
            If (ExcelItems(1, 1).ToString().Trim().StartsWith("Part Number")) Then

                Dim partNumberline As Int32 = 0
                For i As Int32 = 1 To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(ExcelItems(i, 1)) Then
                        If ExcelItems(i, 1).ToString().Trim() = "Part Number" Then
                            partNumberline = i + 1
                            Exit For
                        End If
                    End If
                Next

                If partNumberline = 0 Then
                    Return Nothing
                End If

                ' Rows are read to the last row of the array, with no end marker. Rows with an
                ' empty column one, such as blank rows after the data, are skipped.
                Dim validThroughLine As Int32 = ExcelItems.GetLength(0) + 1
                If validThroughLine = 0 Then
                    Return Nothing
                Else

                    Dim tmpGroup As New Group

                    For i As Int32 = partNumberline To validThroughLine - 1

                        Dim NewGroup As Boolean = False
                        If String.IsNullOrEmpty(ExcelItems(i, 1)?.ToString) Then Continue For

                        Dim lineNumberText As String = ExcelItems(i, 11)?.ToString
                        ' Any filled column eleven opens a new group, even one equal to the
                        ' previous value; rows with it empty join the open group as items. No dot
                        ' or prefix is parsed here, unlike the other two layouts.
                        If Not tmpGroup.GroupID = 0 AndAlso Not String.IsNullOrEmpty(lineNumberText) Then
                            ' Save the current group and create a new one
                            _group.Add(tmpGroup)
                            tmpGroup = New Group
                            tmpGroup.GroupID = lineNumberText
                            NewGroup = True
                        ElseIf tmpGroup.GroupID = 0 Then
                            tmpGroup.GroupID = lineNumberText
                            NewGroup = True
                        End If

                        Dim quantityModifier As String = Nothing
                        ' The quantity modifier comes from column 3 here and is divided by 12 as
                        ' in CiscoPriceEstimate, so 24 becomes "2".
                        If Not ExcelItems(i, 3) Is Nothing Then
                            quantityModifier = ExcelItems(i, 3)?.ToString
                        End If

                        If Not String.IsNullOrEmpty(quantityModifier) AndAlso IsNumeric(quantityModifier) Then
                            quantityModifier = CDbl(quantityModifier) / 12
                        Else
                            quantityModifier = Nothing
                        End If

                        If NewGroup Then
                            ' Column 1 serves as both description and part number, for groups and
                            ' items alike.
                            tmpGroup.GroupDescription = ExcelItems(i, 1)?.ToString
                            tmpGroup.GroupQuantity = ExcelItems(i, 2)?.ToString
                            tmpGroup.SystemPrice = If(ExcelItems(i, 4) Is Nothing, Nothing, ExcelItems(i, 4).ToString().OnlyMoney)
                            tmpGroup.PartNumber = ExcelItems(i, 1)?.ToString
                            tmpGroup.QuantityModifier = quantityModifier
                            tmpGroup.GroupItems = New List(Of GroupItems)
                        Else
                            ' Only items carry a Discount, read from column 5 through OnlyMoney;
                            ' column 5 of a group's opening row is not read.
                            Dim part As New GroupItems With {
                                .Description = ExcelItems(i, 1)?.ToString,
                                .PartNumber = ExcelItems(i, 1)?.ToString,
                                .Quantity = ExcelItems(i, 2)?.ToString,
                                .Price = If(ExcelItems(i, 4) Is Nothing, Nothing, ExcelItems(i, 4).ToString().OnlyMoney),
                                .Discount = If(ExcelItems(i, 5) Is Nothing, Nothing, ExcelItems(i, 5).ToString().OnlyMoney)}
                            part.QuantityModifier = quantityModifier
                            tmpGroup.GroupItems.Add(part)
                        End If


                    Next

                    ' Add the final item
                    _group.Add(tmpGroup)

                End If
            End If
        End If

        Return _group
    End Function

End Class

' Cisco Price Estimate 3
Public Class CiscoPriceEstimate3
    Inherits CiscoExcelBase

#Region "Constructurs"

    Public Sub New(ByVal excel As Array)
        MyBase.New(excel)
    End Sub

#End Region


    ''' <summary>
    ''' No accessory rows are read for this layout; a new, empty list is returned.
    ''' </summary>
    Public Overrides Function QuoteAccessories() As System.Collections.Generic.List(Of Accessories)
        Return New List(Of Accessories)
    End Function

    ''' <summary>
    ''' This layout has no quote number, so an empty string is always returned.
    ''' </summary>
    Public Overrides Function QuoteNumber() As String
        Return String.Empty
    End Function

    Public Overrides Function QuoteGroups() As System.Collections.Generic.List(Of Group)
        '(1.0) 	
        'Power Supply - CAB AC IEC Module 
        'Server 3 (MMP)	4	
        '1-Dec-2912	1.0	

        Dim _group As New List(Of Group)

        If Not ExcelItems(1, 1) Is Nothing Then
            ' The layout is recognized when row 1, column 1 starts with "Vendor". The header is
            ' then the first row whose column 1 is exactly "Vendor" after trimming.
            If (ExcelItems(1, 1).ToString().Trim().StartsWith("Vendor")) Then

                Dim partNumberline As Int32 = 0
                For i As Int32 = 1 To ExcelItems.GetLength(0)
                    If Not String.IsNullOrEmpty(ExcelItems(i, 1)) Then
                        If ExcelItems(i, 1).ToString().Trim() = "Vendor" Then
                            partNumberline = i + 1
                            Exit For
                        End If
                    End If
                Next

                If partNumberline = 0 Then
                    Return Nothing
                End If

                ' The end is set one past the row count, so the loop reaches the last row unless a
                ' line number ends it first.
                Dim validThroughLine As Int32 = ExcelItems.GetLength(0) + 1
                If validThroughLine = 0 Then
                    Return Nothing
                Else

                    Dim tmpGroup As New Group

                    For i As Int32 = partNumberline To validThroughLine - 1

                        Dim NewGroup As Boolean = False

                        ' Line numbers come from column two. As in CiscoPriceEstimate, the first
                        ' blank or dotless value ends the read, and the open group is added after
                        ' the loop.
                        Dim lineNumberText As String = ExcelItems(i, 2)?.ToString
                        If String.IsNullOrEmpty(lineNumberText) Then
                            Exit For
                        End If
                        If Not lineNumberText.Contains(".") Then
                            Exit For
                        End If

                        Dim groupID As Integer = lineNumberText.Split("."c)(0)
                        ' The same prefix rule as CiscoPriceEstimate applies: rows 3.0 and 3.1
                        ' share group 3, and 4.0 closes it and opens group 4.
                        If Not tmpGroup.GroupID = 0 AndAlso Not tmpGroup.GroupID = groupID Then
                            ' Save the current group and create a new one
                            _group.Add(tmpGroup)
                            tmpGroup = New Group
                            tmpGroup.GroupID = groupID
                            NewGroup = True
                        ElseIf tmpGroup.GroupID = 0 Then
                            tmpGroup.GroupID = groupID
                            NewGroup = True
                        End If

                        If NewGroup Then
                            ' Columns differ from the first layout: 7 is the description, 8 the
                            ' quantity, 11 the price, 6 the part number and 1 the vendor.
                            tmpGroup.GroupDescription = ExcelItems(i, 7)?.ToString
                            tmpGroup.GroupQuantity = ExcelItems(i, 8)?.ToString
                            tmpGroup.SystemPrice = If(ExcelItems(i, 11) Is Nothing, Nothing, ExcelItems(i, 11).ToString().OnlyMoney)
                            tmpGroup.PartNumber = ExcelItems(i, 6)?.ToString
                            tmpGroup.Vendor = ExcelItems(i, 1)?.ToString
                            ' Discount is copied as raw text from column 12, without OnlyMoney,
                            ' for groups and items.
                            tmpGroup.Discount = ExcelItems(i, 12)?.ToString
                            ' This layout has no modifier column, so QuantityModifier is an empty
                            ' string rather than Nothing, on groups and items.
                            tmpGroup.QuantityModifier = String.Empty
                            Dim leadTime As String = ExcelItems(i, 14)?.ToString
                            ' A lead time of "n/a" in any letter case becomes an empty string; a
                            ' missing cell stays Nothing.
                            If leadTime IsNot Nothing AndAlso leadTime.ToLower() = "n/a" Then leadTime = ""
                            tmpGroup.LeadTime = leadTime
                            tmpGroup.GroupItems = New List(Of GroupItems)
                        Else
                            Dim part As New GroupItems With {
                                .Description = ExcelItems(i, 7)?.ToString,
                                .PartNumber = ExcelItems(i, 6)?.ToString,
                                .Quantity = ExcelItems(i, 8)?.ToString,
                                .Price = If(ExcelItems(i, 11) Is Nothing, Nothing, ExcelItems(i, 11).ToString().OnlyMoney)}
                            ' Items take the vendor, discount and lead time from the same columns
                            ' as the group's opening row.
                            part.Vendor = ExcelItems(i, 1)?.ToString
                            part.Discount = ExcelItems(i, 12)?.ToString
                            Dim leadTime As String = ExcelItems(i, 14)?.ToString
                            If leadTime IsNot Nothing AndAlso leadTime.ToLower() = "n/a" Then leadTime = ""
                            part.LeadTime = leadTime
                            part.QuantityModifier = String.Empty
                            tmpGroup.GroupItems.Add(part)
                        End If


                    Next

                    ' Add the final item
                    _group.Add(tmpGroup)

                End If
            End If
        End If

        ' Groups are returned in sheet order, each opening row's values held on the Group and the
        ' rows after it in GroupItems.
        Return _group
    End Function

End Class
