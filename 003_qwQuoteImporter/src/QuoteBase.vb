' Imports parsed quote groups into the running QuoteWerks application through its automation
' object. Subclasses supply Start and AddAccessoriesToQuote, and the shared helpers pull part
' numbers out of "(x-y)" or "[x]" tokens and strip them from descriptions. Every QuoteWerks call
' goes through the cached QuoteWerksObject, and the Site.ini properties read from its installation
' folder once and then cache the result. AddGroupAsLineItemToQuote writes each group as one line
' item whose memo gathers the member descriptions. AddGroupToQuote instead builds a subtotal, a
' price line and one line per member in the item buffers, then pastes them. Both need an open
' document and read their options from frmMain controls.
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Web
Imports qwQuoteImporter.QuoteManager


Public MustInherit Class QuoteBase
    Implements IStart
    '=======================================================================
    '==    Constructor
    '=======================================================================
#Region "Constructor"

    Public Sub New()

    End Sub
#End Region
	'=======================================================================
	'==    Start Quote Import
	'=======================================================================
#Region "New Quote Start"
	''' <summary>
	''' All Imports Start Here
	''' </summary>
	''' <param name="dq">QuoteWerksQuoteImporterObject.GroupClass</param>
	Public MustOverride Sub Start(ByVal dq As QuoteWerksQuoteImporterObject.GroupClass) Implements IStart.Start
	Public MustOverride Sub AddAccessoriesToQuote(ByVal dq As QuoteWerksQuoteImporterObject.GroupClass)
#End Region

#Region "Public Functions"

	''' <summary>
	''' Removes the first "(word-word)" token, parentheses included, then trims. The pattern has no
	''' capture group, so Groups.Count - 1 is group 0, the whole match. Example: "Laptop (ABC-123)"
	''' gives "Laptop". Replace drops every copy of that token text, not just the first. Null or
	''' empty input returns an empty string.
	''' </summary>
	Public Shared Function DellDescription(ByVal field As String) As String
		If String.IsNullOrEmpty(field) Then Return String.Empty
		Dim regexMatch As Match = Regex.Match(field, "\(\w+-\w+\)")
		If regexMatch.Success Then
			field = field.Replace(regexMatch.Groups(regexMatch.Groups.Count - 1).Value, "").Trim()
		End If
		Return field
	End Function

	''' <summary>
	''' Returns the text inside the first "(word-word)" token, taken from the single capture group.
	''' Example: "Laptop (ABC-123)" gives "ABC-123". Input without such a token returns an empty
	''' string, which callers treat as "no part found".
	''' </summary>
	Public Shared Function DellPartNumber(ByVal field As String) As String
		If String.IsNullOrEmpty(field) Then Return String.Empty
		Dim value As String = String.Empty
		Dim regexMatch As Match = Regex.Match(field, "\((\w+-\w+)\)")
		If regexMatch.Success Then
			value = regexMatch.Groups(regexMatch.Groups.Count - 1).Value.Trim()
		End If
		Return value
	End Function

	''' <summary>
	''' The lookarounds return the non-whitespace run after a "[" that ends just before a "]".
	''' Because \S+ is greedy, "[A-1][B-2]" first yields "A-1][B-2"; the cut at the first "]" below
	''' reduces it to "A-1". Without a bracket token the result is empty.
	''' </summary>
	Public Shared Function DellPartNumberBracket(ByVal field As String) As String
		If String.IsNullOrEmpty(field) Then Return String.Empty
		Dim value As String = String.Empty
		Dim regexMatch As Match = Regex.Match(field, "(?<=\[)\S+(?=\])")
		If regexMatch.Success Then
			value = regexMatch.Groups(0).Value.Trim()
		End If
		If value.Contains("]") Then
			Dim index As Integer = value.IndexOf("]")
			value = value.Remove(index)
		End If
		Return value
	End Function

#End Region

