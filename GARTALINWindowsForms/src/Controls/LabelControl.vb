' A Windows Forms label that paints itself: text in a chosen alignment, either horizontal or
' rotated to read upward, plus optional border lines on any of the four edges. Each visual setting
' lives in a private field, and most setters call Draw at once, as do the Paint and Resize
' handlers, so every repaint goes through one routine. Draw first settles the control's size when
' auto-sizing is on, then fills the background, draws the enabled borders, and finally lays out
' the text with a StringFormat built from TextAlign and RightToLeft. It takes its own surface from
' CreateGraphics and disposes it when done.
Option Strict On

Namespace Controls

  Public Class LabelControl
    Inherits Control

#Region "Variables Declaration"

    Private _BorderThickness As Single = 1
    Private _BorderStyle As System.Drawing.Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    ''' <summary>
    ''' Each side flag turns on one line along that edge. All four start off, so a new label draws
    ''' no border.
    ''' </summary>
    Private _LeftBorder As Boolean = False
    Private _RightBorder As Boolean = False
    Private _TopBorder As Boolean = False
    Private _BottomBorder As Boolean = False
    Private _BorderColor As System.Drawing.Color = Drawing.Color.Black

    ''' <summary>
    ''' Draw measures and renders this field, and the Text property reads and writes it.
    ''' </summary>
    Private _Text As String = Me.Name

    Private _TextAlign As Drawing.ContentAlignment = ContentAlignment.MiddleCenter
    ''' <summary>
    ''' Applied to the Graphics at the start of every Draw, before any measuring, so the measured
    ''' size and the drawn glyphs use the same hint.
    ''' </summary>
    Private _DrawMode As System.Drawing.Text.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

    Private _ForeColor As Drawing.Color = Drawing.Color.Black
    ''' <summary>
    ''' When True, Draw sizes the control to fit its text and pins that size. The AutoSized property
    ''' exposes it.
    ''' </summary>
    Private _AutoSize As Boolean = True

    ''' <summary>
    ''' Vertical makes Draw swap the measured width and height when sizing, and rotate the text by
    ''' 270 degrees when drawing.
    ''' </summary>
    Private _TextDirection As Direction = Direction.Horizontal
    Public Enum Direction
      Horizontal
      Vertical
    End Enum

    Private _Image As Drawing.Image = Nothing

    Private _ImageAlign As System.Drawing.ContentAlignment = ContentAlignment.MiddleCenter

#End Region

#Region "Border Properties"

    ''' <summary>
    ''' The setter does not call Draw, so a new thickness shows only at the next Paint or Resize.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Border Settings"), System.ComponentModel.DefaultValueAttribute(1)> _
    Public Property BorderThickness() As Single
      Get
        Return Me._BorderThickness
      End Get
      Set(ByVal Value As Single)
        Me._BorderThickness = Value
      End Set
    End Property

    ''' <summary>
    ''' Like BorderThickness, a new dash style appears only at the next Paint or Resize.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Border Settings")> _
    Public Property LabelBorderStyle() As Drawing2D.DashStyle
      Get
        Return Me._BorderStyle
      End Get
      Set(ByVal Value As Drawing2D.DashStyle)
        Me._BorderStyle = Value
      End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Border Settings"), System.ComponentModel.DefaultValueAttribute(False)> _
    Public Property LeftBorder() As Boolean
      Get
        Return Me._LeftBorder
      End Get
      Set(ByVal Value As Boolean)
        Me._LeftBorder = Value
        Call Draw()
      End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Border Settings"), System.ComponentModel.DefaultValueAttribute(False)> _
    Public Property RightBorder() As Boolean
      Get
        Return Me._RightBorder
      End Get
      Set(ByVal Value As Boolean)
        Me._RightBorder = Value
        Call Draw()
      End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Border Settings"), System.ComponentModel.DefaultValueAttribute(False)> _
    Public Property TopBorder() As Boolean
      Get
        Return Me._TopBorder
      End Get
      Set(ByVal Value As Boolean)
        Me._TopBorder = Value
        Call Draw()
      End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Border Settings"), System.ComponentModel.DefaultValueAttribute(False)> _
    Public Property BottomBorder() As Boolean
      Get
        Return Me._BottomBorder
      End Get
      Set(ByVal Value As Boolean)
        Me._BottomBorder = Value
        Call Draw()
      End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Border Settings"), System.ComponentModel.DefaultValueAttribute("Black")> _
    Public Property BorderColor() As Drawing.Color
      Get
        Return Me._BorderColor
      End Get
      Set(ByVal Value As Drawing.Color)
        Me._BorderColor = Value
        Call Draw()
      End Set
    End Property
#End Region

#Region "Other Properties"
    ''' <summary>
    ''' Overridden so that reads and writes go to _Text, and setting it repaints at once.
    ''' </summary>
    Public Overrides Property Text() As String
      Get
        Return Me._Text
      End Get
      Set(ByVal Value As String)

        Me._Text = Value
        Call Draw()

      End Set
    End Property
    Public Property TextAlign() As System.Drawing.ContentAlignment
      Get
        Return Me._TextAlign
      End Get
      Set(ByVal Value As Drawing.ContentAlignment)

        Me._TextAlign = Value
        Call Draw()

      End Set
    End Property
    Public Property DrawMode() As System.Drawing.Text.TextRenderingHint
      Get
        Return Me._DrawMode
      End Get
      Set(ByVal Value As System.Drawing.Text.TextRenderingHint)
        Me._DrawMode = Value
        Call Draw()
      End Set
    End Property

    ''' <summary>
    ''' Draw builds its text brush from this field.
    ''' </summary>
    Public Overrides Property ForeColor() As System.Drawing.Color
      Get
        Return Me._ForeColor
      End Get
      Set(ByVal Value As System.Drawing.Color)
        Me._ForeColor = Value
        Call Draw()
      End Set
    End Property
    ''' <summary>
    ''' True makes Draw fix Width and Height to the text plus 4 pixels and set MinimumSize and
    ''' MaximumSize to that size, so the label cannot be resized. False clears both limits.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("MilaRia Settings"), System.ComponentModel.DefaultValueAttribute(True)> _
    Public Property AutoSized() As Boolean
      Get
        Return Me._AutoSize
      End Get
      Set(ByVal Value As Boolean)
        Me._AutoSize = Value
        Me.ImeMode = ImeMode.OnHalf
        Call Draw()
      End Set
    End Property

    Public Property TextDirection() As Direction
      Get
        Return _TextDirection
      End Get
      Set(ByVal Value As Direction)
        _TextDirection = Value
        Call Draw()
      End Set
    End Property
    Public Property Image() As Drawing.Image
      Get
        Return _Image
      End Get
      Set(ByVal value As Drawing.Image)
        _Image = value
      End Set
    End Property

    Public Property ImageAlign() As System.Drawing.ContentAlignment
      Get
        Return Me._ImageAlign
      End Get
      Set(ByVal Value As Drawing.ContentAlignment)
        Me._ImageAlign = Value

      End Set
    End Property

