' Stand-in for the Krypton Toolkit's plain controls (form, button, check box, radio button, combo
' box, text box, label, link label, panel) and its manager component, for the quote importer's
' forms. Each derives from the matching Windows Forms control and works as that control does; check
' boxes, radio buttons and labels size to their text unless AutoSize is set False, as the designer
' files expect.
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>A Form whose caption shows TextExtra after the title: "Title - TextExtra".</summary>
Public Class KryptonForm
    Inherits Form
    Private _title As String = ""
    Private _textExtra As String = ""

    Public Overrides Property Text As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = If(value, "")
            ShowCaption()
        End Set
    End Property

    Public Property TextExtra As String
        Get
            Return _textExtra
        End Get
        Set(value As String)
            _textExtra = If(value, "")
            ShowCaption()
        End Set
    End Property

    Private Sub ShowCaption()
        MyBase.Text = If(_textExtra = "", _title, _title & " - " & _textExtra)
    End Sub

    ' A new window takes its caption from here, which would otherwise read Text (the title alone).
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp = MyBase.CreateParams
            cp.Caption = MyBase.Text
            Return cp
        End Get
    End Property
End Class

Public Class KryptonButton
    Inherits Button

    Public Sub New()
        Values = New ButtonValues(Me)
        TextImageRelation = TextImageRelation.ImageBeforeText
    End Sub

    Public ReadOnly Property Values As ButtonValues
    Public ReadOnly Property StateCommon As New ButtonStateCommon()
End Class

Public Class KryptonCheckBox
    Inherits CheckBox

    Public Sub New()
        AutoSize = True
        Values = New TextValues(Me)
    End Sub

    Public ReadOnly Property Values As TextValues
End Class

Public Class KryptonRadioButton
    Inherits RadioButton

    Public Sub New()
        AutoSize = True
        Values = New TextValues(Me)
    End Sub

    Public ReadOnly Property Values As TextValues
End Class

''' <summary>A ComboBox whose DrawMode is only stored: the items are always drawn by the box itself.</summary>
Public Class KryptonComboBox
    Inherits ComboBox
    Implements ISupportInitialize

    Public Shadows Property DrawMode As DrawMode
    Public ReadOnly Property StateCommon As New ComboBoxStateCommon()

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class KryptonTextBox
    Inherits TextBox
End Class

Public Class KryptonLabel
    Inherits Label

    Public Sub New()
        AutoSize = True
        Values = New TextValues(Me)
        StateCommon = New LabelStateCommon(Me)
    End Sub

    Public ReadOnly Property Values As TextValues
    Public ReadOnly Property StateCommon As LabelStateCommon
End Class

Public Class KryptonLinkLabel
    Inherits LinkLabel

    Public Sub New()
        AutoSize = True
        Values = New TextValues(Me)
        StateCommon = New LabelStateCommon(Me)
    End Sub

    Public ReadOnly Property Values As TextValues
    Public ReadOnly Property StateCommon As LabelStateCommon
End Class

Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Public Property PanelBackStyle As PaletteBackStyle

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>The toolkit's global style manager; here it only joins the form's components.</summary>
Public Class KryptonManager
    Inherits Component

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub
End Class
