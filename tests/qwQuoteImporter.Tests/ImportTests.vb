Imports qwQuoteImporter

''' <summary>
''' Each importer, reached as the program reaches it: QuoteManager.AddQuoteToQW sends the quote to
''' the content-service stand-in, and the importer it names writes into the open document, with the
''' main form's default options.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' A header row, an accessory row, then a row with a blank part cell that starts a group and
    ''' carries its part number in parentheses. The two zero-price rows after it become that group's
    ''' members.
    ''' </summary>
    Private Const DellQuote As String = "<html><body><p>Dell Quote No: 3000123</p><table>" &
        "<tr><th>Part</th><th>Description</th><th>Qty</th><th>Price</th></tr>" &
        "<tr><td>KB-1</td><td>Keyboard</td><td>3</td><td>20.00</td></tr>" &
        "<tr><td></td><td>OptiPlex 7000 (ABC-123)</td><td>2</td><td>899.00</td></tr>" &
        "<tr><td>MEM-8</td><td>8GB Memory</td><td>1</td><td>0</td></tr>" &
        "<tr><td>SSD-1</td><td>512GB SSD</td><td>2</td><td>0</td></tr></table></body></html>"

    <Fact>
    Public Sub DellQuoteAsGroup()
        NewForm()
        Dim lines = Import(DellQuote)
        ' The group's parenthesised part number is cut from its description. A non-printing line
        ' after the header carries the group's unit price, 899.00 in the third line.
        Assert.Equal({"Keyboard", "OptiPlex 7000", "Unit Price of Group ***Does Not Print***", "8GB Memory", "512GB SSD"}, lines.Select(Function(l) l("Description")))
        Assert.Equal("KB-1", lines(0)("VendorPartNumber"))
        Assert.Equal("Dell", lines(0)("Vendor"))
        Assert.Equal("8", lines(1)("LineType"))
        Assert.Equal("899.00", lines(2)("UnitPrice"))
        ' Member MEM-8 has quantity 1 and takes the group quantity 2 as its multiplier. Its part
        ' number goes to ManufacturerPartNumber.
        Assert.Equal({"1", "2", "MEM-8", "10"}, {lines(3)("QtyBase"), lines(3)("QtyGroupMultiplier"), lines(3)("ManufacturerPartNumber"), lines(3)("LineAttributes")})
    End Sub

    <Fact>
    Public Sub DellQuoteAsSingleLineItem()
        ' With single-line items chosen, the group's three rows collapse into one line with the
        ' group's quantity and price. Its VendorPartNumber is expected to be MEM-8, the first
        ' member's part number.
        NewForm().radSingleLineItem.Checked = True
        Dim lines = Import(DellQuote)
        Assert.Equal(2, lines.Count)
        Assert.Equal({"OptiPlex 7000", "2", "899.00", "MEM-8"}, {lines(1)("Description"), lines(1)("Quantity"), lines(1)("UnitPrice"), lines(1)("VendorPartNumber")})
    End Sub

    <Fact>
    Public Sub DellQuoteWithNothingFound()
        NewForm()
        ' The marker names the quote type but there is no table, so the import must fail before
        ' any line is written.
        Dim ex = Assert.Throws(Of ParseError)(Sub() Import("<p>Dell Quote No: 1</p>"))
        Assert.Equal("No Groups or Accessories were found.", ex.Message)
        Assert.Empty(DocumentLines())
    End Sub

    <Fact>
    Public Sub CiscoQuoteWithSectionAccessoriesAndGroup()
        NewForm()
        Dim lines = Import("<html><body><p>Cisco Quote Number: Q-100</p><table>" &
            "<tr><td>Site A</td></tr>" &
            "<tr><td>CAB-1</td><td>Cable</td><td>2</td><td>10.00</td></tr>" &
            "<tr><td></td><td>Router Bundle</td><td>1</td><td>500.00</td></tr>" &
            "<tr><td>RTR-1</td><td>Router</td><td>1</td><td>400.00</td></tr></table></body></html>")
        ' A one-cell row becomes a heading line (type 2). A blank part cell starts a group,
        ' written as a header (type 8) and then a second line with the same description, followed
        ' by the members.
        Assert.Equal({"Site A", "Cable", "Router Bundle", "Router Bundle", "Router"}, lines.Select(Function(l) l("Description")))
        Assert.Equal({"2", "1", "8", "1", "1"}, lines.Select(Function(l) l("LineType")))
        ' The accessory's manufacturer and vendor come from different defaults, the vendor from
        ' txtCiscoVendor.
        Assert.Equal({"Cisco Systems", "CAB-1", "Cisco"}, {lines(1)("Manufacturer"), lines(1)("ManufacturerPartNumber"), lines(1)("Vendor")})
        ' Every line, the heading included, gets tax code N.
        Assert.All(lines, Sub(l) Assert.Equal("N", l("TaxCode")))
    End Sub

    <Fact>
    Public Sub CommerceWorkspaceQuoteWithGroup()
        NewForm()
        ' The marker is split by a br tag, so it has to be matched across the line break.
        Dim lines = Import("<p>Cisco Commerce<br>Workspace estimate</p><table>" &
            "<tr><td></td><td>Catalyst Bundle</td><td>3</td><td>300</td></tr>" &
            "<tr><td>C9200</td><td>Switch</td><td>6</td><td>100</td></tr></table>")
        Assert.Equal({"Catalyst Bundle", "Catalyst Bundle", "Switch"}, lines.Select(Function(l) l("Description")))
        ' Member quantities are divided by the group quantity: 6 / 3 = 2. The group's second line
        ' has QtyBase 1.
        Assert.Equal({"3", "1", "2"}, lines.Select(Function(l) l("QtyBase")))
        Assert.Equal({"8", "1", "1"}, lines.Select(Function(l) l("LineType")))
    End Sub

    <Fact>
    Public Sub HPQuoteWithAccessoryAndGroup()
        NewForm()
        Dim lines = Import("<p>HP iQuote Quote ID: HPQ-1</p><table>" &
            "<tr><td>X9-MOUSE</td><td>Mouse</td><td>1</td><td>15.00</td></tr>" &
            "<tr><td></td><td>ProLiant Bundle</td><td>1</td><td>2000.00</td></tr>" &
            "<tr><td>DL380</td><td>Server</td><td>1</td><td>1800.00</td></tr></table>")
        ' This follows the same header-plus-second-line shape as the other importers. The
        ' accessory's manufacturer and vendor are tabHP's default text box values.
        Assert.Equal({"Mouse", "ProLiant Bundle", "ProLiant Bundle", "Server"}, lines.Select(Function(l) l("Description")))
        Assert.Equal({"Hewlett Packard Enterprise", "X9-MOUSE", "HP"}, {lines(0)("Manufacturer"), lines(0)("ManufacturerPartNumber"), lines(0)("Vendor")})
        Assert.Equal({"1800.00", "Hewlett Packard Enterprise"}, {lines(3)("UnitPrice"), lines(3)("Manufacturer")})
    End Sub

    <Fact>
    Public Sub NetFormXQuoteWithHeadingAndGroup()
        NewForm()
        ' A row whose description starts with "Heading: " becomes a heading line with the prefix
        ' removed. The group quantity 2 divides the member's 4 into QtyBase 2.
        Dim lines = Import("<p>NetFormX design for Cisco</p><table>" &
            "<tr><td></td><td>Heading: Core Network</td><td>1</td><td>0</td></tr>" &
            "<tr><td></td><td>Switch Stack</td><td>2</td><td>1000</td></tr>" &
            "<tr><td>SW-1</td><td>Switch</td><td>4</td><td>400</td></tr></table>")
        Assert.Equal({"Core Network", "Switch Stack", "Switch Stack", "Switch"}, lines.Select(Function(l) l("Description")))
        Assert.Equal({"2", "8", "1", "1"}, lines.Select(Function(l) l("LineType")))
        Assert.Equal({"1", "2", "1", "2"}, lines.Select(Function(l) l("QtyBase")))
    End Sub

    <Fact>
    Public Sub ExcelWorkbookQuote()
        NewForm()
        Dim workbook As String = Path.Combine(DataPath, "CiscoQuote.xlsx")
        ' The workbook goes in by path, with the type text "excel document" rather than as HTML.
        ' The first line's quantity 4 is read from the sheet.
        QuoteManager.AddQuoteToQW("excel document", DataPath, workbook, String.Empty)
        Dim lines = DocumentLines()
        Assert.Equal({"1000BASE-T SFP", "Branch Router", "Branch Router", "Router"}, lines.Select(Function(l) l("Description")))
        Assert.Equal("4", lines(0)("QtyBase"))
    End Sub

    <Fact>
    Public Sub NoOpenDocumentIsAnInformationError()
        NewForm()
        ' Removing the document file is how these tests represent no open document. The import
        ' must raise InformationError, not ParseError.
        File.Delete(DocumentPath)
        Dim ex = Assert.Throws(Of InformationError)(Sub() Import("<p>Cisco</p><table><tr><td>A-1</td><td>Part</td><td>1</td><td>5</td></tr></table>"))
        Assert.Equal("There are no documents currently open in QuoteWerks.", ex.Message)
    End Sub

    <Fact>
    Public Sub NoQuotingProgramIsAnInformationError()
        NewForm()
        ' _qwObject caches the connection to the quoting program. Clearing it forces a fresh
        ' lookup, which then fails against the missing folder.
        Dim cache = GetType(QuoteBase).GetField("_qwObject", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        cache.SetValue(Nothing, Nothing)
        Environment.SetEnvironmentVariable("QUOTING_HOST_HOME", Path.Combine(Home, "missing"))
        Try
            Dim ex = Assert.Throws(Of InformationError)(Sub() Import("<p>Cisco</p><table><tr><td>A-1</td><td>Part</td><td>1</td><td>5</td></tr></table>"))
            Assert.Equal("QuoteWerks must be running to use the QuoteImporter", ex.Message)
        Finally
            ' Restoring the variable and clearing the cache again lets later tests connect afresh
            ' instead of reusing the failed state.
            Environment.SetEnvironmentVariable("QUOTING_HOST_HOME", Home)
            cache.SetValue(Nothing, Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub UntypedFileIsAParseError()
        NewForm()
        ' With no marker at all, the error must name the quote type as what could not be found,
        ' and nothing is written.
        Dim ex = Assert.Throws(Of ParseError)(Sub() Import("<p>just some text</p>"))
        Assert.Contains("quote type", ex.Message)
        Assert.Empty(DocumentLines())
    End Sub

End Class
