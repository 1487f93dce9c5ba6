' Imports parsed quote data, held in a GroupClass, into the open QuoteWerks document as line
' items. Start requires a non-null accessory list. It adds accessories first and groups second,
' and throws ParseError afterwards if both lists turned out empty. Each adding method checks that
' a document is open and clears both QuoteWerks item buffers. It then fills the single-line buffer
' field by field for every quote line, appends that to the multi-line buffer, and pastes the
' multi-line buffer once at the end. Checkboxes and combo boxes on frmMain decide which values are
' written, and their Text supplies the names of many target fields.
Imports System.Runtime.CompilerServices
Imports Ionic.Zip
Imports QuoteWerksQuoteImporterObject

''' <summary>
''' Base for importers whose parsed quote is a GroupClass; subclasses inherit Start and both adding
''' methods, which read every option directly from frmMain controls and write through
''' QuoteWerksObject.ItemFunctions.
''' </summary>
Public MustInherit Class CiscoBase
    Inherits QuoteBase

    ''' <summary>
    ''' A null Accessories throws ParseError before anything is added. Accessories and groups each
    ''' do their own clear and paste, so group lines land after accessory lines in the document. The
    ''' emptiness checks run only after both adds: with Accessories empty and Groups null or empty,
    ''' nothing was pasted and ParseError follows. Past the first check Accessories is non-null, so
    ''' the AndAlso tests stop before reading Count on a null Groups.
    ''' </summary>
    Public Overrides Sub Start(ByVal dq As GroupClass)


        If dq.Accessories Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If

        If dq.Accessories IsNot Nothing AndAlso dq.Accessories.Count > 0 Then
            AddAccessoriesToQuote(dq)
        End If

        If dq.Groups IsNot Nothing AndAlso dq.Groups.Count > 0 Then
            AddGroupToQuote(dq)
        End If

        If dq.Accessories Is Nothing AndAlso dq.Groups Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If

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

    ''' <summary>
    ''' A row is a section heading when Section has text while the unit price after OnlyMoney, the
    ''' quantity, the part number and the description are all empty. For example, Section "Site A"
    ''' with every other field blank gives True, and adding quantity "1" makes it False.
    ''' </summary>
    Private Function IsCommentLine(ByVal acc As Accessories)
        Return Not String.IsNullOrEmpty(acc.Section) AndAlso String.IsNullOrEmpty(acc.UnitPrice.OnlyMoney) AndAlso String.IsNullOrEmpty(acc.Quantity) _
            AndAlso String.IsNullOrEmpty(acc.PartNumber) AndAlso String.IsNullOrEmpty(acc.Description)
    End Function

    Public Overrides Sub AddGroupToQuote(ByVal dq As GroupClass)
        ' GetActiveDocumentIndex gives -1 when no document is open; the check comes before any
        ' buffer is cleared or the loading window is shown, so a failed check leaves both
        ' untouched.
        If CInt(QuoteWerksObject.DocFunctions.GetActiveDocumentIndex) = -1 Then Throw New InformationError("There are no documents currently open in QuoteWerks.")

        frmMain.LoadingWindow("")

        ' Both buffers are emptied so lines from an earlier import are not pasted again; each line
        ' below is built in the single-line buffer and appended with SLIBufferCopyToMLIBuffer.
        With QuoteWerksObject.ItemFunctions
            .MLIBufferClear()
            .SLIBufferClear
        End With

        ' Each group appends a header line, then a priced group line when it has items, then one
        ' line per item, in that order.
        For Each Group In dq.Groups

            Dim Price = Group.SystemPrice

            ' A group without a system price is written with zero cost, price and list.
            If String.IsNullOrEmpty(Price) Then
                Price = "0"
            End If

            Dim GroupTitle = Group.GroupDescription.RemoveBadChars
            Dim GroupQty = "1"

            ' GroupQty stays "1" unless GroupQuantity is present and keeps some text after
            ' OnlyMoney, in which case the raw GroupQuantity is used; a value that converts to 0
            ' is then raised to 1.
            If Not Group.GroupQuantity Is Nothing Then
                GroupQty = If(String.IsNullOrEmpty(Group.GroupQuantity.ToString.OnlyMoney), "1", Group.GroupQuantity)
            End If

            If CDbl(GroupQty) = 0 Then
                GroupQty = 1
            End If

            If String.IsNullOrEmpty(Price) Then Price = 0

            ' The vendor text box wins over the group's own Vendor, which is used only when the
            ' box is empty.
            Dim Vendor As String = frmMain.txtCiscoVendor.Text
            If Not String.IsNullOrEmpty(Group.Vendor) AndAlso String.IsNullOrEmpty(Vendor) Then
                Vendor = Group.Vendor
            End If

            Dim Discount As String = String.Empty

            If Not String.IsNullOrEmpty(Group.Discount.OnlyMoney) AndAlso CDec(Group.Discount.OnlyMoney) > 0 Then
                Discount = "D" & Group.Discount.OnlyMoney
            End If

            Dim VendorPartNumber As String = String.Empty
            Dim ManufacturerPartNumber As String = Group.PartNumber
            ' The group's quote number is preferred over the quote-wide one; it is written only on
            ' the item lines below, into the field named by cboCiscoQuoteNumber.
            Dim QuoteNumber As String = If(String.IsNullOrEmpty(Group.QuoteNumber), dq.QuoteNumber, Group.QuoteNumber)
            QuoteNumber = QuoteNumber.RemoveBadChars
            Dim LeadTime As String = String.Empty
            ' Lead time is copied only when the option is ticked and a target field is chosen,
            ' because cboCiscoLeadTime.Text is the field name each lead-time SLIBufferSetValue
            ' writes to; otherwise an empty value is written.
            If frmMain.chkCiscoLeadTime.Checked Then
                If Not String.IsNullOrEmpty(frmMain.cboCiscoLeadTime.Text) Then

                    LeadTime = Group.LeadTime
                End If
            End If

            With QuoteWerksObject.ItemFunctions

                ' With items, this header gets quantity 1 and the Subtotal line type, and GroupQty
                ' moves to the group line below. Without items it is the group's only line, an
                ' Item carrying GroupQty: quantity 3 and no items give one Item line with QtyBase
                ' and QtyGroupMultiplier 3.
                If Group.GroupItems.Count > 0 Then
                    .SLIBufferSetValue("QtyBase", 1)
                    .SLIBufferSetValue("QtyGroupMultiplier", 1)
                Else
                    .SLIBufferSetValue("QtyBase", GroupQty)
                    .SLIBufferSetValue("QtyGroupMultiplier", GroupQty)
                End If


                .SLIBufferSetValue("Description", GroupTitle)
                .SLIBufferSetValue("UnitCost", Price)
                .SLIBufferSetValue("UnitPrice", Price)
                .SLIBufferSetValue("UnitList", Price)
                .SLIBufferSetValue("Manufacturer", "Cisco Systems")
                .SLIBufferSetValue("ManufacturerPartNumber", ManufacturerPartNumber)
                .SLIBufferSetValue("VendorPartNumber", VendorPartNumber)
                .SLIBufferSetValue("Vendor", Vendor)
                .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)

                .SLIBufferSetValue(frmMain.cboCiscoLeadTime.Text, LeadTime)

                If Group.GroupItems.Count = 0 Then
                    .SLIBufferSetValue("LineType", LineType.Item)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                Else
                    .SLIBufferSetValue("LineType", LineType.Subtotal)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                End If

                .SLIBufferCopyToMLIBuffer()
            End With

            ' The second line repeats the group's description, price and part numbers as an Item
            ' with AllowPriceAndDesc, so the group's quantity and price sit on an item line under
            ' the subtotal header.
            If Group.GroupItems.Count > 0 Then

                Dim PriceMod As String = String.Empty

                If Not String.IsNullOrEmpty(Group.Discount.OnlyMoney) AndAlso CDec(Group.Discount.OnlyMoney) > 0 Then
                    PriceMod = "D" & Group.Discount.OnlyMoney
                End If

                With QuoteWerksObject.ItemFunctions
                    Dim ItemQuantity As Integer

                    If Not String.IsNullOrEmpty(Group.GroupQuantity) Then
                        ItemQuantity = CInt(Group.GroupQuantity)
                    End If

                    ' -1 marks an empty QuantityModifier; a non-numeric value makes CInt throw.
                    Dim ItemDuration As Integer = -1
                    If Not String.IsNullOrEmpty(Group.QuantityModifier) Then
                        ItemDuration = CInt(Group.QuantityModifier)
                    End If

                    If CDbl(GroupQty) = 0 Then
                        GroupQty = 1
                    End If

                    .SLIBufferSetValue("QtyBase", GroupQty)
                    .SLIBufferSetValue("QtyGroupMultiplier", GroupQty)
                    .SLIBufferSetValue("Description", GroupTitle)
                    .SLIBufferSetValue("UnitCost", Price)
                    .SLIBufferSetValue("UnitPrice", Price)
                    .SLIBufferSetValue("UnitList", Price)
                    .SLIBufferSetValue("Manufacturer", "Cisco Systems")
                    .SLIBufferSetValue("ManufacturerPartNumber", ManufacturerPartNumber)
                    .SLIBufferSetValue("VendorPartNumber", VendorPartNumber)
                    .SLIBufferSetValue("Vendor", Vendor)
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)

                    .SLIBufferSetValue(frmMain.cboCiscoLeadTime.Text, LeadTime)

                    ' With the service-duration panel visible and ticked, the duration goes into
                    ' the field named by cboServiceDuration, or "1" when it is missing. An Integer
                    ' passed to String.IsNullOrEmpty is converted to text and is never empty, so
                    ' only the -1 marker selects the fallback.
                    If frmMain.pnlServiceDuration.Visible AndAlso frmMain.chkServiceDuration.Checked Then
                        If Not String.IsNullOrEmpty(ItemDuration) AndAlso ItemDuration <> -1 Then
                            .SLIBufferSetValue(frmMain.cboServiceDuration.Text, ItemDuration)
                        Else
                            .SLIBufferSetValue(frmMain.cboServiceDuration.Text, "1")
                        End If
                    End If

                    ' The custom text field gets the duration times 12, e.g. 3 becomes "36", or
                    ' "Service Duration = 36" when the chosen field name contains "Text"; with no
                    ' duration the field is blanked.
                    If frmMain.pnlServiceDuration.Visible AndAlso frmMain.chkServiceDurationCustomFieldText.Checked Then
                        If Not String.IsNullOrEmpty(ItemDuration) AndAlso ItemDuration <> -1 Then
                            Dim text As String = ItemDuration * 12
                            If frmMain.cboServiceDurationCustomFieldText.Text.Contains("Text") Then
                                text = "Service Duration = " & ItemDuration * 12
                            End If
                            .SLIBufferSetValue(frmMain.cboServiceDurationCustomFieldText.Text, text)
                        Else
                            .SLIBufferSetValue(frmMain.cboServiceDurationCustomFieldText.Text, String.Empty)
                        End If
                    End If

                    ' Emptied first, so without the PriceModifier option no discount is applied
                    ' twice or left in the buffer for the item lines.
                    .SLIBufferSetValue("PriceModifier", "")

                    ' The discount goes to PriceModifier when that is the chosen field and to
                    ' CostModifier otherwise; a Discount whose OnlyMoney text is "15" is written
                    ' as "D15", and a zero or empty one as an empty string.
                    If frmMain.chkCiscoDiscountField.Checked Then
                        If frmMain.cboCiscoDiscountField.Text = "PriceModifier" Then
                            .SLIBufferSetValue("PriceModifier", PriceMod)
                        Else
                            .SLIBufferSetValue("CostModifier", PriceMod)
                        End If
                    End If

                    .SLIBufferSetValue("LineType", LineType.Item)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)
                    .SLIBufferCopyToMLIBuffer()
                End With
            End If


            ' The single-line buffer is not cleared between lines, so fields this loop leaves
            ' unset, such as VendorPartNumber, keep what the group lines wrote.
            For Each Item In Group.GroupItems
                Dim ItemDiscount As String = String.Empty

                ' Unlike the group discount, the item discount is tested and prefixed as raw text
                ' without OnlyMoney, so "10" gives "D10"; non-numeric text makes CDec throw.
                If Not String.IsNullOrEmpty(Item.Discount) AndAlso CDec(Item.Discount) > 0 Then
                    ItemDiscount = "D" & Item.Discount
                End If

                Dim PartPrice = Item.Price

                If String.IsNullOrEmpty(PartPrice) Then
                    PartPrice = "0"
                End If

                Dim ItemDescription = Item.Description.RemoveBadChars
                Dim ItemLeadTime = String.Empty

                If frmMain.chkCiscoLeadTime.Checked Then
                    If Not String.IsNullOrEmpty(frmMain.cboCiscoLeadTime.Text) Then
                        ItemLeadTime = Item.LeadTime
                    End If
                End If

                With QuoteWerksObject.ItemFunctions

                    ' Quantity defaults to 1 and an explicit 0 is raised to 1; CInt rounds
                    ' fractional text to the nearest even number, so "2.5" becomes 2.
                    Dim ItemQty As Integer = 1

                    If Not String.IsNullOrEmpty(Item.Quantity) Then
                        ItemQty = CInt(Item.Quantity)
                    End If

                    If ItemQty = 0 Then
                        ItemQty = 1
                    End If

                    Dim ItemDuration As Integer = -1

                    If Not String.IsNullOrEmpty(Item.QuantityModifier) Then
                        ItemDuration = CInt(Item.QuantityModifier)
                    End If

                    .SLIBufferSetValue("QtyGroupMultiplier", ItemQty)
                    .SLIBufferSetValue("QtyBase", ItemQty)
                    ' Item lines always take the vendor box text, even when it is empty, and put
                    ' the item's own Vendor into Manufacturer instead.
                    .SLIBufferSetValue("Vendor", frmMain.txtCiscoVendor.Text)
                    .SLIBufferSetValue("Description", ItemDescription)
                    .SLIBufferSetValue("UnitCost", PartPrice)
                    .SLIBufferSetValue("UnitPrice", PartPrice)
                    .SLIBufferSetValue("UnitList", PartPrice)
                    .SLIBufferSetValue(frmMain.cboCiscoLeadTime.Text, ItemLeadTime)

                    If frmMain.pnlServiceDuration.Visible AndAlso frmMain.chkServiceDuration.Checked Then
                        If Not String.IsNullOrEmpty(ItemDuration) AndAlso ItemDuration <> -1 Then
                            .SLIBufferSetValue(frmMain.cboServiceDuration.Text, ItemDuration)
                        Else
                            .SLIBufferSetValue(frmMain.cboServiceDuration.Text, "1")
                        End If
                    End If

                    If frmMain.pnlServiceDuration.Visible AndAlso frmMain.chkServiceDurationCustomFieldText.Checked Then
                        If Not String.IsNullOrEmpty(ItemDuration) AndAlso ItemDuration <> -1 Then
                            Dim text As String = ItemDuration * 12
                            If frmMain.cboServiceDurationCustomFieldText.Text.Contains("Text") Then
                                text = "Service Duration = " & ItemDuration * 12
                            End If
                            .SLIBufferSetValue(frmMain.cboServiceDurationCustomFieldText.Text, text)
                        Else
                            .SLIBufferSetValue(frmMain.cboServiceDurationCustomFieldText.Text, String.Empty)
                        End If
                    End If

                    If frmMain.chkCiscoDiscountField.Checked Then
                        If frmMain.cboCiscoDiscountField.Text = "PriceModifier" Then
                            .SLIBufferSetValue("PriceModifier", ItemDiscount)
                        Else
                            .SLIBufferSetValue("CostModifier", ItemDiscount)
                        End If
                    End If

                    .SLIBufferSetValue("Manufacturer", Item.Vendor)
                    .SLIBufferSetValue("ManufacturerPartNumber", Item.PartNumber)
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                    .SLIBufferSetValue("LineType", LineType.Item)

                    ' LineAttributes is a sum of flags: 10 always, plus 2 for the hide-price
                    ' option and 4 for the line-number option when the part price is zero.
                    ' PartPrice is text compared with the number 0, so "0" and "0.00" both count
                    ' as zero; a zero-priced item with both boxes ticked gets 16.
                    Dim att As Integer = 10

                    'Cisco will want prices hidden
                    If PartPrice = 0 Then
                        If frmMain.chkHidePrice.Checked Then att += 2
                        If frmMain.chkLineNoAttribute.Checked Then att += 4
                    End If

                    .SLIBufferSetValue("LineAttributes", att)

                    ' The quote number is written only when a target field is chosen and a number
                    ' exists, so a missing one leaves the field as the previous line set it.
                    If Not String.IsNullOrEmpty(frmMain.cboCiscoQuoteNumber.Text) AndAlso Not String.IsNullOrEmpty(QuoteNumber) Then
                        .SLIBufferSetValue(frmMain.cboCiscoQuoteNumber.Text, QuoteNumber)
                    End If

                    .SLIBufferCopyToMLIBuffer()
                End With

            Next

        Next
        'with the stealth changes in V5 accessories over 9 can display differently when added from QWStealth.  Because of this, we are adding the group to QW,
        'then the accessories and then pasting them in sequentially.
        QuoteWerksObject.ItemFunctions.MLIBufferAppendPaste
    End Sub

    ''' <summary>
    ''' Turns each accessory, in order, into a heading, a part-number line or a full item line in
    ''' the multi-line buffer, then pastes them all at once. Accessories is enumerated without a
    ''' null check; Start throws before calling when it is null.
    ''' </summary>
    Public Overrides Sub AddAccessoriesToQuote(ByVal dq As GroupClass)
        If CInt(QuoteWerksObject.DocFunctions.GetActiveDocumentIndex) = -1 Then Throw New InformationError("There are no documents currently open in QuoteWerks.")

        Dim CanAddPictures = True
        ' After the first heading row, CommentLineAdded stays True for the rest of the call, while
        ' LastComment holds the latest heading's Section until a part-number-only row clears it.
        Dim CommentLineAdded As Boolean = False
        Dim LastComment = String.Empty

        ' If any accessory or group has a picture but the QuoteWerks version check fails, pictures
        ' are turned off for the whole call and the tip is shown once. A missing group list counts
        ' as empty.
        If dq.Accessories.Where(Function(x) Not String.IsNullOrEmpty(x.Picture)).Select(Function(x) x.Picture).Count + If(dq.Groups, New List(Of Group)).Where(Function(x) Not String.IsNullOrEmpty(x.GroupPicture)).Select(Function(x) x.GroupPicture).Count > 0 AndAlso Not QWVersionCheckForImages() AndAlso frmMain.chkIncludeCiscoPictures.Checked Then
            CanAddPictures = False
            MessageBox.Show("If you have the latest version of QuoteWerks (v4.7 build 102 or higher) then you can import the pictures from your quote into a QuoteWerk lineitem.", "Did you know?", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' The loading window appears only for more than 20 accessories, whereas the group import
        ' always shows it.
        If dq.Accessories.Count > 20 Then frmMain.LoadingWindow("")

        'clear the buffer before we start copying to it 
        With QuoteWerksObject.ItemFunctions
            .MLIBufferClear()
            .SLIBufferClear
        End With

        For Each Accessory In dq.Accessories

            Dim vendorParts As String = Accessory.VendorPart
            Dim ManufPartNumber As String = Accessory.PartNumber
            Dim CiscoSection As String = String.Empty

            ' Section, site and promo date are copied only when their checkbox is ticked and the
            ' matching radio button has text, because that Text is the field name they are written
            ' to near the end of the item branch.
            If frmMain.chkPlaceCiscoSectionText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radCustomCiscoSection.Text) Then
                CiscoSection = Accessory.Section
            End If

            Dim CiscoSite As String = String.Empty
            If frmMain.chkPlaceCiscoSiteText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radCustomCiscoSite.Text) Then
                CiscoSite = Accessory.Site
            End If

            Dim CiscoDate As String = String.Empty
            If frmMain.chkPlaceCiscoPromoDateText.Checked AndAlso Not String.IsNullOrEmpty(frmMain.radPromoDateCisco.Text) Then
                CiscoDate = Accessory.PromoDate
            End If

            Dim LeadTime As String = String.Empty
            If frmMain.chkCiscoLeadTime.Checked Then
                If Not String.IsNullOrEmpty(frmMain.cboCiscoLeadTime.Text) Then
                    LeadTime = Accessory.LeadTime
                End If
            End If

            Dim IncludedBy As String = String.Empty

            If frmMain.chkCiscoIncludedItem.Checked Then
                If Not String.IsNullOrEmpty(frmMain.cboCiscoIncludedItem.Text) Then
                    IncludedBy = Accessory.IncludedItem
                End If
            End If

            Dim CcwNumber As String = String.Empty
            If frmMain.chkCiscoCCW.Checked Then
                If Not String.IsNullOrEmpty(frmMain.cboCiscoCCW.Text) Then
                    CcwNumber = Accessory.CiscoNumber
                End If
            End If

            Dim QuoteNumber As String = If(String.IsNullOrEmpty(Accessory.QuoteNumber), dq.QuoteNumber, Accessory.QuoteNumber)
            QuoteNumber = QuoteNumber.RemoveBadChars
            Dim PartDesc As String = Accessory.Description.RemoveBadChars
            Dim Quantity As String = "1"
            If Not Accessory.Quantity Is Nothing Then
                Quantity = If(String.IsNullOrEmpty(Accessory.Quantity.ToString.OnlyMoney), "1", Accessory.Quantity)
            End If

            ' UnitPrice starts at "0" and takes the raw UnitPrice when its OnlyMoney text is
            ' non-empty.
            Dim UnitPrice As String = "0"
            If Not Accessory.UnitPrice Is Nothing Then
                UnitPrice = If(String.IsNullOrEmpty(Accessory.UnitPrice.ToString.OnlyMoney), "0", Accessory.UnitPrice)
            End If

            Dim List As String = String.Empty
            If Not String.IsNullOrEmpty(Accessory.ListPrice) Then List = Accessory.ListPrice

            ' Only the exact text "0" is replaced by the list price, so "0.00" stays as it is.
            ' With no unit price and ListPrice "120", cost and price both become "120". If
            ' ListPrice is also empty, the empty text becomes 0 two lines below.
            If UnitPrice = "0" Then UnitPrice = List

            Dim Service As String = Accessory.QuantityModifier

            If String.IsNullOrEmpty(UnitPrice) Then UnitPrice = 0

            Dim Vendor As String = frmMain.txtCiscoVendor.Text
            If Not String.IsNullOrEmpty(Accessory.Vendor) AndAlso String.IsNullOrEmpty(Vendor) Then
                Vendor = Accessory.Vendor
            End If

            Dim Discount As String = String.Empty

            If Not String.IsNullOrEmpty(Accessory.Discount.OnlyMoney) AndAlso CDec(Accessory.Discount.OnlyMoney) > 0 Then
                Discount = "D" & Accessory.Discount.OnlyMoney
            End If

            ' A row that IsCommentLine accepts becomes a heading. A row with empty Section and
            ' Description but a PartNumber becomes a part-number line. Every other row becomes a
            ' full item.
            If IsCommentLine(Accessory) Then
                CommentLineAdded = True
                LastComment = Accessory.Section

                ' A heading gets quantity 1 and zero cost and price, and blanks the price
                ' modifier, manufacturer and part number fields that item lines fill.
                With QuoteWerksObject.ItemFunctions
                    .SLIBufferSetValue("QtyBase", "1")
                    .SLIBufferSetValue("Description", Accessory.Section)
                    .SLIBufferSetValue("UnitCost", 0)
                    .SLIBufferSetValue("UnitPrice", 0)
                    .SLIBufferSetValue("PriceModifier", "")
                    .SLIBufferSetValue("Manufacturer", "")
                    .SLIBufferSetValue("ManufacturerPartNumber", "")
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                    .SLIBufferSetValue("LineType", LineType.Heading)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                    .SLIBufferCopyToMLIBuffer()
                End With
            ElseIf String.IsNullOrEmpty(Accessory.Section) AndAlso String.IsNullOrEmpty(Accessory.Description) AndAlso Not String.IsNullOrEmpty(Accessory.PartNumber) Then
                ' A part-number-only row ends the current heading, so later items stop receiving
                ' its text in the site field.
                LastComment = String.Empty

                ' With chkBlankSubTotalLines ticked the row becomes an empty heading with quantity
                ' 0 and a blank vendor; otherwise it is written with line type 4, quantity 0 and
                ' the part number as its description.
                If frmMain.chkBlankSubTotalLines.Checked Then

                    With QuoteWerksObject.ItemFunctions
                        .SLIBufferSetValue("QtyBase", "0")
                        .SLIBufferSetValue("Description", "")
                        .SLIBufferSetValue("UnitCost", 0)
                        .SLIBufferSetValue("UnitPrice", 0)
                        .SLIBufferSetValue("PriceModifier", "")
                        .SLIBufferSetValue("Manufacturer", "")
                        .SLIBufferSetValue("ManufacturerPartNumber", "")
                        .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                        .SLIBufferSetValue("Vendor", "")
                        .SLIBufferSetValue("LineType", LineType.Heading)
                        .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                        .SLIBufferCopyToMLIBuffer()
                    End With

                Else
                    With QuoteWerksObject.ItemFunctions
                        .SLIBufferSetValue("QtyBase", "0")
                        .SLIBufferSetValue("Description", Accessory.PartNumber)
                        .SLIBufferSetValue("UnitCost", 0)
                        .SLIBufferSetValue("UnitPrice", 0)
                        .SLIBufferSetValue("PriceModifier", "")
                        .SLIBufferSetValue("Manufacturer", "")
                        .SLIBufferSetValue("ManufacturerPartNumber", "")
                        .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                        .SLIBufferSetValue("LineType", 4)
                        .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                        .SLIBufferCopyToMLIBuffer()
                    End With

                End If
            Else

                ' A full item uses UnitPrice for both cost and price, while UnitList gets the raw
                ' list price, which may be empty even when UnitPrice came from it.
                With QuoteWerksObject.ItemFunctions
                    .SLIBufferSetValue("QtyBase", Quantity)
                    .SLIBufferSetValue("QtyGroupMultiplier", Quantity)
                    .SLIBufferSetValue("Description", PartDesc)
                    .SLIBufferSetValue("UnitCost", UnitPrice)
                    .SLIBufferSetValue("UnitPrice", UnitPrice)
                    .SLIBufferSetValue("UnitList", List)
                    .SLIBufferSetValue("Manufacturer", "Cisco Systems")
                    .SLIBufferSetValue("ManufacturerPartNumber", ManufPartNumber)
                    .SLIBufferSetValue("VendorPartNumber", vendorParts)
                    .SLIBufferSetValue("Vendor", Vendor)
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                    .SLIBufferSetValue("LineType", LineType.Item)

                    ' Unlike group lines, the duration is written as the raw QuantityModifier
                    ' text, falling back to "1" when it is empty.
                    If frmMain.pnlServiceDuration.Visible AndAlso frmMain.chkServiceDuration.Checked Then
                        If Not String.IsNullOrEmpty(Service) Then
                            .SLIBufferSetValue(frmMain.cboServiceDuration.Text, Service)
                        Else
                            .SLIBufferSetValue(frmMain.cboServiceDuration.Text, "1")
                        End If
                    End If

                    If frmMain.chkCiscoDiscountField.Checked Then
                        If frmMain.cboCiscoDiscountField.Text = "PriceModifier" Then
                            .SLIBufferSetValue("PriceModifier", Discount)
                        Else
                            .SLIBufferSetValue("CostModifier", Discount)
                        End If
                    End If

                    ' PictureFile is emptied first so a picture set for an earlier line is not
                    ' kept when this line has none or its copy fails.
                    .SLIBufferSetValue("PictureFile", String.Empty)

                    Dim includesPicture As Boolean = False

                    ' A picture is tried only when the accessory names one, a quote number exists,
                    ' the version check left pictures enabled and the include option is ticked.
                    If Not String.IsNullOrEmpty(Accessory.Picture) AndAlso Not String.IsNullOrEmpty(QuoteNumber) AndAlso CanAddPictures AndAlso frmMain.chkIncludeCiscoPictures.Checked Then

                        Dim ImagesTargetPath As String = IO.Path.Combine(QuoteWerksObject.InstallationPath, "Images") 'copy to this folder
                        Dim PictureFileName As String = IO.Path.GetFileNameWithoutExtension(New IO.FileInfo(Accessory.Picture).Name)
                        ' The copy is named after the quote number with slashes removed, a dash
                        ' and the picture file name: a QuoteNumber of "AB/12" and Picture
                        ' "img\a.png" give "AB12-a.png".
                        Dim NewFileName = QuoteNumber.Replace("/", "") & "-" & PictureFileName & New IO.FileInfo(Accessory.Picture).Extension
                        ' Removing every occurrence of the file name from Picture leaves its
                        ' folder part, e.g. "img\" for "img\a.png".
                        Dim PictureDestinationPath As String = Accessory.Picture.ToString.Replace(New IO.FileInfo(Accessory.Picture).Name, "")

                        ' The folder part of Picture loses its last five characters before it is
                        ' joined under Temp beside the executable; a shorter one is dropped. For a
                        ' Picture of "Q1\img\a.png", the folder part "Q1\img\" becomes "Q1", which
                        ' gives Temp\Q1\Q1\img\a.png.
                        Dim PictureFullPath As String = IO.Path.Combine(IO.Path.Combine(IO.Path.Combine(IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath), "Temp"), PictureDestinationPath.Substring(0, Math.Max(0, PictureDestinationPath.Length - 5))), Accessory.Picture)

                        ' When the folder built under Temp does not exist, the path is rebuilt
                        ' beside the imported file, as its folder joined with Picture's folder
                        ' part and file name.
                        If Not IO.Directory.Exists(New IO.FileInfo(PictureFullPath).DirectoryName) Then 'can't find the file here, try the path of the quote? (folder may have been moved)
                            PictureFullPath = IO.Path.Combine(New IO.FileInfo(dq.FilePath).DirectoryName, IO.Path.Combine(PictureDestinationPath, New IO.FileInfo(Accessory.Picture).Name))
                        End If

                        ' Only folders are tested, so a missing file still reaches File.Copy and
                        ' fails there. The copy overwrites a same-named file in Images. Any
                        ' exception is swallowed, which leaves includesPicture False and
                        ' PictureFile empty.
                        If IO.Directory.Exists(New IO.FileInfo(PictureFullPath).DirectoryName) AndAlso IO.Directory.Exists(ImagesTargetPath) Then
                            Try
                                Dim filedest = IO.Path.Combine(ImagesTargetPath, NewFileName)
                                IO.File.Copy(PictureFullPath, filedest, True)
                                .SLIBufferSetValue("PictureFile", IO.Path.Combine(ImagesTargetPath, NewFileName))
                                ' This value is overwritten by the LineAttributes write below,
                                ' which adds 64 again through includesPicture.
                                .SLIBufferSetValue("LineAttributes", 64)
                                includesPicture = True
                            Catch ex As Exception
                            End Try

                        End If

                    End If

                    ' Accessory attributes start from 0, not from 10 as on group items. A copied
                    ' picture adds 64, and a zero UnitPrice adds 2 and 4 for the hide-price and
                    ' line-number options. A pictured, zero-priced line with both boxes ticked
                    ' gets 70.
                    Dim att As Integer = 0

                    If includesPicture Then
                        att += 64
                    End If

                    If UnitPrice = 0 Then
                        If frmMain.chkHidePrice.Checked Then att += 2
                        If frmMain.chkLineNoAttribute.Checked Then att += 4
                    End If

                    .SLIBufferSetValue("LineAttributes", att)

                    If Not String.IsNullOrEmpty(frmMain.cboCiscoQuoteNumber.Text) AndAlso Not String.IsNullOrEmpty(QuoteNumber) Then
                        .SLIBufferSetValue(frmMain.cboCiscoQuoteNumber.Text, QuoteNumber)
                    End If

                    .SLIBufferSetValue(frmMain.radPromoDateCisco.Text, CiscoDate)
                    .SLIBufferSetValue(frmMain.radCustomCiscoSection.Text, CiscoSection)

                    ' After the first heading, the site field receives LastComment instead of the
                    ' accessory's Site, even when chkPlaceCiscoSiteText is unticked. Items after a
                    ' heading "Floor 2" get "Floor 2" there, and items after a part-number-only
                    ' row get an empty value.
                    If CommentLineAdded Then
                        .SLIBufferSetValue(frmMain.radCustomCiscoSite.Text, LastComment)
                    Else
                        .SLIBufferSetValue(frmMain.radCustomCiscoSite.Text, CiscoSite)

                    End If

                    .SLIBufferSetValue(frmMain.cboCiscoLeadTime.Text, LeadTime)
                    .SLIBufferSetValue(frmMain.cboCiscoIncludedItem.Text, IncludedBy)
                    .SLIBufferSetValue(frmMain.cboCiscoCCW.Text, CcwNumber)

                    ' Notes are written on every item, empty when the accessory has none, so the
                    ' previous line's notes are not kept.
                    If Not String.IsNullOrEmpty(Accessory.ItemNotes) Then
                        .SLIBufferSetValue("Notes", Accessory.ItemNotes)
                    Else
                        .SLIBufferSetValue("Notes", String.Empty)
                    End If

                    If frmMain.pnlServiceDuration.Visible AndAlso frmMain.chkServiceDurationCustomFieldText.Checked Then
                        If Not String.IsNullOrEmpty(Service) Then
                            ' Service is text, so multiplying by 12 converts it to a number: "2"
                            ' gives "24", or "Service Duration = 24" when the chosen field name
                            ' contains "Text".
                            Dim text As String = Service * 12
                            If frmMain.cboServiceDurationCustomFieldText.Text.Contains("Text") Then
                                text = "Service Duration = " & Service * 12
                            End If
                            .SLIBufferSetValue(frmMain.cboServiceDurationCustomFieldText.Text, text)
                        Else
                            .SLIBufferSetValue(frmMain.cboServiceDurationCustomFieldText.Text, String.Empty)
                        End If
                    End If

                    .SLIBufferCopyToMLIBuffer()
                End With
            End If
        Next 'accessories

        'with the stealth changes in V5 accessories over 9 can display differently when added from QWStealth.  Because of this, we are adding the accessories to a stand-alone buffer 
        'then pasting them in at the end for consistent results.
        QuoteWerksObject.ItemFunctions.MLIBufferAppendPaste
    End Sub

End Class
