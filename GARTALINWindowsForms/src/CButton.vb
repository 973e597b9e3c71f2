Imports System.Drawing.Drawing2D

''' <summary>
''' Button that paints itself: a solid fill inside rounded corners, an outline, an optional image,
''' and its text placed by TextAlign inside TextMargin. A left click released inside it raises
''' ClickButtonArea.
''' </summary>
Public Class CButton
    Inherits Control

    Public Enum eFillType
        Solid
    End Enum

    Public Enum eShape
        Rectangle
    End Enum

    ''' <summary>
    ''' Raised from OnMouseUp only for a left-button release whose point lies inside
    ''' ClientRectangle. A press at (5, 5) followed by a release at (90, 5) on a 60 by 30 button
    ''' raises nothing, as CButtonTests checks.
    ''' </summary>
    Public Event ClickButtonArea(ByVal Sender As Object, ByVal e As MouseEventArgs)

    ''' <summary>
    ''' Outline pen colour. OnPaint draws the outline after the fill, so the one-pixel border lies
    ''' on top of the fill's edge.
    ''' </summary>
    Private _BorderColor As Color = Color.Black
    ''' <summary>
    ''' The fill colour OnPaint applies: the whole rounded path is filled with it before the outline
    ''' is drawn.
    ''' </summary>
    Private _ColorFillSolid As Color = SystemColors.Control
    Private _ColorFillBlend As New cBlendItems
    Private _FillType As eFillType = eFillType.Solid
    Private _FillTypeLinear As LinearGradientMode = LinearGradientMode.Vertical
    ''' <summary>
    ''' Per-corner radii in pixels. GetPath doubles each radius into the diameter of its corner arc,
    ''' and all zeros give a plain rectangle. Changing a radius on the held object does not repaint
    ''' the button; assigning a new Corners does, through Invalidate.
    ''' </summary>
    Private _Corners As New CornersProperty(0, 0, 0, 0)
    Private _FocalPoints As New cFocalPoints
    Private _CenterPtTracker As New DesignerRectTracker
    Private _FocusPtTracker As New DesignerRectTracker
    Private _Shape As eShape = eShape.Rectangle
    Private _TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
    ''' <summary>
    ''' Inset of the image and text area from each edge, two pixels per side by default. A 60 by 30
    ''' button therefore lays out its content in (2, 2, 56, 26).
    ''' </summary>
    Private _TextMargin As New Padding(2)
    Private _TextShadowShow As Boolean = True
    Private _Image As Image = Nothing
    ''' <summary>
    ''' The image is always drawn scaled to this size, whatever its own pixel size. This width is
    ''' also what the text area gives up.
    ''' </summary>
    Private _ImageSize As New Size(16, 16)
    Private _ImageIndex As Integer = 0
    Private _SideImage As Image = Nothing
    Private _SideImageSize As New Size(48, 48)
    Private _UseMnemonic As Boolean = True

    Public Sub New()
        ' UserPaint, AllPaintingInWmPaint and OptimizedDoubleBuffer let OnPaint draw everything in
        ' one buffered pass. ResizeRedraw repaints the whole surface on resize, because the path
        ' is built from Width and Height. SupportsTransparentBackColor lets a transparent
        ' BackColor show through the corners that rounding cuts away.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or
                 ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw, True)
    End Sub

#Region "Properties"
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            ' Setters of values that OnPaint reads call Invalidate, so the new value shows on the
            ' next paint without the caller asking for one.
            Invalidate()
        End Set
    End Property

    Public Property ColorFillSolid() As Color
        Get
            Return _ColorFillSolid
        End Get
        Set(ByVal value As Color)
            _ColorFillSolid = value
            Invalidate()
        End Set
    End Property

    Public Property ColorFillBlend() As cBlendItems
        Get
            Return _ColorFillBlend
        End Get
        Set(ByVal value As cBlendItems)
            _ColorFillBlend = value
        End Set
    End Property

    Public Property FillType() As eFillType
        Get
            Return _FillType
        End Get
        Set(ByVal value As eFillType)
            _FillType = value
        End Set
    End Property

    Public Property FillTypeLinear() As LinearGradientMode
        Get
            Return _FillTypeLinear
        End Get
        Set(ByVal value As LinearGradientMode)
            _FillTypeLinear = value
        End Set
    End Property

    Public Property Corners() As CornersProperty
        Get
            Return _Corners
        End Get
        Set(ByVal value As CornersProperty)
            _Corners = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Read-only: the instance is created with the button and can only be changed field by field,
    ''' never replaced.
    ''' </summary>
    Public ReadOnly Property FocalPoints() As cFocalPoints
        Get
            Return _FocalPoints
        End Get
    End Property

    Public Property CenterPtTracker() As DesignerRectTracker
        Get
            Return _CenterPtTracker
        End Get
        Set(ByVal value As DesignerRectTracker)
            _CenterPtTracker = value
        End Set
    End Property

    Public Property FocusPtTracker() As DesignerRectTracker
        Get
            Return _FocusPtTracker
        End Get
        Set(ByVal value As DesignerRectTracker)
            _FocusPtTracker = value
        End Set
    End Property

    Public Property Shape() As eShape
        Get
            Return _Shape
        End Get
        Set(ByVal value As eShape)
            _Shape = value
        End Set
    End Property

    Public Property TextAlign() As ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            _TextAlign = value
            ' When painting, AlignmentOf splits this one value into a horizontal and a vertical
            ' string alignment.
            Invalidate()
        End Set
    End Property

    Public Property TextMargin() As Padding
        Get
            Return _TextMargin
        End Get
        Set(ByVal value As Padding)
            _TextMargin = value
            Invalidate()
        End Set
    End Property

    Public Property TextShadowShow() As Boolean
        Get
            Return _TextShadowShow
        End Get
        Set(ByVal value As Boolean)
            _TextShadowShow = value
            Invalidate()
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _Image
        End Get
        Set(ByVal value As Image)
            _Image = value
            Invalidate()
        End Set
    End Property

    Public Property ImageSize() As Size
        Get
            Return _ImageSize
        End Get
        Set(ByVal value As Size)
            _ImageSize = value
            Invalidate()
        End Set
    End Property

    Public Property ImageIndex() As Integer
        Get
            Return _ImageIndex
        End Get
        Set(ByVal value As Integer)
            _ImageIndex = value
        End Set
    End Property

    Public Property SideImage() As Image
        Get
            Return _SideImage
        End Get
        Set(ByVal value As Image)
            _SideImage = value
        End Set
    End Property

    Public Property SideImageSize() As Size
        Get
            Return _SideImageSize
        End Get
        Set(ByVal value As Size)
            _SideImageSize = value
        End Set
    End Property

    Public Property UseMnemonic() As Boolean
        Get
            Return _UseMnemonic
        End Get
        Set(ByVal value As Boolean)
            _UseMnemonic = value
        End Set
    End Property
#End Region

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        ' The text is drawn by OnPaint, so a text change has to queue a repaint. It does so before
        ' the base raises TextChanged.
        Invalidate()
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' Click is raised by the base control; ClickButtonArea only when the left button is released
    ''' inside the button.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' e.Location is in client coordinates. A release after dragging off the button still
        ' arrives here with a point outside, and this Contains check is what keeps it from
        ' counting.
        If e.Button = MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then
            RaiseEvent ClickButtonArea(Me, e)
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' Below two pixels, the Width - 1 by Height - 1 path rectangle would be empty or negative,
        ' so nothing at all is painted.
        If Width < 2 OrElse Height < 2 Then Exit Sub
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        ' The rectangle is one pixel short in each direction so the pen's right and bottom edges
        ' fall on the last column and row. For 60 by 30 it spans x 0 to 59 and y 0 to 29. The
        ' Using block disposes the path after both passes.
        Using path As GraphicsPath = GetPath(New Rectangle(0, 0, Width - 1, Height - 1))
            Using fill As New SolidBrush(_ColorFillSolid)
                ' Fill first, outline second. Reversing the order would let the fill paint over
                ' the inner side of the anti-aliased border.
                g.FillPath(fill, path)
            End Using
            Using outline As New Pen(_BorderColor)
                g.DrawPath(outline, path)
            End Using
        End Using

        ' The image sits at the start of the text area, centred vertically; the text takes the
        ' rest.
        Dim area As New Rectangle(_TextMargin.Left, _TextMargin.Top,
                                  Width - _TextMargin.Horizontal, Height - _TextMargin.Vertical)
        If _Image IsNot Nothing Then
            ' With the default 16 by 16 image on a 60 by 30 button, the image goes at (2, 7),
            ' since 2 + (26 - 16) \ 2 = 7. An odd leftover is rounded down by the integer
            ' division, putting the image one pixel nearer the top.
            g.DrawImage(_Image, area.X, area.Y + (area.Height - _ImageSize.Height) \ 2, _ImageSize.Width, _ImageSize.Height)
            ' No gap is left: the text area starts right at the image's right edge. In the example
            ' above it becomes (18, 2, 40, 26).
            area = New Rectangle(area.X + _ImageSize.Width, area.Y, area.Width - _ImageSize.Width, area.Height)
        End If
        ' Checked only after the fill, outline and image, so an empty or Nothing text still leaves
        ' a painted button with its image.
        If String.IsNullOrEmpty(Text) Then Exit Sub

        Using sf As New StringFormat
            ' Horizontally, any Left value maps to Near, any Right value to Far, and the centre
            ' column to Center. The vertical alignment below works the same way on the Top and
            ' Bottom rows. For example, MiddleRight gives Far across and Center down.
            sf.Alignment = AlignmentOf(_TextAlign, ContentAlignment.TopLeft Or ContentAlignment.MiddleLeft Or ContentAlignment.BottomLeft,
                                       ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)
            sf.LineAlignment = AlignmentOf(_TextAlign, ContentAlignment.TopLeft Or ContentAlignment.TopCenter Or ContentAlignment.TopRight,
                                           ContentAlignment.BottomLeft Or ContentAlignment.BottomCenter Or ContentAlignment.BottomRight)
            If _TextShadowShow Then
                ' A half-opaque black copy is drawn one pixel right and down. It is drawn first,
                ' so the ForeColor text covers all but its lower-right fringe. It uses the same
                ' StringFormat, so the shadow follows the alignment.
                Using shadow As New SolidBrush(Color.FromArgb(128, Color.Black))
                    g.DrawString(Text, Font, shadow, New Rectangle(area.X + 1, area.Y + 1, area.Width, area.Height), sf)
                End Using
            End If
            Using brush As New SolidBrush(ForeColor)
                g.DrawString(Text, Font, brush, area, sf)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Each ContentAlignment member is a single bit, so ANDing with a union of three members tests
    ''' membership in that row or column. Near is tested before Far, and a value in neither set
    ''' gives Center.
    ''' </summary>
    Private Shared Function AlignmentOf(ByVal align As ContentAlignment, ByVal nearSet As ContentAlignment, ByVal farSet As ContentAlignment) As StringAlignment
        If (align And nearSet) <> 0 Then Return StringAlignment.Near
        If (align And farSet) <> 0 Then Return StringAlignment.Far
        Return StringAlignment.Center
    End Function

    ''' <summary>
    ''' Outline of r with each corner rounded by its Corners radius; a radius of 0 keeps the corner
    ''' square.
    ''' </summary>
    Private Function GetPath(ByVal r As Rectangle) As GraphicsPath
        ' Corners are added clockwise from upper left, with start angles 180, 270, 0 and 90, each
        ' sweeping 90 degrees. GraphicsPath joins each new segment to the end of the previous one,
        ' so the top, right and bottom edges appear between the arcs, and CloseFigure adds the
        ' left edge. For example, an UpperRight of 5 on a 0 to 59 rectangle gives a 10 by 10 arc
        ' box starting at x 49.
        Dim path As New GraphicsPath
        AddCorner(path, r.Left, r.Top, _Corners.UpperLeft * 2, 180)
        AddCorner(path, r.Right - _Corners.UpperRight * 2, r.Top, _Corners.UpperRight * 2, 270)
        AddCorner(path, r.Right - _Corners.LowerRight * 2, r.Bottom - _Corners.LowerRight * 2, _Corners.LowerRight * 2, 0)
        AddCorner(path, r.Left, r.Bottom - _Corners.LowerLeft * 2, _Corners.LowerLeft * 2, 90)
        path.CloseFigure()
        Return path
    End Function

    ''' <summary>
    ''' A positive diameter adds the quarter arc inside its square box. Otherwise, a zero-length
    ''' line adds the corner point itself, so the outline still turns at the square corner instead
    ''' of cutting diagonally between the neighbouring arcs.
    ''' </summary>
    Private Shared Sub AddCorner(ByVal path As GraphicsPath, ByVal x As Integer, ByVal y As Integer, ByVal diameter As Integer, ByVal startAngle As Single)
        If diameter > 0 Then
            path.AddArc(x, y, diameter, diameter, startAngle, 90)
        Else
            ' With all radii 0, the offsets vanish and the points are (0, 0), (59, 0), (59, 29)
            ' and (0, 29) for a 60 by 30 button.
            path.AddLine(x, y, x, y)
        End If
    End Sub