#Region "QuoteWerks Properties"
	''' <summary>
	''' Shared by every instance, so the running application is located once per process and reused
	''' by all importers.
	''' </summary>
	Private Shared _qwObject As Object
	''' <summary>
	''' Get the QuoteWerks Application Object
	''' </summary>
	''' <value>Object</value>
	''' <returns>QuoteWerks Quote Object</returns>
	''' <remarks>On Nothing: The Quote Has NOT Been Found</remarks>
	Public Shared ReadOnly Property QuoteWerksObject() As Object
		Get

			' GetObject with no path attaches to an already running instance rather than starting
			' one. Any failure, including the Nothing check's own throw, ends in the catch and
			' surfaces as a new InformationError with the same message.
			Try
				If _qwObject Is Nothing Then
					_qwObject = GetObject(, "QuoteWerks.Application")
					If _qwObject Is Nothing Then
                        Throw New InformationError("QuoteWerks must be running to use the QuoteImporter")
					End If
				End If

				Return _qwObject
			Catch ex As Exception
                Throw New InformationError("QuoteWerks must be running to use the QuoteImporter")
			End Try

		End Get
	End Property

	''' <summary>
	''' Picks one side of a dotted version string. Example: "4.7" gives 4 on the left and 7 on the
	''' right. A string without a dot returns the whole number for both sides, so "5" gives 5 and 5.
	''' Empty or non-numeric undotted input gives 0.
	''' </summary>
	Private Function ReturnVersionNumber(ByVal ver As String, ByVal returnLeftSide As Boolean) As Integer
		If String.IsNullOrEmpty(ver) Then Return 0
		If Not ver.Contains(".") Then
			If Not IsNumeric(ver) Then
				Return 0
			Else
				Return Convert.ToInt16(ver)
			End If
		End If
		Dim val As String = (If(returnLeftSide, ver.Split("."c)(0), ver.Split("."c)(1)))
		If String.IsNullOrEmpty(val) Then
			Return 0
		Else
			Return Convert.ToInt16(val)
		End If

	End Function

	Public Function QWVersionCheckForImages() As Boolean
		Dim majorVersion As String = QuoteWerksObject.VersionMajor.ToString()
		Dim minorVersion As String = QuoteWerksObject.VersionMinor.ToString()

		Dim majorLeft As Integer = ReturnVersionNumber(majorVersion, True)
		Dim majorRight As Integer = ReturnVersionNumber(majorVersion, False)
		Dim minorLeft As Integer = ReturnVersionNumber(minorVersion, True)
		Dim minorRight As Integer = ReturnVersionNumber(minorVersion, False)

		Dim installedVersion As Version = New Version(majorLeft, majorRight, minorLeft, minorRight)
		Dim requiredVersion As Version = New Version("4.7.1.2")

		If installedVersion.CompareTo(requiredVersion) <> -1 Then Return True

		Return False
	End Function
	

	''' <summary>
	''' Get The Version Of QuoteWerks
	''' </summary>
	''' <value>String</value>
	''' <returns>Quotewerks Version</returns>
	Private Shared _qwVersion As String = ""
	''' <summary>
	''' Reads System/Version from Site.ini in the QuoteWerks folder. A missing file stores "0",
	''' which is non-empty, so the file is checked only once per process.
	''' </summary>
	Public Shared ReadOnly Property QWVersion() As String
		Get
			If String.IsNullOrEmpty(_qwVersion) Then
				Dim iniFile As String = Path.Combine(QuoteWerksObject.InstallationPath, "Site.ini")
				If File.Exists(iniFile) Then
					_qwVersion = INIManager.GetKeyValueorDefault("System", "Version", "0", iniFile)
				Else
					_qwVersion = "0"
				End If
			End If

			Return _qwVersion
		End Get
	End Property

	''' <summary>
	''' Get The Build Version Of QuoteWerks
	''' </summary>
	''' <value>String</value>
	''' <returns>Quotewerks Build Version</returns>
	Private Shared _qwBuild As String = ""
	''' <summary>
	''' Reads System/Build from Site.ini under the same caching rule as QWVersion, with "0" when the
	''' file or key is missing.
	''' </summary>
	Public Shared ReadOnly Property QWBuild() As String
		Get
			If String.IsNullOrEmpty(_qwBuild) Then
				Dim iniFile As String = Path.Combine(QuoteWerksObject.InstallationPath, "Site.ini")
				If File.Exists(iniFile) Then
					_qwBuild = INIManager.GetKeyValueorDefault("System", "Build", "0", iniFile)
				Else
					_qwBuild = "0"
				End If
			End If

			Return _qwBuild
		End Get
	End Property

	''' <summary>
	''' Get QW Product Key
	''' </summary>
	''' <value>String</value>
	''' <returns>UpdateKey</returns>
	Private Shared _updateKey As String = ""
	''' <summary>
	''' Reads System/UpdateKey from Site.ini, cached after the first read, with "0" when the file or
	''' key is missing.
	''' </summary>
	Public Shared ReadOnly Property UpdateKey() As String
		Get
			If String.IsNullOrEmpty(_updateKey) Then

				Dim iniFile As String = Path.Combine(QuoteWerksObject.InstallationPath, "Site.ini")
				If File.Exists(iniFile) Then
					_updateKey = INIManager.GetKeyValueorDefault("System", "UpdateKey", "0", iniFile)
				Else
					_updateKey = "0"
				End If
			End If
			Return _updateKey
		End Get
	End Property

	''' <summary>
	''' Per-instance cache, unlike the shared version fields. The default "Y" is used when Site.ini
	''' or its DefaultTaxCode key is missing.
	''' </summary>
	Private _defaultTaxCode As String = ""
	Public ReadOnly Property GetDefaultTaxCode() As String
		Get
			If String.IsNullOrEmpty(_defaultTaxCode) Then
				Dim iniFile As String = Path.Combine(QuoteWerksObject.InstallationPath, "Site.ini")
				If File.Exists(iniFile) Then
					_defaultTaxCode = INIManager.GetKeyValueorDefault("System", "DefaultTaxCode", "Y", iniFile)
				Else
					_defaultTaxCode = "Y"
				End If
			End If
			Return _defaultTaxCode

		End Get

	End Property

