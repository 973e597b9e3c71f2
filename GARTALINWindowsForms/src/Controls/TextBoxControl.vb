' Extends the WinForms text box with a drawn placeholder hint, a per-keystroke input filter, an
' optional length check that puts the control into an error state, and up to two docked side
' buttons. The hint is not drawn through the normal paint override. Each WM_PAINT, text change,
' key press and hint property change calls Repaint instead, which draws on a graphics object
' created from the control. CustomError, ShowCustomError and Check share the error state. The
' length check sets CustomError on every text change, which turns the back colour khaki and docks
' an icon button whose hover shows ErrorText. The side buttons and the icon button pass their
' clicks on as this control's own events.
#Region " Imports "
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
#End Region

Namespace Controls
Public Class TextBoxControl
    Inherits TextBox

    ''' <summary>
    ''' Colour restored when the error state ends. ShowCustomError refreshes it from BackColor
    ''' whenever that colour is not khaki, so a back colour set to khaki on purpose is never saved
    ''' here.
    ''' </summary>
    Private _BaseColor As Color = Drawing.Color.White

#Region " Defaults "
    ''' <summary>
    ''' Error icon button. It is added to Controls and shown only while CustomError is on, and
    ''' hovering over it shows ErrorText in tlp.
    ''' </summary>
    Private btn As New Button With {
        .Text = "",
        .FlatStyle = System.Windows.Forms.FlatStyle.Popup,
        .BackColor = Color.Transparent
    }
    ''' <summary>
    ''' Sized from Height as it is when field initializers run, before the constructor body. Docking
    ''' to a side later stretches its height, so only the width comes from this.
    ''' </summary>
    Private btn2 As New CButton With {.Text = "...", .Font = Me.Font, .Size = New Size(Me.Height, Me.Height)}
    Private btn3 As New CButton With {.Text = "...", .Font = Me.Font, .Size = New Size(Me.Height, Me.Height)}
    Private tlp As New ToolTip With {
        .ToolTipTitle = "Error",
        .ToolTipIcon = ToolTipIcon.Info
    }

    ''' <remarks>تعیین مد ورودی</remarks>
    Private _InputMode As InputType = InputType.Any
    ''' <remarks>نمایش یا عدم نمایش متن راهنما</remarks>
    Private _ShowHint As Boolean = False
    ''' <remarks>متن راهنما</remarks>
    Private _Hint As String = String.Empty
    ''' <remarks>رنگ متن راهنما</remarks>
    Private _HintColor As Color = Color.Gray
    ''' <summary>
    ''' The length check is active only when this is True and _CheckLengthLimit is above zero. A
    ''' limit of 0 turns the check off even when it is enabled.
    ''' </summary>
    Private _CheckLength As Boolean = False
    Private _CheckLengthLimit As Integer = 0
    ''' <remarks>فونت راهنما</remarks>
    Private _HintFont As Font = Me.Font
    Private _CustomError As Boolean
    Private _ErrorText As String
    ''' <remarks>موقعیت متن راهنما</remarks>
    Private _HintLocation As ContentAlignment = ContentAlignment.MiddleLeft
    ''' <remarks>نمايش يا عدم نمايش دکمه </remarks>
    Private _ShowButton As Boolean = False
    ''' <remarks>نمايش يا عدم نمايش دکمه </remarks>
    Private _ShowButtonExtra As Boolean = False
#End Region

    ''' <summary>
    ''' Content serialization writes this button's own properties into designer code. A button
    ''' assigned through the setter is not added to Controls and gets none of the click wiring done
    ''' in New, so btn2Click fires only for the first instance.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property EventButton() As CButton
        Get
            Return btn2
        End Get
        Set(ByVal value As CButton)
            btn2 = value
        End Set
    End Property

    ''' <summary>
    ''' Works like EventButton for btn3: a button assigned here is neither parented nor wired to
    ''' btn3Click.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property ExtraButtons() As CButton
        Get
            Return btn3
        End Get
        Set(ByVal value As CButton)
            btn3 = value
        End Set
    End Property

    <Category("0 Appearance"),
     DefaultValue(InputType.Any)>
    Public Property InputMode() As InputType
        Get
            Return _InputMode
        End Get
        Set(ByVal value As InputType)
            _InputMode = value
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue(False)>
    Public Property ShowHint() As Boolean
        Get
            Return _ShowHint
        End Get
        Set(ByVal value As Boolean)
            ' Repaint draws the hint at once, through a graphics object created on the control,
            ' instead of waiting for the queued paint.
            _ShowHint = value
            Invalidate()
            Repaint()
        End Set
    End Property
    <Category("0 Appearance")>
    Public Property Hint() As String
        Get
            Return _Hint
        End Get
        Set(ByVal value As String)
            _Hint = value
            Invalidate()
            Repaint()
        End Set
    End Property
    <Category("0 Appearance")>
    Public Property HintColor() As Color
        Get
            Return _HintColor
        End Get
        Set(ByVal value As Color)
            _HintColor = value
            Invalidate()
            Repaint()
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue(False)>
    Public Property CheckLength() As Boolean
        Get
            Return _CheckLength
        End Get
        Set(ByVal value As Boolean)
            _CheckLength = value
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue(False)>
    Public Property CheckLengthLimit() As Integer
        Get
            Return _CheckLengthLimit
        End Get
        Set(ByVal value As Integer)
            _CheckLengthLimit = value
        End Set
    End Property
    <Category("0 Appearance")>
    Public Property HintFont() As Font
        Get
            Return _HintFont
        End Get
        Set(ByVal value As Font)
            _HintFont = value
            Repaint()
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue(False)>
    Public Property CustomError() As Boolean
        Get
            Return _CustomError
        End Get
        Set(ByVal value As Boolean)
            _CustomError = value
            ' Every assignment runs ShowCustomError again and raises ErrorState, even when the
            ' value has not changed, so Check raises ErrorState on every text change.
            ShowCustomError()
            OnErrorStateChange()
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue("")>
    Public Property ErrorText() As String
        Get
            Return _ErrorText
        End Get
        Set(ByVal value As String)
            _ErrorText = value
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue("")>
    Public Property HintLocation() As ContentAlignment
        Get
            Return _HintLocation
        End Get
        Set(ByVal value As ContentAlignment)
            _HintLocation = value
            Repaint()

        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue(False)>
    Public Property ShowButton() As Boolean
        Get
            Return _ShowButton
        End Get
        Set(ByVal value As Boolean)
            _ShowButton = value
            ' The new state takes effect at once, because btn2 is restyled and docked again.
            _AdjustBtn2()
        End Set
    End Property
    <Category("0 Appearance"),
    DefaultValue(False)>
    Public Property ShowButtonExtra() As Boolean
        Get
            Return _ShowButtonExtra
        End Get
        Set(ByVal value As Boolean)
            _ShowButtonExtra = value
            _AdjustBtn3()
        End Set
    End Property

    ''' <summary>
    ''' Handlers attach to the instances made by the field initializers. btn2 and btn3 report clicks
    ''' through their ClickButtonArea event, not through Click.
    ''' </summary>
    Public Sub New()
        AddHandler btn.Click, AddressOf OnbtnClick
        AddHandler btn.MouseHover, AddressOf OnMouseHoverbtn
        AddHandler btn2.ClickButtonArea, AddressOf OnBtn2Click
        AddHandler btn3.ClickButtonArea, AddressOf OnBtn3Click
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Clearing Text raises TextChanged, so Check runs and the error state is cleared as well.
    ''' </summary>
    Public Sub Reset()
        Me.Text = String.Empty
    End Sub
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ResumeLayout(False)
        Controls.Add(btn2)
        Controls.Add(btn3)
        btn2.Parent = Me
        btn3.Parent = Me
        _AdjustBtn2()
        _AdjustBtn3()
    End Sub
    ''' <remarks>مقداردهی اولیه دکمه</remarks>
    Private Sub _AdjustBtn2() Handles Me.RightToLeftChanged
        ' The styling is applied again on each call, including each RightToLeftChanged, and Dock
        ' is reset to Left here before the side is chosen below.
        With btn2
            .FillType = CButton.eFillType.Solid
            .ColorFillSolid = Color.FromKnownColor(KnownColor.Control)
            .Corners = New CornersProperty(1, 1, 1, 1)
            .Cursor = Cursors.Hand
            .ForeColor = Color.Black
            .TextShadowShow = False
            .Dock = DockStyle.Left
        End With
        If _ShowButton Then
            btn2.Visible = True
            btn2.Cursor = Cursors.Hand
            ' The button is docked left for right-to-left and right for left-to-right. With
            ' RightToLeft set to Inherit, neither branch matches and the Left dock set above
            ' stays.
            If RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                btn2.Dock = DockStyle.Left
            ElseIf RightToLeft = System.Windows.Forms.RightToLeft.No Then
                btn2.Dock = DockStyle.Right
            End If
        Else
            btn2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors _AdjustBtn2 for btn3, driven by ShowButtonExtra. Both handle RightToLeftChanged, so
    ''' each button follows a change of direction.
    ''' </summary>
    Private Sub _AdjustBtn3() Handles Me.RightToLeftChanged
        With btn3
            .FillType = CButton.eFillType.Solid
            .ColorFillSolid = Color.FromKnownColor(KnownColor.Control)
            .Corners = New CornersProperty(1, 1, 1, 1)
            .Cursor = Cursors.Hand
            .ForeColor = Color.Black
            .TextShadowShow = False
            .Dock = DockStyle.Left
        End With
        If _ShowButtonExtra Then
            btn3.Visible = True
            btn3.Cursor = Cursors.Hand
            If RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                btn3.Dock = DockStyle.Left
            ElseIf RightToLeft = System.Windows.Forms.RightToLeft.No Then
                btn3.Dock = DockStyle.Right
            End If
        Else
            btn3.Visible = False
        End If
    End Sub

    Private Sub OnMouseHoverbtn(sender As Object, e As EventArgs)
        ' sender is the error button, so the tooltip shows beside it with the text set by Check or
        ' through ErrorText.
        tlp.Show(_ErrorText, CType(sender, IWin32Window))
    End Sub
    ''' <summary>
    ''' Draws the hint at once by calling the two-argument OnPaint below, with a graphics object
    ''' created on the control and the whole client area. Nothing drawn this way survives the next
    ''' native repaint, which is why WndProc calls this after every paint.
    ''' </summary>
    Private Sub Repaint()

        Dim G As Graphics = CreateGraphics()
        OnPaint(Me, New PaintEventArgs(G, ClientRectangle))
        G.Dispose()
    End Sub

    ''' <summary>
    ''' Because it takes sender and PaintEventArgs, this is an overload and not an override of
    ''' Control.OnPaint, and it is reached only through Repaint. It draws only while ShowHint is
    ''' True and the box is empty.
    ''' </summary>
    Protected Overridable Sub OnPaint(sender As Object, e As PaintEventArgs)
        If _ShowHint And [TextLength] = 0 Then
            Dim G As New SolidBrush(_HintColor)
            Dim stf As New StringFormat
            Dim R As Rectangle
            ' Only RightToLeft.Yes switches the string direction. No and Inherit keep
            ' left-to-right.
            Select Case Me.RightToLeft
                Case System.Windows.Forms.RightToLeft.Yes
                    stf.FormatFlags = StringFormatFlags.DirectionRightToLeft
            End Select
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            R.X = 2
            R.Y = 1
            R.Height = Height - 2
            R.Width = Width - 2
            ' X and Y are inferred as Integer, so the Single results below are rounded. Example
            ' for MiddleCenter with Width 100, Height 24 and a hint measuring 40 by 14: R is 98 by
            ' 22, X is 49 − 20 = 29, and Y is 11 − 7 = 4.
            Dim X = 0
            Dim Y = 0
            Select Case _HintLocation

                Case ContentAlignment.BottomCenter
                    X = (R.Width / 2) - (e.Graphics.MeasureString(_Hint, _HintFont).Width / 2)
                    Y = R.Height - e.Graphics.MeasureString(_Hint, _HintFont).Height
                Case ContentAlignment.BottomLeft
                    X = 0
                    Y = R.Height - e.Graphics.MeasureString(_Hint, _HintFont).Height
                Case ContentAlignment.BottomRight
                    X = R.Width - e.Graphics.MeasureString(_Hint, _HintFont).Width
                    Y = R.Height - e.Graphics.MeasureString(_Hint, _HintFont).Height
                Case ContentAlignment.MiddleCenter
                    X = (R.Width / 2) - (e.Graphics.MeasureString(_Hint, _HintFont).Width / 2)
                    Y = (R.Height / 2) - (e.Graphics.MeasureString(_Hint, _HintFont).Height / 2)
                Case ContentAlignment.MiddleLeft
                    X = 0
                    Y = (R.Height / 2) - (e.Graphics.MeasureString(_Hint, _HintFont).Height / 2)
                Case ContentAlignment.MiddleRight
                    X = R.Width - e.Graphics.MeasureString(_Hint, _HintFont).Width
                    Y = (R.Height / 2) - (e.Graphics.MeasureString(_Hint, _HintFont).Height / 2)
                Case ContentAlignment.TopCenter
                    X = (R.Width / 2) - (e.Graphics.MeasureString(_Hint, _HintFont).Width / 2)
                    Y = 0
                Case ContentAlignment.TopLeft
                    X = 0
                    Y = 0
                Case ContentAlignment.TopRight
                    X = R.Width - e.Graphics.MeasureString(_Hint, _HintFont).Width
                    Y = 0
            End Select

            ' This narrowing happens after X and Y are worked out, so the border style changes
            ' only the filled and drawing rectangle, not the hint offset.
            Select Case BorderStyle
                Case BorderStyle.Fixed3D
                    R.Width = R.Width - 2
                Case BorderStyle.FixedSingle
                    R.Width = R.Width - 1
            End Select
            ' An error in any drawing step below is skipped and the next step still runs, so a
            ' failed measure or draw leaves the hint partly drawn instead of throwing during
            ' paint.
            On Error Resume Next
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
            ' The fill uses R before the translation and covers what the native control painted.
            ' DrawString then places the text in R shifted by (X, Y), on top of R's own two-by-one
            ' inset.
            e.Graphics.FillRectangle(New SolidBrush(BackColor), R)
            e.Graphics.TranslateTransform(X, Y)
            e.Graphics.DrawString(Hint, _HintFont, G, R, stf)
            G.Dispose()
            G = Nothing
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &HF is WM_PAINT. The base paint runs first, so the hint drawn by Repaint lands over the
        ' native drawing and not under it.
        If m.Msg = &HF Then
            MyBase.WndProc(m)
            Repaint()
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Keys are blocked by setting e.Handled before the base call, and backspace always
    ''' passes. Only typed keys go through this filter, not text assigned through Text.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' Invalidate queues a native repaint, and WndProc follows that repaint with another hint
        ' draw.
        Invalidate()
        If Me._InputMode <> InputType.Any Then
            Dim S As String = CStr(e.KeyChar)
            Dim B As Boolean = False
            If Not S = ControlChars.Back Then
                If Me.InputMode = InputType.AsString Then
                    ' Only the single typed character is tested. ASCII letters and characters in
                    ' the range آ to ی pass, and digits, spaces, punctuation and control
                    ' characters other than backspace are blocked.
                    If (Not Regex.IsMatch(S, "^[a-z]")) And (Not Regex.IsMatch(S, "^[A-Z]")) And (Not Regex.IsMatch(S, "^[آ-ی]")) Then
                        e.Handled = True
                    Else
                        B = True
                    End If
                End If
                If Me.InputMode = InputType.AsDouble Then
                    ' Digits 0–9 and the period pass, while a minus sign, a comma or an exponent
                    ' letter is blocked. A second period is refused while Text already holds one,
                    ' even when that period is in the selection the key would replace, so typing
                    ' "." over a selected "1.5" is blocked.
                    If (Not Regex.IsMatch(S, "^[0-9]")) And (Not Regex.IsMatch(S, "^[.]")) Then
                        e.Handled = True
                    Else
                        If Me.Text.Contains(".") And (S = ".") Then
                            B = False
                            e.Handled = True
                        Else
                            B = True
                        End If
                    End If
                End If
                If Me.InputMode = InputType.AsInteger Then
                    ' Only ASCII digits pass, so a negative value cannot be typed.
                    If (Not Regex.IsMatch(S, "^[0-9]")) Then
                        e.Handled = True
                    Else
                        B = True
                    End If
                End If
            End If
        End If
        Repaint()
        ' e.Handled is set before this call, so KeyPress handlers see the filter's decision and
        ' the base text box drops handled characters.
        MyBase.OnKeyPress(e)
    End Sub
    Protected Overrides Sub OnTextChanged(e As EventArgs)
        Invalidate()
        ' The hint is redrawn on every text change, so it goes with the first character and comes
        ' back when the box is emptied.
        Repaint()
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' Example: with CheckLength True and a limit of 5, typing a sixth character sets the error
    ''' with the message "larger than 5 character". A length of 5 or less, or CheckLength False,
    ''' clears CustomError, which also clears an error set from outside on the next text change.
    ''' </summary>
    Private Sub Check() Handles Me.TextChanged
        If Text.Length > _CheckLengthLimit And _CheckLength And _CheckLengthLimit > 0 Then
            ' Setting CustomError raises ErrorState before _ErrorText is assigned on the next
            ' line, so ErrorState handlers still read the previous message.
            CustomError = True
            _ErrorText = "Entered value length is larger than " & CStr(_CheckLengthLimit) & " character"
            ShowCustomError()
        Else
            CustomError = False
            _ErrorText = ""
            ShowCustomError()
        End If
    End Sub
    ''' <remarks>اتفاق در حين کليک دکمه در سمت راست</remarks>
    Public Event btnClick(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub OnbtnClick()
        ' btnClick carries the error icon button as sender.
        RaiseEvent btnClick(btn, New EventArgs)
    End Sub
    ''' <remarks>نمایش خطا</remarks>
    Private Sub ShowCustomError()
        ' The colour to restore is taken whenever the error colour is not showing.
        If MyBase.BackColor <> Color.Khaki Then
            _BaseColor = MyBase.BackColor
        End If
        If _CustomError Then
            ' btn joins the child list only when an error is first shown, not in
            ' InitializeComponent.
            Me.Controls.Add(btn)
            MyBase.BackColor = Color.Khaki

            btn.Visible = True
            btn.BringToFront()
            btn.Image = My.Resources.error16
            ' The width is the button's current height plus 4, and docking then stretches the
            ' height to the control's. A default 23-pixel button is therefore 27 wide at first,
            ' and later widths follow the height it had when last shown.
            btn.Size = New Size(btn.Height + 4, btn.Height)
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                btn.Dock = DockStyle.Left
            Else
                btn.Dock = DockStyle.Right
            End If
            btn.Location = New Point(1, 1)
        Else
            ' Restores the last back colour captured while the error colour was not showing.
            MyBase.BackColor = _BaseColor
            btn.Visible = False
        End If
    End Sub
    Public Event ErrorState(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Public, and also raised from the CustomError setter on every assignment.
    ''' </summary>
    Public Sub OnErrorStateChange()
        RaiseEvent ErrorState(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' With Any, the default, OnKeyPress skips the filter entirely. Each of the other three allows
    ''' one class of character.
    ''' </summary>
    Public Enum InputType
        AsInteger = 0
        AsDouble = 1
        AsString = 2
        Any = 3
    End Enum
    ''' <remarks>اتفاق در حين کليک دکمه در سمت راست</remarks>
    Public Event btn2Click(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' btn2Click and btn3Click are raised from the ClickButtonArea event of btn2 and btn3, with
    ''' that button as sender.
    ''' </summary>
    Private Sub OnBtn2Click()
        RaiseEvent btn2Click(btn2, New EventArgs)
    End Sub
    Public Event btn3Click(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub OnBtn3Click()
        RaiseEvent btn3Click(btn3, New EventArgs)
    End Sub
End Class
End Namespace
