' Stand-in for the UI toolkit ComponentFactory.Krypton.Toolkit, written from how this program
' (src/) calls it. This file: the enumerations, the palette value objects that the designers reach
' through Values / Images / StateCommon / GridStyles, the colours of each palette mode, and the
' helper that draws an image, a text and an extra text inside a rectangle.
Option Strict On
Option Explicit On

Namespace ComponentFactory.Krypton.Toolkit

#Region "Enumerations"

    ''' <summary>
    ''' The toolkit's PaletteModeManager also has the Office 2007 modes and Custom, which this stub
    ''' lacks, so these members do not carry the toolkit's numbers; a mode that is stored as a
    ''' number therefore maps to a different mode here.
    ''' </summary>
    Public Enum PaletteModeManager
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleOrange
        SparklePurple
        SparkleBlue
        ProfessionalSystem
        ProfessionalOffice2003
    End Enum

    Public Enum PaletteRelativeAlign
        Inherit = -1
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum LabelStyle
        ''' <summary>
        ''' The toolkit has many more label styles than these five, so the numbers differ; here a
        ''' style only picks bold, italic or regular for the inherited font, through FontStyleOf.
        ''' </summary>
        NormalPanel
        BoldPanel
        ItalicPanel
        ItalicControl
        AlternatePanel
    End Enum

    ' Integer enum: the designers also write values with no name here (CType(49, PaletteBackStyle)).
    Public Enum PaletteBackStyle
        ''' <summary>
        ''' Only seven back styles are named here, numbered 0 to 6, while the toolkit defines many
        ''' more back styles under other numbers, so a numeric value written by a designer seldom
        ''' names the same style in this stub; BackFor gives every number without a name here the
        ''' client colour Back.
        ''' </summary>
        PanelClient
        PanelAlternate
        HeaderForm
        FormDialog
        GridBackgroundSheet
        GridBackgroundCustom1
        ContextMenuOuter
    End Enum

    Public Enum VisualOrientation
        ''' <summary>
        ''' The toolkit's VisualOrientation also has Top and Bottom ahead of Left and Right, so Left
        ''' is 0 and Right is 1 here but not in the toolkit.
        ''' </summary>
        Left
        Right
    End Enum

    Public Enum InheritBool
        Inherit
        [True]
        [False]
    End Enum

    Public Enum DataGridViewStyle
        List
        Mixed
    End Enum

    Public Enum GridStyle
        List
        Sheet
    End Enum

    Public Enum SeparatorStyle
        LowProfile
        HighProfile
    End Enum

    Public Enum PaletteRectangleAlign
        Inherit
        Form
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteColorStyle
        Inherit
        Solid
    End Enum

    Public Enum PaletteImageStyle
        Inherit
        Tile
    End Enum

#End Region

#Region "Palette value objects (each tells its owner when a value changes)"

    ''' <summary>Background: colour, image and how the image is laid out.</summary>
    Public Class PaletteBack
        Private ReadOnly _changed As Action
        Private _color1 As Color = Color.Empty
        Private _image As Image
        Private _imageStyle As PaletteImageStyle = PaletteImageStyle.Inherit

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        ''' <summary>Empty means "take the palette's colour".</summary>
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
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

        Public Property ImageStyle As PaletteImageStyle
            Get
                Return _imageStyle
            End Get
            Set(value As PaletteImageStyle)
                _imageStyle = value
                _changed?.Invoke()
            End Set
        End Property
    End Class

    Public Class PaletteBorder
        Private ReadOnly _changed As Action
        Private _colorStyle As PaletteColorStyle = PaletteColorStyle.Inherit
        Private _drawBorders As PaletteDrawBorders = PaletteDrawBorders.Top Or PaletteDrawBorders.Bottom Or PaletteDrawBorders.Left Or PaletteDrawBorders.Right
        Private _set As Boolean

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property ColorStyle As PaletteColorStyle
            Get
                Return _colorStyle
            End Get
            Set(value As PaletteColorStyle)
                _colorStyle = value
                _changed?.Invoke()
            End Set
        End Property

        Public Property DrawBorders As PaletteDrawBorders
            Get
                Return _drawBorders
            End Get
            Set(value As PaletteDrawBorders)
                _drawBorders = value
                _set = True
                _changed?.Invoke()
            End Set
        End Property

        Friend ReadOnly Property DrawBordersSet As Boolean
            Get
                Return _set
            End Get
        End Property
    End Class

    ''' <summary>How one text (short text = Values.Text, long text = Values.ExtraText) is drawn.</summary>
    Public Class PaletteContentText
        Private ReadOnly _changed As Action
        Private _textH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _textV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _multiLineH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _multiLine As InheritBool = InheritBool.Inherit
        Private _colorAlign As PaletteRectangleAlign = PaletteRectangleAlign.Inherit
        Private _font As Font

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property TextH As PaletteRelativeAlign
            Get
                Return _textH
            End Get
            Set(value As PaletteRelativeAlign)
                _textH = value
                _changed?.Invoke()
            End Set
        End Property

        Public Property TextV As PaletteRelativeAlign
            Get
                Return _textV
            End Get
            Set(value As PaletteRelativeAlign)
                _textV = value
                _changed?.Invoke()
            End Set
        End Property

        ''' <summary>Alignment of the lines of a multi-line text against each other.</summary>
        Public Property MultiLineH As PaletteRelativeAlign
            Get
                Return _multiLineH
            End Get
            Set(value As PaletteRelativeAlign)
                _multiLineH = value
                _changed?.Invoke()
            End Set
        End Property

        ''' <summary>[True] lets the text wrap onto several lines.</summary>
        Public Property MultiLine As InheritBool
            Get
                Return _multiLine
            End Get
            Set(value As InheritBool)
                _multiLine = value
                _changed?.Invoke()
            End Set
        End Property

        ''' <summary>Stored only (it aligns a colour gradient, and this stand-in paints flat colours).</summary>
        Public Property ColorAlign As PaletteRectangleAlign
            Get
                Return _colorAlign
            End Get
            Set(value As PaletteRectangleAlign)
                _colorAlign = value
                _changed?.Invoke()
            End Set
        End Property

        ''' <summary>Nothing means the control's own Font.</summary>
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                _changed?.Invoke()
            End Set
        End Property
    End Class

    Public Class PaletteContentImage
        Private ReadOnly _changed As Action
        Private _imageH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _imageV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property ImageH As PaletteRelativeAlign
            Get
                Return _imageH
            End Get
            Set(value As PaletteRelativeAlign)
                _imageH = value
                _changed?.Invoke()
            End Set
        End Property

        Public Property ImageV As PaletteRelativeAlign
            Get
                Return _imageV
            End Get
            Set(value As PaletteRelativeAlign)
                _imageV = value
                _changed?.Invoke()
            End Set
        End Property
    End Class

    ''' <summary>Content of a control: its font, its two texts and its image.</summary>
    Public Class PaletteContent
        Private ReadOnly _changed As Action
        Private _font As Font

        Friend Sub New(changed As Action)
            _changed = changed
            ShortText = New PaletteContentText(changed)
            LongText = New PaletteContentText(changed)
            Image = New PaletteContentImage(changed)
        End Sub

        Public ReadOnly Property ShortText As PaletteContentText
        Public ReadOnly Property LongText As PaletteContentText
        Public ReadOnly Property Image As PaletteContentImage

        ''' <summary>Font of the whole content (text boxes); Nothing means the control's own Font.</summary>
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                _changed?.Invoke()
            End Set
        End Property
    End Class

    ''' <summary>Back, border and content of a control state.</summary>
    Public Class PaletteTriple
        Friend Sub New(changed As Action)
            Back = New PaletteBack(changed)
            Border = New PaletteBorder(changed)
            Content = New PaletteContent(changed)
        End Sub

        Public ReadOnly Property Back As PaletteBack
        Public ReadOnly Property Border As PaletteBorder
        Public ReadOnly Property Content As PaletteContent
    End Class

    ''' <summary>StateCommon of the data grid.</summary>
    Public Class PaletteDataGridViewAll
        Private ReadOnly _changed As Action
        Private _backStyle As PaletteBackStyle = PaletteBackStyle.GridBackgroundSheet
        Private _backStyleSet As Boolean

        Friend Sub New(changed As Action)
            _changed = changed
            DataCell = New PaletteTriple(changed)
        End Sub

        Public ReadOnly Property DataCell As PaletteTriple

        Public Property BackStyle As PaletteBackStyle
            Get
                Return _backStyle
            End Get
            Set(value As PaletteBackStyle)
                _backStyle = value
                _backStyleSet = True
                _changed?.Invoke()
            End Set
        End Property

        Friend ReadOnly Property BackStyleSet As Boolean
            Get
                Return _backStyleSet
            End Get
        End Property
    End Class

    Public Class DataGridViewStyles
        Private ReadOnly _changed As Action
        Private _style As DataGridViewStyle = DataGridViewStyle.List
        Private _styleBackground As PaletteBackStyle = PaletteBackStyle.GridBackgroundSheet
        Private _styleColumn As GridStyle = GridStyle.List

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property Style As DataGridViewStyle
            Get
                Return _style
            End Get
            Set(value As DataGridViewStyle)
                _style = value
                _changed?.Invoke()
            End Set
        End Property

        Public Property StyleBackground As PaletteBackStyle
            Get
                Return _styleBackground
            End Get
            Set(value As PaletteBackStyle)
                _styleBackground = value
                _changed?.Invoke()
            End Set
        End Property

        Public Property StyleColumn As GridStyle
            Get
                Return _styleColumn
            End Get
            Set(value As GridStyle)
                _styleColumn = value
                _changed?.Invoke()
            End Set
        End Property
    End Class

    ''' <summary>Values of a button, label, check box or radio button. Text is the control's own Text.</summary>
    Public Class ButtonValues
        Private ReadOnly _owner As Control
        Private ReadOnly _changed As Action
        Private _extraText As String = String.Empty
        Private _image As Image

        Friend Sub New(owner As Control, changed As Action)
            _owner = owner
            _changed = changed
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(value As String)
                _extraText = If(value, String.Empty)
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

    ''' <summary>Values of a group box. Heading is the group box's own Text.</summary>
    Public Class GroupBoxValues
        Private ReadOnly _owner As Control
        Private ReadOnly _changed As Action
        Private _image As Image

        Friend Sub New(owner As Control, changed As Action)
            _owner = owner
            _changed = changed
        End Sub

        Public Property Heading As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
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

    ''' <summary>Glyph images of a check box or radio button for each check state. Stored only: the
    ''' stand-in draws the standard Windows Forms glyph.</summary>
    Public Class CheckBoxImages
        Public Property CheckedNormal As Image
        Public Property CheckedPressed As Image
        Public Property CheckedTracking As Image
        Public Property UncheckedNormal As Image
        Public Property UncheckedPressed As Image
        Public Property UncheckedTracking As Image
    End Class

