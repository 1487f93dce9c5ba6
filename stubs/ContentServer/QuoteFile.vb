' Stand-in for the vendor content service: reads a posted quote (HTML, or a base64 .xlsx workbook)
' into its text and table rows, finds the quote type and builds the GroupClass the importers use.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports ExcelDataReader
Imports HtmlAgilityPack
Imports QuoteWerksQuoteImporterObject
Imports Group = QuoteWerksQuoteImporterObject.Group

Public Class QuoteFile

    ' Checked in this order; the first pattern found in the text gives the type.
    Private Shared ReadOnly Types As Tuple(Of String, GroupClass.QT, String)() = {
        Tuple.Create("NetFormX", GroupClass.QT.CiscoNetFormX, "CiscoNetFormX"),
        Tuple.Create("Commerce\s+Workspace", GroupClass.QT.CiscoCommerceWorkspace, "CiscoCommerceWorkspace"),
        Tuple.Create("Cisco", GroupClass.QT.CiscoQTP, "CiscoQTP"),
        Tuple.Create("\bHP\b|Hewlett", GroupClass.QT.HPiQuote, "HPiQuote"),
        Tuple.Create("Dell", GroupClass.QT.Dell, "DellClass")}

    Private Shared ReadOnly BlockTags As String() = {"br", "p", "div", "li", "table", "tr", "td", "th", "title", "h1", "h2", "h3", "h4", "h5", "h6"}

    ''' <summary>Plain text, one line per cell, paragraph or line break.</summary>
    Public Property Text As String
    ''' <summary>Table rows (HTML) or sheet rows (workbook), each cell's text cleaned.</summary>
    Public Property Rows As New List(Of List(Of String))
    Public Property QuoteType As GroupClass.QT
    ''' <summary>The importer class name for QuoteType, Nothing when no vendor was found.</summary>
    Public Property QuoteBase As String

    Public Shared Function Read(file As String, isExcel As Boolean) As QuoteFile
        Dim quote As New QuoteFile
        If isExcel Then
            Using stream As New MemoryStream(Convert.FromBase64String(file)), reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do While reader.Read()
                    Dim row As New List(Of String)
                    For i As Integer = 0 To reader.FieldCount - 1
                        row.Add(Clean(Convert.ToString(reader.GetValue(i), CultureInfo.InvariantCulture)))
                    Next
                    quote.Rows.Add(row)
                Loop
            End Using
            quote.Text = String.Join(vbLf, quote.Rows.SelectMany(Function(row) row))
        Else
            Dim document As New HtmlDocument()
            document.LoadHtml(file)
            Dim rows = If(document.DocumentNode.SelectNodes("//tr"), New HtmlNodeCollection(Nothing))
            For Each tr As HtmlNode In rows
                quote.Rows.Add(tr.ChildNodes.Where(Function(n) n.Name = "td" OrElse n.Name = "th").Select(Function(n) Clean(WebUtility.HtmlDecode(n.InnerText))).ToList())
            Next
            Dim text As New StringBuilder()
            AddText(document.DocumentNode, text)
            quote.Text = String.Join(vbLf, text.ToString().Split(ChrW(10)).Select(Function(line) line.Trim()).Where(Function(line) line <> ""))
        End If
        Dim found = Types.FirstOrDefault(Function(t) Regex.IsMatch(quote.Text, t.Item1, RegexOptions.IgnoreCase))
        If found IsNot Nothing Then
            quote.QuoteType = found.Item2
            quote.QuoteBase = found.Item3
        End If
        Return quote
    End Function

    Private Shared Sub AddText(node As HtmlNode, text As StringBuilder)
        If node.NodeType = HtmlNodeType.Text Then
            text.Append(Regex.Replace(WebUtility.HtmlDecode(node.InnerText), "\s+", " "))
        ElseIf node.NodeType <> HtmlNodeType.Comment AndAlso node.Name <> "script" AndAlso node.Name <> "style" Then
            Dim block As Boolean = BlockTags.Contains(node.Name)
            If block Then text.Append(vbLf)
            For Each child As HtmlNode In node.ChildNodes
                AddText(child, text)
            Next
            If block Then text.Append(vbLf)
        End If
    End Sub

    Private Shared Function Clean(s As String) As String
        Return Regex.Replace(If(s, ""), "\s+", " ").Trim()
    End Function

    ''' <summary>"$1,299.00" gives "1299.00": currency symbols and thousands separators go.</summary>
    Private Shared Function Money(s As String) As String
        Return Regex.Replace(s, "[\p{Sc},]", "").Trim()
    End Function

    ''' <summary>
    ''' Rows without a numeric quantity are skipped, except, in a CiscoQTP quote, a row whose only
    ''' text is in its first cell, which becomes a section accessory. A row with a quantity but no
    ''' part number opens a group; the rows after it are its items; rows before any group are
    ''' accessories. Cells: part number, description, quantity, unit price.
    ''' </summary>
    Public Function ToGroupClass() As GroupClass
        Dim dq As New GroupClass With {.QuoteType = QuoteType, .Accessories = New List(Of Accessories), .Groups = New List(Of Group)}
        Dim number As Match = Regex.Match(Text, "\bQuote\s*(?:Number\b|No\b\.?|ID\b|#)[ \t]*:?[ \t]*(\S[^\n]*)", RegexOptions.IgnoreCase)
        If number.Success Then dq.QuoteNumber = number.Groups(1).Value.Trim()
        Dim group As Group = Nothing
        For Each cells As List(Of String) In Rows
            Dim row As New List(Of String)(cells)
            Do While row.Count < 4
                row.Add("")
            Loop
            Dim part As String = row(0), description As String = row(1), quantity As String = row(2), price As String = Money(row(3))
            If QuoteType = GroupClass.QT.CiscoQTP AndAlso part <> "" AndAlso row.Skip(1).All(Function(c) c = "") Then
                dq.Accessories.Add(New Accessories With {.Section = part})
            ElseIf Not Decimal.TryParse(quantity, NumberStyles.Number, CultureInfo.InvariantCulture, Nothing) Then
                Continue For
            ElseIf part = "" Then
                group = New Group With {.GroupID = dq.Groups.Count + 1, .GroupQuantity = quantity, .SystemPrice = price, .GroupItems = New List(Of GroupItems)}
                If QuoteType = GroupClass.QT.CiscoNetFormX AndAlso description.StartsWith("Heading:", StringComparison.OrdinalIgnoreCase) Then group.MainHeaderLine = description.Substring(8).Trim() Else group.GroupDescription = description
                If QuoteType = GroupClass.QT.Dell Then group.GroupTotal = price
                dq.Groups.Add(group)
            ElseIf group Is Nothing Then
                dq.Accessories.Add(New Accessories With {.PartNumber = part, .Description = description, .Quantity = quantity, .UnitPrice = price})
            Else
                group.GroupItems.Add(New GroupItems With {.PartNumber = part, .Description = description, .Quantity = quantity, .Price = price})
            End If
        Next
        Return dq
    End Function

End Class
