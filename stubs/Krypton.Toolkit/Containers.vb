' Stand-in for the Krypton Toolkit's header and group controls, for the quote importer's main form:
' KryptonHeader (a label showing an image, a heading and a description), KryptonGroup (a bordered
' box whose Panel holds the controls), KryptonHeaderGroup (a header strip with heading, image and
' ButtonSpecs shown as real buttons, above a Panel holding the controls) and ButtonSpecHeaderGroup.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Friend Module HeaderPainting
    Friend ReadOnly PrimaryBack As Color = Color.FromArgb(214, 228, 245)
    Friend ReadOnly SecondaryBack As Color = Color.FromArgb(240, 243, 248)

    ''' <summary>Draws image, heading and description from left to right, centred vertically.</summary>
    Friend Sub PaintHeading(g As Graphics, bounds As Rectangle, image As Image, heading As String, headingFont As Font,
                            description As String, descriptionFont As Font, color As Color)
        Dim x = bounds.X + 4
        If image IsNot Nothing Then
            Dim h = Math.Max(Math.Min(image.Height, bounds.Height - 4), 1)
            Dim w = image.Width * h \ Math.Max(image.Height, 1)
            g.DrawImage(image, x, bounds.Y + (bounds.Height - h) \ 2, w, h)
            x += w + 4
        End If
        x += DrawBlock(g, heading, headingFont, x, bounds, color) + 12
        DrawBlock(g, description, descriptionFont, x, bounds, color)
    End Sub

    ''' <summary>Draws wrapped text from x to the right edge of bounds and returns its width.</summary>
    Private Function DrawBlock(g As Graphics, text As String, font As Font, x As Integer, bounds As Rectangle, color As Color) As Integer
        If String.IsNullOrEmpty(text) OrElse x >= bounds.Right Then Return 0
        Dim flags = TextFormatFlags.Left Or TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix
        Dim size = TextRenderer.MeasureText(g, text, font, New Size(bounds.Right - x, bounds.Height), flags)
        TextRenderer.DrawText(g, text, font, New Rectangle(x, bounds.Y + (bounds.Height - size.Height) \ 2, bounds.Right - x, size.Height), color, flags)
        Return size.Width
    End Function
End Module

''' <summary>A Label-like header: Values.Heading is its Text; image, heading and description are drawn
''' on a background of its HeaderStyle, with the borders StateCommon.Border.DrawBorders names.</summary>
Public Class KryptonHeader
    Inherits Label
    Private _headerStyle As HeaderStyle

    Public Sub New()
        Values = New HeaderValues(AddressOf ValuesChanged)
        StateCommon = New HeaderStateCommon(Me)
    End Sub

    Public ReadOnly Property Values As HeaderValues
    Public ReadOnly Property StateCommon As HeaderStateCommon

    Public Property HeaderStyle As HeaderStyle
        Get
            Return _headerStyle
        End Get
        Set(value As HeaderStyle)
            _headerStyle = value
            Invalidate()
        End Set
    End Property

    Private Sub ValuesChanged()
        Text = Values.Heading
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        Using back As New SolidBrush(If(_headerStyle = HeaderStyle.Primary, PrimaryBack, SecondaryBack))
            g.FillRectangle(back, ClientRectangle)
        End Using
        Dim sides = StateCommon.Border.DrawBorders
        Dim r = Width - 1, b = Height - 1
        If sides.HasFlag(PaletteDrawBorders.Top) Then g.DrawLine(SystemPens.ControlDark, 0, 0, r, 0)
        If sides.HasFlag(PaletteDrawBorders.Bottom) Then g.DrawLine(SystemPens.ControlDark, 0, b, r, b)
        If sides.HasFlag(PaletteDrawBorders.Left) Then g.DrawLine(SystemPens.ControlDark, 0, 0, 0, b)
        If sides.HasFlag(PaletteDrawBorders.Right) Then g.DrawLine(SystemPens.ControlDark, r, 0, r, b)
        PaintHeading(g, ClientRectangle, Values.Image, Values.Heading, Font,
                     Values.Description, If(StateCommon.Content.LongText.Font, Font), ForeColor)
    End Sub
End Class