#End Region

#Region "Palette colours"

    ''' <summary>The colours of one palette mode.</summary>
    Friend NotInheritable Class PaletteColours
        Public Back As Color            ' forms, client panels, dialogs
        Public Alternate As Color       ' alternate panels
        Public Header As Color          ' header panels
        Public Sheet As Color           ' grid background
        Public Text As Color            ' text of labels, check boxes, radio buttons, captions
        Public Button As Color          ' button face
        Public ButtonText As Color
        Public ButtonChecked As Color   ' face of a checked check button

        Private Shared Function Make(back As Color, alternate As Color, header As Color, text As Color,
                                     button As Color, checkedFace As Color) As PaletteColours
            Return New PaletteColours With {
                .Back = back, .Alternate = alternate, .Header = header,
                .Sheet = Blend(back, Color.White, 0.6), .Text = text,
                .Button = button, .ButtonText = Color.Black, .ButtonChecked = checkedFace}
        End Function

        Friend Shared Function Blend(a As Color, b As Color, amountOfB As Double) As Color
            Return Color.FromArgb(CInt(a.R + (CInt(b.R) - a.R) * amountOfB),
                                  CInt(a.G + (CInt(b.G) - a.G) * amountOfB),
                                  CInt(a.B + (CInt(b.B) - a.B) * amountOfB))
        End Function

        ''' <summary>
        ''' The toolkit draws each mode from its own palette, gradients included; this stub gives
        ''' each mode six fixed flat colours through Make, and any value not listed, Office2010Blue
        ''' among them, falls to the last branch. Sheet is always 60% of the way from Back to white:
        ''' for Office2010Blue the red 207 becomes 207 + (255 - 207) * 0.6 = 235.8, which CInt
        ''' rounds to 236.
        ''' </summary>
        Friend Shared Function ForMode(mode As PaletteModeManager) As PaletteColours
            Select Case mode
                Case PaletteModeManager.Office2010Silver
                    Return Make(Color.FromArgb(233, 236, 240), Color.FromArgb(218, 222, 228), Color.FromArgb(198, 204, 212),
                                Color.Black, Color.FromArgb(246, 247, 248), Color.FromArgb(252, 217, 139))
                Case PaletteModeManager.Office2010Black
                    Return Make(Color.FromArgb(83, 83, 83), Color.FromArgb(66, 66, 66), Color.FromArgb(45, 45, 45),
                                Color.White, Color.FromArgb(205, 205, 205), Color.FromArgb(252, 217, 139))
                Case PaletteModeManager.SparkleOrange
                    Return Make(Color.FromArgb(253, 226, 196), Color.FromArgb(248, 206, 160), Color.FromArgb(240, 170, 100),
                                Color.Black, Color.FromArgb(255, 242, 228), Color.FromArgb(250, 160, 60))
                Case PaletteModeManager.SparklePurple
                    Return Make(Color.FromArgb(228, 216, 242), Color.FromArgb(210, 194, 232), Color.FromArgb(186, 160, 220),
                                Color.Black, Color.FromArgb(243, 236, 250), Color.FromArgb(196, 150, 235))
                Case PaletteModeManager.SparkleBlue
                    Return Make(Color.FromArgb(176, 206, 242), Color.FromArgb(150, 188, 234), Color.FromArgb(120, 166, 226),
                                Color.Black, Color.FromArgb(226, 238, 252), Color.FromArgb(110, 170, 245))
                Case PaletteModeManager.ProfessionalSystem
                    Return Make(SystemColors.Control, SystemColors.ControlLight, SystemColors.ControlDark,
                                SystemColors.ControlText, SystemColors.Control, SystemColors.GradientActiveCaption)
                Case PaletteModeManager.ProfessionalOffice2003
                    Return Make(Color.FromArgb(236, 233, 216), Color.FromArgb(222, 218, 198), Color.FromArgb(158, 190, 245),
                                Color.Black, Color.FromArgb(248, 247, 240), Color.FromArgb(255, 210, 140))
                Case Else ' Office2010Blue
                    Return Make(Color.FromArgb(207, 221, 238), Color.FromArgb(187, 206, 230), Color.FromArgb(165, 194, 226),
                                Color.Black, Color.FromArgb(232, 240, 250), Color.FromArgb(252, 217, 139))
            End Select
        End Function

        ''' <summary>The colours of the mode the manager holds now.</summary>
        Friend Shared ReadOnly Property Current As PaletteColours
            Get
                Return ForMode(KryptonManager.CurrentMode)
            End Get
        End Property

        ''' <summary>Background colour of a back style (unnamed numeric styles take the client colour).</summary>
        Friend Function BackFor(style As PaletteBackStyle) As Color
            Select Case style
                Case PaletteBackStyle.PanelAlternate : Return Alternate
                Case PaletteBackStyle.HeaderForm : Return Header
                Case PaletteBackStyle.GridBackgroundSheet, PaletteBackStyle.GridBackgroundCustom1 : Return Sheet
                Case PaletteBackStyle.ContextMenuOuter : Return Blend(Back, Color.White, 0.8)
                Case Else : Return Back
            End Select
        End Function
    End Class

