' Reads values from INI-style profile files through the Win32 Unicode profile-string function.
' Both public readers fill a 255-character buffer and trim the result to the character count the
' API returns. GetKeyValue detects a missing key by passing a sentinel default and comparing
' against it. GetKeyValueorDefault hands the caller's default straight to the API.
Imports System.Runtime.InteropServices

Public Class INIManager
    <DllImport("KERNEL32.DLL", EntryPoint:= _
     "GetPrivateProfileStringW", ExactSpelling:=True, CharSet:=CharSet.Unicode, _
     SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Function GetPrivateProfileString( _
                     ByVal lpAppName As String, _
                     ByVal lpKeyName As String, _
                     ByVal lpDefault As String, _
                     ByVal lpReturnString As System.Text.StringBuilder, _
                     ByVal nSize As Integer, _
                     ByVal lpFilename As String) As Integer
    End Function

    <DllImport("KERNEL32.DLL", EntryPoint:= _
     "WritePrivateProfileStringW", ExactSpelling:=True, CharSet:=CharSet.Unicode, _
     SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Function WritePrivateProfileString( _
                     ByVal lpAppName As String, _
                     ByVal lpKeyName As String, _
                     ByVal lpString As String, _
                     ByVal lpFilename As String) As Integer
    End Function

    ''' <summary>
    ''' bFound is optional and ByRef, so callers that omit it still get an empty string for a
    ''' missing key. A stored value that is exactly {NotFound} is also reported as not found.
    ''' </summary>
    Public Shared Function GetKeyValue(ByVal Heading As String, ByVal KeyName As String, _
        ByVal FileName As String, Optional ByRef bFound As Boolean = True) As String

        Dim sSearch As System.Text.StringBuilder
        Dim nChars As Integer
        Dim sValue As String

        ' The API writes into this buffer, so values over 254 characters come back truncated.
        sSearch = New System.Text.StringBuilder(255)

        ' The return value is the count of characters copied, excluding the terminating null.
        ' Passing Capacity keeps the API within the buffer.
        nChars = GetPrivateProfileString(Heading, KeyName, "{NotFound}", sSearch, sSearch.Capacity, FileName)

        ' Trims to the reported length; for example, a stored value "abc" gives nChars 3 and
        ' returns those three characters.
        sValue = Left$(sSearch.ToString(), nChars)
        If sValue = "{NotFound}" Then
            bFound = False
            sValue = ""
        Else
            bFound = True
        End If

        Return sValue

    End Function

    Public Shared Function GetKeyValueorDefault(ByVal Heading As String, ByVal KeyName As String, ByVal DefaultValue As String, _
        ByVal FileName As String) As String

        Dim sSearch As System.Text.StringBuilder
        Dim nChars As Integer
        Dim sValue As String

        sSearch = New System.Text.StringBuilder(255)

        ' When the section or key is absent, the API copies DefaultValue into the buffer instead,
        ' so the default is returned and is truncated the same way.
        nChars = GetPrivateProfileString(Heading, KeyName, DefaultValue, sSearch, sSearch.Capacity, FileName)

        sValue = Left$(sSearch.ToString(), nChars)

        Return sValue

    End Function

End Class
