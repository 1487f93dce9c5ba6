Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.Serialization

Public Class SerializationUtils

    ''' <summary>
    ''' XmlSerializer is built for the declared type T rather than the runtime type of the argument,
    ''' so the root element and known members come from T.
    ''' </summary>
    Public Shared Function SerializeObjectToXml(Of T)(ByVal [object] As T) As String
        Dim xmlOfObject As New System.IO.StringWriter()
        Dim xmlt As New System.Xml.Serialization.XmlSerializer(GetType(T))
        xmlt.Serialize(xmlOfObject, [object])
        Return xmlOfObject.ToString()
    End Function

    ''' <summary>
    ''' The result comes back through the ByRef parameter, which lets T be inferred from the
    ''' caller's variable; XML that does not match T makes Deserialize throw.
    ''' </summary>
    Public Shared Sub DeserializeObjectFromXml(Of T)(ByVal serializedObject As String, ByRef deserializedAction As T)
        Dim xmlt As New System.Xml.Serialization.XmlSerializer(GetType(T))
        Dim sr As New StringReader(serializedObject)
        deserializedAction = CType(xmlt.Deserialize(sr), T)
    End Sub
    ''' <summary>
    ''' For when the target type is known only at run time; the caller receives Object and must cast
    ''' it.
    ''' </summary>
    Public Shared Function DeSerializeAnObject(XmlOfAnObject As String, ObjectType As Type) As Object
        Dim strReader As StringReader = New StringReader(XmlOfAnObject)
        Dim serializer As XmlSerializer = New XmlSerializer(ObjectType)
        Dim xmlReader As XmlTextReader = New XmlTextReader(strReader)
        ' With no resolver, the reader does not fetch external resources such as DTDs or entities
        ' referenced by the XML.
        xmlReader.XmlResolver = Nothing
        Try
            Return serializer.Deserialize(xmlReader)
        Finally
            xmlReader.Close()
            strReader.Close()
        End Try
    End Function