End Class

''' <summary>
''' Radius of each corner of a CButton, in pixels.
''' </summary>
Public Class CornersProperty
    ''' <summary>
    ''' The radii are stored as Short, but GetPath multiplies them by the Integer literal 2, so the
    ''' doubling happens in Integer arithmetic.
    ''' </summary>
    Private _UpperLeft As Short
    Private _UpperRight As Short
    Private _LowerLeft As Short
    Private _LowerRight As Short

    ''' <summary>
    ''' The argument order is upper-left, upper-right, lower-left, lower-right, which is not the
    ''' clockwise order in which GetPath draws the corners.
    ''' </summary>
    Public Sub New(ByVal UpperLeft As Short, ByVal UpperRight As Short, ByVal LowerLeft As Short, ByVal LowerRight As Short)
        _UpperLeft = UpperLeft
        _UpperRight = UpperRight
        _LowerLeft = LowerLeft
        _LowerRight = LowerRight
    End Sub

    ''' <summary>
    ''' Sets all four corners to one radius.
    ''' </summary>
    Public WriteOnly Property All() As Short
        Set(ByVal value As Short)
            _UpperLeft = value
            _UpperRight = value
            _LowerLeft = value
            _LowerRight = value
        End Set
    End Property

    Public Property UpperLeft() As Short
        Get
            Return _UpperLeft
        End Get
        Set(ByVal value As Short)
            _UpperLeft = value
        End Set
    End Property

    Public Property UpperRight() As Short
        Get
            Return _UpperRight
        End Get
        Set(ByVal value As Short)
            _UpperRight = value
        End Set
    End Property

    Public Property LowerLeft() As Short
        Get
            Return _LowerLeft
        End Get
        Set(ByVal value As Short)
            _LowerLeft = value
        End Set
    End Property

    Public Property LowerRight() As Short
        Get
            Return _LowerRight
        End Get
        Set(ByVal value As Short)
            _LowerRight = value
        End Set
    End Property
