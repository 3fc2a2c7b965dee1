''' <summary>
''' An owner-drawn button: its face is an image per state when ButtonStyleIsImage is set and that
''' image is there, else a colour per state; an icon and the text are drawn over it.
''' </summary>
Public Class DraroFenButton
    Inherits Control

    Public Enum EmbeddedStruct
        None
    End Enum

    ''' <summary>The designers name the 16-pixel size three ways.</summary>
    Public Enum IconSizes
        Small16x16
        Size16 = Small16x16
        Size16x16 = Small16x16
        S24X24
        Large
    End Enum

    Private mHover As Boolean
    Private mDown As Boolean

    Public Property ButtonDefaultImage As EmbeddedStruct
    Public Property ButtonStyleIsImage As Boolean
    Public Property ButtonImageNormal As Image
    Public Property ButtonImageOver As Image
    Public Property ButtonImageDown As Image
    Public Property ButtonImageDisabled As Image
    Public Property ButtonColorNormal As Color = SystemColors.Control
    Public Property ButtonColorHover As Color = SystemColors.ControlLight
    Public Property ButtonColorDefault As Color = SystemColors.ControlDark
    Public Property ButtonColorDisabled As Color = SystemColors.ControlDark
    Public Property ButtonShadowOffset As Integer
    Public Property ImageAlign As ContentAlignment = ContentAlignment.MiddleCenter
    Public Property ImagePaddingX As Integer
    Public Property ImagePaddingY As Integer
    Public Property IconImage As Icon
    Public Property IconSize As IconSizes = IconSizes.S24X24
    Public Property IconAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property IconPaddingX As Integer
    Public Property IconPaddingY As Integer
    Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
    Public Property TextPaddingX As Integer
    Public Property TextPaddingY As Integer
    Public Property TextShadowOffset As Integer
    Public Property TextColorNormal As Color = SystemColors.ControlText
    Public Property TextColorHover As Color = SystemColors.ControlText
    Public Property TextColorDefault As Color = SystemColors.ControlText
    Public Property TextColorDisabled As Color = SystemColors.GrayText
    Public Property SizeToLabel As Boolean

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        mHover = True : Invalidate() : MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        mHover = False : mDown = False : Invalidate() : MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then mDown = True : Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        mDown = False : Invalidate() : MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        Invalidate() : MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        Invalidate() : MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        Dim face As Image = If(Not Enabled, ButtonImageDisabled, If(mDown, ButtonImageDown, If(mHover, ButtonImageOver, ButtonImageNormal)))
        If ButtonStyleIsImage AndAlso face IsNot Nothing Then
            g.DrawImage(face, New Rectangle(ImagePaddingX, ImagePaddingY, Width - ImagePaddingX, Height - ImagePaddingY))
        Else
            Dim fill As Color = If(Not Enabled, ButtonColorDisabled, If(mDown, ButtonColorDefault, If(mHover, ButtonColorHover, ButtonColorNormal)))
            If ButtonShadowOffset > 0 Then
                Using b As New SolidBrush(Color.FromArgb(80, Color.Black))
                    g.FillRectangle(b, ButtonShadowOffset, ButtonShadowOffset, Width - ButtonShadowOffset, Height - ButtonShadowOffset)
                End Using
            End If
            Using b As New SolidBrush(fill)
                g.FillRectangle(b, 0, 0, Width - ButtonShadowOffset, Height - ButtonShadowOffset)
            End Using
        End If
        If IconImage IsNot Nothing Then
            Dim side As Integer = If(IconSize = IconSizes.Small16x16, 16, If(IconSize = IconSizes.S24X24, 24, 32))
            g.DrawIcon(IconImage, Place(New Size(side, side), IconAlign, IconPaddingX, IconPaddingY))
        End If
        If Text <> "" Then
            Dim textSize = TextRenderer.MeasureText(Text, Font)
            Dim where = Place(textSize, TextAlign, TextPaddingX, TextPaddingY)
            If TextShadowOffset > 0 Then
                TextRenderer.DrawText(g, Text, Font, New Point(where.X + TextShadowOffset, where.Y + TextShadowOffset), Color.FromArgb(80, Color.Black))
            End If
            Dim colour As Color = If(Not Enabled, TextColorDisabled, If(mHover, TextColorHover, TextColorNormal))
            TextRenderer.DrawText(g, Text, Font, where.Location, colour)
        End If
    End Sub

    ''' <summary>
    ''' A rectangle of the given size placed in the button by an alignment, moved in by the padding
    ''' from the side it is aligned to.
    ''' </summary>
    Private Function Place(ByVal itemSize As Size, ByVal align As ContentAlignment, ByVal padX As Integer, ByVal padY As Integer) As Rectangle
        Dim x As Integer = (Width - itemSize.Width) \ 2
        Dim y As Integer = (Height - itemSize.Height) \ 2
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                x = padX
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                x = Width - itemSize.Width - padX
        End Select
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                y = padY
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                y = Height - itemSize.Height - padY
        End Select
        Return New Rectangle(New Point(x, y), itemSize)
    End Function
End Class
