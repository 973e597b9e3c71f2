' Implements a container control with a custom-painted header band, an optional check box or radio
' button in that header, and an optional button that collapses the control down to the header. The
' public chk field holds whichever check control is current and is used late-bound, so the code
' around it is wrapped in Try blocks that absorb failures when it is still a plain Object. Every
' paint moves chk, sizes and places the collapse button, resets Padding, and then draws the
' header, border, title and splitter line. Clicking the bare header raises HeaderClicked and
' toggles chk; that toggle comes back through _Checking as CheckChanged.
Imports System.ComponentModel
Imports System.Drawing.Text

''' <summary>
''' CheckChanged is the default event, so double-clicking the control in the designer wires that
''' event rather than Click.
''' </summary>
<DefaultEvent("CheckChanged")> Public Class GroupBoxControl
    Inherits ContainerControl

#Region "Decleration"

    Public Delegate Sub HeaderClickedEventHandler(ByVal sender As Object, ByVal e As MouseEventArgs)
    Public Event HeaderClicked As HeaderClickedEventHandler
    Public Delegate Sub CheckChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event CheckChanged As CheckChangedEventHandler
    Public Enum CheckMode
        CheckBox = 0
        RadioBox = 1
        None = 2
    End Enum
    Public chk = New Object

    ' Generate button.
    Public WithEvents btn As New CButton With {
        .Corners = New CornersProperty(0, 0, 0, 0),
        .FillType = CButton.eFillType.Solid,
        .ColorFillSolid = Color.LightSteelBlue,
        .Text = "5",
        .TextMargin = New Padding(0),
        .Size = New Size(HeaderHeight - 2, HeaderHeight - 2),
        .Visible = False,
        .TextShadowShow = False,
        .ForeColor = Color.Black,
        .BorderColor = Color.Black,
        .Font = New Font("Webdings", 11.25, FontStyle.Bold)
    }

    ''' <summary>
    ''' Setting ShowCollapseButton only shows or hides btn; btn's size and position are recomputed
    ''' again on every paint by _CheckButton.
    ''' </summary>
    Private _ShowCollapseButton As Boolean = False

    Public Property ShowCollapseButton() As Boolean
        Get
            Return _ShowCollapseButton
        End Get
        Set(ByVal Value As Boolean)
            _ShowCollapseButton = Value
            ' Applies the new visibility at once instead of waiting for the next paint.
            _CheckButton()
        End Set
    End Property

#End Region

