''' <summary>
''' Dell quotes: accessories become one line each, and groups are built by QuoteBase, either as
''' groups or as one line per system, as the Dell tab chooses.
''' </summary>
Public MustInherit Class DellBase
    Inherits QuoteBase

    Public Overrides Sub Start(ByVal dq As QuoteWerksQuoteImporterObject.GroupClass)
        If dq.Accessories Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
        If dq.Accessories.Count > 0 Then
            AddAccessoriesToQuote(dq)
        End If
        If dq.Groups IsNot Nothing AndAlso dq.Groups.Count > 0 Then
            If frmMain.radGroup.Checked Then
                AddGroupToQuote(dq)
            Else
                AddGroupAsLineItemToQuote(dq)
            End If
        ElseIf dq.Accessories.Count = 0 Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
    End Sub

    ''' <summary>
    ''' One document line per accessory, with the Dell tab's vendor, part number and quote number
    ''' options applied as QuoteBase applies them to group members.
    ''' </summary>
    Public Overrides Sub AddAccessoriesToQuote(ByVal dq As QuoteWerksQuoteImporterObject.GroupClass)
        If QuoteWerksObject.DocFunctions.GetActiveDocumentIndex = -1 Then
            Throw New InformationError("There are no documents currently open in QuoteWerks.")
        End If
        For Each acc As QuoteWerksQuoteImporterObject.Accessories In dq.Accessories
            Dim description As String = QuoteManager.RemoveBadChars(acc.Description).Replace(vbCrLf, " ")
            Dim partNumber As String = If(String.IsNullOrEmpty(acc.PartNumber), DellPartNumber(description), acc.PartNumber)
            If partNumber.Contains("[") Then partNumber = DellPartNumberBracket(partNumber)
            If frmMain.ChkRemoveDellPartFromDescription.Checked Then description = DellDescription(description)
            Dim quantity As String = If(String.IsNullOrEmpty(acc.Quantity), "1", acc.Quantity)
            Dim price As String = If(String.IsNullOrEmpty(acc.UnitPrice), "0", acc.UnitPrice)
            Dim manufacturerPart As String = If(frmMain.chkPartInManufacturer.Checked, partNumber, "")
            Dim vendorPart As String = If(frmMain.chkPartInVendor.Checked, partNumber, "")

            'AddLineItemToDocument(Quantity, Description, [Unit Price, [Unit Cost, [Unit Price]]], Manufacturer, Manufacturer Part Number, Vendor, Vendor Part Number, Match Category, Honor Price Modifier, [Line Attributes, [Line Type]])
            Dim index As Integer = QuoteWerksObject.ItemFunctions.AddLineItemToDocument(quantity, description, price, price, price, "", manufacturerPart, frmMain.txtVendor.Text, vendorPart, True, 1, 0)

            Dim quoteNumber As String = QuoteManager.RemoveBadChars(If(String.IsNullOrEmpty(acc.QuoteNumber), dq.QuoteNumber, acc.QuoteNumber))
            If frmMain.chkDellQuoteNumber.Checked AndAlso Not String.IsNullOrEmpty(frmMain.cboDellQuoteNumber.Text) AndAlso Not String.IsNullOrEmpty(quoteNumber) Then
                QuoteWerksObject.ItemFunctions.LineItemSetValue(index, frmMain.cboDellQuoteNumber.Text, quoteNumber)
            End If
        Next
    End Sub

End Class
