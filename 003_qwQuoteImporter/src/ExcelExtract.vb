''' <summary>
''' Chooses which parser to wrap a sheet array in by probing fixed header cells, and returns the
''' first match as a QuoteBase or Nothing. The tests run in a set order because several of them
''' overlap. Both specific "Vendor" layouts are tried before the plain "Vendor" fallback. The
''' service duration layouts also carry "End Customer:" on row 8, so they are tried before the price
''' quotation test.
''' </summary>
Public Class ExcelExtract

    Public Shared Function ExcelQuoteVersion(quoteContents As System.Array) As QuoteBase
        ' Any exception while probing, such as an array too small for row 8 or 17, returns
        ' Nothing, the same as an unrecognised sheet.
        Try
            ' The two service duration layouts are probed only on a sheet that reaches row 24 and
            ' column 6, so a smaller sheet still reaches the price quotation test.
            Dim reachesRow24 As Boolean = UBound(quoteContents, 1) >= 24 AndAlso UBound(quoteContents, 2) >= 6
            If quoteContents(1, 1) IsNot Nothing AndAlso quoteContents(1, 1).ToString.Trim() = "Quote:" Then
                Return New CiscoQTPExcel(quoteContents)

            ElseIf quoteContents(1, 1) IsNot Nothing AndAlso quoteContents(1, 1).ToString.Trim() = "Part Number" Then
                Return New CiscoPriceEstimate2(quoteContents)

            ElseIf quoteContents(1, 1) IsNot Nothing AndAlso quoteContents(1, 1).ToString.Trim() = "Vendor" AndAlso quoteContents(1, 7) IsNot Nothing AndAlso quoteContents(1, 7).ToString.Trim() = "Description" Then
                Return New CiscoPriceEstimate3(quoteContents)

            ElseIf quoteContents(1, 1) IsNot Nothing AndAlso quoteContents(1, 1).ToString.Trim() = "Vendor" AndAlso quoteContents(1, 7) IsNot Nothing AndAlso quoteContents(1, 5) IsNot Nothing AndAlso quoteContents(1, 5).ToString.Trim() = "Description" Then
                Return New CiscoPriceEstimate4(quoteContents)

            ElseIf quoteContents(1, 1) IsNot Nothing AndAlso quoteContents(1, 1).ToString.Trim().Contains("Estimate ID:") Then
                Return New CiscoPriceEstimate5(quoteContents)

            ElseIf quoteContents(2, 2) IsNot Nothing AndAlso quoteContents(2, 2).ToString.Trim() = "Quote No:" Then
                Return New CiscoQTPExcelExpanded(quoteContents)

            ElseIf quoteContents(1, 1) IsNot Nothing AndAlso quoteContents(1, 1).ToString.Trim() = "Vendor" Then
                Return New CiscoQTPExcelSimple(quoteContents)

            ElseIf reachesRow24 AndAlso quoteContents(8, 1) IsNot Nothing AndAlso quoteContents(8, 1).ToString.Trim() = "End Customer:" AndAlso quoteContents(24, 6) IsNot Nothing AndAlso quoteContents(24, 6).ToString().Trim() = "Service Duration" Then
                Return New CiscoServiceDurationExcel(quoteContents)

            ElseIf reachesRow24 AndAlso quoteContents(23, 1) IsNot Nothing AndAlso quoteContents(23, 1).ToString.Trim().StartsWith("Items with Discounts") AndAlso quoteContents(24, 6) IsNot Nothing AndAlso quoteContents(24, 6).ToString().Trim() = "Service Duration" Then
                Return New CiscoServiceDurationExcel2(quoteContents)

            ElseIf quoteContents(8, 1) IsNot Nothing AndAlso quoteContents(8, 1).ToString.Trim() = "End Customer:" Then
                Return New CiscoQTPPriceQuotation(quoteContents)

            ElseIf quoteContents(17, 1) IsNot Nothing AndAlso quoteContents(17, 1).ToString.Trim() = "Line Number" Then
                Return New CiscoPriceEstimate(quoteContents)

            End If
        Catch ex As Exception

        End Try

        ' Reached when no header test matched.
        Return Nothing

    End Function


End Class