#End Region

    ''' <summary>
    ''' Paints the whole control in a fixed order: size, background, borders, then text. The
    ''' background is filled before the borders and text so that it does not cover them.
    ''' </summary>
    Private Sub Draw()

      Dim newGraphics As System.Drawing.Graphics = Me.CreateGraphics
      newGraphics.TextRenderingHint = Me._DrawMode

#Region "Designing"

      If Me._AutoSize = True Then
        ' The limits pinned by the last pass are lifted first, or they would hold the old size.
        Me.MinimumSize = New Size(0, 0)
        Me.MaximumSize = New Size(0, 0)
        ' Example: a measured size of 57.3 by 13.8 gives Width CInt(61.3) = 61 and Height
        ' CInt(17.8) = 18. With Vertical text the pair is swapped first, giving 18 by 61.
        Dim textSize As SizeF = newGraphics.MeasureString(Me._Text, Me.Font)
        If _TextDirection = Direction.Vertical Then textSize = New SizeF(textSize.Height, textSize.Width)
        Me.Width = CInt(textSize.Width + 4)
        Me.Height = CInt(textSize.Height + 4)
        ' Setting both limits to the current size locks it until the next pass clears them.
        Me.MaximumSize = Me.Size
        Me.MinimumSize = Me.Size
      Else
        ' Clearing the limits here undoes a lock left by an earlier auto-sized pass.
        Me.MinimumSize = New Size(0, 0)
        Me.MaximumSize = New Size(0, 0)
      End If

      newGraphics.FillRectangle(New SolidBrush(Me.BackColor), 0, 0, Me.Width - 1, Me.Height - 1)

      Dim newPen As Pen = New Pen(Me.BorderColor)
      newPen.Width = Me._BorderThickness
      newPen.DashStyle = Me._BorderStyle
      ' Each line sits on the outermost pixel row or column, at 0 or at size minus 1, so it stays
      ' inside the client area.
      If Me._TopBorder = True Then newGraphics.DrawLine(newPen, New Point(0, 0), New Point(Me.Size.Width - 1, 0))
      If Me._BottomBorder = True Then newGraphics.DrawLine(newPen, New Point(0, Me.Height - 1), New Point(Me.Size.Width, Me.Height - 1))
      If Me._LeftBorder = True Then newGraphics.DrawLine(newPen, New Point(0, 0), New Point(0, Me.Height - 1))
      If Me._RightBorder = True Then newGraphics.DrawLine(newPen, New Point(Me.Size.Width - 1, 0), New Point(Me.Size.Width - 1, Me.Height - 1))
