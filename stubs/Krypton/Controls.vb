' Stand-in for the UI toolkit ComponentFactory.Krypton.Toolkit, written from how this program
' (src/) calls it. This file: the controls. Each one derives from the Windows Forms control it
' stands for and adds the toolkit members the program's designers and code use (Values, StateCommon,
' LabelStyle, PanelBackStyle, ...). Colours come from the palette mode held by KryptonManager.
Option Strict On
Option Explicit On

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>A control that takes its colours from the current palette mode.</summary>
    Friend Interface IKryptonPaletteUser
        Sub ApplyPalette()
    End Interface

#Region "KryptonForm"

    ''' <summary>A form whose background follows KryptonManager.GlobalPaletteMode.</summary>
    Public Class KryptonForm
        Inherits Form
        Implements IKryptonPaletteUser

        Public Sub New()
            MyBase.New()
            KryptonManager.RegisterForm(Me)
            ApplyPalette()
        End Sub

        ''' <summary>
        ''' Only BackColor follows the palette mode here, so the caption bar and window border stay
        ''' the system's own; the toolkit's form can instead draw its own palette-coloured window
        ''' chrome.
        ''' </summary>
        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            BackColor = PaletteColours.Current.Back
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            ' The mode may have changed since the form was built: apply it to the whole form.
            KryptonManager.ApplyTree(Me)
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then KryptonManager.UnregisterForm(Me)
            MyBase.Dispose(disposing)
        End Sub
    End Class

#End Region

#Region "Panels, split container, group box"

    ''' <summary>A panel painted with the palette colour of its PanelBackStyle, or with
    ''' StateCommon.Color1 when code sets one (Color.Empty gives the palette colour back).</summary>
    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize, IKryptonPaletteUser

        Private _panelBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            StateCommon = New PaletteBack(AddressOf ApplyPalette)
            ApplyPalette()
        End Sub

        Public ReadOnly Property StateCommon As PaletteBack

        Public Property PanelBackStyle As PaletteBackStyle
            Get
                Return _panelBackStyle
            End Get
            Set(value As PaletteBackStyle)
                _panelBackStyle = value
                ApplyPalette()
            End Set
        End Property

        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            If StateCommon Is Nothing Then Return
            Dim c As Color = StateCommon.Color1
            If c.IsEmpty Then c = PaletteColours.Current.BackFor(_panelBackStyle)
            BackColor = c
            If BackgroundImage IsNot StateCommon.Image Then BackgroundImage = StateCommon.Image
            BackgroundImageLayout = If(StateCommon.ImageStyle = PaletteImageStyle.Tile, ImageLayout.Tile, ImageLayout.Stretch)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyPalette()
        End Sub
    End Class

    ''' <summary>Panel1 / Panel2 of a KryptonSplitContainer.</summary>
    Public Class KryptonSplitterPanel
        Inherits KryptonPanel
    End Class

    ''' <summary>The content panel of a KryptonGroupBox.</summary>
    Public Class KryptonGroupBoxPanel
        Inherits KryptonPanel
    End Class

    ''' <summary>A split container whose two panels are toolkit panels. The Windows Forms
    ''' SplitterPanels cannot be replaced, so each one holds a KryptonSplitterPanel docked to fill
    ''' it, and Panel1 / Panel2 return those.</summary>
    Public Class KryptonSplitContainer
        Inherits SplitContainer

        Private ReadOnly _panel1 As New KryptonSplitterPanel()
        Private ReadOnly _panel2 As New KryptonSplitterPanel()
        Private _separatorStyle As SeparatorStyle = SeparatorStyle.LowProfile

        Public Sub New()
            _panel1.Dock = DockStyle.Fill
            _panel2.Dock = DockStyle.Fill
            MyBase.Panel1.Controls.Add(_panel1)
            MyBase.Panel2.Controls.Add(_panel2)
        End Sub

        Public Shadows ReadOnly Property Panel1 As KryptonSplitterPanel
            Get
                Return _panel1
            End Get
        End Property

        Public Shadows ReadOnly Property Panel2 As KryptonSplitterPanel
            Get
                Return _panel2
            End Get
        End Property

        ''' <summary>A fixed panel grows with the form's font scaling, like the controls in it.</summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            Dim distance As Integer = SplitterDistance
            MyBase.ScaleControl(factor, specified)
            If FixedPanel = FixedPanel.Panel1 Then
                Dim scale As Single = If(Orientation = Orientation.Vertical, factor.Width, factor.Height)
                Panel1MinSize = CInt(Panel1MinSize * scale)
                SplitterDistance = CInt(distance * scale)
            End If
        End Sub

        ''' <summary>HighProfile draws the splitter bar in the palette's header colour.</summary>
        Public Property SeparatorStyle As SeparatorStyle
            Get
                Return _separatorStyle
            End Get
            Set(value As SeparatorStyle)
                _separatorStyle = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _separatorStyle = SeparatorStyle.HighProfile Then
                Using b As New SolidBrush(PaletteColours.Current.Header)
                    e.Graphics.FillRectangle(b, SplitterRectangle)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>A group box with a caption (Values.Heading = Text, Values.Image, CaptionStyle) and
    ''' an inner toolkit panel (Panel) that fills the area below the caption.</summary>
    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Private _captionStyle As LabelStyle = LabelStyle.BoldPanel
        Private _captionFont As Font

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Values = New GroupBoxValues(Me, AddressOf CaptionChanged)
            Panel = New KryptonGroupBoxPanel() With {.Dock = DockStyle.Fill}
            Controls.Add(Panel)
        End Sub

        Public ReadOnly Property Panel As KryptonGroupBoxPanel
        Public ReadOnly Property Values As GroupBoxValues

        Public Property CaptionStyle As LabelStyle
            Get
                Return _captionStyle
            End Get
            Set(value As LabelStyle)
                _captionStyle = value
                ResetCaptionFont()
            End Set
        End Property

        Private Function CaptionFont() As Font
            If _captionFont Is Nothing Then _captionFont = New Font(Font, KryptonDraw.FontStyleOf(_captionStyle))
            Return _captionFont
        End Function

        Private Function CaptionImageSize() As Size
            If Values Is Nothing OrElse Values.Image Is Nothing Then Return Size.Empty
            Dim img As Image = Values.Image
            If img.Height <= 24 Then Return img.Size
            Return New Size(Math.Max(1, img.Width * 24 \ img.Height), 24)
        End Function

        Private Function CaptionHeight() As Integer
            Return Math.Max(CaptionFont().Height, CaptionImageSize().Height) + 4
        End Function

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim top As Integer = CaptionHeight()
                Return New Rectangle(3, top, Math.Max(0, Width - 6), Math.Max(0, Height - top - 3))
            End Get
        End Property

        Private Sub ResetCaptionFont()
            If _captionFont IsNot Nothing Then _captionFont.Dispose()
            _captionFont = Nothing
            CaptionChanged()
        End Sub

        Private Sub CaptionChanged()
            PerformLayout()
            Invalidate()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            ResetCaptionFont()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim capH As Integer = CaptionHeight()
            Dim colours As PaletteColours = PaletteColours.Current
            Using pen As New Pen(PaletteColours.Blend(colours.Header, Color.Black, 0.25))
                g.DrawRectangle(pen, 0, capH \ 2, Width - 1, Height - capH \ 2 - 1)
            End Using
            Dim imgSize As Size = CaptionImageSize()
            Dim textSize As Size = If(String.IsNullOrEmpty(Text), Size.Empty, TextRenderer.MeasureText(Text, CaptionFont()))
            Dim capW As Integer = 4 + imgSize.Width + If(imgSize.IsEmpty OrElse textSize.IsEmpty, 0, 4) + textSize.Width + 4
            Using b As New SolidBrush(BackColor)
                g.FillRectangle(b, 6, 0, Math.Min(capW, Math.Max(0, Width - 12)), capH)
            End Using
            Dim x As Integer = 10
            If Not imgSize.IsEmpty Then
                g.DrawImage(Values.Image, New Rectangle(x, (capH - imgSize.Height) \ 2, imgSize.Width, imgSize.Height))
                x += imgSize.Width + 4
            End If
            If Not textSize.IsEmpty Then
                Dim color As Color = If(Enabled, KryptonDraw.Readable(colours.Text, BackColor), SystemColors.GrayText)
                TextRenderer.DrawText(g, Text, CaptionFont(), New Point(x, (capH - textSize.Height) \ 2), color)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            CaptionChanged()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _captionFont IsNot Nothing Then _captionFont.Dispose() : _captionFont = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

#End Region

#Region "Buttons"

    ''' <summary>A push button showing Values.Image, Values.Text (= Text) and Values.ExtraText, laid
    ''' out by StateCommon.Content. Button implements IButtonControl (AcceptButton / CancelButton).</summary>
    Public Class KryptonButton
        Inherits Button
        Implements IKryptonPaletteUser

        ' While the base class paints the button face, Text reads empty so that only the face is
        ' drawn; the content is then drawn by this class.
        Private _paintingFace As Boolean

        Public Sub New()
            Values = New ButtonValues(Me, AddressOf Invalidate)
            StateCommon = New PaletteTriple(AddressOf Invalidate)
            ApplyPalette()
        End Sub

        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property StateCommon As PaletteTriple

        Public Overrides Property Text As String
            Get
                If _paintingFace Then Return String.Empty
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            Dim p As PaletteColours = PaletteColours.Current
            BackColor = p.Button
            ForeColor = p.ButtonText
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _paintingFace = True
            Try
                MyBase.OnPaint(e)
            Finally
                _paintingFace = False
            End Try
            Dim r As Rectangle = ClientRectangle
            r.Inflate(-5, -3)
            KryptonDraw.DrawContent(e.Graphics, r, Enabled, ForeColor, BackColor, Font, StateCommon.Content,
                                    PaletteRelativeAlign.Center, MyBase.Text, Values.ExtraText, Values.Image, True)
        End Sub
    End Class

    ''' <summary>A toggle button (a CheckBox drawn as a button). In a KryptonCheckSet, clicking the
    ''' checked button leaves it checked and the set keeps one button checked.</summary>
    Public Class KryptonCheckButton
        Inherits CheckBox
        Implements IKryptonPaletteUser

        Friend CheckSetOwner As KryptonCheckSet

        Public Sub New()
            Appearance = System.Windows.Forms.Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
            AutoCheck = False ' the click is handled below
            Values = New ButtonValues(Me, AddressOf ValuesChanged)
            ApplyPalette()
        End Sub

        Public ReadOnly Property Values As ButtonValues

        Private Sub ValuesChanged()
            Image = Values.Image
            ImageAlign = ContentAlignment.MiddleLeft
            TextImageRelation = If(Image Is Nothing, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
        End Sub

        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            Dim p As PaletteColours = PaletteColours.Current
            BackColor = If(Checked, p.ButtonChecked, p.Button)
            ForeColor = p.ButtonText
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If Not (CheckSetOwner IsNot Nothing AndAlso Checked) Then Checked = Not Checked
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            ' The check set may refuse the change; a newly checked button raises CheckedChanged
            ' before the set unchecks the others and makes it its CheckedButton.
            Dim raise As Boolean = True
            If CheckSetOwner IsNot Nothing Then raise = CheckSetOwner.ButtonCheckedChanging(Me)
            ApplyPalette()
            If raise Then MyBase.OnCheckedChanged(e)
            If CheckSetOwner IsNot Nothing Then CheckSetOwner.ButtonCheckedDone(Me)
        End Sub
    End Class

#End Region

#Region "Check box, radio button, labels"

    ''' <summary>Shared look of KryptonCheckBox and KryptonRadioButton.</summary>
    Friend Module CheckLook
        Friend Sub Apply(c As ButtonBase, values As ButtonValues, content As PaletteContent,
                         style As LabelStyle, position As VisualOrientation)
            If values Is Nothing OrElse content Is Nothing Then Return
            If c.Image IsNot values.Image Then c.Image = values.Image
            c.TextImageRelation = If(c.Image Is Nothing, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
            c.ImageAlign = KryptonDraw.ToContentAlignment(KryptonDraw.Resolve(content.Image.ImageH, PaletteRelativeAlign.Near),
                                                          KryptonDraw.Resolve(content.Image.ImageV, PaletteRelativeAlign.Center))
            c.TextAlign = KryptonDraw.ToContentAlignment(KryptonDraw.Resolve(content.ShortText.TextH, PaletteRelativeAlign.Near),
                                                         KryptonDraw.Resolve(content.ShortText.TextV, PaletteRelativeAlign.Center))
            Dim checkAlign As ContentAlignment = If(position = VisualOrientation.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
            If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).CheckAlign = checkAlign
            If TypeOf c Is RadioButton Then DirectCast(c, RadioButton).CheckAlign = checkAlign
            KryptonDraw.ApplyLabelFont(c, content.ShortText.Font, style)
        End Sub
    End Module

    ''' <summary>
    ''' Images is created but never read, so the check glyph is always the standard Windows Forms
    ''' one. In the toolkit, CheckBoxImages supplies images that replace the drawn check glyph for
    ''' each checked and unchecked state.
    ''' </summary>
    Public Class KryptonCheckBox
        Inherits CheckBox
        Implements IKryptonPaletteUser

        Private _labelStyle As LabelStyle = LabelStyle.NormalPanel
        Private _checkPosition As VisualOrientation = VisualOrientation.Left

        Public Sub New()
            Images = New CheckBoxImages()
            Values = New ButtonValues(Me, AddressOf ApplyLook)
            StateCommon = New PaletteContent(AddressOf ApplyLook)
            ApplyLook()
            ApplyPalette()
        End Sub

        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property Images As CheckBoxImages
        Public ReadOnly Property StateCommon As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLook()
            End Set
        End Property

        Public Property CheckPosition As VisualOrientation
            Get
                Return _checkPosition
            End Get
            Set(value As VisualOrientation)
                _checkPosition = value
                ApplyLook()
            End Set
        End Property

        Private Sub ApplyLook()
            CheckLook.Apply(Me, Values, StateCommon, _labelStyle, _checkPosition)
        End Sub

        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            ForeColor = PaletteColours.Current.Text
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            ApplyLook()
        End Sub

        Protected Overrides Sub OnParentFontChanged(e As EventArgs)
            MyBase.OnParentFontChanged(e)
            ApplyLook()
        End Sub
    End Class

    ''' <summary>
    ''' As with KryptonCheckBox, Images is never read here and the standard radio glyph is always
    ''' drawn. In the toolkit, the images in CheckBoxImages replace that glyph.
    ''' </summary>
    Public Class KryptonRadioButton
        Inherits RadioButton
        Implements IKryptonPaletteUser

        Private _labelStyle As LabelStyle = LabelStyle.NormalPanel
        Private _checkPosition As VisualOrientation = VisualOrientation.Left

        Public Sub New()
            Images = New CheckBoxImages()
            Values = New ButtonValues(Me, AddressOf ApplyLook)
            StateCommon = New PaletteContent(AddressOf ApplyLook)
            ApplyLook()
            ApplyPalette()
        End Sub

        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property Images As CheckBoxImages
        Public ReadOnly Property StateCommon As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLook()
            End Set
        End Property

        Public Property CheckPosition As VisualOrientation
            Get
                Return _checkPosition
            End Get
            Set(value As VisualOrientation)
                _checkPosition = value
                ApplyLook()
            End Set
        End Property

        Private Sub ApplyLook()
            CheckLook.Apply(Me, Values, StateCommon, _labelStyle, _checkPosition)
        End Sub

        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            ForeColor = PaletteColours.Current.Text
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            ApplyLook()
        End Sub

        Protected Overrides Sub OnParentFontChanged(e As EventArgs)
            MyBase.OnParentFontChanged(e)
            ApplyLook()
        End Sub
    End Class

    ''' <summary>A label drawing Values.Image, Values.Text (= Text) and Values.ExtraText, laid out by
    ''' StateCommon; LabelStyle gives the font style.</summary>
    Public Class KryptonLabel
        Inherits Label
        Implements IKryptonPaletteUser

        Private _labelStyle As LabelStyle = LabelStyle.NormalPanel

        Public Sub New()
            Values = New ButtonValues(Me, AddressOf ContentChanged)
            StateCommon = New PaletteContent(AddressOf ApplyLook)
            ApplyLook()
            ApplyPalette()
        End Sub

        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property StateCommon As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLook()
            End Set
        End Property

        Private Sub ApplyLook()
            If StateCommon Is Nothing Then Return
            KryptonDraw.ApplyLabelFont(Me, StateCommon.ShortText.Font, _labelStyle)
            ContentChanged()
        End Sub

        Private Sub ContentChanged()
            If AutoSize Then Size = GetPreferredSize(Size.Empty)
            Invalidate()
        End Sub

        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            ForeColor = PaletteColours.Current.Text
        End Sub

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Dim s As Size = MyBase.GetPreferredSize(proposedSize)
            If Values Is Nothing Then Return s
            If Not String.IsNullOrEmpty(Values.ExtraText) Then
                Dim extra As Size = TextRenderer.MeasureText(Values.ExtraText, If(StateCommon.LongText.Font, Font))
                s = New Size(Math.Max(s.Width, extra.Width + Padding.Horizontal), s.Height + extra.Height)
            End If
            If Values.Image IsNot Nothing Then
                s = New Size(s.Width + Values.Image.Width + 4, Math.Max(s.Height, Values.Image.Height + Padding.Vertical))
            End If
            Return s
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r As Rectangle = ClientRectangle
            r = New Rectangle(r.X + Padding.Left, r.Y + Padding.Top, r.Width - Padding.Horizontal, r.Height - Padding.Vertical)
            KryptonDraw.DrawContent(e.Graphics, r, Enabled, ForeColor, BackColor, Font, StateCommon, PaletteRelativeAlign.Near,
                                    Text, Values.ExtraText, Values.Image, UseMnemonic)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            ApplyLook()
        End Sub

        Protected Overrides Sub OnParentFontChanged(e As EventArgs)
            MyBase.OnParentFontChanged(e)
            ApplyLook()
        End Sub
    End Class

    ''' <summary>A link label; Values.Text is its Text, StateCommon.ShortText.Font its font.</summary>
    Public Class KryptonLinkLabel
        Inherits LinkLabel

        ''' <summary>
        ''' This class does not take part in palette changes, so its link and text colours stay the
        ''' Windows Forms LinkLabel defaults. The toolkit's link label takes those colours from its
        ''' palette.
        ''' </summary>
        Public Sub New()
            Values = New ButtonValues(Me, AddressOf ApplyLook)
            StateCommon = New PaletteContent(AddressOf ApplyLook)
        End Sub

        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property StateCommon As PaletteContent

        Private Sub ApplyLook()
            If StateCommon Is Nothing OrElse Values Is Nothing Then Return
            If StateCommon.ShortText.Font IsNot Nothing Then Font = StateCommon.ShortText.Font
            If Image IsNot Values.Image Then
                Image = Values.Image
                ImageAlign = ContentAlignment.MiddleLeft
            End If
        End Sub
    End Class

#End Region

#Region "Input controls and grid"

    ''' <summary>A text box; StateCommon.Back.Color1 is its BackColor, StateCommon.Content.Font its font.</summary>
    Public Class KryptonTextBox
        Inherits TextBox

        Public Sub New()
            StateCommon = New PaletteTriple(AddressOf ApplyLook)
        End Sub

        Public ReadOnly Property StateCommon As PaletteTriple

        Private Sub ApplyLook()
            If StateCommon Is Nothing Then Return
            Dim c As Color = StateCommon.Back.Color1
            ' A text box cannot be transparent: an empty or transparent colour gives the default back.
            If c.IsEmpty OrElse c.A < 255 Then ResetBackColor() Else BackColor = c
            If StateCommon.Content.Font IsNot Nothing Then Font = StateCommon.Content.Font Else ResetFont()
        End Sub
    End Class

    ''' <summary>
    ''' Beyond the empty ISupportInitialize methods, this is a plain Windows Forms ComboBox drawn
    ''' with system colours. The toolkit's combo box takes its colours and border from the palette.
    ''' </summary>
    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A data grid view (which already implements ISupportInitialize) with the toolkit's
    ''' GridStyles, StateCommon and HideOuterBorders.</summary>
    Public Class KryptonDataGridView
        Inherits DataGridView
        Implements IKryptonPaletteUser

        Private _hideOuterBorders As Boolean

        Public Sub New()
            GridStyles = New DataGridViewStyles(AddressOf ApplyPalette)
            StateCommon = New PaletteDataGridViewAll(AddressOf ApplyPalette)
            ApplyPalette()
        End Sub

        Public ReadOnly Property GridStyles As DataGridViewStyles
        Public ReadOnly Property StateCommon As PaletteDataGridViewAll

        Public Property HideOuterBorders As Boolean
            Get
                Return _hideOuterBorders
            End Get
            Set(value As Boolean)
                _hideOuterBorders = value
                BorderStyle = If(value, BorderStyle.None, BorderStyle.FixedSingle)
            End Set
        End Property

        ''' <summary>
        ''' From the palette, only the grid's background colour and its CellBorderStyle are set
        ''' here. Cell, header and selection colours keep the DataGridView defaults, whereas the
        ''' toolkit's grid paints its cells with palette colours.
        ''' </summary>
        Friend Sub ApplyPalette() Implements IKryptonPaletteUser.ApplyPalette
            If GridStyles Is Nothing OrElse StateCommon Is Nothing Then Return
            Dim style As PaletteBackStyle = If(StateCommon.BackStyleSet, StateCommon.BackStyle, GridStyles.StyleBackground)
            BackgroundColor = PaletteColours.Current.BackFor(style)
            Dim border As PaletteBorder = StateCommon.DataCell.Border
            If border.DrawBordersSet Then
                Dim d As PaletteDrawBorders = border.DrawBorders
                Dim horizontal As Boolean = (d And (PaletteDrawBorders.Top Or PaletteDrawBorders.Bottom)) <> 0
                Dim vertical As Boolean = (d And (PaletteDrawBorders.Left Or PaletteDrawBorders.Right)) <> 0
                If horizontal AndAlso vertical Then
                    CellBorderStyle = DataGridViewCellBorderStyle.Single
                ElseIf horizontal Then
                    CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
                ElseIf vertical Then
                    CellBorderStyle = DataGridViewCellBorderStyle.SingleVertical
                Else
                    CellBorderStyle = DataGridViewCellBorderStyle.None
                End If
            End If
        End Sub
    End Class

#End Region

End Namespace
