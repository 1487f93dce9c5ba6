' Turns a parsed NetFormX group collection into QuoteWerks document lines, for importers that
' inherit this class. Start checks that groups exist and hands them to AddGroupToQuote.
' AddGroupToQuote fails unless a QuoteWerks document is open, clears both item buffers, then fills
' the SLI buffer field by field and copies it into the MLI buffer once per row. A group with a
' main header line yields one heading row; any other group yields a lead row, a second item row
' for the same group, then one row per group item. All rows reach the open document together
' through a single paste at the end, and the vendor text and custom field names are read from
' controls on frmMain.
Imports QuoteWerksQuoteImporterObject

Public MustInherit Class NetFormXBase
    Inherits QuoteBase

    ''' <summary>
    ''' A Groups value of Nothing raises ParseError before any QuoteWerks call. Groups are pasted
    ''' only when the list is non-empty, and the closing check raises ParseError when both Groups
    ''' and Accessories are empty, so an empty import reports an error instead of silently doing
    ''' nothing.
    ''' </summary>
    Public Overrides Sub Start(ByVal dq As GroupClass)
        If dq.Groups Is Nothing Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If

        If dq.Groups.Count > 0 Then
            AddGroupToQuote(dq)
        End If

        If dq.Accessories.Count = 0 AndAlso dq.Groups.Count = 0 Then
            Throw New ParseError("No Groups or Accessories were found.")
        End If
    End Sub

    Public Overrides Sub AddAccessoriesToQuote(ByVal dq As GroupClass)
        Throw New NotImplementedException
    End Sub

    Public Overrides Sub AddGroupToQuote(ByVal dq As GroupClass)
        ' GetActiveDocumentIndex is converted with CInt, and -1 means no document is open. The
        ' check runs before the buffers are touched, so nothing is queued when it fails.
        If CInt(QuoteWerksObject.DocFunctions.GetActiveDocumentIndex()) = -1 Then Throw New InformationError("There are no documents currently open in QuoteWerks.")

        frmMain.LoadingWindow("")
        With QuoteWerksObject.ItemFunctions
            ' Both buffers are emptied first so that rows left from an earlier import are not
            ' pasted along with this one.
            .MLIBufferClear()
            .SLIBufferClear()
        End With


        For Each _Group In dq.Groups

            ' A group with a main header line produces only a heading row with quantity 1 and an
            ' empty price modifier. Continue For then skips that group's price rows and all of its
            ' GroupItems.
            If Not String.IsNullOrEmpty(_Group.MainHeaderLine) Then
                With QuoteWerksObject.ItemFunctions
                    .SLIBufferSetValue("QtyBase", "1")
                    .SLIBufferSetValue("Description", _Group.MainHeaderLine)
                    .SLIBufferSetValue("LineType", LineType.Heading)
                    .SLIBufferSetValue("PriceModifier", "")
                    .SLIBufferCopyToMLIBuffer()
                End With
                Continue For
            End If

            Dim _dPercentDiscount As String = String.Empty

            ' A discount becomes a price modifier of "D" followed by the value, so Discount "10"
            ' gives "D10". An empty, zero or negative discount leaves the modifier empty, and CDec
            ' throws on non-numeric text, which stops the whole import before the paste.
            If Not String.IsNullOrEmpty(_Group.Discount) Then
                If CDec(_Group.Discount) > 0 Then
                    _dPercentDiscount = "D" & _Group.Discount
                End If
            End If

            Dim _sUnitPrice As String = _Group.SystemPrice
            ' If the group price is nothing set it to 0.
            If String.IsNullOrEmpty(_sUnitPrice) Then _sUnitPrice = "0"

            With QuoteWerksObject.ItemFunctions
                .SLIBufferSetValue("QtyBase", _Group.GroupQuantity)
                .SLIBufferSetValue("Vendor", frmMain.txtNetFormXVendor.Text)
                .SLIBufferSetValue("Description", _Group.GroupDescription)
                ' Cost, price and list all receive the same price string.
                .SLIBufferSetValue("UnitCost", _sUnitPrice)
                .SLIBufferSetValue("UnitPrice", _sUnitPrice)
                .SLIBufferSetValue("UnitList", _sUnitPrice)
                .SLIBufferSetValue("PriceModifier", _dPercentDiscount)
                .SLIBufferSetValue("Manufacturer", _Group.Vendor)
                .SLIBufferSetValue("ManufacturerPartNumber", _Group.CatalogNumber)
                .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                ' A group with no items becomes a plain Item row, and a group with items becomes a
                ' Subtotal row. Both kinds get AllowPriceAndQty.
                If _Group.GroupItems.Count = 0 Then
                    .SLIBufferSetValue("LineType", LineType.Item)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                Else
                    .SLIBufferSetValue("LineType", LineType.Subtotal)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndQty)
                End If

                Dim _NfxProductId As String = _Group.NfxProductId
                ' Each optional NetFormX value goes to the field named by the matching radio
                ' button's text. On this row it is written only when the value is non-empty and
                ' its frmMain checkbox is ticked.
                If Not String.IsNullOrEmpty(_NfxProductId) AndAlso frmMain.chkNFXProductId.Checked Then
                    .SLIBufferSetValue(frmMain.radNetFProductId.Text, _NfxProductId)
                End If

                Dim _NfxModelName As String = _Group.ModelName
                If Not String.IsNullOrEmpty(_NfxModelName) AndAlso frmMain.chkNFXModelName.Checked Then
                    .SLIBufferSetValue(frmMain.radNetFModelName.Text, _NfxModelName)
                End If

                Dim _NFxDrawingName As String = _Group.DrawingName
                If Not String.IsNullOrEmpty(_NFxDrawingName) AndAlso frmMain.chkNFXDrawingName.Checked Then
                    .SLIBufferSetValue(frmMain.radNetFDrawingName.Text, _NFxDrawingName)
                End If

                Dim _NFxPlatFormType As String = _Group.PlatformType
                If Not String.IsNullOrEmpty(_NFxPlatFormType) AndAlso frmMain.chkNFXPlatformType.Checked Then
                    .SLIBufferSetValue(frmMain.radNetFPlatformType.Text, _NFxPlatFormType)
                End If

                Dim _NfxCategory As String = _Group.Category
                If Not String.IsNullOrEmpty(_NfxCategory) AndAlso frmMain.chkNFXCategory.Checked Then
                    .SLIBufferSetValue(frmMain.radNetFCategoryText.Text, _NfxCategory)
                End If

                ' Copies the finished row into the MLI buffer. Nothing reaches the document until
                ' the paste after both loops.
                .SLIBufferCopyToMLIBuffer()
            End With

            ' End subtotal line (NetFormX)
            Dim _sEndPriceModifier As String = String.Empty

            If Not String.IsNullOrEmpty(_Group.Discount) Then
                If CDec(_Group.Discount) > 0 Then
                    _dPercentDiscount = "D" & _Group.Discount
                End If
            End If

            Dim _sEndUnitPrice As String = _Group.SystemPrice
            If String.IsNullOrEmpty(_sEndUnitPrice) Then _sEndUnitPrice = "0"

            With QuoteWerksObject.ItemFunctions
                ' Quantity and multiplier are both taken from GroupQuantity and default to 1 when
                ' it is empty, so QtyBase comes out as 1 for any nonzero quantity. For example,
                ' GroupQuantity "3" gives multiplier 3 and QtyBase 3 / 3 = 1. CInt throws on
                ' non-numeric text.
                Dim _iEndQty As Integer = 1
                If Not String.IsNullOrEmpty(_Group.GroupQuantity) Then
                    _iEndQty = CInt(_Group.GroupQuantity)
                End If
                Dim _iEndMultiplier As Integer = 1
                If Not String.IsNullOrEmpty(_Group.GroupQuantity) Then
                    _iEndMultiplier = CInt(_Group.GroupQuantity)
                End If
                .SLIBufferSetValue("QtyGroupMultiplier", _iEndMultiplier)
                .SLIBufferSetValue("QtyBase", _iEndQty / _iEndMultiplier)
                .SLIBufferSetValue("Vendor", frmMain.txtNetFormXVendor.Text)
                .SLIBufferSetValue("Description", _Group.GroupDescription)
                .SLIBufferSetValue("UnitCost", _sEndUnitPrice)
                .SLIBufferSetValue("UnitPrice", _sEndUnitPrice)
                .SLIBufferSetValue("UnitList", _sEndUnitPrice)
                .SLIBufferSetValue("PriceModifier", _sEndPriceModifier)
                .SLIBufferSetValue("Manufacturer", _Group.Vendor)
                .SLIBufferSetValue("ManufacturerPartNumber", _Group.CatalogNumber)
                .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                .SLIBufferSetValue("LineType", LineType.Item)
                ' This row uses AllowPriceAndDesc where the lead row used AllowPriceAndQty.
                .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)

                Dim _NfxProductId As String = _Group.NfxProductId
                ' Unlike the lead row, the optional values here are written whenever they are
                ' non-empty, whatever the state of the frmMain checkboxes.
                If Not String.IsNullOrEmpty(_NfxProductId) Then
                    .SLIBufferSetValue(frmMain.radNetFProductId.Text, _NfxProductId)
                End If

                Dim _NfxModelName As String = _Group.ModelName
                If Not String.IsNullOrEmpty(_NfxModelName) Then
                    .SLIBufferSetValue(frmMain.radNetFModelName.Text, _NfxModelName)
                End If

                Dim _NFxDrawingName As String = _Group.DrawingName
                If Not String.IsNullOrEmpty(_NFxDrawingName) Then
                    .SLIBufferSetValue(frmMain.radNetFDrawingName.Text, _NFxDrawingName)
                End If

                Dim _NFxPlatFormType As String = _Group.PlatformType
                If Not String.IsNullOrEmpty(_NFxPlatFormType) Then
                    .SLIBufferSetValue(frmMain.radNetFPlatformType.Text, _NFxPlatFormType)
                End If

                Dim _NfxCategory As String = _Group.Category
                If Not String.IsNullOrEmpty(_NfxCategory) Then
                    .SLIBufferSetValue(frmMain.radNetFCategoryText.Text, _NfxCategory)
                End If

                .SLIBufferCopyToMLIBuffer()
            End With

            ' Group items are emitted after the group's two rows, in collection order, and each
            ' becomes its own Item row.
            For Each _Item In _Group.GroupItems
                ' Line items from NetFormX Groups
                Dim _dItemPercentDiscount As String = String.Empty

                If Not String.IsNullOrEmpty(_Item.Discount) Then
                    If CDec(_Item.Discount) > 0 Then
                        _dItemPercentDiscount = "D" & _Item.Discount
                    End If
                End If

                Dim _sItemUnitPrice As String = _Item.Price

                If String.IsNullOrEmpty(_sItemUnitPrice) Then _sItemUnitPrice = "0"

                With QuoteWerksObject.ItemFunctions
                    ' The item's quantity is divided by the group's quantity, which is also set as
                    ' the group multiplier. Item quantity "6" in a group of "3" gives
                    ' QtyGroupMultiplier 3 and QtyBase 6 / 3 = 2. An empty item quantity or an
                    ' empty group quantity falls back to 1. Because / yields a Double, an uneven
                    ' pair such as 4 / 3 gives a fractional QtyBase.
                    Dim _iEndQty As Integer = 1
                    If Not String.IsNullOrEmpty(_Item.Quantity) Then
                        _iEndQty = CInt(_Item.Quantity)
                    End If
                    Dim _iEndMultiplier As Integer = 1
                    If Not String.IsNullOrEmpty(_Group.GroupQuantity) Then
                        _iEndMultiplier = CInt(_Group.GroupQuantity)
                    End If
                    .SLIBufferSetValue("QtyGroupMultiplier", _iEndMultiplier)
                    .SLIBufferSetValue("QtyBase", _iEndQty / _iEndMultiplier)
                    .SLIBufferSetValue("Vendor", frmMain.txtNetFormXVendor.Text)
                    .SLIBufferSetValue("Description", _Item.Description)
                    .SLIBufferSetValue("UnitCost", _sItemUnitPrice)
                    .SLIBufferSetValue("UnitPrice", _sItemUnitPrice)
                    .SLIBufferSetValue("UnitList", _sItemUnitPrice)
                    .SLIBufferSetValue("PriceModifier", _dItemPercentDiscount)
                    ' Manufacturer and part number come from the item's own Vendor and PartNumber,
                    ' while the Vendor field still takes the frmMain text.
                    .SLIBufferSetValue("Manufacturer", _Item.Vendor)
                    .SLIBufferSetValue("ManufacturerPartNumber", _Item.PartNumber)
                    .SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
                    .SLIBufferSetValue("LineType", LineType.Item)
                    .SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)

                    Dim _NfxProductId As String = _Item.NfxProductId
                    ' As on the group's second row, item values go to the radio-button-named
                    ' fields whenever they are non-empty, without checking the checkboxes.
                    If Not String.IsNullOrEmpty(_NfxProductId) Then
                        .SLIBufferSetValue(frmMain.radNetFProductId.Text, _NfxProductId)
                    End If

                    Dim _NfxModelName As String = _Item.ModelName
                    If Not String.IsNullOrEmpty(_NfxModelName) Then
                        .SLIBufferSetValue(frmMain.radNetFModelName.Text, _NfxModelName)
                    End If

                    Dim _NFxDrawingName As String = _Item.DrawingName
                    If Not String.IsNullOrEmpty(_NFxDrawingName) Then
                        .SLIBufferSetValue(frmMain.radNetFDrawingName.Text, _NFxDrawingName)
                    End If

                    Dim _NFxPlatFormType As String = _Item.PlatformType
                    If Not String.IsNullOrEmpty(_NFxPlatFormType) Then
                        .SLIBufferSetValue(frmMain.radNetFPlatformType.Text, _NFxPlatFormType)
                    End If

                    Dim _NfxCategory As String = _Item.Category
                    If Not String.IsNullOrEmpty(_NfxCategory) Then
                        .SLIBufferSetValue(frmMain.radNetFCategoryText.Text, _NfxCategory)
                    End If

                    .SLIBufferCopyToMLIBuffer()
                End With
            Next _Item
        Next _Group

        ' A single append-paste adds every buffered row to the active document in the order the
        ' rows were copied.
        QuoteWerksObject.ItemFunctions.MLIBufferAppendPaste()
    End Sub

End Class