End Class
Public Class Utils
#Region "      --- New encryption routine: 191 bit keys"
    ''' <summary>
    ''' Growable string buffer used by cryptHex: strText is padded with spaces, lngAllocated counts
    ''' reserved characters, mlUsed those holding real text, and lngAllocSize is the growth step.
    ''' </summary>
    Private Class AtiString

        Private strText As String
        Private lngAllocated As Long
        Private mlUsed As Long

        ''' <summary>
        ''' The getter reports reserved characters, while the setter changes only the growth step;
        ''' zero or negative values fall back to 1000.
        ''' </summary>
        Public Property BufferSize() As Integer
            Get
                Return CInt(lngAllocated)
            End Get
            Set(ByVal lValue As Integer)
                If lValue <= 0 Then lValue = 1000

                lngAllocSize = lValue
            End Set
        End Property

        Public Property Text() As String
            Get
                Return Mid$(strText, 1, mlUsed)
            End Get
            Set(ByVal strValue As String)
                strText = strValue
                mlUsed = Len(strValue)
            End Set
        End Property

        Private lngAllocSize As Long = 1000


        Public Sub Clear(Optional ByVal bReleaseAllocatedMemory As Boolean = False)
            ' Resetting the count empties the buffer, because Text and AppendText ignore anything
            ' past mlUsed.
            mlUsed = 0

            If bReleaseAllocatedMemory Then
                strText = New String(" "c, CInt(lngAllocSize))
                lngAllocated = 0
            End If
        End Sub

        Public Sub AppendText(ByVal strAddString As String)
            Dim lAddLen As Long = Len(strAddString)

            If lAddLen <= 0 Then Exit Sub

            ' Growth is rounded up to whole steps: with step 1000, 990 used, 1000 reserved and 30
            ' added, the shortfall of 20 gives 1 + 20 \ 1000 = 1 step, so 2000 end up reserved.
            If (mlUsed + lAddLen) > lngAllocated Then
                Dim lSizeIncrease As Long = lngAllocSize * (1 + (mlUsed + lAddLen - lngAllocated) \ lngAllocSize)

                strText = strText & New String(" "c, CInt(lSizeIncrease))
                lngAllocated = lngAllocated + lSizeIncrease
            End If

            ' Mid$ assignment overwrites characters in place without changing the string length,
            ' which is why room was reserved first.
            Mid$(strText, mlUsed + 1, lAddLen) = strAddString
            mlUsed = mlUsed + lAddLen
        End Sub


        Public Sub DiscardRight(ByVal lAmount As Long)
            ' Only the used count shrinks, clamped at zero; reserved space is kept.
            Dim lNewSize As Long = mlUsed - lAmount
            If lNewSize < 0 Then lNewSize = 0

            mlUsed = lNewSize
        End Sub
    End Class
    'Constants
    Private Const mcs192BitEncryptionPrefix As String = "4372597054323a"
    Public Enum dataType
        QuoteValet = 1
        QuoteWerksUserData
    End Enum
    Public Shared webServiceTaxPassword As String = "YOUR_TAX_SERVICE_PASSWORD"
    Public Shared webServiceAdminPassword As String = "YOUR_ADMIN_SERVICE_PASSWORD"
    ''' <summary>
    ''' Empty input returns empty; a Nothing key is replaced by the fixed key for the data type, and
    ''' QuoteWerksUserData output carries the marker prefix so DecryptData can choose how to decode.
    ''' </summary>
    Shared Function EncryptData(data As String, datatype As dataType, Optional encryptionKey As String = Nothing) As String

        Dim returnData As String = ""
        If data = "" Then
            Return ""
        End If
        If encryptionKey Is Nothing Then
            Select Case datatype
                Case dataType.QuoteValet
                    encryptionKey = GetQuoteValetEncryptionKey()
                Case dataType.QuoteWerksUserData
                    encryptionKey = GetQuoteWerksUserDataEncryptionKey()
            End Select
        End If
        Select Case datatype
            Case dataType.QuoteValet
                returnData = cryptHex("E", encryptionKey, data)
            Case dataType.QuoteWerksUserData
                returnData = mcs192BitEncryptionPrefix & cryptHex("E", encryptionKey, data)
        End Select

        Return returnData

    End Function
    ''' <summary>
    ''' For QuoteWerksUserData, text containing the marker has the marker's length cut from its
    ''' start and is decoded with the normal key; text without it uses a separate fixed key.
    ''' </summary>
    Shared Function DecryptData(data As String, datatype As dataType, Optional encryptionKey As String = Nothing) As String
        Dim returnData As String = ""
        If data = "" Then
            Return ""
        End If
        If encryptionKey Is Nothing Then
            Select Case datatype
                Case dataType.QuoteValet
                    encryptionKey = GetQuoteValetEncryptionKey()
                Case dataType.QuoteWerksUserData
                    encryptionKey = GetQuoteWerksUserDataEncryptionKey()
            End Select
        End If
        Select Case datatype
            Case dataType.QuoteValet
                returnData = cryptHex("D", encryptionKey, data)
            Case dataType.QuoteWerksUserData
                If data.Contains(mcs192BitEncryptionPrefix) Then
                    data = data.Remove(0, Len(mcs192BitEncryptionPrefix))
                    returnData = cryptHex("D", encryptionKey, data)
                Else
                    returnData = cryptHex("D", "YOUR_LEGACY_USER_KEY", data)
                End If
        End Select

        Return returnData

    End Function
    Private Shared Function GetQuoteValetEncryptionKey() As String
        Return "YOUR_QUOTEVALET_ENCRYPTION_KEY"
    End Function
    Private Shared Function GetQuoteWerksUserDataEncryptionKey() As String
        Return "YOUR_USER_DATA_ENCRYPTION_KEY"
    End Function


    'Public routines
    Private Shared Function cryptHex(ByVal Action As String, ByVal Key As String, _
            ByVal Src As String) As String
        ' encodes/decodes Src according to Action (E|D) and Key.
        ' this is a tailored, enhanced/protected version of a pseudo
        ' one-time-pad like encryption
        ' - Action E requires Src as clear text (delivers hex-string)
        ' - Action D requires Src as hex-string (delivers clear text)

        Dim lKey As Integer
        ' lPosKey starts at zero, so the first character uses key position 1 and the key then
        ' cycles; with a three-character key, positions go 1, 2, 3, 1.
        Dim lPosKey As Integer
        Dim lTest As Integer
        Dim strTarget As String = ""
        Dim strLookAt As String
        Dim strSrc As String
        Dim lSrcPos As Long
        Dim lCode As Integer
        Dim iNextChar As Integer


        Dim mclsResult As New AtiString
        ' Each clear character becomes two output characters, so twice the source length is the
        ' growth step; an empty Src gives 0, which the property turns into 1000.
        mclsResult.BufferSize = Len(Src) * 2

        ' Key must be non-empty, since Asc of the empty substring taken below raises an error.
        lKey = Len(Key)

        ' Any Action other than E or D leaves strTarget empty.
        If Action = "E" Then                                         ' = encode

            Dim randomBytes(0) As Byte
            Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
                rng.GetBytes(randomBytes)
            End Using
            ' The random seed is reduced to 0 through 254 to fit the modulo-255 arithmetic and is
            ' written first, so decoding can recover it.
            lTest = randomBytes(0) Mod 255
            strSrc = Hex(lTest)
            ' Hex omits leading zeros, so single digits get a '-' to keep every value two
            ' characters wide; 10 becomes '-A'.
            If Len(strSrc) < 2 Then
                strSrc = "-" & strSrc                                ' negative values indicate leading zeroes
            End If
            mclsResult.AppendText(strSrc)

            For lSrcPos = 1 To Len(Src)
                ' Each character is shifted by the previous output value modulo 255: 'A' (65)
                ' after a seed of 200 gives 265 Mod 255 = 10.
                iNextChar = (Asc(Mid$(Src, lSrcPos, 1)) + lTest) Mod 255
                If (lPosKey < lKey) Then                         ' = determine next char of key
                    lPosKey = lPosKey + 1
                Else
                    lPosKey = 1
                End If
                lCode = iNextChar Xor Asc(Mid$(Key, lPosKey, 1))
                strLookAt = Hex(lCode)
                If Len(strLookAt) < 2 Then
                    strLookAt = "-" & strLookAt
                End If
                mclsResult.AppendText(strLookAt)
                ' Chaining on the emitted code makes repeated clear characters produce different
                ' output.
                lTest = lCode
            Next
            strTarget = mclsResult.Text


        ElseIf Action = "D" Then                                     ' = decode

            strSrc = Trim(Left(Src, 2))                              ' 1. char in Src is hex highbyte ...
            If Left(strSrc, 1) = "-" Then
                strSrc = Right(strSrc, 1)                            ' .. may start with '-' for leading zero
            End If
            lTest = Val("&H" & strSrc)                               ' .. start of the pad
            ' After the two-character seed, each following pair decodes to one clear character.
            For lSrcPos = 3 To Len(Src) Step 2                        ' char 2 ... will be hex also but 2 bytes
                strLookAt = Trim(Mid$(Src, lSrcPos, 2))
                If Left(strLookAt, 1) = "-" Then
                    strLookAt = Right(strLookAt, 1)                  ' .. may start with "-"
                End If
                lCode = Val("&H" & strLookAt)                        ' .. left value is numeric then
                If (lPosKey < lKey) Then                         ' = determine next char of key
                    lPosKey = lPosKey + 1
                Else
                    lPosKey = 1
                End If
                iNextChar = lCode Xor Asc(Mid$(Key, lPosKey, 1))
                ' XOR with the same key character restores the shifted value, then the shift is
                ' undone modulo 255: 10 is not above 200, so 255 + 10 - 200 = 65, giving 'A' back.
                If iNextChar <= lTest Then                              ' .. delivered clear value
                    iNextChar = 255 + iNextChar - lTest                  ' as clear code back again
                Else
                    iNextChar = iNextChar - lTest
                End If
                mclsResult.AppendText(Convert.ToChar(iNextChar))
                ' The next pair is unshifted using this pair's encoded value, matching the
                ' chaining used when encoding.
                lTest = lCode
            Next
            ' = result at once
            strTarget = mclsResult.Text
        End If
        mclsResult = Nothing

        Return strTarget                                             ' = result at once
    End Function
#End Region
End Class