#End Region

#Region "Drawing helpers"

    Friend Module KryptonDraw

        Friend Function FontStyleOf(style As LabelStyle) As FontStyle
            Select Case style
                Case LabelStyle.BoldPanel : Return FontStyle.Bold
                Case LabelStyle.ItalicPanel, LabelStyle.ItalicControl : Return FontStyle.Italic
                Case Else : Return FontStyle.Regular
            End Select
        End Function

        ''' <summary>Font of a text control: the explicit StateCommon font, or the inherited font with
        ''' the style of its LabelStyle.</summary>
        Friend Sub ApplyLabelFont(c As Control, explicitFont As Font, style As LabelStyle)
            If explicitFont IsNot Nothing Then
                c.Font = explicitFont
                Return
            End If
            c.ResetFont()
            Dim fs As FontStyle = FontStyleOf(style)
            If fs <> FontStyle.Regular AndAlso c.Font.Style <> fs Then c.Font = New Font(c.Font, fs)
        End Sub

        Friend Function Resolve(value As PaletteRelativeAlign, fallback As PaletteRelativeAlign) As PaletteRelativeAlign
            Return If(value = PaletteRelativeAlign.Inherit, fallback, value)
        End Function

        Friend Function ToContentAlignment(h As PaletteRelativeAlign, v As PaletteRelativeAlign) As ContentAlignment
            Select Case v
                Case PaletteRelativeAlign.Near
                    Return If(h = PaletteRelativeAlign.Center, ContentAlignment.TopCenter, If(h = PaletteRelativeAlign.Far, ContentAlignment.TopRight, ContentAlignment.TopLeft))
                Case PaletteRelativeAlign.Far
                    Return If(h = PaletteRelativeAlign.Center, ContentAlignment.BottomCenter, If(h = PaletteRelativeAlign.Far, ContentAlignment.BottomRight, ContentAlignment.BottomLeft))
                Case Else
                    Return If(h = PaletteRelativeAlign.Center, ContentAlignment.MiddleCenter, If(h = PaletteRelativeAlign.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
            End Select
        End Function

        Private Function Luminance(c As Color) As Double
            Return (0.299 * c.R + 0.587 * c.G + 0.114 * c.B) / 255.0
        End Function

        ''' <summary>The fore colour, or black / white when it would not be readable on the back colour.</summary>
        Friend Function Readable(fore As Color, back As Color) As Color
            ' The toolkit takes text colours from its palette and does not swap them for contrast;
            ' this stub keeps the fore colour unless the back colour is at least half opaque and
            ' the two differ in luminance by less than 0.35, and then draws black on a back
            ' brighter than 0.5, otherwise white.
            If back.A < 128 Then Return fore
            If Math.Abs(Luminance(fore) - Luminance(back)) >= 0.35 Then Return fore
            Return If(Luminance(back) > 0.5, Color.Black, Color.White)
        End Function

        Private Function Offset(align As PaletteRelativeAlign, space As Integer, size As Integer) As Integer
            Select Case align
                Case PaletteRelativeAlign.Center : Return (space - size) \ 2
                Case PaletteRelativeAlign.Far : Return space - size
                Case Else : Return 0
            End Select
        End Function

        Private Function HFlag(align As PaletteRelativeAlign) As TextFormatFlags
            Select Case align
                Case PaletteRelativeAlign.Center : Return TextFormatFlags.HorizontalCenter
                Case PaletteRelativeAlign.Far : Return TextFormatFlags.Right
                Case Else : Return TextFormatFlags.Left
            End Select
        End Function

        ''' <summary>One text to draw: what, with which font and layout.</summary>
        Private Structure TextPart
            Public Text As String
            Public Font As Font
            Public H As PaletteRelativeAlign
            Public V As PaletteRelativeAlign
            Public LinesH As PaletteRelativeAlign
            Public Flags As TextFormatFlags
            Public Size As Size
        End Structure

        Private Function MakePart(text As String, style As PaletteContentText, controlFont As Font,
                                  defaultH As PaletteRelativeAlign, useMnemonic As Boolean, maxWidth As Integer) As TextPart
            Dim p As New TextPart
            p.Text = text
            p.Font = If(style.Font, controlFont)
            p.H = Resolve(style.TextH, defaultH)
            p.V = Resolve(style.TextV, PaletteRelativeAlign.Center)
            p.LinesH = Resolve(style.MultiLineH, p.H)
            p.Flags = TextFormatFlags.NoPadding
            If style.MultiLine = InheritBool.[True] Then p.Flags = p.Flags Or TextFormatFlags.WordBreak Else p.Flags = p.Flags Or TextFormatFlags.EndEllipsis
            If Not useMnemonic Then p.Flags = p.Flags Or TextFormatFlags.NoPrefix
            If String.IsNullOrEmpty(text) Then
                p.Size = Size.Empty
            Else
                Dim s As Size = TextRenderer.MeasureText(text, p.Font, New Size(Math.Max(1, maxWidth), Integer.MaxValue), p.Flags)
                p.Size = New Size(Math.Min(s.Width, Math.Max(1, maxWidth)), s.Height)
            End If
            Return p
        End Function

        Private Sub DrawPart(g As Graphics, p As TextPart, x As Integer, y As Integer, width As Integer, color As Color)
            If String.IsNullOrEmpty(p.Text) Then Return
            ' The block is placed by TextH; its lines are aligned against each other by MultiLineH.
            Dim bx As Integer = x + Offset(p.H, width, p.Size.Width)
            TextRenderer.DrawText(g, p.Text, p.Font, New Rectangle(bx, y, p.Size.Width, p.Size.Height + 1), color, p.Flags Or HFlag(p.LinesH))
        End Sub

        ''' <summary>Draws an image, a short text and a long text (extra text) inside bounds, the way
        ''' the StateCommon alignments of the control ask for.</summary>
        Friend Sub DrawContent(g As Graphics, bounds As Rectangle, enabled As Boolean, foreColor As Color, backColor As Color,
                               controlFont As Font, content As PaletteContent, defaultH As PaletteRelativeAlign,
                               shortText As String, longText As String, image As Image, useMnemonic As Boolean)
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
            Dim color As Color = If(enabled, Readable(foreColor, backColor), SystemColors.GrayText)
            Dim hasText As Boolean = Not String.IsNullOrEmpty(shortText) OrElse Not String.IsNullOrEmpty(longText)
            Dim textRect As Rectangle = bounds
            Const Gap As Integer = 4

            If image IsNot Nothing Then
                Dim iw As Integer = image.Width, ih As Integer = image.Height
                If ih > bounds.Height Then ' scale down to fit the height
                    iw = Math.Max(1, iw * bounds.Height \ ih) : ih = bounds.Height
                End If
                Dim imgH As PaletteRelativeAlign = Resolve(content.Image.ImageH, If(hasText, PaletteRelativeAlign.Near, PaletteRelativeAlign.Center))
                Dim imgV As PaletteRelativeAlign = Resolve(content.Image.ImageV, PaletteRelativeAlign.Center)
                Dim ix As Integer
                If hasText AndAlso imgH = PaletteRelativeAlign.Center Then
                    ' Image centred with text: image and text go side by side as one centred block.
                    Dim probe As TextPart = MakePart(shortText, content.ShortText, controlFont, defaultH, useMnemonic, bounds.Width - iw - Gap)
                    Dim probe2 As TextPart = MakePart(longText, content.LongText, controlFont, defaultH, useMnemonic, bounds.Width - iw - Gap)
                    Dim total As Integer = iw + Gap + Math.Max(probe.Size.Width, probe2.Size.Width)
                    ix = bounds.X + Math.Max(0, (bounds.Width - total) \ 2)
                    textRect = New Rectangle(ix + iw + Gap, bounds.Y, Math.Max(0, bounds.Right - (ix + iw + Gap)), bounds.Height)
                    defaultH = PaletteRelativeAlign.Near
                    content = Nothing ' texts below are drawn left-aligned in the remaining area
                ElseIf imgH = PaletteRelativeAlign.Far Then
                    ix = bounds.Right - iw
                    If hasText Then textRect = New Rectangle(bounds.X, bounds.Y, Math.Max(0, bounds.Width - iw - Gap), bounds.Height)
                Else
                    ix = bounds.X + If(imgH = PaletteRelativeAlign.Center, (bounds.Width - iw) \ 2, 0)
                    If hasText Then textRect = New Rectangle(bounds.X + iw + Gap, bounds.Y, Math.Max(0, bounds.Width - iw - Gap), bounds.Height)
                End If
                Dim iy As Integer = bounds.Y + Offset(imgV, bounds.Height, ih)
                Dim dest As New Rectangle(ix, iy, iw, ih)
                If enabled Then
                    g.DrawImage(image, dest)
                Else
                    Using small As New Bitmap(image, iw, ih)
                        ControlPaint.DrawImageDisabled(g, small, ix, iy, backColor)
                    End Using
                End If
            End If
            If Not hasText OrElse textRect.Width <= 0 Then Return

            Dim shortStyle As PaletteContentText, longStyle As PaletteContentText
            If content Is Nothing Then
                shortStyle = New PaletteContentText(Nothing) : longStyle = New PaletteContentText(Nothing)
                shortStyle.TextH = PaletteRelativeAlign.Near : longStyle.TextH = PaletteRelativeAlign.Near
            Else
                shortStyle = content.ShortText : longStyle = content.LongText
            End If
            Dim p1 As TextPart = MakePart(shortText, shortStyle, controlFont, defaultH, useMnemonic, textRect.Width)
            Dim p2 As TextPart = MakePart(longText, longStyle, controlFont, defaultH, useMnemonic, textRect.Width)
            If p2.Size.IsEmpty OrElse p1.Size.IsEmpty OrElse p1.V = p2.V Then
                ' One block: the short text above the long text, placed by the short text's TextV.
                Dim v As PaletteRelativeAlign = If(p1.Size.IsEmpty, p2.V, p1.V)
                Dim blockH As Integer = p1.Size.Height + p2.Size.Height
                Dim y As Integer = textRect.Y + Offset(v, textRect.Height, blockH)
                DrawPart(g, p1, textRect.X, y, textRect.Width, color)
                DrawPart(g, p2, textRect.X, y + p1.Size.Height, textRect.Width, color)
            Else
                DrawPart(g, p1, textRect.X, textRect.Y + Offset(p1.V, textRect.Height, p1.Size.Height), textRect.Width, color)
                DrawPart(g, p2, textRect.X, textRect.Y + Offset(p2.V, textRect.Height, p2.Size.Height), textRect.Width, color)
            End If
        End Sub

    End Module

#End Region

End Namespace
