' Sends quote files to the Content Server as XML POST requests and turns its XML replies into
' importer objects. AddQuoteToQW is the entry point. HTML is first cleaned by CleanHTMLFile and
' RemoveBadChars, while the marker text "excel document" makes the request methods read the file
' at filePath and send it base64-encoded instead. ContentServerRequest posts the import request
' and deserializes the reply into a GroupClass; when QuoteVersion yields no handler, it calls
' ContentServerRequest_FileType to learn the quote type and base name, then picks a QuoteBase
' subclass and starts it. Each reply is checked the same way: a non-empty ErrorDesc element is
' raised as a ParseError.
Imports QuoteWerksQuoteImporterObject
Imports System.Net
Imports System.IO
Imports System.Xml.Linq
Imports TidyNet
Imports Microsoft.Win32
Imports System.Text
Imports System.Web
Imports System.Text.RegularExpressions
Imports System.Linq
Imports Krypton.Toolkit

Public Class QuoteManager
    ''' <summary>
    ''' Removes ASCII control characters and DEL but keeps tab, line feed and carriage return (0x09,
    ''' 0x0A and 0x0D fall outside the ranges), since XML 1.0 does not allow the removed characters
    ''' in element text.
    ''' </summary>
    Private Shared Function ReplaceHexadecimalSymbols(ByVal txt As String) As String
        Dim r = "[\x00-\x08\x0B\x0C\x0E-\x1F\x7F]"
        Return Regex.Replace(txt, r, "", RegexOptions.Compiled)
    End Function
    ''' <summary>
    ''' Asks the Content Server which quote type a file is. Null or empty input returns Nothing
    ''' without any request. Otherwise it returns the QT value named by the reply's QuoteVersion and
    ''' passes QuoteBase back through the ByRef quoteBase.
    ''' </summary>
    Public Shared Function ContentServerRequest_FileType(ByVal htmlContents As String, ByVal showLoadingWindow As Boolean, ByRef quoteBase As String, ByVal filePath As String) As QuoteWerksQuoteImporterObject.GroupClass.QT
        If (String.IsNullOrEmpty(htmlContents)) Then
            Return Nothing
        End If
        If showLoadingWindow Then
            frmMain.LoadingWindow("Determining quote type through Content Server...")
        End If
        Dim responseText As String = String.Empty
        Dim request As WebRequest = Nothing
        Dim response As WebResponse = Nothing
        Dim document As XDocument
        Dim strError As String
        Try
            request = WebRequest.Create(My.Settings.ContentServerURL)
            request.Method = "POST"
            request.ContentType = "text/xml"
            Dim utf8 As New UTF8Encoding
            ' Every request in this class builds its access key with this same Utils.EncryptData
            ' call.
            Dim accessKey As String = Utils.EncryptData(Utils.webServiceTaxPassword, Utils.dataType.QuoteValet, Nothing)
            ' The literal "excel document" is a marker, not content: callers pass it in place of
            ' HTML so that the file at filePath is read from disk instead.
            Dim isExcel As Boolean = htmlContents = "excel document"
            If isExcel Then
                Using oFileStream As FileStream = New FileStream(filePath, FileMode.Open)
                    Using br = New BinaryReader(oFileStream)
                        ' The whole file is read into memory and base64-encoded; Convert.ToInt32
                        ' throws OverflowException for files of 2 GB or more.
                        htmlContents = Convert.ToBase64String(br.ReadBytes(Convert.ToInt32(oFileStream.Length)))
                    End Using
                End Using
            End If
            ' Control characters are stripped before HtmlEncode. Base64 text contains none of them
            ' and no HTML-special characters, so it passes through both steps unchanged.
            htmlContents = ReplaceHexadecimalSymbols(htmlContents)
            htmlContents = System.Web.HttpUtility.HtmlEncode(htmlContents)
            ' XElement escapes embedded values once more, so HTML text is escaped twice on the
            ' wire: "<td>" becomes "&lt;td&gt;" after HtmlEncode and "&amp;lt;td&amp;gt;" after
            ' serialization.
            Dim requestElement As XElement = <QuoteFileTypeRequest>
                                                 <RequestVersion>1.0</RequestVersion>
                                                 <AccessKey><%= accessKey %></AccessKey>
                                                 <UserName></UserName>
                                                 <Password></Password>
                                                 <File><%= htmlContents %></File>
                                                 <IsExcel><%= isExcel.toUniversalBool() %></IsExcel>
                                             </QuoteFileTypeRequest>
            Dim xmlString As String = requestElement.ToString()
            Dim bytes As Byte() = utf8.GetBytes(xmlString)
            ' ContentLength must be set before GetRequestStream and counts UTF-8 bytes, not
            ' characters, because non-ASCII characters take several bytes.
            request.ContentLength = bytes.Length
            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
                requestStream.Close()
            End Using
            response = request.GetResponse()
            Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                responseText = reader.ReadToEnd()
            End Using
        Catch caught As Exception
            Throw caught
        Finally
            If (response IsNot Nothing) Then
                response.GetResponseStream().Close()
            End If
            ' Runs whether the request succeeded or threw. It closes at most one open Loading form
            ' and then also calls frmMain.CloseLoadingWindow.
            For Each openForm As KryptonForm In Application.OpenForms
                If TypeOf openForm Is Loading Then
                    openForm.Close()
                    Exit For
                End If
            Next
            frmMain.CloseLoadingWindow()
        End Try
        ' The reply's markup may arrive entity-escaped; these replacements restore tags before
        ' parsing, so "&lt;ErrorDesc&gt;" becomes "<ErrorDesc>".
        responseText = responseText.Replace("&lt;", "<")
        responseText = responseText.Replace("&gt;", ">")
        responseText = responseText.Replace("&quot;", Chr(34))
        ' Everything from the first "<!" onward is cut, so a trailing comment, CDATA or DOCTYPE
        ' block never reaches the parser. If the reply starts with "<!", the text becomes empty
        ' and parsing ends in ParseError.
        If responseText.Contains("<!") Then
            Dim startIndex As Integer = responseText.IndexOf("<!")
            responseText = responseText.Remove(startIndex)
        End If

        Try
            document = XDocument.Parse(responseText)
        Catch ex As Exception
            Throw New ParseError("Unable to parse xml input.")
        End Try
        ' The descendant axis finds ErrorDesc at any depth. Value gives the first match's text, or
        ' Nothing when there is none, so a missing ErrorDesc counts as success.
        strError = document...<ErrorDesc>.Value
        If (Not String.IsNullOrEmpty(strError)) Then
            Throw New ParseError(HttpUtility.HtmlDecode(strError))
        End If
        responseText = HttpUtility.HtmlDecode(responseText)
        Dim result As QuoteWerksQuoteImporterObject.GroupClass.QT = QuoteManager.ConvertStringToEnum(document...<QuoteVersion>.Value)
        ' Set to Nothing when the reply has no QuoteBase element.
        quoteBase = document...<QuoteBase>.Value
        Return result
    End Function
    ''' <summary>
    ''' Enum.Parse accepts a QT member name or a number. It throws ArgumentNullException when the
    ''' reply lacked QuoteVersion and ArgumentException for any other unknown text.
    ''' </summary>
    Private Shared Function ConvertStringToEnum(status As String) As QuoteWerksQuoteImporterObject.GroupClass.QT
        Return CType([Enum].Parse(GetType(QuoteWerksQuoteImporterObject.GroupClass.QT), status), QuoteWerksQuoteImporterObject.GroupClass.QT)

    End Function
    ''' <summary>
    ''' Sends the full import request (HTML, its plain text, the Excel flag and the QuoteBase
    ''' version, build and update key), deserializes the reply into a GroupClass and runs the chosen
    ''' QuoteBase handler on it. It raises ParseError for an unparseable reply, a server error, an
    ''' undetermined quote kind or an unread quote number.
    ''' </summary>
    Private Shared Sub ContentServerRequest(ByVal htmlContents As String, ByVal folderPath As String, ByVal filePath As String, ByVal textString As String)
        frmMain.LoadingWindow("Processing quote through Content Server...")
        Dim responseText As String = String.Empty
        Dim request As WebRequest = Nothing
        Dim response As WebResponse = Nothing
        ' Declared outside Try so the fallback below can restore the "excel document" marker after
        ' htmlContents has been replaced by base64.
        Dim isExcel As Boolean = False
        Try
            request = WebRequest.Create(My.Settings.ContentServerURL)
            request.Method = "POST"
            request.ContentType = "text/xml"
            Dim utf8 As New UTF8Encoding
            Dim accessKey As String = Utils.EncryptData(Utils.webServiceTaxPassword, Utils.dataType.QuoteValet, Nothing)
            isExcel = htmlContents = "excel document"
            If isExcel Then
                Using oFileStream As FileStream = New FileStream(filePath, FileMode.Open)
                    Using br = New BinaryReader(oFileStream)
                        htmlContents = Convert.ToBase64String(br.ReadBytes(Convert.ToInt32(oFileStream.Length)))
                    End Using
                End Using
            End If
            htmlContents = ReplaceHexadecimalSymbols(htmlContents)
            textString = ReplaceHexadecimalSymbols(textString)
            ' The encoded copy goes into its own variable, so htmlContents keeps the unescaped
            ' text that is later passed to QuoteVersion.
            Dim encodedContents As String = System.Web.HttpUtility.HtmlEncode(htmlContents)
            textString = System.Web.HttpUtility.HtmlEncode(textString)
            Dim requestElement As XElement = <QuoteImportRequest>
                                                 <RequestVersion>1.0</RequestVersion>
                                                 <AccessKey><%= accessKey %></AccessKey>
                                                 <UserName></UserName>
                                                 <Password></Password>
                                                 <File><%= encodedContents %></File>
                                                 <FileText><%= textString %></FileText>
                                                 <IsExcel><%= isExcel.toUniversalBool() %></IsExcel>
                                                 <Version><%= QuoteBase.QWVersion %></Version>
                                                 <Build><%= QuoteBase.QWBuild %></Build>
                                                 <UpdateKey><%= QuoteBase.UpdateKey %></UpdateKey>
                                             </QuoteImportRequest>
            Dim xmlString As String = requestElement.ToString()
            Dim bytes As Byte() = utf8.GetBytes(xmlString)
            request.ContentLength = bytes.Length
            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
                requestStream.Close()
            End Using
            response = request.GetResponse()
            Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                responseText = reader.ReadToEnd()
            End Using
        Catch caught As Exception
            Throw caught
        Finally
            If (response IsNot Nothing) Then
                response.GetResponseStream().Close()
            End If
            frmMain.CloseLoadingWindow()
        End Try
        responseText = responseText.Replace("&lt;", "<")
        responseText = responseText.Replace("&gt;", ">")
        responseText = responseText.Replace("&quot;", Chr(34))
        If responseText.Contains("<!") Then
            Dim startIndex As Integer = responseText.IndexOf("<!")
            responseText = responseText.Remove(startIndex)
        End If
        Dim document As XDocument
        Dim strError As String
        Try
            document = XDocument.Parse(responseText)
        Catch ex As Exception
            Throw New ParseError("Unable to parse xml input.")
        End Try

        strError = document...<ErrorDesc>.Value
        If (Not String.IsNullOrEmpty(strError)) Then
            Throw New ParseError(HttpUtility.HtmlDecode(strError))
        End If
        responseText = HttpUtility.HtmlDecode(responseText)

        ' The HTML-decoded reply is deserialized as a GroupClass; TryCast yields Nothing if the
        ' result is any other type.
        Dim qwqi = TryCast(SerializationUtils.DeSerializeAnObject(responseText, GetType(QuoteWerksQuoteImporterObject.GroupClass)), QuoteWerksQuoteImporterObject.GroupClass)
        ' FilePath is replaced only when the caller supplied one, whereas FolderPath is always
        ' taken from the caller.
        If Not String.IsNullOrEmpty(filePath) Then
            qwqi.FilePath = filePath
        End If
        qwqi.FolderPath = folderPath
        Dim quote As QuoteBase = Nothing
        ' An exception from QuoteVersion is swallowed and handled the same as finding no handler.
        Try
            quote = QuoteVersion(htmlContents, qwqi)
        Catch
        End Try
        ' Stays empty unless the file-type request below succeeds, and an empty value blocks the
        ' subclass choice that follows.
        Dim quoteBaseName = ""
        If quote Is Nothing Then
            Try
                ' ContentServerRequest_FileType reads the file only when it receives exactly the
                ' marker, and by this point htmlContents holds base64, so the marker is put back.
                If isExcel Then
                    htmlContents = "excel document"
                End If
                ' Passing False skips opening another loading window, although that method's
                ' Finally still closes any open one. Any failure is swallowed, leaving QuoteType
                ' as deserialized and quoteBaseName empty.
                qwqi.QuoteType = ContentServerRequest_FileType(htmlContents, False, quoteBaseName, filePath)
            Catch
            End Try
        End If
        ' A handler is created only when QuoteType is nonzero and the server named a base. An
        ' unlisted name leaves quote as Nothing, which leads to the error below.
        If qwqi.QuoteType <> 0 AndAlso Not String.IsNullOrEmpty(quoteBaseName) Then
            Select Case quoteBaseName
                Case "CiscoQTP"
                    quote = New CiscoQTP
                Case "CiscoCommerceWorkspace"
                    quote = New CiscoCommerceWorkspace
                Case "HPiQuote"
                    quote = New HPiQuote
                Case "CiscoNetFormX"
                    quote = New CiscoNetFormX
                Case "DellClass"
                    quote = New DellClass
            End Select
        End If
        If quote Is Nothing Then
            Throw New ParseError("Unable to determine Quote version.")
        End If
        ' Start receives the deserialized GroupClass with its file and folder paths already set.
        quote.Start(qwqi)
        ' This check runs after Start, so the quote has already been added when the error is
        ' raised. It applies only to QuoteType 1, when the quote-number option on frmMain is
        ' checked with a value, Start left QuoteNumber empty and IsDellPremier is False.
        If qwqi.QuoteType = 1 AndAlso frmMain.chkDellQuoteNumber.Checked AndAlso Not String.IsNullOrEmpty(frmMain.cboDellQuoteNumber.Text) _
            AndAlso String.IsNullOrEmpty(qwqi.QuoteNumber) AndAlso qwqi.IsDellPremier = False Then
            Throw New ParseError("Your quote was added into QuoteWerks, but we were not able to parse the QuoteNumber")
        End If
    End Sub
    ''' <summary>
    ''' Null or empty input is ignored silently. Only HTML goes through CleanHTMLFile; the Excel
    ''' marker is passed on unchanged so that ContentServerRequest reads the file itself.
    ''' </summary>
    Public Shared Sub AddQuoteToQW(ByVal htmlContents As String, ByVal folderPath As String, ByVal filePath As String, ByVal textString As String)
        If Not String.IsNullOrEmpty(htmlContents) Then
            If htmlContents = "excel document" Then
                ContentServerRequest(htmlContents, folderPath, filePath, textString)
            Else
                ContentServerRequest(CleanHTMLFile(htmlContents), folderPath, filePath, textString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Downloads an HP iQuote through the Content Server by the user's email and the quote ID.
    ''' </summary>
    Public Shared Function ContentServerRequest_HPQuote(ByVal email As String, ByVal quoteID As String) As String
        ' Email and quoteID are inserted as given, and XElement escapes them for XML.
        Return ContentServerRequest_File(<HPQuoteDownloadRequest>
                                             <RequestVersion>1.0</RequestVersion>
                                             <AccessKey><%= Utils.EncryptData(Utils.webServiceTaxPassword, Utils.dataType.QuoteValet, Nothing) %></AccessKey>
                                             <UserName></UserName>
                                             <Password></Password>
                                             <Email><%= email %></Email>
                                             <QuoteID><%= quoteID %></QuoteID>
                                         </HPQuoteDownloadRequest>)
    End Function
    ''' <summary>
    ''' Fetches a Dell quote's XML through the Content Server by its GUID.
    ''' </summary>
    Public Shared Function ContentServerRequest_DellXML(ByVal guid As String) As String
        Return ContentServerRequest_File(<DellXMLRequest>
                                             <RequestVersion>1.0</RequestVersion>
                                             <AccessKey><%= Utils.EncryptData(Utils.webServiceTaxPassword, Utils.dataType.QuoteValet, Nothing) %></AccessKey>
                                             <UserName></UserName>
                                             <Password></Password>
                                             <GUID><%= guid %></GUID>
                                         </DellXMLRequest>)
    End Function
    ''' <summary>
    ''' Posts a request and returns the File the Content Server answers with; its ErrorDesc is
    ''' thrown as a ParseError.
    ''' </summary>
    Private Shared Function ContentServerRequest_File(ByVal requestElement As XElement) As String
        ' Unlike the other requests, this one rewrites neither direction: no control-character
        ' stripping or HTML encoding on the way out, and no entity unescaping or "<!" truncation
        ' on the reply. It also shows no loading window.
        Dim request As WebRequest = WebRequest.Create(My.Settings.ContentServerURL)
        request.Method = "POST"
        request.ContentType = "text/xml"
        Dim bytes As Byte() = New UTF8Encoding().GetBytes(requestElement.ToString())
        request.ContentLength = bytes.Length
        Using requestStream As Stream = request.GetRequestStream()
            requestStream.Write(bytes, 0, bytes.Length)
        End Using
        Dim document As XDocument
        ' The Using blocks close the reader and the response even when parsing throws.
        Using response As WebResponse = request.GetResponse()
            Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                Try
                    document = XDocument.Parse(reader.ReadToEnd())
                Catch ex As Exception
                    Throw New ParseError("Unable to parse xml input.")
                End Try
            End Using
        End Using
        Dim strError As String = document...<ErrorDesc>.Value
        If (Not String.IsNullOrEmpty(strError)) Then
            Throw New ParseError(HttpUtility.HtmlDecode(strError))
        End If
        ' Returns Nothing when the reply has no File element at any depth.
        Return document...<File>.Value
    End Function

    Public Shared Function QuoteVersion(ByVal htmlContents As String, ByVal dellQuote As QuoteWerksQuoteImporterObject.GroupClass) As QuoteBase
        Return Nothing
    End Function
    ''' <summary>
    ''' Tidy is skipped for Word-exported HTML and for content containing the QuoteFinePrint stop
    ''' marker; both go straight to RemoveBadChars. Other HTML is rewritten by Tidy as cleaned XHTML
    ''' with empty paragraphs and Word 2000 markup removed.
    ''' </summary>
    Private Shared Function CleanHTMLFile(ByVal htmlContents As String)
        Dim originalContents = htmlContents
        If Not htmlContents.Contains("schemas-microsoft-com:office:word") AndAlso Not htmlContents.Contains("<!-- QuoteFinePrint Stop --><BR>") Then
            Dim tidyParser As New Tidy()
            tidyParser.Options.DropEmptyParas = True
            tidyParser.Options.Xhtml = True
            tidyParser.Options.MakeClean = True
            tidyParser.Options.Word2000 = True

            Dim messages As New TidyMessageCollection()

            Using inputStream As New MemoryStream()
                Using outStream As New MemoryStream()
                    ' Load input bytes from the input string
                    Dim inputBytes As Byte() = UTF8Encoding.UTF8.GetBytes(htmlContents)
                    inputStream.Write(inputBytes, 0, inputBytes.Length)

                    ' Rewind input stream so that it is ready to read from
                    inputStream.Position = 0

                    ' Do the tidy
                    tidyParser.Parse(inputStream, outStream, messages)

                    ' The output is read back as UTF-8, the same encoding used to write the input.
                    htmlContents = UTF8Encoding.UTF8.GetString(outStream.ToArray())
                End Using
            End Using
        End If
        htmlContents = QuoteManager.RemoveBadChars(htmlContents)
        ' If cleaning leaves nothing, for example when Tidy wrote no output, the untouched
        ' original is returned, so non-empty input never comes back empty.
        If String.IsNullOrEmpty(htmlContents) Then
            htmlContents = originalContents
        End If
        Return htmlContents
    End Function
    ''' <summary>
    ''' Returns String.Empty for null or empty input. Entities are decoded first so the literal
    ''' replacements see plain characters. Order matters: "Ã‚Â" is removed before "Ã" and "Â", which
    ''' would otherwise leave its middle character behind.
    ''' </summary>
    Public Shared Function RemoveBadChars(htmlString As String) As String
        If String.IsNullOrEmpty(htmlString) Then
            Return String.Empty
        End If
        htmlString = HttpUtility.HtmlDecode(htmlString)
        htmlString = htmlString.Replace("Ã‚Â", "")
        htmlString = htmlString.Replace("Ã", "")
        htmlString = htmlString.Replace("Â", "") 'Â¢â€©ž€â„¬®
        htmlString = htmlString.Replace("¢", "")
        htmlString = htmlString.Replace("ž", "")
        htmlString = htmlString.Replace("€", "")
        htmlString = htmlString.Replace("â", "")
        htmlString = htmlString.Replace("¬", "")
        htmlString = htmlString.Replace("„", "")
        ' Catches double-encoded ampersands: "&amp;amp;" decodes to "&amp;" above and becomes "&"
        ' here.
        htmlString = htmlString.Replace("&amp;", "&")
        ' Removes an apostrophe followed by a space and any pair of apostrophes, so "it' s"
        ' becomes "its".
        htmlString = htmlString.Replace("' ", "")
        htmlString = htmlString.Replace("''", "")
        htmlString = htmlString.Replace("<\/", "</")
        ' Long runs collapse first: a run of 21 spaces becomes one, then each 6-space run becomes
        ' one, before the shorter passes below.
        htmlString = htmlString.Replace("                     ", " ")
        htmlString = htmlString.Replace("      ", " ")
        htmlString = htmlString.Replace("??", "")
        htmlString = htmlString.Replace("¿½", "")
        htmlString = htmlString.Replace("  ", " ")
        htmlString = htmlString.Replace("   ", " ")
        htmlString = htmlString.Replace("ï", "")
        ' Removes text from "Version" up to, but not including, the next "<". The lazy match and
        ' the lookahead keep the tag, so "Version 5.0</td>" becomes "</td>".
        htmlString = Regex.Replace(htmlString, "Version.+?(?=\<)", "")
        Return htmlString
    End Function
End Class
