''' <summary>
''' Imports a parsed Cisco Commerce Workspace quote into the document open in QuoteWerks. Start
''' checks that groups exist and passes them to AddGroupToQuote. For each group, AddGroupToQuote
''' fills the SLI buffer field by field and copies it into the MLI buffer: first a header line, then
''' a group line, then one line per group item. After all groups are buffered, a single paste adds
''' everything to the active document. Settings on frmMain choose the vendor, which modifier field
''' gets the discount, and which field gets the quote number.
''' </summary>
Public Class CiscoCommerceWorkspace
    Inherits CiscoBase

    Public Overrides Sub Start(dq As QuoteWerksQuoteImporterObject.GroupClass)
        ' A missing Groups collection is treated as a parse failure before anything else is read.
        If dq.Groups Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
        ' When groups exist, they are added first. The emptiness check below runs only afterwards.
        If dq.Groups.Count > 0 Then
            AddGroupToQuote(dq)
        End If
        ' This throws only when both collections are empty, which means no group was added above.
        If dq.Accessories.Count = 0 AndAlso dq.Groups.Count = 0 Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
    End Sub

    Public Overrides Sub AddAccessoriesToQuote(dq As QuoteWerksQuoteImporterObject.GroupClass)
        Throw New NotImplementedException
    End Sub

    Public Overrides Sub AddGroupToQuote(dq As QuoteWerksQuoteImporterObject.GroupClass)
        'Add the groups to the activequote.
        If CInt(QuoteBase.QuoteWerksObject.DocFunctions.GetActiveDocumentIndex) = -1 Then
            Throw New InformationError("There are no documents currently open in QuoteWerks.")
        End If
        frmMain.LoadingWindow("")


        With QuoteBase.QuoteWerksObject.ItemFunctions
            ' Both buffers are cleared first so that lines left from an earlier import are not
            ' pasted with this one.
            .MLIBufferClear()
            .SLIBufferClear()
        End With
        For Each g As QuoteWerksQuoteImporterObject.Group In dq.Groups
            Dim partnumber As String
            Dim man_part_number As String
            Dim QuoteNumber As String
            partnumber = g.PartNumber
            man_part_number = g.PartNumber
            ' A group's own quote number wins over the document's. For example, an empty
            ' g.QuoteNumber with dq.QuoteNumber "Q1" gives "Q1".
            QuoteNumber = If(String.IsNullOrEmpty(g.QuoteNumber), dq.QuoteNumber, g.QuoteNumber)
            QuoteNumber = RemoveBadChars(QuoteNumber)
            Dim GroupDescription As String = RemoveBadChars(g.GroupDescription)
            ' Falls back to "1" when the quantity is missing or nothing is left after OnlyMoney.
            ' Otherwise the unfiltered g.GroupQuantity is kept.
            Dim groupquantity As String = If(g.GroupQuantity IsNot Nothing AndAlso Not String.IsNullOrEmpty(g.GroupQuantity.ToString.OnlyMoney), g.GroupQuantity, "1")
            Dim GroupUnitCost As String = g.SystemPrice
            If String.IsNullOrEmpty(GroupUnitCost) Then GroupUnitCost = "0"
            ' The vendor typed on the form takes priority. The parsed group vendor is used only
            ' when that box is empty.
            Dim GroupVendor As String = frmMain.txtCiscoVendor.Text
            If Not String.IsNullOrEmpty(g.Vendor) AndAlso String.IsNullOrEmpty(GroupVendor) Then GroupVendor = g.Vendor


            Dim discount As String = String.Empty
            ' A positive discount becomes a modifier string, so "12.5" gives "D12.5". A zero or
            ' negative discount leaves it empty. CDec throws if the text is not numeric.
            If Not String.IsNullOrEmpty(g.Discount) AndAlso CDec(g.Discount) > 0 Then
                discount = String.Concat("D", g.Discount)
            End If
            'Add an SLI item to the MLI buffer.
            With QuoteBase.QuoteWerksObject.ItemFunctions
                'Add the Group Quantity
                .SLIBufferSetValue("QtyBase", groupquantity)
                'Add the Group Description
                .SLIBufferSetValue("Description", GroupDescription)
                ' Cost, price and list are all set from the group's system price, which defaults
                ' to "0".
                .SLIBufferSetValue("UnitCost", GroupUnitCost)
                .SLIBufferSetValue("UnitPrice", GroupUnitCost)
                .SLIBufferSetValue("UnitList", GroupUnitCost)
                .SLIBufferSetValue("Manufacturer", "Cisco Systems")
                .SLIBufferSetValue("ManufacturerPartNumber", man_part_number)
                .SLIBufferSetValue("VendorPartNumber", partnumber)
                .SLIBufferSetValue("Vendor", GroupVendor)
                .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)

                ' With the box unchecked, no modifier is written. Otherwise the combo text picks
                ' PriceModifier, and any other value picks CostModifier.
                If frmMain.chkCiscoDiscountField.Checked Then
                    If frmMain.cboCiscoDiscountField.Text = "PriceModifier" Then
                        .SLIBufferSetValue("PriceModifier", discount)
                    Else
                        .SLIBufferSetValue("CostModifier", discount)
                    End If
                End If
                ' A group with no items is written as a plain item line. A group with items gets a
                ' Subtotal line instead.
                If g.GroupItems.Count = 0 Then
                    .SLIBufferSetValue("LineType", LineType.Item)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                Else
                    .SLIBufferSetValue("LineType", LineType.Subtotal)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                End If
                ' Commits the header line. The SLI buffer is then reused for the group line.
                .SLIBufferCopyToMLIBuffer()
            End With
            ' Built the same way as the header's discount above.
            Dim GroupDiscount As String = String.Empty
            If Not String.IsNullOrEmpty(g.Discount) AndAlso CDec(g.Discount) > 0 Then
                GroupDiscount = String.Concat("D", g.Discount)
            End If
            Dim unitcost As String = g.SystemPrice
            If String.IsNullOrEmpty(unitcost) Then unitcost = "0"
            With QuoteBase.QuoteWerksObject.ItemFunctions
                ' Quantity and multiplier both come from GroupQuantity. With "3", this gives
                ' multiplier 3 and QtyBase 3/3 = 1. An empty value gives 1 and 1.
                Dim GroupQty As Integer = If(Not String.IsNullOrEmpty(g.GroupQuantity), CInt(g.GroupQuantity), 1)
                Dim GroupMultiplier As Integer = If(Not String.IsNullOrEmpty(g.GroupQuantity), CInt(g.GroupQuantity), 1)
                .SLIBufferSetValue("QtyGroupMultiplier", GroupMultiplier)
                .SLIBufferSetValue("QtyBase", GroupQty / GroupMultiplier)
                .SLIBufferSetValue("Description", GroupDescription)
                .SLIBufferSetValue("UnitCost", unitcost)
                .SLIBufferSetValue("UnitPrice", unitcost)
                .SLIBufferSetValue("UnitList", unitcost)
                .SLIBufferSetValue("Manufacturer", "Cisco Systems")
                .SLIBufferSetValue("ManufacturerPartNumber", man_part_number)
                .SLIBufferSetValue("VendorPartNumber", partnumber)
                .SLIBufferSetValue("Vendor", GroupVendor)
                .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                If frmMain.chkCiscoDiscountField.Checked Then
                    If frmMain.cboCiscoDiscountField.Text = "PriceModifier" Then
                        .SLIBufferSetValue("PriceModifier", GroupDiscount)
                    Else
                        .SLIBufferSetValue("CostModifier", GroupDiscount)
                    End If
                End If
                .SLIBufferSetValue("LineType", LineType.Item)
                ' Unlike the header line, this line uses AllowPriceAndDesc.
                .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)
                ' The quote number is written only when the option is checked, a target field name
                ' is chosen, and the number is non-empty. The combo text is used directly as the
                ' field name.
                If frmMain.chkCiscoQuoteNumber.Checked = True AndAlso String.IsNullOrEmpty(frmMain.cboCiscoQuoteNumber.Text) = False AndAlso String.IsNullOrEmpty(QuoteNumber) = False Then
                    .SLIBufferSetValue(frmMain.cboCiscoQuoteNumber.Text, QuoteNumber)
                End If

                'Add the SLI Buffer to the MLI Buffer & finish.
                .SLIBufferCopyToMLIBuffer()
            End With
            ' Each item becomes its own line after its group's lines and uses the same vendor and
            ' quote number.
            For Each i As QuoteWerksQuoteImporterObject.GroupItems In g.GroupItems
                Dim GroupItemPartNumber As String = i.PartNumber
                'Create the discount field.
                Dim GroupItemDiscount As String = String.Empty
                If Not String.IsNullOrEmpty(i.Discount) AndAlso CDec(i.Discount) > 0 Then
                    GroupItemDiscount = String.Concat("D", i.Discount)
                End If
                'The unit price of the item.
                Dim UnitPrice As String = i.Price
                If String.IsNullOrEmpty(UnitPrice) Then UnitPrice = "0"
                'Add an SLI item to the MLI buffer.
                With QuoteBase.QuoteWerksObject.ItemFunctions
                    ' An empty item quantity defaults to 1. CInt rounds fractional text.
                    Dim ItemQuantity As Integer = If(Not String.IsNullOrEmpty(i.Quantity), CInt(i.Quantity), 1)
                    Dim ItemGroupMultiplier As Integer = If(Not String.IsNullOrEmpty(g.GroupQuantity), CInt(g.GroupQuantity), 1)
                    .SLIBufferSetValue("QtyGroupMultiplier", ItemGroupMultiplier)
                    ' The item quantity is divided by the group multiplier. For example, quantity
                    ' 6 in a group of 3 gives QtyBase 2 with multiplier 3, and 5 in a group of 2
                    ' gives 2.5.
                    .SLIBufferSetValue("QtyBase", ItemQuantity / ItemGroupMultiplier)
                    .SLIBufferSetValue("Description", i.Description)
                    .SLIBufferSetValue("UnitCost", UnitPrice)
                    .SLIBufferSetValue("UnitPrice", UnitPrice)
                    .SLIBufferSetValue("UnitList", UnitPrice)
                    .SLIBufferSetValue("Manufacturer", "Cisco Systems")
                    ' The item's part number fills both the manufacturer and vendor part number
                    ' fields.
                    .SLIBufferSetValue("ManufacturerPartNumber", GroupItemPartNumber)
                    .SLIBufferSetValue("VendorPartNumber", GroupItemPartNumber)
                    .SLIBufferSetValue("Vendor", GroupVendor)
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                    If frmMain.chkCiscoDiscountField.Checked Then
                        If frmMain.cboCiscoDiscountField.Text = "PriceModifier" Then
                            .SLIBufferSetValue("PriceModifier", GroupItemDiscount)
                        Else
                            .SLIBufferSetValue("CostModifier", GroupItemDiscount)
                        End If
                    End If
                    .SLIBufferSetValue("LineType", LineType.Item)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)
                    If frmMain.chkCiscoQuoteNumber.Checked = True AndAlso String.IsNullOrEmpty(frmMain.cboCiscoQuoteNumber.Text) = False AndAlso String.IsNullOrEmpty(QuoteNumber) = False Then
                        .SLIBufferSetValue(frmMain.cboCiscoQuoteNumber.Text, QuoteNumber)
                    End If
                    'Add the SLI Buffer to the MLI Buffer & finish.
                    .SLIBufferCopyToMLIBuffer()
                End With
            Next
        Next
        ' One paste appends every buffered line, for all groups, to the active document.
        QuoteBase.QuoteWerksObject.ItemFunctions.MLIBufferAppendPaste()
    End Sub
End Class
