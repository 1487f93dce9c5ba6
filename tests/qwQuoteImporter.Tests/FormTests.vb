Imports System.Windows.Forms
Imports qwQuoteImporter

''' <summary>
''' What the main form does, through its controls and handlers as the program wires them.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Smallest quote the tests import: a quote-number paragraph and one table row of part,
    ''' description, quantity 2 and price 10.00. The tests expect it to become a single document
    ''' line described "Cable".
    ''' </summary>
    Private Const CiscoQuote As String = "<p>Cisco Quote Number: Q-7</p><table><tr><td>CAB-1</td><td>Cable</td><td>2</td><td>10.00</td></tr></table>"

    ''' <summary>
    ''' Presses a button that should show no dialog (one that shows is closed and fails the test).
    ''' </summary>
    Private Shared Sub Press(ByVal button As Button)
        ' Dialogs returns whatever dialogs the click raised. Requiring that to be empty turns any
        ' error message during an import into a failed test.
        Assert.Empty(Dialogs(Sub() button.PerformClick()))
    End Sub

    <Fact>
    Public Sub MainFormBuildsWithTabsAndDesignerDefaults()
        Dim form = NewForm()
        ' Pages are checked by caption and position, so renaming or reordering a tab page fails
        ' here.
        Assert.Equal({"Getting Started", "Dell Importer", "Cisco Importer", "HP iQuote Importer", "NetFormX"}, form.XtraTabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Assert.True(form.radGroup.Checked)
        Assert.True(form.chkPrintGroupMembers.Checked)
        ' These default names are what the importers write when the user changes nothing.
        ' ImportTests expects the same values in the Vendor and Manufacturer fields.
        Assert.Equal({"Dell", "Cisco", "HP", "Hewlett Packard Enterprise"}, {form.txtVendor.Text, form.txtCiscoVendor.Text, form.txtHPVendor.Text, form.txtHPManufacturer.Text})
        ' The memo choices are field names. RuleTests picks "Description" from this list for
        ' DellClass's single-line text.
        Assert.Equal({"CustomMemo01", "CustomMemo02", "Description"}, form.radCustomMemo.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub OptionsAreRestoredAndSaved()
        ' The lambda edits the stored settings before the form reads them. Each assert below
        ' expects one of these values shown by a control, with StayOnTop shown as TopMost.
        Dim form = NewForm(Sub(s)
                               s.CiscoVendorName = "Acme"
                               s.boolCreateAsGroup = False
                               s.boolSingleLineItem = True
                               s.CiscoDiscountText = "PriceModifier"
                               s.StayOnTop = True
                               s.SettingsUpdated = True
                           End Sub)
        Assert.Equal("Acme", form.txtCiscoVendor.Text)
        Assert.True(form.radSingleLineItem.Checked)
        Assert.Equal("PriceModifier", form.cboCiscoDiscountField.Text)
        Assert.True(form.TopMost)
        form.txtHPVendor.Text = "HP Direct"
        form.chkHidePrice.Checked = False
        ' Pressing cmdStart with no quote loaded still has to write the controls back to the
        ' settings, and must do so without any dialog.
        Press(form.cmdStart)
        Dim settings = Global.qwQuoteImporter.My.MySettings.Default
        ' Reload re-reads the persisted values, so the assert proves the save reached storage.
        ' CiscoVendorName shows that an untouched value is written back unchanged.
        settings.Reload()
        Assert.Equal({"HP Direct", "False", "Acme"}, {settings.HPVendorName, settings.CiscoHidePrice.ToString(), settings.CiscoVendorName})
    End Sub

    <Fact>
    Public Sub PasteThenImport()
        Dim form = NewForm()
        Dim data As New DataObject()
        ' Clipboard HTML format: a header block whose StartHTML entry tells where the markup
        ' begins, followed by the page. Plain text is offered on the same object in the next
        ' statement.
        data.SetText("Version:0.9" & vbCrLf & "StartHTML:00000097" & vbCrLf & "<html><body>" & CiscoQuote & "</body></html>", TextDataFormat.Html)
        data.SetText("Cisco Quote Number: Q-7 CAB-1 Cable 2 10.00")
        Clipboard.SetDataObject(data, True)
        ' KryptonButton4 takes the clipboard contents as the quote; nothing is imported until
        ' cmdStart is pressed.
        form.KryptonButton4.PerformClick()
        Press(form.cmdStart)
        Assert.Equal({"Cable"}, DocumentLines().Select(Function(l) l("Description")))
        ' The Loading form shown during the import must be closed once the import ends.
        Assert.Empty(Application.OpenForms.OfType(Of Loading))
        ' Another program's clipboard may offer the quote as text alone.
        Clipboard.SetText(CiscoQuote.Replace("Cable", "Patch cord"))
        ' The document keeps the first import's line, so the second paste is checked at the end
        ' with Last.
        form.KryptonButton4.PerformClick()
        Press(form.cmdStart)
        Assert.Equal("Patch cord", DocumentLines().Last()("Description"))
    End Sub

    <Fact>
    Public Sub OpenedHtmlFileThenImportAndCloseAfterImport()
        Dim form = NewForm()
        Dim quote As String = Path.Combine(Home, "quote.html")
        File.WriteAllText(quote, CiscoQuote)
        ' OpenQuoteFile loads the file as the quote. KryptonButton2 then imports it, and with
        ' chkCloseAfterImport checked the form is expected to be disposed afterwards.
        form.OpenQuoteFile(quote)
        form.chkCloseAfterImport.Checked = True
        Press(form.KryptonButton2)
        Assert.Equal({"Cable"}, DocumentLines().Select(Function(l) l("Description")))
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub OpenedWorkbookThenImport()
        Dim form = NewForm()
        form.OpenQuoteFile(Path.Combine(DataPath, "CiscoQuote.xlsx"))
        Press(form.cmdStart)
        ' Four lines come from the same workbook that ImportTests.ExcelWorkbookQuote checks line
        ' by line.
        Assert.Equal(4, DocumentLines().Count)
    End Sub

    <Fact>
    Public Sub ClearThenImportImportsNothing()
        Dim form = NewForm()
        File.WriteAllText(Path.Combine(Home, "quote.html"), CiscoQuote)
        form.OpenQuoteFile(Path.Combine(Home, "quote.html"))
        ' Clearing drops the loaded quote, so Start finds nothing to import and, as Press
        ' requires, shows no error either.
        form.btnClear.PerformClick()
        Press(form.cmdStart)
        Assert.Empty(DocumentLines())
    End Sub

    <Fact>
    Public Sub ParseErrorShowsTheQuoteErrorDialog()
        Dim form = NewForm()
        File.WriteAllText(Path.Combine(Home, "quote.txt"), "nothing to see")
        form.OpenQuoteFile(Path.Combine(Home, "quote.txt"))
        ' Text with no quote marker makes the import fail with a parse error. The dialog carries
        ' both the message and the raw quote text, and the Loading form must still close.
        Dim shown = Dialogs(Sub() form.cmdStart.PerformClick())
        Dim dialog = Assert.IsType(Of quoteError)(Assert.Single(shown))
        Assert.Equal("Unable to determine the quote type.", dialog.ErrorMessage)
        Assert.Equal(dialog.ErrorMessage, dialog.txtError.Text)
        Assert.Equal("nothing to see", dialog.QuoteText)
        Assert.Empty(Application.OpenForms.OfType(Of Loading))
    End Sub

    <Fact>
    Public Sub InformationErrorShowsAMessage()
        Dim form = NewForm()
        ' Without the document file there is no open document. This is expected to show a plain
        ' message rather than quoteError and to leave the form open.
        File.Delete(DocumentPath)
        form.OpenQuoteFile(Path.Combine(DataPath, "CiscoQuote.xlsx"))
        Dim shown = Dialogs(Sub() form.cmdStart.PerformClick())
        Assert.IsNotType(Of quoteError)(Assert.Single(shown))
        Assert.False(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DownloadedHPQuoteBecomesTheQuote()
        Dim form = NewForm()
        form.XtraTabControl1.SelectedTabPage = form.tabHP
        ' Download reads the email and quote number from tabHP's text boxes, saves the email to
        ' settings and hides the progress label when done. The downloaded quote then becomes what
        ' cmdStart imports.
        form.txtHPEmail.Text = "buyer@example.com"
        form.txtHPQuote.Text = "HPQ-7"
        Press(form.cmdDownloadQuote)
        Assert.False(form.lblDownloadingQuote.Visible)
        Assert.Equal("buyer@example.com", Global.qwQuoteImporter.My.MySettings.Default.HPEmail)
        Press(form.cmdStart)
        Assert.Equal({"Wireless Mouse"}, DocumentLines().Select(Function(l) l("Description")))
    End Sub

    <Fact>
    Public Sub UnknownHPQuoteShowsTheServiceError()
        Dim form = NewForm()
        form.XtraTabControl1.SelectedTabPage = form.tabHP
        form.txtHPEmail.Text = "buyer@example.com"
        form.txtHPQuote.Text = "HPQ-404"
        ' An unknown quote number shows one dialog from the form; the direct call exposes the
        ' ParseError and message behind it.
        Assert.Single(Dialogs(Sub() form.cmdDownloadQuote.PerformClick()))
        Dim ex = Assert.Throws(Of ParseError)(Function() QuoteManager.ContentServerRequest_HPQuote("buyer@example.com", "HPQ-404"))
        Assert.Equal("Quote HPQ-404 was not found.", ex.Message)
    End Sub

    <Fact>
    Public Sub LogoOpensTheProductPageOrNamesIt()
        Dim form = NewForm()
        ' picQW_Click is private, so it is called by reflection. Either no dialog or one is
        ' accepted, and the form must stay open.
        Dim shown = Dialogs(Sub() GetType(frmMain).GetMethod("picQW_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form.picQW, EventArgs.Empty}))
        Assert.True(shown.Count <= 1)
        Assert.False(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub FetchedDellXmlFillsTheTestTab()
        Dim form = NewForm()
        form.txtGUID.Text = "5f0c7a2e-1b2d-4c3e-9f10-aa5566778899"
        ' btnFetchXML_Click is private as well. It is expected to fill txtXML with the quote XML
        ' for the GUID typed into txtGUID.
        GetType(frmMain).GetMethod("btnFetchXML_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form.btnFetchXML, EventArgs.Empty})
        Assert.Contains("<QuoteNumber>3000777</QuoteNumber>", form.txtXML.Text)
    End Sub

End Class
