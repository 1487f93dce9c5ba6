' Defines three exception types that carry only a message, plus string extension helpers that
' clean imported text: they filter money text, strip whitespace and turn boolean text into "1" or
' "0".
Imports System.Text.RegularExpressions

Public Class ParseError
    Inherits Exception
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
Public Class SimpleError
    Inherits Exception
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
Public Class InformationError
    Inherits Exception
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class


Module Extensions
    <System.Runtime.CompilerServices.Extension()>
    Public Function OnlyMoney(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then
            Return s
        End If
        ' Deletes every character other than digits, period, comma and dollar sign, so " $1,200.50
        ' USD" becomes "$1,200.50".
        Return Regex.Replace(s, "[^0-9.,$]+?", "").Trim()
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function OnlyLettersNumbers(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then
            Return s
        End If
        ' The class matches only whitespace, so every other character survives; "AB 12-3" becomes
        ' "AB12-3".
        Return Regex.Replace(s, "[^\S\d-]+?", "").Trim()
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function toUniversalBool(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then
            Return 0
        End If
        Dim _bool As Boolean
        ' Only text that Boolean.TryParse reads as true, such as "True", yields "1"; "yes", "1" or
        ' unparsable text yield "0".
        If Boolean.TryParse(s, _bool) AndAlso _bool Then
            Return 1
        Else
            Return 0
        End If
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function toUniversalBool(ByVal s As Boolean) As String
        ' The Boolean is converted to "True" or "False", so True gives "1" and False gives "0".
        If String.IsNullOrEmpty(s) Then
            Return 0
        End If
        Dim _bool As Boolean
        If Boolean.TryParse(s, _bool) AndAlso _bool Then
            Return 1
        Else
            Return 0
        End If
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function RemoveBadChars(ByVal s As String) As String
        Return QuoteManager.RemoveBadChars(s)
    End Function
End Module
