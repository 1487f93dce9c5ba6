' Stand-in for the TidyNet HTML cleaner: only the members QuoteManager.CleanHTMLFile calls. The
' parsing and writing is handed on to HtmlAgilityPack.
Imports System.IO
Imports System.Text
Imports HtmlAgilityPack

Public Class TidyOptions
    Public Property DropEmptyParas As Boolean
    Public Property Xhtml As Boolean
    Public Property MakeClean As Boolean
    Public Property Word2000 As Boolean
End Class

Public Class TidyMessageCollection
    Inherits List(Of String)
End Class

Public Class Tidy
    Public ReadOnly Property Options As New TidyOptions

    ''' <summary>
    ''' Reads UTF-8 HTML from input, writes the cleaned document to output as UTF-8 and adds the
    ''' parser's complaints to messages.
    ''' </summary>
    Public Sub Parse(input As Stream, output As Stream, messages As TidyMessageCollection)
        Dim doc As New HtmlDocument With {.OptionFixNestedTags = True, .OptionAutoCloseOnEnd = True,
            .OptionWriteEmptyNodes = Options.Xhtml, .OptionOutputAsXml = False}
        doc.Load(input, Encoding.UTF8)
        For Each parseError In doc.ParseErrors
            messages.Add(parseError.Reason)
        Next
        Dim remove As New List(Of HtmlNode)
        Dim unwrap As New List(Of HtmlNode)
        For Each node In doc.DocumentNode.Descendants()
            If Options.Word2000 AndAlso (node.Name.Contains(":") OrElse (node.NodeType = HtmlNodeType.Comment AndAlso node.InnerHtml.Contains("[if "))) Then
                remove.Add(node)
            ElseIf Options.DropEmptyParas AndAlso node.Name = "p" AndAlso String.IsNullOrWhiteSpace(HtmlEntity.DeEntitize(node.InnerText)) AndAlso Not node.Descendants("img").Any() Then
                remove.Add(node)
            ElseIf Options.MakeClean AndAlso node.Name = "font" Then
                unwrap.Add(node)
            End If
        Next
        For Each node In remove
            node.Remove()
        Next
        For Each node In unwrap
            node.ParentNode?.RemoveChild(node, True)
        Next
        Dim writer As New StreamWriter(output, New UTF8Encoding(False))
        doc.Save(writer)
        writer.Flush()
    End Sub
End Class
