' Stand-in for the vendor content service: an HttpListener on 127.0.0.1 that answers the POSTs
' QuoteManager (and the download requests) send to <base>/live/Request.aspx.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization
Imports QuoteWerksQuoteImporterObject

Public Class Server

    Private ReadOnly listener As New HttpListener
    Private storeFolder As String

    ''' <summary>
    ''' Starts listening on the prefix (e.g. "http://127.0.0.1:8765/") and answers requests on a
    ''' background thread. HP and Dell downloads are read from storeFolder\HP and storeFolder\Dell.
    ''' </summary>
    Public Shared Function Start(prefix As String, storeFolder As String) As Server
        If New Uri(prefix).Host <> "127.0.0.1" Then Throw New ArgumentException("The content server listens on 127.0.0.1 only.")
        Dim server As New Server With {.storeFolder = storeFolder}
        server.listener.Prefixes.Add(prefix)
        server.listener.Start()
        Dim thread As New Thread(AddressOf server.Serve) With {.IsBackground = True}
        thread.Start()
        Return server
    End Function

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Private Sub Serve()
        Do
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch
                Exit Do ' Stop was called
            End Try
            Try
                Handle(context)
            Catch
                ' the client went away; keep serving
            End Try
        Loop
    End Sub

    Private Sub Handle(context As HttpListenerContext)
        If context.Request.HttpMethod <> "POST" OrElse Not context.Request.Url.AbsolutePath.EndsWith("/live/Request.aspx", StringComparison.OrdinalIgnoreCase) Then
            context.Response.StatusCode = 404
            context.Response.Close()
            Return
        End If
        Dim body As String
        Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
            body = reader.ReadToEnd()
        End Using
        Dim text As String
        Try
            text = Answer(body)
        Catch ex As Exception
            text = ErrorAnswer(ex.Message)
        End Try
        Dim bytes As Byte() = New UTF8Encoding(False).GetBytes(text)
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Answer(body As String) As String
        Dim request As XElement = XDocument.Parse(body).Root
        Dim value = Function(name As String) If(request.Element(name)?.Value, "").Trim()
        Select Case request.Name.LocalName
            Case "QuoteImportRequest", "QuoteFileTypeRequest"
                ' File arrives HTML-encoded inside the XML.
                Dim file As String = WebUtility.HtmlDecode(value("File"))
                Dim quote As QuoteFile = QuoteFile.Read(file, value("IsExcel") = "1")
                If quote.QuoteBase Is Nothing Then Return ErrorAnswer("Unable to determine the quote type.")
                If request.Name.LocalName = "QuoteFileTypeRequest" Then
                    Return ForImporter(New XElement("QuoteFileTypeResponse",
                                                    New XElement("QuoteVersion", quote.QuoteType.ToString()),
                                                    New XElement("QuoteBase", quote.QuoteBase)).ToString())
                End If
                Return ForImporter(Serialize(quote.ToGroupClass()))
            Case "HPQuoteDownloadRequest"
                Dim path As String = IO.Path.Combine(storeFolder, "HP", value("QuoteID") & ".html")
                If value("QuoteID") = "" OrElse value("Email") = "" OrElse Not IO.File.Exists(path) Then Return ErrorAnswer("Quote " & value("QuoteID") & " was not found.")
                Return New XElement("HPQuoteDownloadResponse", New XElement("File", IO.File.ReadAllText(path))).ToString()
            Case "DellXMLRequest"
                Dim path As String = IO.Path.Combine(storeFolder, "Dell", value("GUID") & ".xml")
                If value("GUID") = "" OrElse Not IO.File.Exists(path) Then Return ErrorAnswer("Quote " & value("GUID") & " was not found.")
                Return New XElement("DellXMLResponse", New XElement("File", IO.File.ReadAllText(path))).ToString()
            Case Else
                Return ErrorAnswer("Unknown request " & request.Name.LocalName & ".")
        End Select
    End Function

    Private Shared Function ErrorAnswer(message As String) As String
        Return ForImporter(New XElement("Response", New XElement("ErrorDesc", message)).ToString())
    End Function

    ''' <summary>
    ''' QuoteManager turns &amp;lt; &amp;gt; &amp;quot; back into characters before parsing and
    ''' HTML-decodes the whole answer before deserializing, so every escape is escaped once more.
    ''' Text without &amp; &lt; &gt; is left exactly as written.
    ''' </summary>
    Private Shared Function ForImporter(xml As String) As String
        Return xml.Replace("&", "&amp;")
    End Function

    Private Shared Function Serialize(dq As GroupClass) As String
        Using stream As New MemoryStream()
            Using writer As XmlWriter = XmlWriter.Create(stream, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True})
                Dim serializer As New XmlSerializer(GetType(GroupClass))
                serializer.Serialize(writer, dq)
            End Using
            Return Encoding.UTF8.GetString(stream.ToArray())
        End Using
    End Function

End Class