''' <summary>The Panel of a KryptonGroup or KryptonHeaderGroup, which holds the controls.</summary>
Public Class KryptonGroupPanel
    Inherits Panel
    Implements ISupportInitialize

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>A box with a one-pixel border whose Panel fills the rest. Between BeginInit and EndInit
''' the Panel follows each size change at once (the designer has suspended layout), so controls the
''' designer then places in it measure their anchors from its final size; later it is placed on
''' layout, so anchored controls follow when the group is resized.</summary>
Public Class KryptonGroup
    Inherits Control
    Implements ISupportInitialize
    Private _initializing As Boolean

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw, True)
        SuspendLayout() ' no PlaceParts before a derived group has made its parts
        Controls.Add(Panel)
        ResumeLayout(False)
    End Sub

    Public ReadOnly Property Panel As New KryptonGroupPanel()

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        If _initializing Then PlaceParts()
    End Sub

    Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
        MyBase.OnLayout(levent)
        PlaceParts()
    End Sub

    Protected Overridable Sub PlaceParts()
        Panel.SetBounds(1, 1, Math.Max(Width - 2, 0), Math.Max(Height - 2, 0))
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        _initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        _initializing = False
    End Sub
End Class

''' <summary>A KryptonGroup with a header strip at its top (ValuesPrimary heading and image, and the
''' ButtonSpecs as buttons at its right end) above its Panel. ValuesSecondary, StateCommon and
''' AutoCollapseArrow are stored.</summary>
Public Class KryptonHeaderGroup
    Inherits KryptonGroup
    Private ReadOnly _header As New HeaderStrip()

    Public Sub New()
        ValuesPrimary = New HeaderValues(AddressOf _header.Invalidate)
        ValuesSecondary = New HeaderValues(Nothing)
        _header.Values = ValuesPrimary
        ButtonSpecs = New ButtonSpecHeaderGroupCollection(_header)
        Controls.Add(_header)
    End Sub

    Public ReadOnly Property ValuesPrimary As HeaderValues
    Public ReadOnly Property ValuesSecondary As HeaderValues
    Public ReadOnly Property ButtonSpecs As ButtonSpecHeaderGroupCollection
    Public ReadOnly Property StateCommon As New HeaderGroupStateCommon()
    Public Property AutoCollapseArrow As Boolean = True

    Protected Overrides Sub PlaceParts()
        Dim headerHeight = Math.Max(_header.Font.Height, 16) + 14
        Dim w = Math.Max(Width - 2, 0)
        _header.SetBounds(1, 1, w, headerHeight)
        Panel.SetBounds(1, headerHeight + 1, w, Math.Max(Height - headerHeight - 2, 0))
    End Sub

    ''' <summary>The header strip: draws the heading and image; holds the ButtonSpec buttons.</summary>
    Private Class HeaderStrip
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            Font = New Font(Font, FontStyle.Bold)
            BackColor = PrimaryBack
        End Sub

        Public Property Values As HeaderValues

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            PaintHeading(e.Graphics, ClientRectangle, Values.Image, Values.Heading, Font, "", Font, ForeColor)
        End Sub
    End Class
End Class

''' <summary>The ButtonSpecs of a header group: each one added shows its button in the header strip,
''' docked to the right, so the first added ends up leftmost.</summary>
Public Class ButtonSpecHeaderGroupCollection
    Inherits Collection(Of ButtonSpecHeaderGroup)
    Private ReadOnly _strip As Control

    Friend Sub New(strip As Control)
        _strip = strip
    End Sub

    Public Sub AddRange(specs As ButtonSpecHeaderGroup())
        For Each spec In specs
            Add(spec)
        Next
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As ButtonSpecHeaderGroup)
        MyBase.InsertItem(index, item)
        _strip.Controls.Add(item.Button)
    End Sub
End Class

''' <summary>A button of a header group's header: shows Text and Image, and raises Click when its
''' button is clicked (or on PerformClick). UniqueName is stored.</summary>
Public Class ButtonSpecHeaderGroup
    Inherits Component
    Friend ReadOnly Button As New Button()

    Public Event Click As EventHandler

    Public Sub New()
        Button.Dock = DockStyle.Right
        Button.TextImageRelation = TextImageRelation.ImageBeforeText
        Button.Font = New Font(Button.Font, FontStyle.Regular)
        Button.AutoSize = True
        Button.AutoSizeMode = AutoSizeMode.GrowAndShrink
        AddHandler Button.Click, Sub(sender, e) PerformClick()
    End Sub

    Public Property Text As String
        Get
            Return Button.Text
        End Get
        Set(value As String)
            Button.Text = value
        End Set
    End Property

    Public Property Image As Image
        Get
            Return Button.Image
        End Get
        Set(value As Image)
            Button.Image = value
        End Set
    End Property

    Public Property UniqueName As String

    Public Sub PerformClick()
        RaiseEvent Click(Me, EventArgs.Empty)
    End Sub
End Class
