Imports qwQuoteImporter
Imports QuoteWerksQuoteImporterObject

''' <summary>
''' The calls the program offers to any caller.
''' </summary>
Public Class PublicCallTests

    ''' <summary>
    ''' A 1-based sheet range as a worksheet gives it, with the cells given as (row, column, value).
    ''' </summary>
    Private Shared Function Sheet(ByVal rows As Integer, ByVal columns As Integer, ParamArray cells As Object()()) As Array
        ' Lower bounds of 1 make indexes start at 1, as a worksheet range's value array does.
        ' Every cell not listed stays Nothing.
        Dim range As Array = Array.CreateInstance(GetType(Object), {rows, columns}, {1, 1})
        For Each cell In cells
            ' Each cell array holds row, column and value. The numbers are boxed in the Object
            ' array, hence CInt.
            range.SetValue(cell(2), CInt(cell(0)), CInt(cell(1)))
        Next
        Return range
    End Function

    <Fact>
    Public Sub ExcelQuoteVersionPicksTheReaderForEachLayout()
        ' Each layout is told apart by its marker cells alone. Pairs that share a cell ("Vendor"
        ' at 1,1; "End Customer:" at 8,1) show that the extra cells pick the more specific reader,
        ' so those checks must win over the plainer ones.
        Dim layouts As New Dictionary(Of Type, Array) From {
            {GetType(CiscoQTPExcel), Sheet(24, 7, {1, 1, "Quote:"})},
            {GetType(CiscoPriceEstimate2), Sheet(24, 7, {1, 1, "Part Number"})},
            {GetType(CiscoPriceEstimate3), Sheet(24, 7, {1, 1, "Vendor"}, {1, 7, "Description"})},
            {GetType(CiscoPriceEstimate4), Sheet(24, 7, {1, 1, "Vendor"}, {1, 5, "Description"}, {1, 7, "Quantity"})},
            {GetType(CiscoPriceEstimate5), Sheet(24, 7, {1, 1, "Estimate ID: 12"})},
            {GetType(CiscoQTPExcelExpanded), Sheet(24, 7, {2, 2, "Quote No:"})},
            {GetType(CiscoQTPExcelSimple), Sheet(24, 7, {1, 1, "Vendor"})},
            {GetType(CiscoServiceDurationExcel), Sheet(24, 7, {8, 1, "End Customer:"}, {24, 6, "Service Duration"})},
            {GetType(CiscoServiceDurationExcel2), Sheet(24, 7, {23, 1, "Items with Discounts (3)"}, {24, 6, "Service Duration"})},
            {GetType(CiscoQTPPriceQuotation), Sheet(24, 7, {8, 1, "End Customer:"})},
            {GetType(CiscoPriceEstimate), Sheet(24, 7, {17, 1, "Line Number"})}}
        ' Dictionary order does not matter here: each sheet is checked on its own against the type
        ' ExcelQuoteVersion returns.
        For Each layout In layouts
            Assert.IsType(layout.Key, ExcelExtract.ExcelQuoteVersion(layout.Value))
        Next
        ' An unknown marker gives Nothing. A 2 by 2 sheet, too small to hold the marker positions,
        ' must also give Nothing rather than an index error.
        Assert.Null(ExcelExtract.ExcelQuoteVersion(Sheet(24, 7, {1, 1, "Something else"})))
        Assert.Null(ExcelExtract.ExcelQuoteVersion(Sheet(2, 2)))
    End Sub

    <Fact>
    Public Sub PriceEstimateGroupsByLineNumberBetweenHeaderAndValidThrough()
        ' The quote number sits two columns right of "Quote" on row 5, and the header is row 17,
        ' so data starts at row 18. Line numbers N.0 start group N and N.x add an item to it;
        ' column 10 is quantity, column 8 price, and column 6 a value the asserts show divided by
        ' 12.
        Dim reader As IExcell = New CiscoPriceEstimate(Sheet(30, 11,
            {5, 9, "Quote"}, {5, 11, "EST-55"},
            {17, 1, "Line Number"}, {17, 2, "Part Number"},
            {18, 1, "3.0"}, {18, 2, "BUNDLE-1"}, {18, 4, "Bundle"}, {18, 6, "36"}, {18, 8, "$1,000.00"}, {18, 10, "2"},
            {19, 1, "3.1"}, {19, 2, "PART-A"}, {19, 4, "Part A"}, {19, 6, "18"}, {19, 8, "100.00"}, {19, 10, "4"},
            {20, 1, "4.0"}, {20, 2, "BUNDLE-2"}, {20, 4, "Second"}, {20, 10, "1"},
            {21, 1, "Totals"},
            {24, 1, "Valid through: 04/17/2016"}))
        Assert.Equal("EST-55", reader.QuoteNumber())
        ' Every data row belongs to a group, so there are no accessories.
        Assert.Empty(reader.QuoteAccessories())
        Dim groups = reader.QuoteGroups()
        ' The Totals row is not a group. Group 4 has no items but is still returned.
        Assert.Equal({3, 4}, groups.Select(Function(g) g.GroupID))
        ' QuantityModifier 3 comes from 36 / 12, and the price keeps its dollar sign and comma.
        Assert.Equal({"Bundle", "2", "$1,000.00", "3"}, {groups(0).GroupDescription, groups(0).GroupQuantity, groups(0).SystemPrice, groups(0).QuantityModifier})
        Dim item = Assert.Single(groups(0).GroupItems)
        ' The item's 18 gives 18 / 12 = 1.5.
        Assert.Equal({"PART-A", "4", "1.5"}, {item.PartNumber, item.Quantity, item.QuantityModifier})
        Assert.Empty(groups(1).GroupItems)
    End Sub

    <Fact>
    Public Sub PriceEstimate3ReadsVendorLayoutAndBlanksNaLeadTime()
        ' Vendor layout: vendor in column 1, line number 2, part 6, description 7, quantity 8,
        ' price 11, discount 12 and lead time 14. Each N.0 row is a group and each N.x row an item
        ' of it.
        Dim reader As IExcell = New CiscoPriceEstimate3(Sheet(6, 14,
            {1, 1, "Vendor"}, {1, 7, "Description"},
            {2, 1, "Cisco"}, {2, 2, "1.0"}, {2, 6, "C9300"}, {2, 7, "Switch"}, {2, 8, "2"}, {2, 11, "$500.00"}, {2, 12, "10"}, {2, 14, "N/A"},
            {3, 1, "Cisco"}, {3, 2, "1.1"}, {3, 6, "PWR-1"}, {3, 7, "Power"}, {3, 8, "2"}, {3, 11, "50"}, {3, 14, "14 days"},
            {4, 1, "Cisco"}, {4, 2, "2.0"}, {4, 6, "C9200"}, {4, 7, "Small switch"}, {4, 8, "1"}, {4, 11, "300"}, {4, 14, "n/a"},
            {5, 1, "Cisco"}, {5, 2, "2.1"}, {5, 6, "SFP-1"}, {5, 7, "Optic"}, {5, 8, "1"}, {5, 11, "20"}, {5, 14, "5 days"}))
        ' No cell holds a quote number, so QuoteNumber is an empty string rather than Nothing.
        Assert.Equal("", reader.QuoteNumber())
        Dim groups = reader.QuoteGroups()
        Assert.Equal({"Switch", "Small switch"}, groups.Select(Function(g) g.GroupDescription))
        ' The group row's own part number, vendor and discount are kept on the group. "N/A" lead
        ' time becomes empty, matched regardless of case, as group 2's "n/a" shows.
        Assert.Equal({"C9300", "Cisco", "10", "", "$500.00"}, {groups(0).PartNumber, groups(0).Vendor, groups(0).Discount, groups(0).LeadTime, groups(0).SystemPrice})
        Assert.Equal({"PWR-1", "14 days"}, {groups(0).GroupItems(0).PartNumber, groups(0).GroupItems(0).LeadTime})
        Assert.Equal("", groups(1).LeadTime)
    End Sub

    <Fact>
    Public Sub PriceEstimateLayoutsKeepTheLastGroupPastBlankCells()
        ' Three layouts whose data ends at blank cells or a Total row. Each must still return the
        ' one group open at that point, with its one item.
        Dim estimate2 As IExcell = New CiscoPriceEstimate2(Sheet(5, 11, {1, 1, "Part Number"},
            {2, 1, "BUNDLE-1"}, {2, 2, "1"}, {2, 11, "1"}, {3, 1, "PWR-1"}, {3, 2, "2"}))
        Dim estimate4 As IExcell = New CiscoPriceEstimate4(Sheet(5, 12, {1, 1, "Vendor"},
            {2, 2, "1.0"}, {2, 5, "Switch"}, {3, 2, "1.1"}, {3, 5, "Power"}, {4, 2, "Total"}))
        Dim estimate5 As IExcell = New CiscoPriceEstimate5(Sheet(7, 13, {1, 1, "Estimate ID: 7"}, {2, 1, "Line Number"},
            {3, 1, "1.0"}, {3, 4, "Switch"}, {4, 1, "1.1"}, {4, 4, "Power"}, {5, 1, "Total"}))
        For Each reader In {estimate2, estimate4, estimate5}
            Dim group = Assert.Single(reader.QuoteGroups())
            ' These layouts leave LeadTime as Nothing on both group and item, unlike the empty
            ' string CiscoPriceEstimate3 gives for N/A.
            Assert.Equal({Nothing, Nothing}, {group.LeadTime, Assert.Single(group.GroupItems).LeadTime})
        Next
    End Sub

    <Fact>
    Public Sub QTPExcelReadsAccessoriesBetweenTechnologyAndTotal()
        ' The quote number is the cell right of "Quote:". Rows after the Technology header, up to
        ' "Total Excl. Taxes:", are accessories: section in column 1, and part, description,
        ' quantity, price and date in columns 3, 4, 6, 7 and 8.
        Dim reader As IExcell = New CiscoQTPExcel(Sheet(6, 8,
            {1, 1, "Quote:"}, {1, 2, "QTP-9"},
            {3, 1, "Technology"},
            {4, 1, "Routing"}, {4, 3, "ISR-1"}, {4, 4, "Router"}, {4, 6, "1"}, {4, 7, "USD 1,299.00"}, {4, 8, "2016-01-01"},
            {5, 1, "Total Excl. Taxes:"}))
        Assert.Equal("QTP-9", reader.QuoteNumber())
        Dim accessory = Assert.Single(reader.QuoteAccessories())
        ' The currency word is dropped from the price, leaving "1,299.00".
        Assert.Equal({"ISR-1", "Router", "1", "1,299.00", "Routing", "2016-01-01"}, {accessory.PartNumber, accessory.Description, accessory.Quantity, accessory.UnitPrice, accessory.Section, accessory.PromoDate})
        Assert.Empty(reader.QuoteGroups())
    End Sub

    <Fact>
    Public Sub DellPartNumberHelpers()
        ' The two descriptions differ only by the hyphen: a parenthesised part with one is cut
        ' off, and one without stays.
        Assert.Equal("Widget", QuoteBase.DellDescription("Widget (ABC-123)"))
        Assert.Equal("Widget (ABC)", QuoteBase.DellDescription("Widget (ABC)"))
        Assert.Equal("ABC-123", QuoteBase.DellPartNumber("Widget (ABC-123)"))
        ' A description with no parenthesised part gives an empty string, not Nothing.
        Assert.Equal("", QuoteBase.DellPartNumber("Widget"))
        ' Only the first bracketed part is returned, and Nothing gives an empty string.
        Assert.Equal("AB", QuoteBase.DellPartNumberBracket("[AB][CD]"))
        Assert.Equal("", QuoteBase.DellPartNumberBracket(Nothing))
    End Sub

    <Fact>
    Public Sub Extensions()
        ' Letters and spaces are dropped while $, digits, comma and point stay. OnlyLettersNumbers
        ' drops the space but keeps the hyphen.
        Assert.Equal("$1,299.00", "USD $1,299.00 ea".OnlyMoney())
        Assert.Equal("AB12-3", "AB 12-3".OnlyLettersNumbers())
        ' Only "true" maps to "1"; "yes", "1" and Nothing all map to "0".
        Assert.Equal({"1", "0", "0", "0"}, {"true".toUniversalBool(), "yes".toUniversalBool(), "1".toUniversalBool(), CStr(Nothing).toUniversalBool()})
        Assert.Equal({"1", "0"}, {True.toUniversalBool(), False.toUniversalBool()})
    End Sub

    <Fact>
    Public Sub EncryptThenDecryptGivesTheTextBack()
        Dim text As String = "Quote 42: 3 x Router @ $1,299.00"
        ' The two data types encrypt differently, and the user-data form must begin with a fixed
        ' prefix.
        Dim valet As String = Utils.EncryptData(text, Utils.dataType.QuoteValet)
        Dim userData As String = Utils.EncryptData(text, Utils.dataType.QuoteWerksUserData)
        Assert.NotEqual(text, valet)
        Assert.StartsWith("4372597054323a", userData)
        Assert.Equal(text, Utils.DecryptData(valet, Utils.dataType.QuoteValet))
        Assert.Equal(text, Utils.DecryptData(userData, Utils.dataType.QuoteWerksUserData))
        ' An explicit key must round-trip when the same key is given to decrypt.
        Assert.Equal(text, Utils.DecryptData(Utils.EncryptData(text, Utils.dataType.QuoteValet, "own key"), Utils.dataType.QuoteValet, "own key"))
    End Sub

    <Fact>
    Public Sub SerializedObjectComesBackEqual()
        ' The description holds &, < and >, so the round trip proves they are escaped in the XML
        ' and restored.
        Dim quote As New GroupClass With {.QuoteNumber = "Q-1", .QuoteType = GroupClass.QT.HPiQuote,
            .Accessories = New List(Of Accessories) From {New Accessories With {.PartNumber = "A-1", .Description = "Cable & <clips>"}},
            .Groups = New List(Of Group) From {New Group With {.GroupID = 2, .GroupItems = New List(Of GroupItems) From {New GroupItems With {.Quantity = "3"}}}}}
        Dim copy = CType(SerializationUtils.DeSerializeAnObject(SerializationUtils.SerializeObjectToXml(quote), GetType(GroupClass)), GroupClass)
        ' QuoteType comes back by enum name, and the nested lists keep their items.
        Assert.Equal({"Q-1", "HPiQuote", "A-1", "Cable & <clips>", "2", "3"}, {copy.QuoteNumber, copy.QuoteType.ToString(), copy.Accessories(0).PartNumber, copy.Accessories(0).Description, copy.Groups(0).GroupID.ToString(), copy.Groups(0).GroupItems(0).Quantity})
    End Sub

    <Fact>
    Public Sub IniManagerReadsKeysThroughTheKernel32StandIn()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "IniManagerTest.ini")
        ' Line feeds only, spaces around = and a second section test the parsing. "5.1" must be
        ' read trimmed, and Build under System is not found even though it exists under Other.
        File.WriteAllText(ini, "[System]" & vbLf & "Version = 5.1" & vbLf & "Empty=" & vbLf & "[Other]" & vbLf & "Build=7" & vbLf)
        Dim found As Boolean
        Assert.Equal("5.1", INIManager.GetKeyValue("System", "Version", ini, found))
        Assert.True(found)
        Assert.Equal("", INIManager.GetKeyValue("System", "Build", ini, found))
        ' A missing key returns an empty string with found set to False, not Nothing.
        Assert.False(found)
        Assert.Equal("7", INIManager.GetKeyValueorDefault("Other", "Build", "0", ini))
        ' GetKeyValueorDefault returns the given default when the key is missing.
        Assert.Equal("Y", INIManager.GetKeyValueorDefault("System", "DefaultTaxCode", "Y", ini))
    End Sub

End Class