#End Region

#Region "New Quote Creation"

	''' <summary>
	''' Adds one line item per group. The first item supplies the part numbers, and all items'
	''' descriptions are joined into a memo field. An optional picture is downloaded into
	''' QuoteWerks' Images folder.
	''' </summary>
	Public Overridable Sub AddGroupAsLineItemToQuote(ByVal dq As QuoteWerksQuoteImporterObject.GroupClass)
		Dim docNum As Integer = QuoteWerksObject.DocFunctions.GetActiveDocumentIndex
		' An index of -1 means QuoteWerks has no open document to add lines to.
		If docNum = -1 Then Throw New InformationError("There are no documents currently open in QuoteWerks.")
		Dim allowImage As Boolean = True
		' The version check runs only when some accessory or group carries a picture. allowImage
		' turns False, and the notice is shown, only when the version is too low and the user
		' asked for pictures.
		If dq.Accessories.Where(Function(x) Not String.IsNullOrEmpty(x.Picture)).Select(Function(x) x.Picture).Count + dq.Groups.Where(Function(x) Not String.IsNullOrEmpty(x.GroupPicture)).Select(Function(x) x.GroupPicture).Count > 0 Then
			If Not QWVersionCheckForImages() Then
				If frmMain.chkDellIncludePictures.Checked Then
					allowImage = False
					MessageBox.Show("QuoteWerks v4.7 build 1.02 and higher enables you to import the pictures from your quote into a QuoteWerks lineitem.", "Did you know?", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			End If
		End If
		' Display the loading form while we add everything.
		frmMain.LoadingWindow("")
		For Each grp As QuoteWerksQuoteImporterObject.Group In dq.Groups
			Dim name As String = grp.GroupDescription
			name = QuoteManager.RemoveBadChars(name)
			' When the first item is marked "Base Unit", its description, minus any part token,
			' replaces the group description as the line's name.
			If grp.GroupItems.Count > 0 AndAlso Not String.IsNullOrEmpty(grp.GroupItems(0).Identifier) AndAlso grp.GroupItems(0).Identifier.Contains("Base Unit") Then
				name = DellDescription(QuoteManager.RemoveBadChars(grp.GroupItems(0).Description).Trim())
			End If
			If frmMain.ChkRemoveDellPartFromDescription.Checked Then
				name = DellDescription(name)
			End If
			If String.IsNullOrEmpty(name) Then
				name = "Computer System"
			End If
			Dim price As String = "0"
			If Not String.IsNullOrEmpty(grp.SystemPrice) Then
				price = grp.SystemPrice
			End If


			'AddLineItemToDocument(Quantity, Description, [Unit Price, [Unit Cost, [Unit Price]]], Manufacturer, Manufacturer Part Number, Vendor, Vendor Part Number, Match Category, Honor Price Modifier, [Line Attributes, [Line Type]])
			Dim MLINumber As Integer = QuoteWerksObject.ItemFunctions.AddLineItemToDocument(grp.GroupQuantity, name, price, price, price, "", "", "", "", True, 1, 0)
			Dim itemDescriptions As String = String.Empty
			' The group's own quote number wins; the whole document's number is the fallback.
			Dim quoteNumber As String = (If(String.IsNullOrEmpty(grp.QuoteNumber), dq.QuoteNumber, grp.QuoteNumber))
			quoteNumber = RemoveBadChars(quoteNumber)

			' The picture field is cleared first, so the line has none unless the download below
			' succeeds.
			QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, "PictureFile", "")
			If Not String.IsNullOrEmpty(grp.GroupPicture) AndAlso Not String.IsNullOrEmpty(quoteNumber) Then
				If allowImage Then
					If frmMain.chkDellIncludePictures.Checked Then
						Dim imageDir As String = Path.Combine(QuoteWerksObject.InstallationPath, "Images")
						Dim filename As String = grp.GroupPicture.Substring(grp.GroupPicture.LastIndexOf("/") + 1)
						' The file name is the URL text after its last "/", prefixed with the
						' quote number minus slashes. Example: quote "Q1/2" and ".../img.jpg" give
						' "Q12-img.jpg".
						Dim picturefilename As String = quoteNumber.Replace("/", "") & "-" & filename
						If Directory.Exists(imageDir) Then
							Try
								' The download runs only if the resolved path lies inside the
								' Images folder and is not the folder itself. Example: a name such
								' as "..\x.jpg" resolves outside it, so nothing is written.
								Dim baseDir As String = Path.GetFullPath(imageDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
								Dim picturePath As String = Path.GetFullPath(Path.Combine(imageDir, picturefilename))
								If picturePath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) AndAlso picturePath.Length > baseDir.Length Then
									Using client As New WebClient
										client.DownloadFile(grp.GroupPicture, picturePath)
									End Using
									QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, "PictureFile", picturePath)
									QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, "LineAttributes", 64) 'Sets MLI to show only the picture
								End If
							Catch ex As Exception

							End Try
						End If
					End If
				End If
			End If

			' The target field name comes from the user's choice in cboDellQuoteNumber rather than
			' a fixed field.
			If frmMain.chkDellQuoteNumber.Checked AndAlso Not String.IsNullOrEmpty(frmMain.cboDellQuoteNumber.Text) AndAlso Not String.IsNullOrEmpty(quoteNumber) Then
				QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, frmMain.cboDellQuoteNumber.Text, quoteNumber)
			End If

			' Part numbers come only from the first item. Bracketed part numbers are reduced to
			' their inner text; otherwise the value is used as is.
			If grp.GroupItems.Count > 0 Then

				Dim vendorNum As String = (If(Not String.IsNullOrEmpty(grp.GroupItems(0).PartNumber), grp.GroupItems(0).PartNumber, ""))
				Dim description As String = RemoveBadChars(grp.GroupItems(0).Description)


				Dim vendorPart As String = String.Empty
				If frmMain.chkPartInVendor.Checked Then
					If Not String.IsNullOrEmpty(vendorNum) Then
						vendorPart = (If(vendorNum.Contains("["), DellPartNumberBracket(vendorNum), vendorNum))
					Else
						' With no part number, the vendor part falls back to the group's catalog
						' number.
						vendorPart = (If(Not String.IsNullOrEmpty(grp.CatalogNumber), grp.CatalogNumber, ""))
					End If
				End If

				Dim manufacturerPart As String = String.Empty
				If frmMain.chkPartInManufacturer.Checked Then
					If Not String.IsNullOrEmpty(vendorNum) Then
						manufacturerPart = (If(vendorNum.Contains("["), DellPartNumberBracket(vendorNum), vendorNum))
					Else
						' The manufacturer part tries a "(x-y)" token in the first item's
						' description before falling back to the catalog number.
						manufacturerPart = DellPartNumber(description)
						If String.IsNullOrEmpty(manufacturerPart) AndAlso Not String.IsNullOrEmpty(grp.CatalogNumber) Then
							manufacturerPart = grp.CatalogNumber
						End If
					End If
				End If
				' Line breaks become spaces so both part fields stay on one line.
				manufacturerPart = manufacturerPart.Replace(vbCrLf, " ")
				vendorPart = vendorPart.Replace(vbCrLf, " ")

				QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, "ManufacturerPartNumber", manufacturerPart)
				QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, "VendorPartNumber", vendorPart)

			End If
			QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, "Vendor", frmMain.txtVendor.Text)

			' All items share the one line. Their text is gathered into itemDescriptions, one row per
			' item. The identifier is written to the same field on every pass, so only the last
			' item's identifier remains, and it is written even when that item's description is
			' empty.
			For Each item As QuoteWerksQuoteImporterObject.GroupItems In grp.GroupItems
				Dim tempdesc As String = RemoveBadChars(item.Description)
				tempdesc = If(frmMain.ChkRemoveDellPartFromDescription.Checked, DellDescription(tempdesc), tempdesc)
				tempdesc = HttpUtility.HtmlDecode(tempdesc)
				Dim identifier As String = item.Identifier
				identifier = RemoveBadChars(identifier).Trim()
				If Not String.IsNullOrEmpty(tempdesc.Trim()) Then
					If frmMain.chkIdentifierToDescription.Checked AndAlso Not String.IsNullOrEmpty(identifier) Then
						If Not identifier.EndsWith(":") Then identifier &= ":"
						tempdesc = identifier & " " & tempdesc
					End If

					Dim qty As String = ""
					Dim quant As Integer = 1
					If Not String.IsNullOrEmpty(item.Quantity) Then quant = item.Quantity
					' The quantity prefix appears only above 1. Example: quantity "3" gives "3 -
					' description"; an empty or "1" quantity gives no prefix.
					If quant > 1 Then qty = item.Quantity

					If Not String.IsNullOrEmpty(qty) Then
						itemDescriptions &= qty & " - " & tempdesc.Replace(vbCrLf, " ") & vbCrLf
					Else
						itemDescriptions &= tempdesc.Replace(vbCrLf, " ") & vbCrLf
					End If
				End If

				If frmMain.chkItemIdentifierinQWField.Checked Then
					QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, frmMain.cboIdentifier.Text, identifier)
				End If

			Next

			' If the chosen memo field is Description, the item rows are appended after the
			' existing line description and a newline. Any other field is overwritten with the
			' rows alone.
			If frmMain.chkPlaceDescriptiveText.Checked Then
				If frmMain.radCustomMemo.Text = "Description" Then
					Dim tempdesctext As String = QuoteWerksObject.ItemFunctions.LineItemGetValue(MLINumber, "Description")
					If Not String.IsNullOrEmpty(tempdesctext) Then tempdesctext &= vbNewLine
					QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, frmMain.radCustomMemo.Text, tempdesctext & itemDescriptions)
				Else
					QuoteWerksObject.ItemFunctions.LineItemSetValue(MLINumber, frmMain.radCustomMemo.Text, itemDescriptions)
				End If
			End If


		Next

	End Sub

	''' <summary>
	''' Builds each group's lines one at a time in the single-line buffer, copying each into the
	''' multi-line buffer, then pastes the whole group at the end. The order is a subtotal line, a
	''' price line, then one line per member with a description.
	''' </summary>
	Public Overridable Sub AddGroupToQuote(ByVal dq As QuoteWerksQuoteImporterObject.GroupClass)
		Dim docNum As Integer = QuoteWerksObject.DocFunctions.GetActiveDocumentIndex
		If docNum = -1 Then Throw New InformationError("There are no documents currently open in QuoteWerks.")
		' Display the loading form while we add everything.
		frmMain.LoadingWindow("")
		For Each grp As QuoteWerksQuoteImporterObject.Group In dq.Groups
			Dim oItemData As Object = QuoteWerksObject.ItemFunctions
			' Both buffers are cleared so lines from the previous group are not pasted again.
			Call oItemData.MLIBufferClear
			Call oItemData.SLIBufferClear
			' This QtyBase stays in the buffer for the subtotal line built below.
			Call oItemData.SLIBufferSetValue("QtyBase", grp.GroupQuantity)
			Dim name As String = grp.GroupDescription
			name = QuoteManager.RemoveBadChars(name)
			If grp.GroupItems.Count > 0 Then
				If Not String.IsNullOrEmpty(grp.GroupItems(0).Identifier) AndAlso grp.GroupItems(0).Identifier.Contains("Base Unit") Then
					name = DellDescription(QuoteManager.RemoveBadChars(grp.GroupItems(0).Description).Trim())
				ElseIf dq.ColorQuote Then
					If Not String.IsNullOrEmpty(grp.GroupItems(0).Description) Then
						name = DellDescription(QuoteManager.RemoveBadChars(grp.GroupItems(0).Description).Trim())
					End If
				End If
			End If
			If frmMain.ChkRemoveDellPartFromDescription.Checked Then
				name = DellDescription(name)
			End If
			If String.IsNullOrEmpty(name) Then
				name = "Computer System"
			End If
			Call oItemData.SLIBufferSetValue("Description", name)


			Dim quoteNumber As String = (If(String.IsNullOrEmpty(grp.QuoteNumber), dq.QuoteNumber, grp.QuoteNumber))
			quoteNumber = QuoteManager.RemoveBadChars(quoteNumber)

			'This will set a new line item for the group price
			Call oItemData.SLIBufferSetValue("LineType", LineType.Subtotal)
			Call oItemData.SLIBufferSetValue("PriceModifier", "")
			Call oItemData.SLIBufferCopyToMLIBuffer
			' The second line holds the group total as both unit cost and unit price, with
			' quantity 1 and attributes 12.
			Call oItemData.SLIBufferClear
			Call oItemData.SLIBufferSetValue("QtyBase", "1")
			Call oItemData.SLIBufferSetValue("Description", "Unit Price of Group ***Does Not Print***")
			Call oItemData.SLIBufferSetValue("UnitCost", grp.GroupTotal)
			Call oItemData.SLIBufferSetValue("UnitPrice", grp.GroupTotal)
			Call oItemData.SLIBufferSetValue("PriceModifier", "")
			Call oItemData.SLIBufferSetValue("Manufacturer", "")
			Call oItemData.SLIBufferSetValue("ManufacturerPartNumber", "")
			Call oItemData.SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
			Call oItemData.SLIBufferSetValue("LineType", LineType.Item)
			Call oItemData.SLIBufferSetValue("LineAttributes", 12)
			Call oItemData.SLIBufferCopyToMLIBuffer

			' counter lets the group catalog number replace a description-derived part only on the
			' first item, and only when that item has no PartNumber. It advances for every item,
			' including ones skipped for a blank description.
			Dim counter As Integer = 0
			For Each item As QuoteWerksQuoteImporterObject.GroupItems In grp.GroupItems
				' first get the vendor number for this line.
				Dim vendorPart As String = String.Empty
				If frmMain.chkPartInVendor.Checked Then
					If Not String.IsNullOrEmpty(item.PartNumber) Then
						vendorPart = (If(item.PartNumber.Contains("["), DellPartNumberBracket(item.PartNumber), item.PartNumber))
					Else
						vendorPart = DellPartNumber(item.Description)
						If Not String.IsNullOrEmpty(grp.CatalogNumber) AndAlso counter = 0 Then
							vendorPart = grp.CatalogNumber
						End If
					End If
				End If
				' then look for a separate manufacturer part in another format in the description to set the
				' manufacturer part field. This is a little crude but until we get a better approach we'll try this.
				Dim manufacturerPart As String = String.Empty
				If frmMain.chkPartInManufacturer.Checked Then
					If Not String.IsNullOrEmpty(item.PartNumber) Then
						manufacturerPart = (If(item.PartNumber.Contains("["), DellPartNumberBracket(item.PartNumber), item.PartNumber))
					Else
						manufacturerPart = DellPartNumber(item.Description)
						If Not String.IsNullOrEmpty(grp.CatalogNumber) AndAlso counter = 0 Then
							manufacturerPart = grp.CatalogNumber
						End If
					End If
				End If

				counter += 1
				Dim desc As String = RemoveBadChars(item.Description).Replace(vbCrLf, " ")
				desc = HttpUtility.HtmlDecode(desc)
				' Part tokens are stripped from member descriptions only for black-and-white
				' quotes with the option on. AddGroupAsLineItemToQuote strips them whatever the
				' quote type.
				Dim tempdesc As String = If(frmMain.ChkRemoveDellPartFromDescription.Checked AndAlso dq.BlackWhiteQuote, DellDescription(desc), desc)
				Dim identifier As String = item.Identifier
				identifier = RemoveBadChars(identifier).Trim()
				' Items whose description is blank add no line at all.
				If Not String.IsNullOrEmpty(tempdesc.Trim()) Then
					Call oItemData.SLIBufferClear

					Dim quant As Integer = 1
					If Not String.IsNullOrEmpty(item.Quantity) Then quant = item.Quantity
					' QtyBase is the per-unit count and QtyGroupMultiplier the group count.
					' Example: item quantity 2 in a group of 3 gives base 2 and multiplier 3.
					Call oItemData.SLIBufferSetValue("QtyBase", quant)

					Dim groupQ As Integer = grp.GroupQuantity
					Call oItemData.SLIBufferSetValue("QtyGroupMultiplier", groupQ)

					If frmMain.chkIdentifierToDescription.Checked AndAlso Not String.IsNullOrEmpty(identifier) Then
						If Not identifier.EndsWith(":") Then identifier &= ":"
						tempdesc = identifier & " " & tempdesc
					End If

					If frmMain.chkItemIdentifierinQWField.Checked Then
						If Not String.IsNullOrEmpty(identifier) Then
							' The colon added for the description above is removed again for the
							' field value.
							identifier = identifier.Replace(":", "")
							Call oItemData.SLIBufferSetValue(frmMain.cboIdentifier.Text, identifier)
						End If
					End If

					If frmMain.chkDellQuoteNumber.Checked AndAlso Not String.IsNullOrEmpty(frmMain.cboDellQuoteNumber.Text) AndAlso Not String.IsNullOrEmpty(quoteNumber) Then
							Call oItemData.SLIBufferSetValue(frmMain.cboDellQuoteNumber.Text, quoteNumber)
					End If


					
					manufacturerPart = manufacturerPart.Replace(vbCrLf, " ")
					vendorPart = vendorPart.Replace(vbCrLf, " ")

					Call oItemData.SLIBufferSetValue("Vendor", frmMain.txtVendor.Text)
					Call oItemData.SLIBufferSetValue("Description", tempdesc)
					' UnitCost is 0 and UnitPrice is left unset after the buffer clear, so the
					' group's price sits on the separate price line.
					Call oItemData.SLIBufferSetValue("UnitCost", "0")
					Call oItemData.SLIBufferSetValue("PriceModifier", "")
					Call oItemData.SLIBufferSetValue("Manufacturer", "")
					Call oItemData.SLIBufferSetValue("ManufacturerPartNumber", manufacturerPart)
					Call oItemData.SLIBufferSetValue("VendorPartNumber", vendorPart)
					Call oItemData.SLIBufferSetValue("TaxCode", GetDefaultTaxCode)
					' The member line type is Heading when the comment-line option is on,
					' otherwise Item.
					If frmMain.chkMakeGroupMembersCommentLines.Checked Then
						Call oItemData.SLIBufferSetValue("LineType", LineType.Heading)
					Else : Call oItemData.SLIBufferSetValue("LineType", LineType.Item)
					End If
					' AllowPriceAndDesc is used when members should print; otherwise they get the
					' same attributes, 12, as the price line.
					If frmMain.chkPrintGroupMembers.Checked Then
						Call oItemData.SLIBufferSetValue("LineAttributes", lineAttributes.AllowPriceAndDesc)
					Else : Call oItemData.SLIBufferSetValue("LineAttributes", 12)
					End If
					Call oItemData.SLIBufferCopyToMLIBuffer
				End If
			Next
			' One paste per group appends all lines buffered for it, and the reference is then
			' dropped before the next group fetches it again.
			Call oItemData.MLIBufferAppendPaste
			oItemData = Nothing
		Next
	End Sub


#End Region


End Class