End Class

''' <summary>
''' Colours and their positions (0 to 1) of a CButton's blend fill.
''' </summary>
Public Class cBlendItems
    ''' <summary>
    ''' Both arrays start empty rather than Nothing, so a new instance holds zero colours and zero
    ''' positions.
    ''' </summary>
    Private _iColor As Color() = {}
    Private _iPoint As Single() = {}

    Public Property iColor() As Color()
        Get
            Return _iColor
        End Get
        Set(ByVal value As Color())
            _iColor = value
        End Set
    End Property

    Public Property iPoint() As Single()
        Get
            Return _iPoint
        End Get
        Set(ByVal value As Single())
            _iPoint = value
        End Set
    End Property
End Class

''' <summary>
''' Centre and focus points of a CButton's gradient fill, as fractions of its size.
''' </summary>
Public Class cFocalPoints
    Private _CenterPtX As Single
    Private _CenterPtY As Single
    Private _FocusPtX As Single
    Private _FocusPtY As Single

    Public Property CenterPtX() As Single
        Get
            Return _CenterPtX
        End Get
        Set(ByVal value As Single)
            _CenterPtX = value
        End Set
    End Property

    Public Property CenterPtY() As Single
        Get
            Return _CenterPtY
        End Get
        Set(ByVal value As Single)
            _CenterPtY = value
        End Set
    End Property

    Public Property FocusPtX() As Single
        Get
            Return _FocusPtX
        End Get
        Set(ByVal value As Single)
            _FocusPtX = value
        End Set
    End Property

    Public Property FocusPtY() As Single
        Get
            Return _FocusPtY
        End Get
        Set(ByVal value As Single)
            _FocusPtY = value
        End Set
    End Property
End Class

''' <summary>
''' Design-time marker of a gradient point on a CButton.
''' </summary>
Public Class DesignerRectTracker
    Private _IsActive As Boolean
    Private _TrackerRectangle As RectangleF

    Public Property IsActive() As Boolean
        Get
            Return _IsActive
        End Get
        Set(ByVal value As Boolean)
            _IsActive = value
        End Set
    End Property

    Public Property TrackerRectangle() As RectangleF
        Get
            Return _TrackerRectangle
        End Get
        Set(ByVal value As RectangleF)
            _TrackerRectangle = value
        End Set
    End Property
End Class
