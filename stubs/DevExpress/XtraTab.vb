' Stand-in for DevExpress's tab control (XtraTabControl, XtraTabPage) and its BorderStyles enum, for
' the quote importer's main form, built on the Windows Forms TabControl and TabPage. A page whose
' PageVisible is False is kept out of its tab control's pages; looks (appearance, borders, skin,
' paint style) are stored only.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        Style3D
    End Enum
End Namespace

Namespace DevExpress.XtraTab
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Private _pendingSelection As XtraTabPage

        Public Shadows ReadOnly Property Appearance As New TabControlAppearance()
        Public ReadOnly Property LookAndFeel As New TabLookAndFeel()
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Property BorderStylePage As XtraEditors.Controls.BorderStyles
        Public Property PaintStyleName As String = ""

        ''' <summary>The selected page. A page not yet among the pages is selected when it is added.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If TabPages.Contains(value) Then
                    SelectedTab = value
                Else
                    _pendingSelection = value
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New PageCollection(Me)
        End Function

        ''' <summary>Keeps out pages whose PageVisible is False: such a page only remembers this control
        ''' and its place, to come back when made visible.</summary>
        Private Class PageCollection
            Inherits TabControl.ControlCollection
            Private ReadOnly _tabs As XtraTabControl

            Public Sub New(tabs As XtraTabControl)
                MyBase.New(tabs)
                _tabs = tabs
            End Sub

            Public Overrides Sub Add(value As Control)
                Dim page = TryCast(value, XtraTabPage)
                If page IsNot Nothing AndAlso Not page.PageVisible Then
                    page.HiddenFrom = _tabs
                    page.HiddenIndex = _tabs.TabPages.Count
                    Return
                End If
                MyBase.Add(value)
                If page IsNot Nothing AndAlso page Is _tabs._pendingSelection Then
                    _tabs._pendingSelection = Nothing
                    _tabs.SelectedTab = page
                End If
            End Sub
        End Class
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Private _pageVisible As Boolean = True
        Private _pageEnabled As Boolean = True
        Friend HiddenFrom As XtraTabControl
        Friend HiddenIndex As Integer

        ''' <summary>False takes the page out of its tab control's pages (or keeps it out when added
        ''' later); True puts it back at its place, leaving the selected page selected.</summary>
        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                If value = _pageVisible Then Return
                _pageVisible = value
                Dim tabs = TryCast(Parent, XtraTabControl)
                If Not value AndAlso tabs IsNot Nothing Then
                    HiddenFrom = tabs
                    HiddenIndex = tabs.TabPages.IndexOf(Me)
                    tabs.TabPages.Remove(Me)
                ElseIf value AndAlso HiddenFrom IsNot Nothing Then
                    tabs = HiddenFrom
                    HiddenFrom = Nothing
                    Dim selected = tabs.SelectedTab
                    If HiddenIndex < tabs.TabPages.Count Then
                        tabs.TabPages.Insert(HiddenIndex, Me)
                    Else
                        tabs.TabPages.Add(Me)
                    End If
                    If selected IsNot Nothing Then tabs.SelectedTab = selected
                End If
            End Set
        End Property

        ''' <summary>False disables the page's controls.</summary>
        Public Property PageEnabled As Boolean
            Get
                Return _pageEnabled
            End Get
            Set(value As Boolean)
                _pageEnabled = value
                Enabled = value
            End Set
        End Property
    End Class

    Public Class TabControlAppearance
        Public Property BackColor As Color
        Public ReadOnly Property Options As New TabControlAppearanceOptions()
    End Class

    Public Class TabControlAppearanceOptions
        Public Property UseBackColor As Boolean
    End Class

    Public Class TabLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace
