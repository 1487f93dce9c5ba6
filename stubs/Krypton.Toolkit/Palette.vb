' Stand-in for the Krypton Toolkit's enums and its Values.* and StateCommon.* holders: only what the
' quote importer's form designer files set. Values.Text/Heading/Image reach the control; state
' settings are stored, except that a ShortText font is given to the control it belongs to.
Imports System.Drawing
Imports System.Windows.Forms

Public Enum InheritBool
    Inherit
    [True]
    [False]
End Enum

<Flags>
Public Enum PaletteDrawBorders
    None = 0
    Top = 1
    Bottom = 2
    Left = 4
    Right = 8
    All = Top Or Bottom Or Left Or Right
End Enum

Public Enum PaletteRelativeAlign
    Inherit
    Near
    Center
    Far
End Enum

Public Enum PaletteImageStyle
    Inherit
    Stretch
    Tile
    TileFlipX
    TileFlipY
End Enum

Public Enum HeaderStyle
    Primary
    Secondary
End Enum

Public Enum PaletteBackStyle
    PanelClient
    PanelAlternate
    ControlClient
    ControlAlternate
End Enum

''' <summary>Values of a check box, radio button, label or link label: Text is the control's Text.</summary>
Public Class TextValues
    Private ReadOnly _owner As Control

    Friend Sub New(owner As Control)
        _owner = owner
    End Sub

    Public Property Text As String
        Get
            Return _owner.Text
        End Get
        Set(value As String)
            _owner.Text = value
        End Set
    End Property
End Class

''' <summary>Values of a button: Text and Image are the button's own.</summary>
Public Class ButtonValues
    Inherits TextValues
    Private ReadOnly _button As ButtonBase

    Friend Sub New(button As ButtonBase)
        MyBase.New(button)
        _button = button
    End Sub

    Public Property Image As Image
        Get
            Return _button.Image
        End Get
        Set(value As Image)
            _button.Image = value
        End Set
    End Property
End Class

''' <summary>Heading, description and image of a header; the owner is told of each change.</summary>
Public Class HeaderValues
    Private ReadOnly _changed As Action
    Private _heading As String = ""
    Private _description As String = ""
    Private _image As Image

    Friend Sub New(changed As Action)
        _changed = changed
    End Sub

    Public Property Heading As String
        Get
            Return _heading
        End Get
        Set(value As String)
            _heading = If(value, "")
            _changed?.Invoke()
        End Set
    End Property

    Public Property Description As String
        Get
            Return _description
        End Get
        Set(value As String)
            _description = If(value, "")
            _changed?.Invoke()
        End Set
    End Property

    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(value As Image)
            _image = value
            _changed?.Invoke()
        End Set
    End Property
End Class

Public Class PaletteBack
    Public Property Draw As InheritBool
    Public Property ImageStyle As PaletteImageStyle
End Class

Public Class PaletteBorder
    Public Property Draw As InheritBool
    Public Property DrawBorders As PaletteDrawBorders = PaletteDrawBorders.All
    Public Property Rounding As Integer
End Class

''' <summary>Font and alignment of a text; a font set here is given to the owner control, if any.</summary>
Public Class PaletteText
    Private ReadOnly _owner As Control
    Private _font As Font

    Friend Sub New(owner As Control)
        _owner = owner
    End Sub

    Public Property Font As Font
        Get
            Return _font
        End Get
        Set(value As Font)
            _font = value
            If _owner IsNot Nothing AndAlso value IsNot Nothing Then _owner.Font = value
        End Set
    End Property

    Public Property TextH As PaletteRelativeAlign
End Class

Public Class PaletteImage
    Public Property ImageH As PaletteRelativeAlign
End Class

Public Class PaletteContent
    Friend Sub New(owner As Control)
        ShortText = New PaletteText(owner)
    End Sub

    Public Property Draw As InheritBool
    Public ReadOnly Property ShortText As PaletteText
    Public ReadOnly Property LongText As New PaletteText(Nothing)
    Public ReadOnly Property Image As New PaletteImage()
End Class

Public Class PaletteHeader
    Public ReadOnly Property Back As New PaletteBack()
    Public ReadOnly Property Border As New PaletteBorder()
End Class

Public Class PaletteComboBox
    Public ReadOnly Property Content As New PaletteText(Nothing)
End Class

Public Class ButtonStateCommon
    Public ReadOnly Property Back As New PaletteBack()
    Public ReadOnly Property Content As New PaletteContent(Nothing)
End Class

Public Class ComboBoxStateCommon
    Public ReadOnly Property ComboBox As New PaletteComboBox()
End Class

Public Class LabelStateCommon
    Friend Sub New(owner As Control)
        ShortText = New PaletteText(owner)
    End Sub

    Public ReadOnly Property ShortText As PaletteText
    Public ReadOnly Property LongText As New PaletteText(Nothing)
End Class

Public Class HeaderStateCommon
    Friend Sub New(owner As Control)
        Content = New PaletteContent(owner)
    End Sub

    Public ReadOnly Property Border As New PaletteBorder()
    Public ReadOnly Property Content As PaletteContent
End Class

Public Class HeaderGroupStateCommon
    Public ReadOnly Property HeaderSecondary As New PaletteHeader()
End Class
