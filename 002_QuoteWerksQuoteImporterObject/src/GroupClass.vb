Imports System.Xml.Serialization

''' <summary>
''' A parsed quote as the content service sends it: loose accessory lines and groups (systems)
''' with their items. Lists and fields start as Nothing, like Accessories.
''' </summary>
<Serializable()>
Public Class GroupClass

    ''' <summary>
    ''' The quote's kind. 0 is no type; QuoteManager reads 1 as Dell.
    ''' </summary>
    Public Enum QT
        None = 0
        Dell = 1
        CiscoQTP = 2
        CiscoCommerceWorkspace = 3
        HPiQuote = 4
        CiscoNetFormX = 5
    End Enum

    Public Property Accessories As List(Of Accessories)
    Public Property Groups As List(Of Group)
    Public Property QuoteNumber As String
    Public Property FilePath As String
    Public Property FolderPath As String
    Public Property QuoteType As QT
    Public Property IsDellPremier As Boolean
    Public Property ColorQuote As Boolean
    Public Property BlackWhiteQuote As Boolean

End Class

''' <summary>
''' One system or bundle: its own priced line and the items it is made of.
''' </summary>
<Serializable()>
Public Class Group

    Public Property GroupID As Integer
    Public Property GroupDescription As String
    Public Property GroupQuantity As String
    Public Property SystemPrice As String
    Public Property GroupTotal As String
    Public Property PartNumber As String
    Public Property CatalogNumber As String
    Public Property QuoteNumber As String
    Public Property Vendor As String
    Public Property Discount As String
    Public Property LeadTime As String
    Public Property QuantityModifier As String
    Public Property GroupPicture As String
    Public Property ClassText As String
    Public Property MainHeaderLine As String
    Public Property NfxProductId As String
    Public Property ModelName As String
    Public Property DrawingName As String
    Public Property PlatformType As String
    Public Property Category As String
    Public Property GroupItems As List(Of GroupItems)

End Class

''' <summary>
''' One item inside a group.
''' </summary>
<Serializable()>
Public Class GroupItems

    Public Property Identifier As String
    Public Property Description As String
    Public Property PartNumber As String
    Public Property Quantity As String
    Public Property Price As String
    Public Property Discount As String
    Public Property Vendor As String
    Public Property Manufacturer As String
    Public Property LeadTime As String
    Public Property QuantityModifier As String
    Public Property ClassText As String
    Public Property NfxProductId As String
    Public Property ModelName As String
    Public Property DrawingName As String
    Public Property PlatformType As String
    Public Property Category As String

End Class
