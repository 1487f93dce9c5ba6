' Stand-in for the quoting program the importer writes into (a host program: plain stand-in).
' The importer reaches it late-bound through its ProgId. Its home folder (environment variable
' QUOTING_HOST_HOME) holds Site.ini, Images\ and the open document Document.txt.
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("QuoteWerks.Application")>
Public Class QuotingApplication

    Private ReadOnly _home As String
    Private ReadOnly _docFunctions As DocumentFunctions
    Private ReadOnly _itemFunctions As LineItemFunctions

    ''' <summary>
    ''' Throws when the home folder is not set or does not exist: the program is not running.
    ''' </summary>
    Public Sub New()
        _home = Environment.GetEnvironmentVariable("QUOTING_HOST_HOME")
        If String.IsNullOrEmpty(_home) OrElse Not IO.Directory.Exists(_home) Then
            Throw New InvalidOperationException("The quoting program is not running (QUOTING_HOST_HOME is not an existing folder).")
        End If
        Dim document As New HostDocument(IO.Path.Combine(_home, "Document.txt"))
        _docFunctions = New DocumentFunctions(document)
        _itemFunctions = New LineItemFunctions(document)
    End Sub

    Public ReadOnly Property InstallationPath As String
        Get
            Return _home
        End Get
    End Property

    Public ReadOnly Property VersionMajor As String
        Get
            Return "5.1"
        End Get
    End Property

    Public ReadOnly Property VersionMinor As String
        Get
            Return "1.2"
        End Get
    End Property

    Public ReadOnly Property DocFunctions As DocumentFunctions
        Get
            Return _docFunctions
        End Get
    End Property

    Public ReadOnly Property ItemFunctions As LineItemFunctions
        Get
            Return _itemFunctions
        End Get
    End Property

End Class

<ComVisible(True)>
Public Class DocumentFunctions

    Private ReadOnly _document As HostDocument

    Friend Sub New(document As HostDocument)
        _document = document
    End Sub

    ''' <summary>
    ''' 0 while Document.txt exists (a document is open), otherwise -1.
    ''' </summary>
    Public Function GetActiveDocumentIndex() As Integer
        Return If(_document.IsOpen, 0, -1)
    End Function

End Class

<ComVisible(True)>
Public Class LineItemFunctions

    Private ReadOnly _document As HostDocument
    Private _singleLine As New LineFields
    Private ReadOnly _multiLine As New List(Of LineFields)

    Friend Sub New(document As HostDocument)
        _document = document
    End Sub

    ''' <summary>
    ''' Adds one line to the document and returns its 1-based index. Every argument given becomes
    ''' a field of that name.
    ''' </summary>
    Public Function AddLineItemToDocument(Quantity As Object, Description As Object, UnitPrice As Object, UnitCost As Object,
                                          UnitList As Object, Manufacturer As Object, ManufacturerPartNumber As Object,
                                          Vendor As Object, VendorPartNumber As Object, MatchCategory As Object,
                                          HonorPriceModifier As Object, Optional LineAttributes As Object = Nothing,
                                          Optional LineType As Object = Nothing) As Integer
        Dim line As New LineFields
        line.SetValue("Quantity", Quantity)
        line.SetValue("Description", Description)
        line.SetValue("UnitPrice", UnitPrice)
        line.SetValue("UnitCost", UnitCost)
        line.SetValue("UnitList", UnitList)
        line.SetValue("Manufacturer", Manufacturer)
        line.SetValue("ManufacturerPartNumber", ManufacturerPartNumber)
        line.SetValue("Vendor", Vendor)
        line.SetValue("VendorPartNumber", VendorPartNumber)
        line.SetValue("MatchCategory", MatchCategory)
        line.SetValue("HonorPriceModifier", HonorPriceModifier)
        If LineAttributes IsNot Nothing Then line.SetValue("LineAttributes", LineAttributes)
        If LineType IsNot Nothing Then line.SetValue("LineType", LineType)

        Dim lines As List(Of LineFields) = _document.Read()
        lines.Add(line)
        _document.Write(lines)
        Return lines.Count
    End Function

    Public Sub LineItemSetValue(LineIndex As Object, FieldName As Object, Value As Object)
        If String.IsNullOrEmpty(CStr(FieldName)) Then Return
        Dim lines As List(Of LineFields) = _document.Read()
        lines(CInt(LineIndex) - 1).SetValue(CStr(FieldName), Value)
        _document.Write(lines)
    End Sub

    Public Function LineItemGetValue(LineIndex As Object, FieldName As Object) As String
        Return _document.Read()(CInt(LineIndex) - 1).GetValue(CStr(FieldName))
    End Function

    Public Sub SLIBufferClear()
        _singleLine = New LineFields
    End Sub

    ''' <summary>
    ''' An empty field name (a combo box left blank) is ignored.
    ''' </summary>
    Public Sub SLIBufferSetValue(FieldName As Object, Value As Object)
        If String.IsNullOrEmpty(CStr(FieldName)) Then Return
        _singleLine.SetValue(CStr(FieldName), Value)
    End Sub

    ''' <summary>
    ''' Appends a copy of the single-line buffer, which keeps its values until SLIBufferClear.
    ''' </summary>
    Public Sub SLIBufferCopyToMLIBuffer()
        _multiLine.Add(_singleLine.Copy())
    End Sub

    Public Sub MLIBufferClear()
        _multiLine.Clear()
    End Sub

    ''' <summary>
    ''' Appends the buffered lines to the document; they stay buffered until MLIBufferClear.
    ''' </summary>
    Public Sub MLIBufferAppendPaste()
        Dim lines As List(Of LineFields) = _document.Read()
        For Each line As LineFields In _multiLine
            lines.Add(line.Copy())
        Next
        _document.Write(lines)
    End Sub

End Class