#Region "Properties"

    <Category("Appearance")> Public Property TextRenderMode() As TextRenderingHint
        Get
            Return _TextRenderMode
        End Get
        Set(ByVal Value As TextRenderingHint)
            _TextRenderMode = Value
            Refresh()
        End Set
    End Property
    Private _TextRenderMode As TextRenderingHint = TextRenderingHint.ClearTypeGridFit

    <Category("Appearance")> Public Property HeaderFont() As Font
        Get
            Return _HeaderFont
        End Get
        Set(ByVal Value As Font)
            _HeaderFont = Value
            Refresh()
        End Set
    End Property
    Private _HeaderFont As Font = New Font("Tahoma", 9.25, FontStyle.Bold)

    <Category("Appearance")> Public Overrides Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
            Refresh()
        End Set
    End Property
    Private _Text As String = Name

    <Category("Appearance")> Public Property CheckStyle() As CheckMode
        Get
            Return _CheckStyle
        End Get
        Set(ByVal Value As CheckMode)
            _CheckStyle = Value
            ' Each branch first disposes the old chk, which also removes it from Controls. With a
            ' bare Object there is no Dispose member, and the empty Catch swallows that failure.
            If _CheckStyle = CheckMode.None Then
                Try
                    chk.Dispose()
                Catch ex As Exception
                End Try
                chk = New Object
            ElseIf _CheckStyle = CheckMode.CheckBox Then
                Try
                    chk.Dispose()
                Catch ex As Exception
                End Try

                ' The late-bound Text assignment works because chk now holds a real CheckBox.
                chk = New CheckBox
                chk.Text = ""
                With CType(chk, CheckBox)
                    ' Carries the stored state over to the new control. The handler is attached
                    ' only after this, so creating the control raises no CheckChanged.
                    .Checked = _Checked
                    AddHandler .CheckedChanged, AddressOf _Checking
                    .FlatStyle = FlatStyle.Flat
                    .AutoSize = True
                    .BackColor = _TitleBackColor
                    Controls.Add(chk)
                    ' Centres the box vertically in the header; with the default HeaderHeight of
                    ' 21 and a control 17 high, the top is (21-17)/2 = 2.
                    .Location = New Point(5, ((HeaderHeight - chk.Height) / 2))
                End With

            Else
                Try
                    chk.Dispose()
                Catch ex As Exception
                End Try

                chk = New RadioButton
                chk.Text = ""
                With CType(chk, RadioButton)
                    .Checked = _Checked
                    AddHandler .CheckedChanged, AddressOf _Checking
                    .FlatStyle = FlatStyle.Flat
                    .AutoSize = True
                    .BackColor = _TitleBackColor
                    Controls.Add(chk)
                    .Location = New Point(5, ((HeaderHeight - chk.Height) / 2))
                End With
            End If
            ' Refresh repaints, and that paint repositions chk and the title text to make room for
            ' it.
            Refresh()
        End Set
    End Property
    Private _CheckStyle As CheckMode = CheckMode.None

    ''' <summary>
    ''' Read-only. _Checked changes only when the check control's CheckedChanged runs _Checking.
    ''' </summary>
    <Category("Appearance")> Public ReadOnly Property [Checked]() As Boolean
        Get
            Return _Checked
        End Get

    End Property
    Private _Checked As Boolean = False

    <Category("Appearance")> Public Overrides Property ForeColor() As Color
        Get
            Return _ForeColor
        End Get
        Set(ByVal Value As Color)
            _ForeColor = Value
            Refresh()
        End Set
    End Property
    Private _ForeColor As Color = Color.Black

    <Category("Appearance")> Public Property BorderColor() As Color
        Get
            Return _BoderColor
        End Get
        Set(ByVal Value As Color)
            _BoderColor = Value
            Refresh()
        End Set
    End Property
    Private _BoderColor As Color = Color.Black

    <Category("Appearance")> Public Property ShowBorder() As Boolean
        Get
            Return _ShowBorder
        End Get
        Set(ByVal Value As Boolean)
            _ShowBorder = Value
            Refresh()
        End Set
    End Property
    Private _ShowBorder As Boolean = False

    <Category("Appearance")> Public Property TitleBackColor() As Color
        Get
            Return _TitleBackColor
        End Get
        Set(ByVal Value As Color)
            _TitleBackColor = Value
            Try
                ' Keeps the check control's background matching the header. The Catch covers the
                ' case where chk is not a Control.
                CType(chk, Control).BackColor = Value
            Catch ex As Exception
            End Try
            Refresh()
        End Set
    End Property
    Private _TitleBackColor As Color = Color.LightSteelBlue

    <Category("Appearance"), DefaultValue(1)> Public Property BorderThickness() As Integer
        Get
            Return _BorderThickness
        End Get
        Set(ByVal Value As Integer)
            ' Clamps the value to the range 1 to 5, so 0 is stored as 1 and 9 as 5.
            If Value < 1 Then Value = 1
            If Value > 5 Then Value = 5
            _BorderThickness = Value
            Refresh()
        End Set
    End Property
    Private _BorderThickness As Integer = 1

    <Category("Appearance"), DefaultValue(True)> Public Property HeaderSpliter() As Boolean
        Get
            Return _HeaderSpliter
        End Get
        Set(ByVal Value As Boolean)
            _HeaderSpliter = Value
            Refresh()
        End Set
    End Property
    Private _HeaderSpliter As Boolean = True

    <Category("Appearance")> Public Property HeaderSpliterColor() As Color
        Get
            Return _HeaderSpliterColor
        End Get
        Set(ByVal Value As Color)
            _HeaderSpliterColor = Value
            Refresh()
        End Set
    End Property
    Private _HeaderSpliterColor As Color = Color.Black


    ''' <summary>
    ''' Changing this does not resize btn directly; the repaint triggered here runs _CheckButton,
    ''' ChangePadding and the chk positioning with the new height.
    ''' </summary>
    <Category("Appearance"), DefaultValue(21)> Public Property HeaderHeight() As Integer
        Get
            Return _HeaderHeight
        End Get
        Set(ByVal Value As Integer)
            _HeaderHeight = Value
            Refresh()
        End Set
    End Property
    Private _HeaderHeight As Integer = 21

    <Category("Appearance")> Public Property HeaderAlignment() As HorizontalAlignment
        Get
            Return _HeaderAlignment
        End Get
        Set(ByVal Value As HorizontalAlignment)
            _HeaderAlignment = Value
            Refresh()
        End Set
    End Property
    Private _HeaderAlignment As HorizontalAlignment = HorizontalAlignment.Left

    <DefaultValue(False)> Public Property Collapsed() As Boolean
        Get
            Return _Collapsed
        End Get
        Set(ByVal Value As Boolean)
            ' Setting a different value simulates a click on btn, so the property and the button
            ' share one toggle path. Setting the current value does nothing.
            If Value <> _Collapsed Then _ChangeSize2(btn, New MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, 0, 0, 0))
        End Set
    End Property

#End Region

    Private _Collapsed As Boolean = False
    ''' <summary>
    ''' Overwritten with the current Size each time the control collapses, and restored when it
    ''' expands.
    ''' </summary>
    Private _BaseSize As Size = Size

    Public Sub New()

        ' Only a starting value; ChangePadding replaces it on every paint.
        Padding = New Padding(5, 22, 5, 5)
        Size = New Size(100, 100)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.UserPaint, True)
        ' Turns the border on for new instances even though the field's own initializer is False.
        _ShowBorder = True
        ' btn must be a child so that it paints inside the header; it starts hidden until
        ' ShowCollapseButton is set.
        Controls.Add(btn)
        _Collapsed = False
    End Sub

#Region "Cool Methods"

    Private Sub _ChangeSize2(ByVal sender As Object, ByVal e As EventArgs) Handles btn.Click
        ' A Nothing sender leaves the state unchanged. Both the Collapsed setter and btn.Click
        ' pass btn.
        If Not sender Is Nothing Then
            If _Collapsed Then
                Size = _BaseSize
                _Collapsed = False
                btn.Text = "5"
            Else
                ' Saves the expanded size before shrinking; if the control is resized while
                ' collapsed, expanding discards that size.
                _BaseSize = Size
                ' Keeps the width and sets the height to the header plus 2, so a header of 21
                ' gives a height of 23.
                Size = New Size(Width, HeaderHeight + 2)
                _Collapsed = True
                ' The button text switches between "5" and "6" to reflect the collapsed or
                ' expanded state.
                btn.Text = "6"
            End If
        Else

        End If
    End Sub

    Private Sub _CheckButton()

        If _ShowCollapseButton Then

            ' In right-to-left layout the button sits at the left edge; otherwise it sits against
            ' the right edge.
            If RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                btn.Size = New Size(HeaderHeight - 2, HeaderHeight - 2)
                btn.Location = New Point(2, 2)
            Else
                btn.Size = New Size(HeaderHeight - 2, HeaderHeight - 2)
                ' For Width 100 and HeaderHeight 21 the button is 19 square at x = 77, so its
                ' right edge is at 96.
                btn.Location = New Point(Width - HeaderHeight - 2, 2)
            End If
            btn.Show()

        Else

            btn.Hide()

        End If

    End Sub

    ''' <summary>
    ''' Has no parameters but is attached to CheckedChanged; Visual Basic's relaxed delegate
    ''' conversion allows this.
    ''' </summary>
    Private Sub _Checking()

        If _CheckStyle = CheckMode.CheckBox Then
            _Checked = CType(chk, CheckBox).Checked
        ElseIf _CheckStyle = CheckMode.RadioBox Then
            _Checked = CType(chk, RadioButton).Checked
        End If

        ' The sender is the check control itself, not this group box.
        RaiseEvent CheckChanged(chk, New EventArgs)
    End Sub

#End Region

    ''' <summary>
    ''' Runs as a handler for the control's own Paint event, so it draws on top of whatever the base
    ''' class paints.
    ''' </summary>
    Protected Sub OnPaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        Try
            With CType(chk, Control)
                ' The Try absorbs the failed cast when chk is a bare Object.
                .Location = New Point(5, (HeaderHeight - chk.Height) / 2)
            End With
        Catch ex As Exception
        End Try

        ' Runs on every paint so that the collapse button tracks changes to Width, HeaderHeight
        ' and RightToLeft.
        _CheckButton()

        Dim g As Graphics = e.Graphics

        ' Recomputes Padding from the current border and header sizes before drawing, so docked
        ' children stay below the header.
        ChangePadding()

        ' The header fill is inset by the border thickness on the left, top and right, and is
        ' HeaderHeight tall.
        g.FillRectangle(New SolidBrush(_TitleBackColor), BorderThickness, BorderThickness, (Width - (BorderThickness * 2)), HeaderHeight)

        If ShowBorder Then
            ' penWidth is the even part of the thickness: 3 gives 2, and 4 gives 4. Halving it is
            ' therefore exact when the Double result is turned back into an Integer point
            ' coordinate.
            Dim penWidth As Integer = _BorderThickness - (_BorderThickness Mod 2)
            If penWidth = _BorderThickness Then
                ' For an even thickness each line is centred half a pen width inside the edge, so
                ' a thickness of 2 draws the top line at y = 1 and the right line at x = Width -
                ' 1.
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(0, penWidth / 2), New Point(Width, penWidth / 2)) '1
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(penWidth / 2, 0), New Point(penWidth / 2, Height)) '2
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(CInt(Width - penWidth / 2), CInt(penWidth / 2)), New Point(CInt(Width - penWidth / 2), Height - 1)) '3
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(CInt(penWidth / 2), CInt(Height - penWidth / 2)), New Point(Width, CInt(Height - penWidth / 2))) '4
            Else
                ' For an odd thickness the right and bottom lines move in one more pixel; a
                ' thickness of 3 gives penWidth 2, so the top line is at y = 1 and the right line
                ' is at x = Width - 2.
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(0, penWidth / 2), New Point(Width, penWidth / 2)) '1
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(penWidth / 2, 0), New Point(penWidth / 2, Height)) '2
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(CInt(Width - 1 - penWidth / 2), CInt(penWidth / 2)), New Point(CInt(Width - 1 - penWidth / 2), Height - 1)) '3
                g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(CInt(penWidth / 2), CInt(Height - 1 - penWidth / 2)), New Point(Width, CInt(Height - 1 - penWidth / 2))) '4
            End If
        End If

        If _Text <> "" Then
            Dim ChkWith As Integer = 0
            Try
                ' Leaves room for a visible check control plus a 3-pixel gap. The Try covers the
                ' case where chk is not a Control.
                If CType(chk, Control).Visible Then ChkWith = chk.Width + 3
            Catch ex As Exception
            End Try

            Dim X As Integer = (_HeaderHeight - (g.MeasureString(_Text, _HeaderFont).Height)) / 2
            ' With a border of 1 and a check control 15 wide, ChkWith is 18, so on a 100-wide
            ' control the text box starts at x = 22 and is 73 wide.
            Dim rect As New Rectangle(_BorderThickness + ChkWith + 3, _BorderThickness, Width - ChkWith - BorderThickness - 8, HeaderHeight - _BorderThickness)
            Dim stringFormat As New StringFormat

            g.TextRenderingHint = _TextRenderMode


            ' Centres the text vertically within the header rectangle.
            stringFormat.LineAlignment = StringAlignment.Center

            If RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                If _HeaderAlignment = HorizontalAlignment.Left Then
                    ' Under DirectionRightToLeft, Near is the right edge and Far is the left edge,
                    ' so Left maps to Far and Right maps to Near in this branch.
                    stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                    stringFormat.Alignment = StringAlignment.Far
                ElseIf _HeaderAlignment = HorizontalAlignment.Right Then
                    stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                    stringFormat.Alignment = StringAlignment.Near
                Else

                    stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                    stringFormat.Alignment = StringAlignment.Center
                End If
            Else
                If _HeaderAlignment = HorizontalAlignment.Left Then
                    stringFormat.Alignment = StringAlignment.Near

                ElseIf _HeaderAlignment = HorizontalAlignment.Right Then
                    stringFormat.Alignment = StringAlignment.Far

                Else
                    stringFormat.Alignment = StringAlignment.Center

                End If
            End If

            g.DrawString(_Text, _HeaderFont, New SolidBrush(_ForeColor), rect, stringFormat)
        End If

        ' The splitter is drawn just under the header fill, at y = border + HeaderHeight (22 with
        ' the defaults), and reaches one pixel past the fill on each side.
        If _HeaderSpliter Then _
            g.DrawLine(New Pen(BorderColor, _BorderThickness), New Point(_BorderThickness - 1, _BorderThickness + _HeaderHeight), New Point((Width - _BorderThickness) + 1, _BorderThickness + _HeaderHeight))

    End Sub


    Private Sub ChangePadding()
        ' With a border of 1 and a header of 21 this gives Padding of 2 on the left, 24 on top, 2
        ' on the right and 2 on the bottom.
        Padding = New Padding(_BorderThickness + 1, (_BorderThickness * 2) + _HeaderHeight + 1, _BorderThickness + 1, _BorderThickness + 1)
    End Sub

    '/// <summary>
    '/// This procedure is no longer used or needed. I did not delete
    '/// it in case someone wants just the text to change and not the
    '/// whole control to refresh.
    '/// </summary>
    Private Sub _DrawText()
        Dim g As Graphics = CreateGraphics()

        g.FillRectangle(New SolidBrush(_TitleBackColor), BorderThickness, BorderThickness, (Width - (BorderThickness * 2)), HeaderHeight)

        If _Text <> "" Then
            Dim ChkWith As Integer = 0
            If CType(chk, Control).Visible Then ChkWith = chk.Width + 5

            Dim X As Integer = (_HeaderHeight - g.MeasureString(_Text, _HeaderFont).Height) / 2
            Dim rect As New Rectangle(_BorderThickness + ChkWith + 3, _BorderThickness, Width - ChkWith - _BorderThickness - 8, HeaderHeight - _BorderThickness)
            Dim stringFormat As New StringFormat

            stringFormat.LineAlignment = StringAlignment.Center

            If RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                If _HeaderAlignment = HorizontalAlignment.Left Then
                    stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                    stringFormat.Alignment = StringAlignment.Far
                ElseIf _HeaderAlignment = HorizontalAlignment.Right Then
                    stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                    stringFormat.Alignment = StringAlignment.Near
                Else
                    stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                    stringFormat.Alignment = StringAlignment.Center
                End If
            Else
                If _HeaderAlignment = HorizontalAlignment.Left Then
                    stringFormat.Alignment = StringAlignment.Near
                ElseIf _HeaderAlignment = HorizontalAlignment.Right Then
                    stringFormat.Alignment = StringAlignment.Far
                Else
                    stringFormat.Alignment = StringAlignment.Center
                End If
            End If

            g.DrawString(_Text, _HeaderFont, New SolidBrush(_ForeColor), rect, stringFormat)
        End If

    End Sub

    Private Sub mClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Dim pt As Point = e.Location
        ' Only clicks on the control's own surface land here; clicks on chk or btn go to those
        ' child controls instead.
        If pt.Y < _HeaderHeight Then
            RaiseEvent HeaderClicked(sender, e)
            Try
                ' The outer Try absorbs the failed cast when chk is a bare Object.
                If CType(chk, Control).Visible Then
                    Try
                        ' Tries the check box first. If chk is a RadioButton, this cast throws and
                        ' the Catch toggles it as a radio button.
                        If CType(chk, CheckBox).Checked Then
                            CType(chk, CheckBox).Checked = False
                        Else
                            CType(chk, CheckBox).Checked = True
                        End If
                    Catch ex As Exception
                        ' Assigning Checked raises CheckedChanged, so _Checking updates _Checked
                        ' and raises CheckChanged.
                        If CType(chk, RadioButton).Checked Then
                            CType(chk, RadioButton).Checked = False
                        Else
                            CType(chk, RadioButton).Checked = True
                        End If
                    End Try
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
