Imports System.IO

Partial Public Class frmMain

    ''' <summary>
    ''' Each option's setting and the control that shows it: check boxes and radio buttons take the
    ''' Boolean settings, text and combo boxes the String ones.
    ''' </summary>
    Private Function OptionControls() As Dictionary(Of String, Object)
        ' The keys must match My.Settings property names exactly, because frmMain_Load and
        ' SaveOptions both walk this map to move values between settings and controls. Adding an
        ' option therefore needs a setting and a pair here. A duplicate key makes this initializer
        ' throw on every call. A new dictionary is built on each call.
        Return New Dictionary(Of String, Object) From {
            {"VendorName", txtVendor}, {"boolQuoteNumberField", chkDellQuoteNumber}, {"QuoteNumberField", cboDellQuoteNumber},
            {"boolRemovePartNumber", ChkRemoveDellPartFromDescription}, {"boolPartNumberInVendorField", chkPartInVendor},
            {"boolPartNumberInManufacturerField", chkPartInManufacturer}, {"boolCategoryDescriptionStart", chkIdentifierToDescription},
            {"boolCategoryDescriptionField", chkItemIdentifierinQWField}, {"CategoryDescriptionField", cboIdentifier},
            {"boolCreateAsGroup", radGroup}, {"boolSingleLineItem", radSingleLineItem}, {"boolPrintMembers", chkPrintGroupMembers},
            {"boolMakeGroupMembersCommentLines", chkMakeGroupMembersCommentLines}, {"boolDescriptiveText", chkPlaceDescriptiveText},
            {"DescriptiveText", radCustomMemo}, {"boolDellIncludePictures", chkDellIncludePictures},
            {"CiscoVendorName", txtCiscoVendor}, {"boolCiscoQuoteNumberField", chkCiscoQuoteNumber}, {"CiscoQuoteNumberField", cboCiscoQuoteNumber},
            {"boolCiscoSiteText", chkPlaceCiscoSiteText}, {"CiscoSiteText", radCustomCiscoSite},
            {"boolCiscoSectionText", chkPlaceCiscoSectionText}, {"CiscoSectionText", radCustomCiscoSection},
            {"boolCiscoPromoDateText", chkPlaceCiscoPromoDateText}, {"CiscoPromoDateText", radPromoDateCisco},
            {"boolCiscoIncludePictures", chkIncludeCiscoPictures}, {"CiscoHidePrice", chkHidePrice}, {"boolLineNoAttribute", chkLineNoAttribute},
            {"CiscoBlankSubLines", chkBlankSubTotalLines}, {"boolCiscoDiscount", chkCiscoDiscountField}, {"CiscoDiscountText", cboCiscoDiscountField},
            {"boolCiscoServiceDuration", chkServiceDuration}, {"CiscoServiceDuration", cboServiceDuration},
            {"boolCiscoServiceDurationCustomText", chkServiceDurationCustomFieldText}, {"CiscoServiceDurationCustomText", cboServiceDurationCustomFieldText},
            {"boolCiscoLeadTime", chkCiscoLeadTime}, {"CiscoLeadTimeText", cboCiscoLeadTime},
            {"boolCiscoIncludedItem", chkCiscoIncludedItem}, {"CiscoIncludedItemText", cboCiscoIncludedItem},
            {"boolCiscoCCW", chkCiscoCCW}, {"CiscoCCWText", cboCiscoCCW},
            {"HPVendorName", txtHPVendor}, {"HPManufacturerName", txtHPManufacturer},
            {"boolHPDescriptiveText", chkHPDescriptionText}, {"HPDescriptiveText", radHPDescriptionText},
            {"boolHPClassText", chkHPClassText}, {"HPClassText", radHPClassText}, {"HPEmail", txtHPEmail},
            {"boolNFXProductId", chkNFXProductId}, {"NFXProductId", radNetFProductId}, {"boolNFXModelName", chkNFXModelName}, {"NFXModelName", radNetFModelName},
            {"boolNFXDrawingName", chkNFXDrawingName}, {"NFXDrawingName", radNetFDrawingName},
            {"boolNFXPlatformType", chkNFXPlatformType}, {"NFXPlatformType", radNetFPlatformType},
            {"boolNFXCategory", chkNFXCategory}, {"NFXCategory", radNetFCategoryText},
            {"ExitOnImport", chkCloseAfterImport}, {"StayOnTop", chkStayOnTop}}
    End Function

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Upgrade runs only while SettingsUpdated is False; setting it True keeps later starts
        ' from running it again.
        If Not My.Settings.SettingsUpdated Then
            My.Settings.Upgrade()
            My.Settings.SettingsUpdated = True
        End If
        ' The map is built once here and used both to fill the combos and to load the values.
        Dim options = OptionControls()
        ' The designer lists the document's custom text fields only in some field choosers; the
        ' ones it left empty offer the same fields.
        For Each combo In options.Values.OfType(Of ComboBox)().Where(Function(c) c.Items.Count = 0)
            ' Each empty combo gets its own copy of cboIdentifier's items, so cboIdentifier must
            ' already be filled at Load. If cboIdentifier itself were empty, it would add nothing
            ' to itself.
            combo.Items.AddRange(cboIdentifier.Items.Cast(Of Object)().ToArray())
        Next
        For Each pair In options
            ' Controls deriving from ButtonBase take a Boolean; every other control takes the
            ' value as Text.
            If TypeOf pair.Value Is ButtonBase Then
                ' pair.Value is typed Object, so Checked and Text are bound late, at run time. A
                ' key with no matching setting makes the My.Settings indexer throw
                ' SettingsPropertyNotFoundException, and Load stops there.
                pair.Value.Checked = My.Settings(pair.Key)
            Else
                pair.Value.Text = My.Settings(pair.Key)
            End If
        Next
        ' TopMost is taken from the stored setting, so it matches chkStayOnTop at start; this file
        ' does not follow later changes to the check box.
        Me.TopMost = My.Settings.StayOnTop
    End Sub

    Private Sub SaveOptions()
        For Each pair In OptionControls()
            ' This is the reverse of the load loop, using the same ButtonBase test, so each
            ' setting is written back with the kind of value it was read as.
            My.Settings(pair.Key) = If(TypeOf pair.Value Is ButtonBase, pair.Value.Checked, pair.Value.Text)
        Next
        ' SaveOptions runs before each import attempt, so the options are kept even when the
        ' import fails.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The quote to import: its HTML (or text), its plain text, and the file it came from.
    ''' </summary>
    Private Sub SetQuote(ByVal html As String, ByVal text As String, ByVal filePath As String)
        _quoteHTML = html
        _textString = text
        _filePath = filePath
        ' The folder is Nothing for pasted, downloaded or cleared quotes. For example,
        ' "C:\q\a.html" gives "C:\q".
        _folderPath = If(String.IsNullOrEmpty(filePath), Nothing, Path.GetDirectoryName(filePath))
        ' "excel document" is the marker OpenQuoteFile passes for workbooks. In that case the
        ' browser shows the file path as its text, not the marker.
        txtHTML.DocumentText = If(html = "excel document", filePath, html)
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click, KryptonButton4.Click
        Dim text As String = Clipboard.GetText()
        Dim html As String = Clipboard.GetText(TextDataFormat.Html)
        ' Clipboard HTML is preferred as the quote and the plain text is kept beside it. With no
        ' HTML on the clipboard, the text serves as both. There is no file, so the folder becomes
        ' Nothing.
        SetQuote(If(String.IsNullOrEmpty(html), text, html), text, Nothing)
    End Sub

    Private Sub btnOpenFile_Click(sender As Object, e As EventArgs) Handles btnOpenFile.Click, KryptonButton5.Click
        If ofd.ShowDialog(Me) = DialogResult.OK Then
            ' Nothing changes unless the dialog returns OK.
            OpenQuoteFile(ofd.FileName)
        End If
    End Sub

    ''' <summary>
    ''' A workbook is sent as the file itself (QuoteManager reads it as base64); any other file as
    ''' its text.
    ''' </summary>
    Friend Sub OpenQuoteFile(ByVal fileName As String)
        ' The extension is lower-cased and matched by prefix, so ".xls", ".xlsx" and ".XLSM" all
        ' count as workbooks. A file with no extension gives "" and is read as text.
        If Path.GetExtension(fileName).ToLower().StartsWith(".xls") Then
            SetQuote("excel document", String.Empty, fileName)
        Else
            ' File.ReadAllText picks the encoding from a byte-order mark and otherwise reads the
            ' file as UTF-8.
            SetQuote(File.ReadAllText(fileName), String.Empty, fileName)
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' This resets all four quote fields and empties the browser.
        SetQuote(Nothing, Nothing, Nothing)
    End Sub

    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click, KryptonButton1.Click, KryptonButton2.Click, KryptonButton3.Click
        SaveOptions()
        ' A file dropped on the browser area is only shown there; it is imported like an opened one.
        If String.IsNullOrEmpty(_quoteHTML) AndAlso txtHTML.Url IsNot Nothing AndAlso txtHTML.Url.IsFile Then
            ' This goes through SetQuote, so _quoteHTML, _filePath and _folderPath now describe
            ' the dropped file.
            OpenQuoteFile(txtHTML.Url.LocalPath)
        End If
        Dim imported As Boolean = False
        Try
            ' A cleared quote passes _quoteHTML as Nothing, while a Nothing text becomes
            ' String.Empty.
            QuoteManager.AddQuoteToQW(_quoteHTML, _folderPath, _filePath, If(_textString, String.Empty))
            ' This is reached only if AddQuoteToQW returned without throwing.
            imported = True
        Catch ex As ParseError
            ShowQuoteError(ex)
        Catch ex As InformationError
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As SimpleError
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch ex As Exception
            ShowQuoteError(ex)
        Finally
            ' This runs on success and on every caught error alike. When no Loading window is
            ' open, CloseLoadingWindow does nothing.
            CloseLoadingWindow()
        End Try
        ' The form closes only after a successful import and only when the close-after-import
        ' option is checked.
        If imported AndAlso chkCloseAfterImport.Checked Then
            Me.Close()
        End If
    End Sub

    Private Sub ShowQuoteError(ByVal ex As Exception)
        ' The dialog is given the quote text and the stack trace, and Using disposes it once the
        ' modal dialog closes.
        Using dialog As New quoteError With {.QuoteText = _quoteHTML, .ErrorMessage = ex.Message, .StackTrace = ex.StackTrace}
            dialog.txtError.Text = ex.Message
            dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub cmdDownloadQuote_Click(sender As Object, e As EventArgs) Handles cmdDownloadQuote.Click
        lblDownloadingQuote.Visible = True
        ' Refresh paints the label right away, because the request below blocks the UI thread
        ' until it finishes.
        lblDownloadingQuote.Refresh()
        Try
            Dim html As String = QuoteManager.ContentServerRequest_HPQuote(txtHPEmail.Text, txtHPQuote.Text)
            ' The email is saved only after a download succeeds.
            My.Settings.HPEmail = txtHPEmail.Text
            My.Settings.Save()
            SetQuote(html, String.Empty, Nothing)
        Catch ex As Exception
            ' Any failure leaves the current quote as it was.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            lblDownloadingQuote.Visible = False
        End Try
    End Sub

    Private Sub btnFetchXML_Click(sender As Object, e As EventArgs) Handles btnFetchXML.Click
        Try
            ' _xmlDoc is assigned only after Parse succeeds, so malformed XML or a failed request
            ' leaves the previous document and text in place.
            _xmlDoc = XDocument.Parse(QuoteManager.ContentServerRequest_DellXML(txtGUID.Text))
            txtXML.Text = _xmlDoc.ToString()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product's web page; where no browser can be started, the message names it.
    ''' </summary>
    Private Sub picQW_Click(sender As Object, e As EventArgs) Handles picQW.Click
        Dim address As String = "http://" & linkQuoteWerks.Text
        Try
            Process.Start(address)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ": " & address, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