#End Region

#Region "Text Draw"

      Dim TextTypes As New Drawing.StringFormat
      ' Inset by one pixel on every side, so horizontal text stays clear of one-pixel border
      ' lines.
      Dim TextRectangle As New Drawing.Rectangle(1, 1, Me.Width - 2, Me.Height - 2)
      ' With this flag set, StringAlignment Near means the right edge and Far means the left edge.
      ' The Select Case below relies on that.
      If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then TextTypes.FormatFlags = Drawing.StringFormatFlags.DirectionRightToLeft

      Dim newText As SolidBrush = New SolidBrush(_ForeColor)

      If _TextDirection = Direction.Vertical Then

        Dim hideColor As System.Drawing.Color
        Dim penline As System.Drawing.Pen 'to hide line
        Dim brushLine As System.Drawing.SolidBrush 'hide brush
        Dim drawbrush As System.Drawing.SolidBrush 'draw brush
        penline = New System.Drawing.Pen(hideColor, 0)
        brushLine = New System.Drawing.SolidBrush(hideColor)
        drawbrush = New System.Drawing.SolidBrush(MyBase.ForeColor)
        Dim x_prepixels As Single = Me.Size.Width
        Dim y_prepixels As Single = Me.Size.Height
        Dim X_Pixels As Single
        Dim Y_Pixels As Single

        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
          ' Digit substitution is set only when RightToLeft is Yes, in this branch and in the
          ' horizontal one.
          TextTypes.SetDigitSubstitution(3073, StringDigitSubstitute.National)
          ' Only MiddleCenter, BottomCenter and TopCenter set a position here and in the other
          ' branch. Any other alignment leaves both values at 0. Right-to-left text runs down the
          ' screen from Y_Pixels.
          If Me._TextAlign = ContentAlignment.MiddleCenter Then
            X_Pixels = CSng((Me.Width / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Height / 2))
            Y_Pixels = CSng((Me.Height / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Width / 2))
          ElseIf Me._TextAlign = ContentAlignment.BottomCenter Then
            X_Pixels = CSng((Me.Width / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Height / 2))
            ' The text ends one hundredth of its length above the bottom. With Height 100 and
            ' length 60, it runs from 39.4 down to 99.4.
            Y_Pixels = CSng((Me.Height) - (newGraphics.MeasureString(Me._Text, Me.Font).Width) - ((newGraphics.MeasureString(Me._Text, Me.Font).Width) / 100))
          ElseIf Me._TextAlign = ContentAlignment.TopCenter Then
            X_Pixels = CSng((Me.Width / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Height / 2))
            Y_Pixels = 0
          End If
        Else
          If Me._TextAlign = ContentAlignment.MiddleCenter Then
            ' Rotated text reads bottom to top, so the origin is the bottom end of the text.
            ' Example: Width 30, Height 100, text measuring 60 by 14 gives X = 15 - 7 = 8 and Y =
            ' 50 + 30 = 80, so the text spans from y 80 up to y 20.
            X_Pixels = CSng((Me.Width / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Height / 2))
            Y_Pixels = CSng((Me.Height / 2) + (newGraphics.MeasureString(Me._Text, Me.Font).Width / 2))
          ElseIf Me._TextAlign = ContentAlignment.BottomCenter Then
            X_Pixels = CSng((Me.Width / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Height / 2))
            ' The text starts just above the bottom edge, with a gap of one hundredth of its
            ' length. A 60-pixel string in a 100-pixel control gives Y = 99.4.
            Y_Pixels = CSng((Me.Height) - ((newGraphics.MeasureString(Me._Text, Me.Font).Width) / 100))
          ElseIf Me._TextAlign = ContentAlignment.TopCenter Then
            X_Pixels = CSng((Me.Width / 2) - (newGraphics.MeasureString(Me._Text, Me.Font).Height / 2))
            ' Starting at the text's length lets it end exactly at the top edge.
            Y_Pixels = CSng((newGraphics.MeasureString(Me._Text, Me.Font).Width))
          End If

        End If
        ' Translating before rotating makes the rotation turn about the new origin. In the other
        ' order the X and Y offset would be rotated too.
        newGraphics.TranslateTransform(X_Pixels, Y_Pixels)
        newGraphics.RotateTransform(270)
        ' Drawn at a point with no rectangle, so placement comes only from X_Pixels and Y_Pixels,
        ' and TextTypes alignment plays no part here.
        newGraphics.DrawString(Me._Text, Me.Font, newText, 0, 0, TextTypes)

      Else
        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then TextTypes.SetDigitSubstitution(3073, StringDigitSubstitute.National)
        ' Under right-to-left, the Left cases pick Far and the Right cases pick Near, because the
        ' DirectionRightToLeft flag reverses those meanings. The text therefore stays on the edge
        ' TextAlign names on screen. Center cases need no swap.
        Select Case Me._TextAlign

          Case ContentAlignment.TopLeft
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
              TextTypes.Alignment = Drawing.StringAlignment.Far
            Else
              TextTypes.Alignment = Drawing.StringAlignment.Near
            End If
            TextTypes.LineAlignment = Drawing.StringAlignment.Near
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.TopCenter
            TextTypes.Alignment = Drawing.StringAlignment.Center
            TextTypes.LineAlignment = Drawing.StringAlignment.Near
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.TopRight
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
              TextTypes.Alignment = Drawing.StringAlignment.Near
            Else
              TextTypes.Alignment = Drawing.StringAlignment.Far
            End If
            TextTypes.LineAlignment = Drawing.StringAlignment.Near
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.MiddleLeft
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
              TextTypes.Alignment = Drawing.StringAlignment.Far
            Else
              TextTypes.Alignment = Drawing.StringAlignment.Near
            End If
            TextTypes.LineAlignment = Drawing.StringAlignment.Center
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.MiddleCenter
            TextTypes.Alignment = Drawing.StringAlignment.Center
            TextTypes.LineAlignment = Drawing.StringAlignment.Center
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.MiddleRight
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
              TextTypes.Alignment = Drawing.StringAlignment.Near
            Else
              TextTypes.Alignment = Drawing.StringAlignment.Far
            End If
            TextTypes.LineAlignment = Drawing.StringAlignment.Center
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.BottomLeft
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
              TextTypes.Alignment = Drawing.StringAlignment.Far
            Else
              TextTypes.Alignment = Drawing.StringAlignment.Near
            End If
            TextTypes.LineAlignment = Drawing.StringAlignment.Far
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.BottomCenter
            TextTypes.Alignment = Drawing.StringAlignment.Center
            TextTypes.LineAlignment = Drawing.StringAlignment.Far
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

          Case ContentAlignment.BottomRight
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
              TextTypes.Alignment = Drawing.StringAlignment.Near
            Else
              TextTypes.Alignment = Drawing.StringAlignment.Far
            End If
            TextTypes.LineAlignment = Drawing.StringAlignment.Far
            newGraphics.DrawString(Me._Text, Me.Font, newText, TextRectangle, TextTypes)

        End Select
      End If
#End Region

      ' Releases the surface taken from CreateGraphics at the start, once all drawing through it
      ' is done.
      newGraphics.Dispose()
    End Sub

    ''' <summary>
    ''' Draw paints through its own Graphics from CreateGraphics, not through e.Graphics.
    ''' </summary>
    Private Sub LabelControl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
      Call Draw()
    End Sub

    ''' <summary>
    ''' Under auto-sizing, Draw changes Width and Height, which raises Resize and calls Draw again.
    ''' The nested pass measures the same text and sets the same size, so no further Resize follows.
    ''' </summary>
    Private Sub LabelControl_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
      Call Draw()
    End Sub

  End Class
End Namespace
