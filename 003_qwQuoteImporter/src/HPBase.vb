' Imports HP-style quote data into the open QuoteWerks document. Start is the entry point: it
' sends loose accessories to AddAccessoriesToQuote and groups to AddGroupToQuote, then checks that
' there was something to import. Accessories are written straight into the document one line at a
' time. Group lines are first staged one line at a time in a single-line buffer, copied into a
' multi-line buffer, and pasted at the end of the document in one step. Checkbox, field-name and
' textbox settings on frmMain decide which optional fields are written and supply default vendor
' and manufacturer values.
Imports System.Web
Imports QuoteWerksQuoteImporterObject

Public MustInherit Class HPBase
    Inherits QuoteBase
#Region "AddGroupToQuote"
    ''' <summary>
    ''' Accessories are added before groups, so they come first in the document. A Nothing accessory
    ''' list is rejected at once, before any work and even when groups exist. The empty-list checks
    ''' after that run only after any additions, so an error there means nothing was imported.
    ''' </summary>
    Public Overrides Sub Start(dq As GroupClass)
        If dq.Accessories Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
        ' Accessories go directly into the active document; they don't use the buffers that groups
        ' use.
        If dq.Accessories IsNot Nothing AndAlso dq.Accessories.Count > 0 Then
            AddAccessoriesToQuote(dq)
        End If
        If dq.Groups IsNot Nothing AndAlso dq.Groups.Count > 0 Then
            AddGroupToQuote(dq)
        End If
        If dq.Accessories Is Nothing AndAlso dq.Groups Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
        ' At this point Accessories is known to be non-Nothing, so this catches an empty accessory
        ' list together with a missing group list.
        If dq.Accessories.Count = 0 AndAlso dq.Groups Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
        If dq.Accessories Is Nothing AndAlso dq.Groups.Count = 0 Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
        If dq.Accessories.Count = 0 AndAlso dq.Groups.Count = 0 Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
    End Sub
#End Region

#Region "AddAccessoriesToQuote"

    Public Overrides Sub AddAccessoriesToQuote(dq As GroupClass)
        ' An index of -1 means no document is open; this is checked before anything is written.
        If QuoteWerksObject.DocFunctions.GetActiveDocumentIndex = -1 Then
            Throw New InformationError("There are no documents currently open in QuoteWerks.")
        End If
        ' The loading window is shown only for more than 20 accessories; exactly 20 does not show
        ' it.
        If dq.Accessories.Count > 20 Then
            frmMain.LoadingWindow("")
        End If
        For Each oItem As Accessories In dq.Accessories
            Dim PartNumber As String = oItem.PartNumber

            Dim ClassType As String = String.Empty
            ' ClassType is taken only when the option is checked and a target field name has been
            ' chosen, because that radio text is used as the field name later.
            If frmMain.chkHPClassText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radHPClassText.Text) Then
                ClassType = oItem.ClassType
            End If

            ' Entities are decoded before bad characters are stripped, so "&amp;" arrives as "&"
            ' and is then filtered like any other character.
            Dim Description As String = HttpUtility.HtmlDecode(oItem.Description)
            ' After decoding, line breaks are turned into spaces so the description stays on one
            ' line: "A" & vbCrLf & "B" becomes "A B".
            Description = QuoteManager.RemoveBadChars(Description)
            Description = Description.Replace(vbCrLf, " ")
            Dim DescriptionText As String = String.Empty
            If frmMain.chkHPDescriptionText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radHPDescriptionText.Text) Then
                ' The copy is already decoded and filtered, so the custom description field gets
                ' the same text as the main description.
                DescriptionText = Description.Replace(vbCrLf, " ")
            End If


            Dim Quantity As String = "1"
            If oItem.Quantity IsNot Nothing Then
                ' OnlyMoney is used only to test whether the quantity has numeric content. If it
                ' has, the original value is kept, not the filtered one; otherwise the quantity
                ' falls back to "1".
                Quantity = If(String.IsNullOrEmpty(oItem.Quantity.ToString.OnlyMoney), "1", oItem.Quantity)
            End If
            Dim UnitPrice As String = "0"
            If oItem.UnitPrice IsNot Nothing Then
                ' A price with no numeric content falls back to "0".
                UnitPrice = If(String.IsNullOrEmpty(oItem.UnitPrice.ToString.OnlyMoney), "0", oItem.UnitPrice)
            End If
            Dim ListPrice As String = String.Empty
            If Not String.IsNullOrEmpty(oItem.ListPrice) Then
                ListPrice = oItem.ListPrice
            End If

            ' The same unit price is passed for cost, price and list. The returned index is what
            ' the LineItemSetValue calls below use to address this new line.
            Dim index As Integer = QuoteWerksObject.ItemFunctions.AddLineItemToDocument _
                (Quantity, Description, UnitPrice, UnitPrice, UnitPrice, frmMain.txtHPManufacturer.Text, PartNumber, frmMain.txtHPVendor.Text, "", True, 1, 0)
            ' A supplied list price overwrites the UnitList that was just set from UnitPrice.
            If Not String.IsNullOrEmpty(ListPrice) Then
                QuoteWerksObject.ItemFunctions.LineItemSetValue(index, "UnitList", ListPrice)
            End If
            ' QtyGroupMultiplier is set to the same value as the quantity passed in above.
            QuoteWerksObject.ItemFunctions.LineItemSetValue(index, "QtyGroupMultiplier", Quantity)

            If Not String.IsNullOrEmpty(ClassType) Then
                ' The text of the selected radio option is the name of the QuoteWerks field that
                ' receives the class value.
                QuoteWerksObject.ItemFunctions.LineItemSetValue(index, frmMain.radHPClassText.Text, ClassType)
            End If
            If Not String.IsNullOrEmpty(DescriptionText) AndAlso frmMain.chkHPDescriptionText.Checked Then
                QuoteWerksObject.ItemFunctions.LineItemSetValue(index, frmMain.radHPDescriptionText.Text, DescriptionText)
            End If
            ' Notes are written only when present, so an existing empty value is not overwritten.
            If Not String.IsNullOrEmpty(oItem.ItemNotes) Then
                QuoteWerksObject.ItemFunctions.LineItemSetValue(index, "Notes", oItem.ItemNotes)
            End If
        Next
    End Sub
#End Region

#Region "AddGroupToQuote"

    Public Overrides Sub AddGroupToQuote(dq As GroupClass)
        ' This must pass before the buffers are touched, because everything staged here is pasted
        ' into the active document.
        If QuoteWerksObject.DocFunctions.GetActiveDocumentIndex = -1 Then
            Throw New InformationError("There are no documents currently open in QuoteWerks.")
        End If
        frmMain.LoadingWindow("")
        With QuoteWerksObject.ItemFunctions
            ' Both buffers are emptied first so that lines left from an earlier run are not pasted
            ' together with this import.
            .MLIBufferClear()
            .SLIBufferClear()
            Dim DefaultManufacturer As String = frmMain.txtHPManufacturer.Text
            If String.IsNullOrEmpty(DefaultManufacturer) Then
                ' This fallback applies only to group lines; child items fall back to the raw
                ' textbox text.
                DefaultManufacturer = "Cisco Systems"
            End If
            For Each oGroup As Group In dq.Groups
                Dim SystemPrice As String = oGroup.SystemPrice
                If String.IsNullOrEmpty(SystemPrice) Then
                    SystemPrice = "0"
                End If
                Dim GroupDescription As String = QuoteManager.RemoveBadChars(oGroup.GroupDescription)
                Dim GroupQuantity As String = "1"
                If oGroup.GroupQuantity IsNot Nothing Then
                    GroupQuantity = If(String.IsNullOrEmpty(oGroup.GroupQuantity.ToString.OnlyMoney), "1", oGroup.GroupQuantity)
                End If
                ' VB compares the string numerically here, so a quantity of "0" becomes 1. A
                ' non-numeric string would throw InvalidCastException.
                If GroupQuantity = 0 Then
                    GroupQuantity = 1
                End If
                If String.IsNullOrEmpty(SystemPrice) Then
                    SystemPrice = 0
                End If
                Dim Vendor As String = frmMain.txtHPVendor.Text
                ' The vendor textbox wins; the group's own vendor is used only when the textbox is
                ' empty.
                If Not String.IsNullOrEmpty(oGroup.Vendor) AndAlso String.IsNullOrEmpty(Vendor) Then
                    Vendor = oGroup.Vendor
                End If
                Dim Discount As String = String.Empty
                ' Only a positive numeric discount becomes a price modifier. If OnlyMoney yields
                ' "15", the modifier is "D15"; a value of "0" gives no modifier.
                If Not String.IsNullOrEmpty(oGroup.Discount.OnlyMoney) AndAlso CDec(oGroup.Discount.OnlyMoney) > 0 Then
                    Discount = "D" & oGroup.Discount.OnlyMoney
                End If
                Dim vendorPartNumber As String = String.Empty
                Dim manPartNumber As String = oGroup.PartNumber
                Dim ClassText As String = String.Empty
                If frmMain.chkHPClassText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radHPClassText.Text) Then
                    ClassText = oGroup.ClassText
                End If
                Dim DescriptionText As String = String.Empty
                If frmMain.chkHPDescriptionText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radHPDescriptionText.Text) Then
                    DescriptionText = oGroup.GroupDescription
                    DescriptionText = QuoteManager.RemoveBadChars(DescriptionText)
                End If

                '----------------------------------------
                With QuoteWerksObject.ItemFunctions
                    ' A group that has items gets a header line with quantity 1. A group with no
                    ' items is one line that carries the group quantity itself.
                    If oGroup.GroupItems.Count > 0 Then
                        .SLIBufferSetValue("QtyBase", 1)
                        .SLIBufferSetValue("QtyGroupMultiplier", 1)
                    Else
                        .SLIBufferSetValue("QtyBase", GroupQuantity)
                        .SLIBufferSetValue("QtyGroupMultiplier", GroupQuantity)
                    End If
                    .SLIBufferSetValue("Description", GroupDescription)
                    .SLIBufferSetValue("UnitCost", SystemPrice)
                    .SLIBufferSetValue("UnitPrice", SystemPrice)
                    .SLIBufferSetValue("UnitList", SystemPrice)
                    .SLIBufferSetValue("Manufacturer", DefaultManufacturer)
                    .SLIBufferSetValue("ManufacturerPartNumber", manPartNumber)
                    .SLIBufferSetValue("VendorPartNumber", vendorPartNumber)
                    .SLIBufferSetValue("Vendor", Vendor)
                    ' The tax code comes from the GetDefaultTaxCode member of this class or its
                    ' base.
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                    ' Custom fields are written whenever the box is checked, even when the value
                    ' is empty.
                    If frmMain.chkHPClassText.Checked Then
                        .SLIBufferSetValue(frmMain.radHPClassText.Text, ClassText)
                    End If
                    If frmMain.chkHPDescriptionText.Checked Then
                        .SLIBufferSetValue(frmMain.radHPDescriptionText.Text, DescriptionText)
                    End If
                    If oGroup.GroupItems.Count = 0 Then
                        .SLIBufferSetValue("LineType", LineType.Item)
                        .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                    Else
                        ' A group with children gets a Subtotal line, so its price and quantity
                        ' are shown against the items that follow; a childless group stays an
                        ' ordinary item.
                        .SLIBufferSetValue("LineType", LineType.Subtotal)
                        .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                    End If
                    ' Each copy appends one finished line to the multi-line buffer. The order of
                    ' these copies is the order of the lines in the document.
                    .SLIBufferCopyToMLIBuffer()
                End With
                '---------------------------------------- So Now I have the Group in the Buffer
                ' Now add the Group Items

                If oGroup.GroupItems.Count > 0 Then
                    ' AddItemDiscount
                    Dim GroupDiscount As String = String.Empty
                    ' The discount is worked out the same way as Discount above and is applied
                    ' only to the second group line.
                    If Not String.IsNullOrEmpty(oGroup.Discount.OnlyMoney) AndAlso CDec(oGroup.Discount.OnlyMoney) > 0 Then
                        GroupDiscount = "D" & oGroup.Discount.OnlyMoney
                    End If

                    With QuoteWerksObject.ItemFunctions
                        Dim NewQuantity As Integer = 0
                        If Not String.IsNullOrEmpty(oGroup.GroupQuantity) Then NewQuantity = CInt(oGroup.GroupQuantity)

                        Dim QuantityModifier As Integer = 0
                        If Not String.IsNullOrEmpty(oGroup.QuantityModifier) Then QuantityModifier = CInt(oGroup.QuantityModifier)

                        If GroupQuantity = 0 Then
                            GroupQuantity = 1
                        End If

                        ' For groups with items, a second line repeats the group's fields with the
                        ' real group quantity and the discount. It is added as an Item line, not a
                        ' subtotal, with the AllowPriceAndDesc attributes.
                        .SLIBufferSetValue("QtyBase", GroupQuantity)
                        .SLIBufferSetValue("QtyGroupMultiplier", GroupQuantity)
                        .SLIBufferSetValue("Description", GroupDescription)
                        .SLIBufferSetValue("UnitCost", SystemPrice)
                        .SLIBufferSetValue("UnitPrice", SystemPrice)
                        .SLIBufferSetValue("UnitList", SystemPrice)
                        .SLIBufferSetValue("Manufacturer", DefaultManufacturer)
                        .SLIBufferSetValue("ManufacturerPartNumber", manPartNumber)
                        .SLIBufferSetValue("VendorPartNumber", vendorPartNumber)
                        .SLIBufferSetValue("Vendor", Vendor)
                        .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                        If frmMain.chkHPClassText.Checked Then
                            .SLIBufferSetValue(frmMain.radHPClassText.Text, ClassText)
                        End If
                        If frmMain.chkHPDescriptionText.Checked Then
                            .SLIBufferSetValue(frmMain.radHPDescriptionText.Text, DescriptionText)
                        End If
                        .SLIBufferSetValue("PriceModifier", GroupDiscount)
                        .SLIBufferSetValue("LineType", LineType.Item)
                        .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)
                        .SLIBufferCopyToMLIBuffer()
                    End With
                End If
                '----------------------------------------
                For Each oItem As GroupItems In oGroup.GroupItems
                    Dim ItemDiscount As String = String.Empty
                    ' CDec throws on a non-numeric discount. "10" becomes "D10"; "0" or an empty
                    ' value leaves no price modifier.
                    If Not String.IsNullOrEmpty(oItem.Discount) AndAlso CDec(oItem.Discount) > 0 Then
                        ItemDiscount = "D" & oItem.Discount
                    End If
                    Dim UnitPrice As String = oItem.Price
                    If String.IsNullOrEmpty(UnitPrice) Then
                        ' A missing item price becomes "0", which is then used for cost, price and
                        ' list alike.
                        UnitPrice = "0"
                    End If
                    Dim fDescription As String = QuoteManager.RemoveBadChars(oItem.Description)
                    Dim fClassText As String = String.Empty
                    If frmMain.chkHPClassText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radHPClassText.Text) Then
                        fClassText = oItem.ClassText
                    End If
                    Dim fDescriptionText As String = String.Empty
                    If frmMain.chkHPDescriptionText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radHPDescriptionText.Text) Then
                        ' The custom description field gets the same filtered text as the main
                        ' description.
                        fDescriptionText = oItem.Description
                        fDescriptionText = QuoteManager.RemoveBadChars(fDescriptionText)
                    End If

                    With QuoteWerksObject.ItemFunctions
                        Dim GroupItemQuantity As Integer = 1
                        If Not String.IsNullOrEmpty(oItem.Quantity) Then
                            ' The string is converted to Integer implicitly, so a non-numeric
                            ' quantity throws. An explicit 0 is raised to 1 just below.
                            GroupItemQuantity = oItem.Quantity
                        End If
                        If GroupItemQuantity = 0 Then
                            GroupItemQuantity = 1
                        End If
                        Dim QuantityModifier As Integer = 0
                        If Not String.IsNullOrEmpty(oItem.QuantityModifier) Then
                            QuantityModifier = oItem.QuantityModifier
                        End If

                        .SLIBufferSetValue("QtyGroupMultiplier", GroupItemQuantity)
                        .SLIBufferSetValue("QtyBase", GroupItemQuantity)
                        ' Child items always take the vendor textbox, even when it is empty. They
                        ' don't use the group vendor fallback.
                        .SLIBufferSetValue("Vendor", frmMain.txtHPVendor.Text)
                        .SLIBufferSetValue("Description", fDescription)
                        .SLIBufferSetValue("UnitCost", UnitPrice)
                        .SLIBufferSetValue("UnitPrice", UnitPrice)
                        .SLIBufferSetValue("UnitList", UnitPrice)
                        If frmMain.chkHPClassText.Checked Then
                            .SLIBufferSetValue(frmMain.radHPClassText.Text, fClassText)
                        End If
                        If frmMain.chkHPDescriptionText.Checked Then
                            .SLIBufferSetValue(frmMain.radHPDescriptionText.Text, fDescriptionText)
                        End If
                        Dim fManufacturer As String = oItem.Manufacturer
                        ' An item's own manufacturer wins. Otherwise the textbox text is used as
                        ' it stands, without the group's "Cisco Systems" default.
                        If String.IsNullOrEmpty(fManufacturer) Then
                            fManufacturer = frmMain.txtHPManufacturer.Text
                        End If
                        .SLIBufferSetValue("Manufacturer", fManufacturer)
                        .SLIBufferSetValue("ManufacturerPartNumber", oItem.PartNumber)
                        .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                        ' An empty ItemDiscount writes an empty modifier, so the group line's
                        ' discount is not written onto the item.
                        .SLIBufferSetValue("PriceModifier", ItemDiscount)
                        .SLIBufferSetValue("LineType", LineType.Item)
                        .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)
                        ' The item line is queued after its group's lines, so each item in the
                        ' document follows the group it belongs to.
                        .SLIBufferCopyToMLIBuffer()
                    End With
                Next
            Next
        End With
        ' Copies all the items from MLI Buffer to the end of quote
        QuoteWerksObject.ItemFunctions.MLIBufferAppendPaste()

    End Sub
#End Region
End Class
