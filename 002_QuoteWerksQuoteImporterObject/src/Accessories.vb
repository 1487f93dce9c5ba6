' Holds one accessory line item as a flat set of text values, where each public property reads and
' writes only its own private field, with no logic, checks or conversions linking them.
Imports System.Xml.Serialization

''' <summary>
''' Serializable lets runtime serializers copy the private fields directly. The class relies on its
''' implicit parameterless constructor, which XmlSerializer needs to rebuild instances through the
''' public read/write properties.
''' </summary>
<Serializable()>
Public Class Accessories

    ''' <summary>
    ''' Every field starts as Nothing until it is set, and the getters return Nothing unchanged.
    ''' XmlSerializer leaves null string properties out of its output by default, so code reading
    ''' data back should expect missing values rather than empty strings.
    ''' </summary>
    Private _Description As String
    ''' <summary>
    ''' Numeric-looking values such as quantity, prices and discount are kept as raw text, so
    ''' parsing, culture-specific formats and rejecting bad input are all left to the caller.
    ''' </summary>
    Private _Quantity As String
    Private _UnitPrice As String
    ''' <summary>
    ''' Total is stored exactly as given and is never derived from Quantity and UnitPrice here. For
    ''' example, setting Quantity to "2" and UnitPrice to "5" leaves Total as whatever was last
    ''' assigned, so callers must keep these values consistent themselves.
    ''' </summary>
    Private _Total As String
    Private _PartNumber As String
    Private _QuoteNumber As String
    Private _Picture As String
    Private _ItemNotes As String
    Private _PromoDate As String
    Private _Site As String
    Private _Section As String
    Private _VendorPart As String
    Private _ClassType As String
    Private _ListPrice As String
    Private _Vendor As String
    Private _QuantityModifier As String
    Private _Discount As String
    Private _LeadTime As String
    Private _IncludedItem As String
    Private _CiscoNumber As String

    ''' <summary>
    ''' Each property is a plain pass-through: setting one never touches another field, and the
    ''' setter accepts any string, including an empty string or Nothing.
    ''' </summary>
    Public Property Description As String
        Get
            Return Me._Description
        End Get
        Set(value As String)
            Me._Description = value
        End Set
    End Property

    Public Property Quantity As String
        Get
            Return Me._Quantity
        End Get
        Set(value As String)
            Me._Quantity = value
        End Set
    End Property

    Public Property UnitPrice As String
        Get
            Return Me._UnitPrice
        End Get
        Set(value As String)
            Me._UnitPrice = value
        End Set
    End Property

    Public Property Total As String
        Get
            Return Me._Total
        End Get
        Set(value As String)
            Me._Total = value
        End Set
    End Property

    Public Property PartNumber As String
        Get
            Return Me._PartNumber
        End Get
        Set(value As String)
            Me._PartNumber = value
        End Set
    End Property

    Public Property QuoteNumber As String
        Get
            Return Me._QuoteNumber
        End Get
        Set(value As String)
            Me._QuoteNumber = value
        End Set
    End Property

    Public Property Picture As String
        Get
            Return _Picture
        End Get
        Set(value As String)
            Me._Picture = value
        End Set
    End Property

    Public Property ItemNotes As String
        Get
            Return Me._ItemNotes
        End Get
        Set(value As String)
            Me._ItemNotes = value
        End Set
    End Property

    Public Property PromoDate As String
        Get
            Return _PromoDate
        End Get
        Set(value As String)
            Me._PromoDate = value
        End Set
    End Property

    Public Property Site As String
        Get
            Return _Site
        End Get
        Set(value As String)
            Me._Site = value
        End Set
    End Property

    Public Property Section As String
        Get
            Return Me._Section
        End Get
        Set(value As String)
            Me._Section = value
        End Set
    End Property

    Public Property VendorPart As String
        Get
            Return Me._VendorPart
        End Get
        Set(value As String)
            Me._VendorPart = value
        End Set
    End Property

    Public Property ClassType As String
        Get
            Return Me._ClassType
        End Get
        Set(value As String)
            Me._ClassType = value
        End Set
    End Property

    Public Property ListPrice As String
        Get
            Return Me._ListPrice
        End Get
        Set(value As String)
            Me._ListPrice = value
        End Set
    End Property

    Public Property Vendor As String
        Get
            Return Me._Vendor
        End Get
        Set(value As String)
            Me._Vendor = value
        End Set
    End Property

    Public Property QuantityModifier As String
        Get
            Return Me._QuantityModifier
        End Get
        Set(value As String)
            Me._QuantityModifier = value
        End Set
    End Property

    Public Property Discount As String
        Get
            Return Me._Discount
        End Get
        Set(value As String)
            Me._Discount = value
        End Set
    End Property

    Public Property LeadTime As String
        Get
            Return Me._LeadTime
        End Get
        Set(value As String)
            Me._LeadTime = value
        End Set
    End Property

    Public Property IncludedItem As String
        Get
            Return Me._IncludedItem
        End Get
        Set(value As String)
            Me._IncludedItem = value
        End Set
    End Property

    ''' <summary>
    ''' Like every other property, this value is stored verbatim, with no trimming or format checks.
    ''' </summary>
    Public Property CiscoNumber As String
        Get
            Return Me._CiscoNumber
        End Get
        Set(value As String)
            Me._CiscoNumber = value
        End Set
    End Property

End Class
