Imports qwQuoteImporter
Imports QuoteWerksQuoteImporterObject

''' <summary>
''' The rules the importers apply, reached through each importer writing into the quoting-program
''' stand-in with the main form's options.
''' </summary>
Public Class RuleTests

    Private Shared Function Quote(ByVal accessories As IEnumerable(Of Accessories), ByVal groups As IEnumerable(Of Group)) As GroupClass
        ' Nothing lists stay Nothing through ?., which the last test uses to pass a missing
        ' accessory or group list.
        Return New GroupClass With {.QuoteNumber = "Q-1", .Accessories = accessories?.ToList(), .Groups = groups?.ToList()}
    End Function

    Private Shared Function Bundle(ByVal description As String, ByVal quantity As String, ByVal price As String, ParamArray items As GroupItems()) As Group
        ' GroupTotal is set to the same value as SystemPrice.
        Return New Group With {.GroupDescription = description, .GroupQuantity = quantity, .SystemPrice = price, .GroupTotal = price, .GroupItems = items.ToList()}
    End Function

    <Fact>
    Public Sub CiscoAccessoryRowKindsAndAttributes()
        Dim form = NewForm()
        form.chkLineNoAttribute.Checked = True
        form.chkPlaceCiscoSiteText.Checked = True
        form.radCustomCiscoSite.Text = "CustomText01"
        ' Five row kinds: an accessory with its own site, a section-only row, a zero-price
        ' accessory with a site, a subtotal row named by its part number, and a plain accessory.
        Dim rows = {New Accessories With {.PartNumber = "A-1", .Description = "Before", .Quantity = "1", .UnitPrice = "5", .Site = "Own site"},
                    New Accessories With {.Section = "Site B"},
                    New Accessories With {.PartNumber = "A-2", .Description = "Free", .Quantity = "1", .UnitPrice = "0", .Site = "Ignored"},
                    New Accessories With {.PartNumber = "SUBTOTAL-1"},
                    New Accessories With {.PartNumber = "A-3", .Description = "After", .Quantity = "1", .UnitPrice = "7"}}
        ' Call lets Start run on a new object without a variable. The subtotal row is then
        ' imported again alone, after unchecking chkBlankSubTotalLines, so one document shows both
        ' ways of writing it.
        Call New CiscoQTP().Start(Quote(rows, {}))
        form.chkBlankSubTotalLines.Checked = False
        Call New CiscoQTP().Start(Quote({rows(3)}, {}))
        Dim lines = DocumentLines()
        ' With blank subtotal lines checked, the subtotal row is an empty heading (type 2).
        ' Unchecked, it becomes the sixth line, a type-4 line named SUBTOTAL-1.
        Assert.Equal({"Before", "Site B", "Free", "", "After", "SUBTOTAL-1"}, lines.Select(Function(l) l("Description")))
        Assert.Equal({"1", "2", "1", "2", "1", "4"}, lines.Select(Function(l) l("LineType")))
        ' Only the zero-price accessory gets attributes 6; with chkLineNoAttribute checked, every
        ' other line is expected at 0.
        Assert.Equal({"0", "0", "6", "0", "0", "0"}, lines.Select(Function(l) l("LineAttributes")))
        ' The section's text replaces the "Ignored" site of the row after it, and the row after
        ' the subtotal gets no site at all.
        Assert.Equal({"Own site", "Site B", ""}, {lines(0)("CustomText01"), lines(2)("CustomText01"), lines(4)("CustomText01")})
    End Sub

    <Fact>
    Public Sub CiscoDiscountAndServiceDurationFields()
        Dim form = NewForm()
        form.XtraTabControl1.SelectedTabPage = form.tabCisco
        ' The discount goes, with a D prefix, to the field named in cboCiscoDiscountField. The
        ' quantity modifier goes to the field named in cboServiceDuration.
        form.cboCiscoDiscountField.Text = "PriceModifier"
        form.cboServiceDuration.Text = "QtyMultiplier1"
        form.cboServiceDurationCustomFieldText.Text = "CustomText05"
        Dim row As New Accessories With {.PartNumber = "CON-1", .Description = "Support", .Quantity = "1", .UnitPrice = "100", .Discount = "12.5", .QuantityModifier = "3"}
        Call New CiscoQTP().Start(Quote({row}, {}))
        form.cboCiscoDiscountField.Text = "CostModifier"
        Call New CiscoQTP().Start(Quote({row}, {}))
        Dim lines = DocumentLines()
        ' The quantity modifier 3 is written as is, and also as 3 × 12 = 36 in the chosen custom
        ' text field.
        Assert.Equal({"D12.5", "3", "Service Duration = 36"}, {lines(0)("PriceModifier"), lines(0)("QtyMultiplier1"), lines(0)("CustomText05")})
        ' After the field name changes, the second import writes the discount to CostModifier
        ' instead.
        Assert.Equal("D12.5", lines(1)("CostModifier"))
    End Sub

    <Fact>
    Public Sub CiscoAccessoriesWithoutGroupListKeepTheirOwnNotesAndBarePicture()
        Dim form = NewForm()
        form.chkIncludeCiscoPictures.Checked = True
        Dim folder As String = Path.Combine(Home, "quote")
        Directory.CreateDirectory(folder)
        ' The picture file only has to exist; its content is a single byte.
        File.WriteAllBytes(Path.Combine(folder, "a.png"), {0})
        Dim dq = Quote({New Accessories With {.PartNumber = "A-1", .Description = "First", .Quantity = "1", .UnitPrice = "5", .ItemNotes = "Rack 2", .Picture = "a.png"},
                        New Accessories With {.PartNumber = "A-2", .Description = "Second", .Quantity = "1", .UnitPrice = "5"}}, Nothing)
        ' FilePath gives the folder that the picture name is resolved against.
        dq.FilePath = Path.Combine(folder, "quote.html")
        Call New CiscoQTP().Start(dq)
        Dim lines = DocumentLines()
        ' Notes belong to each row: the second accessory does not inherit "Rack 2".
        Assert.Equal({"Rack 2", ""}, lines.Select(Function(l) l("Notes")))
        ' The picture is expected to be copied under Images, named as the quote number, a dash and
        ' the file name. The line gets attributes 64.
        Assert.Equal({Path.Combine(Home, "Images", "Q-1-a.png"), "64"}, {lines(0)("PictureFile"), lines(0)("LineAttributes")})
    End Sub

    <Fact>
    Public Sub CiscoGroupDiscountOnlyAsChosenAndItemPricesHiddenByTheirOwnPrice()
        Dim form = NewForm()
        form.chkCiscoDiscountField.Checked = False
        form.chkHidePrice.Checked = True
        form.chkLineNoAttribute.Checked = False
        ' A group with a zero-price item and a priced item, imported with prices hidden.
        Dim routers = Bundle("Router Bundle", "1", "500", New GroupItems With {.Description = "Router", .Quantity = "1", .Price = "0"},
                             New GroupItems With {.Description = "Power", .Quantity = "1", .Price = "100"})
        routers.Discount = "10%"
        Call New CiscoQTP().Start(Quote({}, {routers}))
        Dim lines = DocumentLines()
        ' With chkCiscoDiscountField unchecked, no line after the first gets the group's 10%
        ' discount.
        Assert.Equal({"", "", ""}, lines.Skip(1).Select(Function(l) l("PriceModifier")))
        ' The two items get different attributes: 12 for the zero price and 10 for the price of
        ' 100.
        Assert.Equal({"12", "10"}, lines.Skip(2).Select(Function(l) l("LineAttributes")))
    End Sub

    <Fact>
    Public Sub EmptyGroupQuantityCountsAsOne()
        NewForm()
        ' An empty group quantity must count as 1, as the expected values show.
        Dim stack = Quote({}, {Bundle("Stack", "", "100", New GroupItems With {.Description = "Switch", .Quantity = "2", .Price = "50"})})
        Call New CiscoCommerceWorkspace().Start(stack)
        Call New CiscoNetFormX().Start(stack)
        Dim lines = DocumentLines()
        ' Indexes 0 to 2 are CiscoCommerceWorkspace's header, group line and member, and 3 to 5
        ' are CiscoNetFormX's. The member's QtyBase is its 2 divided by 1.
        Assert.Equal({"1", "1", "2", "1", "2"}, {0, 1, 2, 4, 5}.Select(Function(i) lines(i)("QtyBase")))
        Assert.Equal({"1", "1", "1", "1"}, {1, 2, 4, 5}.Select(Function(i) lines(i)("QtyGroupMultiplier")))
    End Sub

    <Fact>
    Public Sub NetFormXWritesEachAttributeToItsOwnField()
        Dim form = NewForm()
        form.radNetFProductId.Text = "CustomText01"
        form.chkNFXCategory.Checked = True
        form.radNetFCategoryText.Text = "CustomText02"
        Dim stack = Bundle("Stack", "2", "100", New GroupItems With {.Description = "Switch", .Quantity = "4", .Price = "25", .NfxProductId = "P-9", .Category = "Access"})
        ' Group and item carry different values, so the asserts show which object each line reads.
        stack.NfxProductId = "P-1"
        stack.Category = "Core"
        Call New CiscoNetFormX().Start(Quote({}, {stack}))
        Dim lines = DocumentLines()
        ' The header and the group's second line take the group's product id and category; the
        ' member takes its own.
        Assert.Equal({"P-1", "P-1", "P-9"}, lines.Select(Function(l) l("CustomText01")))
        Assert.Equal({"Core", "Core", "Access"}, lines.Select(Function(l) l("CustomText02")))
    End Sub

    <Fact>
    Public Sub HPFormVendorWinsAndItemManufacturerFallsBack()
        Dim form = NewForm()
        Dim server = Bundle("Server", "1", "900", New GroupItems With {.Description = "Disk", .Quantity = "2", .Price = "50", .Manufacturer = "Seagate"},
                            New GroupItems With {.Description = "Fan", .Quantity = "1", .Price = "5"})
        server.Vendor = "Reseller"
        ' The first run uses the form's default vendor and the second runs with txtHPVendor
        ' cleared. Each run writes four lines, so lines(4) is the second run's header.
        Call New HPiQuote().Start(Quote({}, {server}))
        form.txtHPVendor.Text = ""
        Call New HPiQuote().Start(Quote({}, {server}))
        Dim lines = DocumentLines()
        ' A non-empty form vendor wins over the group's "Reseller"; when it is empty, the group
        ' vendor is used.
        Assert.Equal({"HP", "Reseller"}, {lines(0)("Vendor"), lines(4)("Vendor")})
        ' A member's own manufacturer is kept, and one without falls back to the form's
        ' manufacturer.
        Assert.Equal({"Seagate", "Hewlett Packard Enterprise"}, {lines(2)("Manufacturer"), lines(3)("Manufacturer")})
    End Sub

    <Fact>
    Public Sub HPItemLinesCarryTheirOwnDiscount()
        NewForm()
        Dim server = Bundle("Server", "1", "900", New GroupItems With {.Description = "Disk", .Quantity = "1", .Price = "50", .Discount = "5"},
                            New GroupItems With {.Description = "Fan", .Quantity = "1", .Price = "5"})
        server.Discount = "10%"
        Call New HPiQuote().Start(Quote({}, {server}))
        ' The group's "10%" becomes D10 on the group line and the disk's 5 becomes D5. The fan,
        ' with no discount, gets none.
        Assert.Equal({"D10", "D5", ""}, DocumentLines().Skip(1).Select(Function(l) l("PriceModifier")))
    End Sub

    <Fact>
    Public Sub DellGroupMembersAsCommentLinesNotPrinted()
        Dim form = NewForm()
        form.chkMakeGroupMembersCommentLines.Checked = True
        form.chkPrintGroupMembers.Checked = False
        form.cboDellQuoteNumber.Text = "CustomText02"
        Call New DellClass().Start(Quote({}, {Bundle("Desktop", "3", "500", New GroupItems With {.Description = "Monitor", .Quantity = "1"})}))
        ' Index 2 is the member, after the header and the group's unit-price line.
        Dim member = DocumentLines()(2)
        ' As a comment line the member is type 2 with attributes 12, and the quote number goes to
        ' the field chosen in cboDellQuoteNumber.
        Assert.Equal({"Monitor", "2", "12", "Q-1"}, {member("Description"), member("LineType"), member("LineAttributes"), member("CustomText02")})
    End Sub

    <Fact>
    Public Sub DellSingleLineDescriptionIsBuiltFromTheItems()
        Dim form = NewForm()
        form.radSingleLineItem.Checked = True
        form.radCustomMemo.Text = "Description"
        Call New DellClass().Start(Quote({}, {Bundle("Laptop (LAT-5540)", "1", "1200",
            New GroupItems With {.Identifier = "Memory", .Description = "16GB RAM (MEM-16)", .Quantity = "2"},
            New GroupItems With {.Identifier = "Base Unit", .Description = "Latitude", .Quantity = "1"})}))
        ' One line holds the whole group: its description with parenthesised part numbers cut,
        ' then one row per item as identifier and description. The item of 2 is prefixed by its
        ' quantity but the item of 1 is not, and each row ends in a line break.
        Dim line = Assert.Single(DocumentLines())
        ' The Replace calls turn literal \r and \n escapes into real breaks, so the check holds
        ' whichever way the field stores them.
        Assert.Equal("Laptop" & vbCrLf & "2 - Memory: 16GB RAM" & vbCrLf & "Base Unit: Latitude" & vbCrLf, line("Description").Replace("\r", vbCr).Replace("\n", vbLf))
    End Sub

    <Fact>
    Public Sub EachImporterRejectsAQuoteWithNothingFound()
        NewForm()
        Dim importers As IStart() = {New CiscoQTP(), New CiscoCommerceWorkspace(), New HPiQuote(), New CiscoNetFormX(), New DellClass()}
        For Each importer In importers
            ' Both lists empty must fail with the same message for every importer.
            Assert.Equal("No Groups or Accessories were found.", Assert.Throws(Of ParseError)(Sub() importer.Start(Quote({}, {}))).Message)
        Next
        ' Importers 0, 2 and 4 must also fail on a missing accessory list, and 1 and 3 on a
        ' missing group list.
        For Each importer In {importers(0), importers(2), importers(4)}
            Assert.Throws(Of ParseError)(Sub() importer.Start(Quote(Nothing, {})))
        Next
        For Each importer In {importers(1), importers(3)}
            Assert.Throws(Of ParseError)(Sub() importer.Start(Quote({}, Nothing)))
        Next
        ' No importer may write a line before failing.
        Assert.Empty(DocumentLines())
    End Sub

End Class
