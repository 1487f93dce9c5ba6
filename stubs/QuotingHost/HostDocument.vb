' Stand-in for the quoting program (a host program: plain stand-in): the open document, kept in
' Document.txt. One document line is one text line, its fields as Name=Value separated by tabs,
' in the order first set; backslash, tab, CR and LF in names and values are written \\ \t \r \n.
Imports System.Globalization
Imports System.Text

Friend Class HostDocument

    Private ReadOnly _path As String

    Public Sub New(path As String)
        _path = path
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return IO.File.Exists(_path)
        End Get
    End Property

    Public Function Read() As List(Of LineFields)
        Dim lines As New List(Of LineFields)
        For Each text As String In IO.File.ReadAllLines(_path)
            If text.Length = 0 Then Continue For
            Dim line As New LineFields
            For Each field As String In text.Split(ControlChars.Tab)
                Dim equals As Integer = field.IndexOf("="c)
                If equals < 0 Then Continue For
                line.SetValue(Unescape(field.Substring(0, equals)), Unescape(field.Substring(equals + 1)))
            Next
            lines.Add(line)
        Next
        Return lines
    End Function

    Public Sub Write(lines As List(Of LineFields))
        Dim texts As New List(Of String)
        For Each line As LineFields In lines
            Dim fields As New List(Of String)
            For i As Integer = 0 To line.Names.Count - 1
                fields.Add(Escape(line.Names(i)) & "=" & Escape(line.Values(i)))
            Next
            texts.Add(String.Join(ControlChars.Tab, fields))
        Next
        IO.File.WriteAllLines(_path, texts)
    End Sub

    Private Shared Function Escape(text As String) As String
        Return text.Replace("\", "\\").Replace(ControlChars.Tab, "\t").Replace(ControlChars.Cr, "\r").Replace(ControlChars.Lf, "\n")
    End Function

    Private Shared Function Unescape(text As String) As String
        Dim result As New StringBuilder
        Dim i As Integer = 0
        While i < text.Length
            Dim c As Char = text(i)
            If c = "\"c AndAlso i + 1 < text.Length Then
                i += 1
                Select Case text(i)
                    Case "t"c : result.Append(ControlChars.Tab)
                    Case "r"c : result.Append(ControlChars.Cr)
                    Case "n"c : result.Append(ControlChars.Lf)
                    Case Else : result.Append(text(i))
                End Select
            Else
                result.Append(c)
            End If
            i += 1
        End While
        Return result.ToString()
    End Function

End Class

''' <summary>
''' The fields of one line in the order first set. Names match case-insensitively.
''' </summary>
Friend Class LineFields

    Public ReadOnly Names As New List(Of String)
    Public ReadOnly Values As New List(Of String)

    ''' <summary>
    ''' Values are kept as text: Nothing is "", an enum its number, anything else its invariant text.
    ''' </summary>
    Public Sub SetValue(name As String, value As Object)
        If TypeOf value Is [Enum] Then value = Convert.ChangeType(value, [Enum].GetUnderlyingType(value.GetType()))
        Dim text As String = Convert.ToString(value, CultureInfo.InvariantCulture)
        If text Is Nothing Then text = ""
        Dim index As Integer = IndexOf(name)
        If index < 0 Then
            Names.Add(name)
            Values.Add(text)
        Else
            Values(index) = text
        End If
    End Sub

    Public Function GetValue(name As String) As String
        Dim index As Integer = IndexOf(name)
        Return If(index < 0, "", Values(index))
    End Function

    Public Function Copy() As LineFields
        Dim result As New LineFields
        result.Names.AddRange(Names)
        result.Values.AddRange(Values)
        Return result
    End Function

    Private Function IndexOf(name As String) As Integer
        Return Names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
    End Function

End Class
