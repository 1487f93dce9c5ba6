Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports qwQuoteImporter

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the content-service stand-in on loopback (in this process), the
''' quoting-program stand-in's home with an open document, and a fresh main form per test.
''' </summary>
Public Module TestHost

    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "qwImporterTests" & Process.GetCurrentProcess().Id)
    Public ReadOnly DocumentPath As String = Path.Combine(Home, "Document.txt")
    Public ReadOnly DataPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data")
    Private _serverUrl As String

    ''' <summary>
    ''' A new main form, shown so that its Load restores the options from default settings (changed
    ''' first by the caller's action, if any), with the stand-ins running and an empty open document.
    ''' </summary>
    Public Function NewForm(Optional ByVal settings As Action(Of Global.qwQuoteImporter.My.MySettings) = Nothing) As frmMain
        If _serverUrl Is Nothing Then
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            ContentServer.Server.Start("http://127.0.0.1:" & port & "/", Path.Combine(DataPath, "Store"))
            _serverUrl = "http://127.0.0.1:" & port & "/live/Request.aspx"
            Directory.CreateDirectory(Path.Combine(Home, "Images"))
            File.WriteAllText(Path.Combine(Home, "Site.ini"), "[System]" & vbLf & "Version=5.1" & vbLf & "Build=2" & vbLf & "UpdateKey=0" & vbLf & "DefaultTaxCode=N" & vbLf)
            Environment.SetEnvironmentVariable("QUOTING_HOST_HOME", Home)
        End If
        File.WriteAllText(DocumentPath, "")
        Global.qwQuoteImporter.My.MySettings.Default.Reset()
        settings?.Invoke(Global.qwQuoteImporter.My.MySettings.Default)
        Global.qwQuoteImporter.My.MyProject.Forms.frmMain = Nothing
        Dim form As frmMain = Global.qwQuoteImporter.My.MyProject.Forms.frmMain
        form.Show()
        ' After Load, whose settings upgrade reloads the configured address.
        Global.qwQuoteImporter.My.MySettings.Default("ContentServerURL") = _serverUrl
        Return form
    End Function

    ''' <summary>
    ''' The open document's lines, each a field name to value map.
    ''' </summary>
    Public Function DocumentLines() As List(Of Dictionary(Of String, String))
        Dim lines As New List(Of Dictionary(Of String, String))
        For Each line In File.ReadAllLines(DocumentPath)
            If line = "" Then Continue For
            lines.Add(line.Split(ControlChars.Tab).Select(Function(f) f.Split({"="c}, 2)).ToDictionary(Function(p) p(0), Function(p) p(1)))
        Next
        Return lines
    End Function

    ''' <summary>
    ''' Imports a quote as the Import button does, through QuoteManager with the form's options.
    ''' </summary>
    Public Function Import(ByVal html As String) As List(Of Dictionary(Of String, String))
        QuoteManager.AddQuoteToQW(html, Nothing, Nothing, String.Empty)
        Return DocumentLines()
    End Function

    ''' <summary>
    ''' Runs an action that may open modal dialogs, closes each dialog once it shows, and returns
    ''' them, still readable, in the order they opened.
    ''' </summary>
    Public Function Dialogs(ByVal action As Action) As List(Of Form)
        Dim seen As New List(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso Not seen.Contains(f) Then
                                           seen.Add(f)
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

End Module
