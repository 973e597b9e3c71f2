' Implements a borderless form whose frame is built from panels: a header holding the icon, the
' title label and a strip of caption buttons, plus left, right and footer panels, each outlined
' with a one-pixel line in BorderColor. Moving the form by dragging the title is handled by a
' MoveFormWithoutBorder instance. The maximize toggle switches that instance's hook off while
' maximized and back on after restoring. The Show… properties feed OnControlVisiblityChanged,
' which shows the buttons and then sizes and places the strip; it runs again after Shown and
' whenever RightToLeft changes. When Sizeable is set, pressing on a side or footer panel and
' moving the mouse resizes the form using screen coordinates.
Option Strict On
Public Class FormBasic
    Private _Mover As MoveFormWithoutBorder
    ''' <summary>
    ''' Tracks the form's own maximized state. WindowState is only ever set to Minimized here, so
    ''' this flag, not WindowState, decides what the maximize toggle does and whether border
    ''' resizing can start.
    ''' </summary>
    Private _IsMaximized As Boolean
    Private _BorderAutoSize As Boolean
    Private _BorderColor As Color
    Private _HeaderHeight As Long
    Private _BorderThickness As Long
    ''' <summary>
    ''' The size that the maximize toggle restores. The Load handler overwrites it with the form's
    ''' current size, so a value set earlier through DefaultFormSize does not survive loading.
    ''' </summary>
    Private _DefaultSize As Size
    Private _ShowHelpButton As Boolean
    Private _ShowMinimizeButton As Boolean
    Private _ShowMaximizeButton As Boolean
    Private _ShowCloseButton As Boolean
    ''' <summary>
    ''' The requested strip visibility. In left-to-right layout, OnControlVisiblityChanged
    ''' overwrites it with a value taken from the number of shown buttons.
    ''' </summary>
    Private _ShowCotrolPanel As Boolean

    Public Sub New()
        InitializeComponent()
        ' Dragging the title, which fills the header, moves the form.
        _Mover = New MoveFormWithoutBorder(lblFormTitle, Me)
    End Sub

    Public Property BorderAutoSize() As Boolean
        Get
            Return _BorderAutoSize
        End Get
        Set(ByVal value As Boolean)
            _BorderAutoSize = value
        End Set
    End Property
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            ' Repaints so the border panels' Paint handlers draw again with a pen of the new
            ' colour.
            Refresh()
        End Set
    End Property

    Public Property IconPadding As Padding
        Get
            Return pbImage.Padding
        End Get
        Set(ByVal value As Padding)
            pbImage.Padding = value
        End Set
    End Property
    Public Property IconMargin As Padding
        Get
            Return pbImage.Margin
        End Get
        Set(ByVal value As Padding)
            pbImage.Margin = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> _
    Public Property HeaderType() As Long
        Get
            Return _HeaderHeight
        End Get
        Set(ByVal value As Long)
            ' Clamped to at least 1. The icon box gets the same width as the header height, so 32
            ' gives a 32-wide icon column in a 32-high header. CInt throws OverflowException for
            ' values above Integer.MaxValue.
            If value < 1 Then
                value = 1
            End If
            _HeaderHeight = value
            pnlHeader.Height = CInt(value)
            pbImage.Width = CInt(value)
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property BorderThickness() As Long
        Get
            Return _BorderThickness
        End Get
        Set(ByVal value As Long)
            ' Minimum of 3. The left, right and footer panels share this thickness, while the
            ' header height comes from HeaderType instead.
            If value < 3 Then
                value = 3
            End If
            _BorderThickness = value
            pnlLeft.Width = CInt(value)
            pnlFooter.Height = CInt(value)
            pnlRight.Width = CInt(value)
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property HeaderFont() As Font
        Get
            Return lblFormTitle.Font
        End Get
        Set(ByVal value As Font)
            lblFormTitle.Font = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> _
    Public Property Image() As Image
        Get
            Return pbImage.Image
        End Get
        Set(ByVal value As Image)
            pbImage.Image = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property DefaultFormSize() As Size
        Get
            Return _DefaultSize
        End Get
        Set(ByVal value As Size)
            _DefaultSize = value
        End Set
    End Property

    <System.ComponentModel.Category("Form Control"), System.ComponentModel.DefaultValue(False)> _
    Public Property ShowHelpButton() As Boolean
        Get
            Return _ShowHelpButton
        End Get
        Set(ByVal value As Boolean)
            _ShowHelpButton = value
            OnControlVisiblityChanged()
        End Set
    End Property
    <System.ComponentModel.Category("Form Control"), System.ComponentModel.DefaultValue(False)> _
    Public Property ShowMinimizeButton() As Boolean
        Get
            Return _ShowMinimizeButton
        End Get
        Set(ByVal value As Boolean)
            _ShowMinimizeButton = value
            OnControlVisiblityChanged()
        End Set
    End Property
    <System.ComponentModel.Category("Form Control"), System.ComponentModel.DefaultValue(False)> _
    Public Property ShowMaximizeButton() As Boolean
        Get
            Return _ShowMaximizeButton
        End Get
        Set(ByVal value As Boolean)
            _ShowMaximizeButton = value
            OnControlVisiblityChanged()
        End Set
    End Property
    <System.ComponentModel.Category("Form Control"), System.ComponentModel.DefaultValue(False)> _
    Public Property ShowCloseButton() As Boolean
        Get
            Return _ShowCloseButton
        End Get
        Set(ByVal value As Boolean)
            _ShowCloseButton = value
            OnControlVisiblityChanged()
        End Set
    End Property
    <System.ComponentModel.Category("Form Control"), System.ComponentModel.DefaultValue(False)> _
    Public Property ShowCotrolPanel() As Boolean
        Get
            Return _ShowCotrolPanel
        End Get
        Set(ByVal value As Boolean)
            _ShowCotrolPanel = value
            OnControlVisiblityChanged()
        End Set
    End Property

    Private Sub FormBasic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captures the form's size at load as the size the maximize toggle returns to.
        DefaultFormSize = Me.Size
    End Sub

    Private Sub FormBasic_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs the layout again once the form is visible, because the strip sizing tests
        ' btnClose.Visible, which reads False while the form is still hidden.
        OnControlVisiblityChanged()
    End Sub
    Private Sub FormBasic_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' The header label serves as the visible caption, so it copies every change to Text.
        lblFormTitle.Text = Me.Text
    End Sub
    Private Sub lblFormTitle_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFormTitle.DoubleClick
        ' Double-clicking the title toggles maximize, but only when the maximize button is shown.
        If btnMaximize.Visible = True Then btnMaximize_ClickButtonArea(btnMaximize, Nothing)
    End Sub
    Private Sub btnClose_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.ClickButtonArea
        ' Cancel is set before closing so that a caller of ShowDialog receives Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub btnMaximize_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMaximize.ClickButtonArea
        ' Restore path: return to the size captured at Load, centre on screen, and turn title
        ' dragging back on.
        If _IsMaximized Then
            Me.Size = _DefaultSize
            CenterToScreen()
            _Mover.EnableHook()
            _IsMaximized = False
        Else
            ' Fills the working area of the primary screen, which leaves out the taskbar,
            ' whichever screen the form is on. Dragging is turned off while the form is in this
            ' state.
            Me.Size = Screen.PrimaryScreen.WorkingArea.Size
            Me.Location = Screen.PrimaryScreen.WorkingArea.Location
            _Mover.DisableHook()
            _IsMaximized = True
        End If
        ' Repaints the border lines at the new size.
        Refresh()
    End Sub
    Private Sub btnMinimize_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMinimize.ClickButtonArea
        ' Uses the real WindowState, so restoring from the taskbar brings back whatever size the
        ' custom toggle last left.
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub btnHelp_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHelp.ClickButtonArea
        ' Passes on the button's mouse arguments as plain EventArgs, with this form as Sender.
        RaiseEvent HelpButtonClicked(Me, e)
    End Sub
    ''' <summary>
    ''' Applies the Show… flags to the buttons and the strip, counts the shown buttons in i, then
    ''' docks and sizes the strip. Each button takes 30 pixels, except the close button, which takes
    ''' 41. Docking every button to the same side stacks the visible ones from that edge, and hidden
    ''' buttons take no room.
    ''' </summary>
    Private Sub OnControlVisiblityChanged()

        If ShowHelpButton Then
            btnHelp.Show()
        End If
        btnHelp.Visible = _ShowHelpButton
        btnMinimize.Visible = _ShowMinimizeButton
        btnMaximize.Visible = _ShowMaximizeButton
        btnClose.Visible = _ShowCloseButton
        ' In left-to-right layout this is replaced below, where the button count alone decides
        ' visibility.
        pnlControl.Visible = _ShowCotrolPanel
        Dim i As Integer = 0
        If _ShowCloseButton Then
            i += 1
        End If
        If _ShowMinimizeButton Then
            i += 1
        End If
        If _ShowMaximizeButton Then
            i += 1
        End If
        If _ShowHelpButton Then
            i += 1
        End If

        ' Right-to-left layout pins the strip at (2,2) in the header's top-left corner. Its width
        ' is 30 per button with close counting as 41, so close plus two others gives 3*30-30+41 =
        ' 101. With no buttons shown, the strip keeps its previous size.
        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then 'نوشتار از راست به چپ
            For Each c As Control In pnlControl.Controls
                c.Dock = DockStyle.Left
            Next
            pnlControl.Location = New Point(2, 2)
            pnlControl.Anchor = AnchorStyles.Top Or AnchorStyles.Left

            If i > 0 Then
                ' Control.Visible reads False while any parent, including pnlControl, is hidden,
                ' so this test follows the displayed state rather than _ShowCloseButton alone.
                If btnClose.Visible Then
                    pnlControl.Size = New Size(i * 30 - 30 + 41, 20)
                Else
                    pnlControl.Size = New Size(i * 30, 20)
                End If
            Else

            End If
        Else 'نوشتار از چپ به راست
            For Each c As Control In pnlControl.Controls
                c.Dock = DockStyle.Right
            Next
            ' Left-to-right layout anchors the strip top-right so it moves with the header width.
            ' Its x is the header width minus the strip width minus 2.
            pnlControl.Anchor = AnchorStyles.Top Or AnchorStyles.Right

            ' Every case sets both the flag and the visibility from the count, so ShowCotrolPanel
            ' reads back False whenever no button is shown. For example, a 400-wide header with
            ' minimize and close shown gives i = 2, so the strip is 71×20 at x = 327.
            Select Case i
                Case 0
                    _ShowCotrolPanel = False
                    pnlControl.Visible = False
                Case 1
                    _ShowCotrolPanel = True
                    pnlControl.Visible = True
                    If btnClose.Visible Then
                        pnlControl.Size = New Size(41, 20)
                        pnlControl.Location = New Point(pnlHeader.Width - 43, 2)
                    Else
                        pnlControl.Size = New Size(30, 20)
                        pnlControl.Location = New Point(pnlHeader.Width - 32, 2)
                    End If
                Case 2
                    _ShowCotrolPanel = True
                    pnlControl.Visible = True
                    If btnClose.Visible Then
                        pnlControl.Size = New Size(71, 20)
                        pnlControl.Location = New Point(pnlHeader.Width - 73, 2)
                    Else
                        pnlControl.Size = New Size(60, 20)
                        pnlControl.Location = New Point(pnlHeader.Width - 62, 2)
                    End If
                Case 3
                    _ShowCotrolPanel = True
                    pnlControl.Visible = True
                    If btnClose.Visible Then
                        pnlControl.Size = New Size(101, 20)
                        pnlControl.Location = New Point(pnlHeader.Width - 103, 2)
                    Else
                        pnlControl.Size = New Size(90, 20)
                        pnlControl.Location = New Point(pnlHeader.Width - 92, 2)
                    End If
                Case 4
                    _ShowCotrolPanel = True
                    pnlControl.Visible = True
                    ' With all four buttons shown, close is one of them: 3×30 + 41 = 131.
                    pnlControl.Size = New Size(131, 20)
                    pnlControl.Location = New Point(pnlHeader.Width - 133, 2)
            End Select
        End If
    End Sub
    
    Private Sub FormBasic_RightToLeftChanged() Handles Me.RightToLeftChanged
        ' Lays out the strip again for the new direction, then docks the icon to the matching side
        ' of the header.
        OnControlVisiblityChanged()

        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
            pbImage.Dock = DockStyle.Right

        Else
            pbImage.Dock = DockStyle.Left
        End If
    End Sub
    Public Event HelpButtonClicked(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Sub MinimizeMe()
        ' Follows the same path as a button click. The minimize handler does not read e, so
        ' Nothing is accepted.
        btnMinimize_ClickButtonArea(btnMinimize, Nothing)
    End Sub
    Public Sub MaximizeMe()
        ' Toggles, so a second call restores the form. It acts even when the maximize button is
        ' hidden.
        btnMaximize_ClickButtonArea(btnMaximize, Nothing)
    End Sub

    Private Sub pnlHeader_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHeader.Paint
        ' The header draws its top, left and right edges, where Width - 1 is the last pixel
        ' column. The bottom is left open so the outline continues into the side panels.
        e.Graphics.DrawLine(New Pen(_BorderColor), 0, 0, pnlHeader.Width - 1, 0)
        e.Graphics.DrawLine(New Pen(_BorderColor), 0, 0, 0, pnlHeader.Height)
        e.Graphics.DrawLine(New Pen(_BorderColor), pnlHeader.Width - 1, 0, pnlHeader.Width - 1, pnlHeader.Height)
    End Sub
    Private Sub pnlLeft_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLeft.Paint
        ' Draws only the outer edge of the panel: the right column when RightToLeft is Yes, the
        ' left column otherwise.
        If pnlLeft.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
            e.Graphics.DrawLine(New Pen(_BorderColor), pnlLeft.Width - 1, 0, pnlLeft.Width - 1, pnlLeft.Height)

        Else
            e.Graphics.DrawLine(New Pen(_BorderColor), 0, 0, 0, pnlLeft.Height)

        End If
    End Sub
    Private Sub pnlRight_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlRight.Paint
        ' Mirrors the left panel: the left column when RightToLeft is Yes, the right column
        ' otherwise.
        If pnlRight.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
            e.Graphics.DrawLine(New Pen(_BorderColor), 0, 0, 0, pnlRight.Height)

        Else
            e.Graphics.DrawLine(New Pen(_BorderColor), pnlRight.Width - 1, 0, pnlRight.Width - 1, pnlRight.Height)
        End If
    End Sub
    Private Sub pnlFooter_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlFooter.Paint
        ' The footer draws its bottom, left and right edges, which closes the outline that the
        ' header begins.
        e.Graphics.DrawLine(New Pen(_BorderColor), 0, pnlFooter.Height - 1, pnlFooter.Width - 1, pnlFooter.Height - 1)
        e.Graphics.DrawLine(New Pen(_BorderColor), 0, 0, 0, pnlFooter.Height)
        e.Graphics.DrawLine(New Pen(_BorderColor), pnlFooter.Width - 1, 0, pnlFooter.Width - 1, pnlFooter.Height)
    End Sub

    Private Sub pbImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbImage.MouseDown
    End Sub
    Private Sub pnlRight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRight.MouseDown, pnlLeft.MouseDown, pnlFooter.MouseDown
        ' Resizing is armed only when the form is not maximized. It stays armed until MouseUp on
        ' one of the three border panels.
        If _IsMaximized = False Then
            _ResizeMode = True
        End If
    End Sub
    Private Sub pnlRight_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRight.MouseUp, pnlLeft.MouseUp, pnlFooter.MouseUp
        _ResizeMode = False
    End Sub

    Private _Sizable As Boolean
    <System.ComponentModel.DefaultValue(False)> Public Property Sizeable As Boolean
        Get
            Return _Sizable
        End Get
        Set(ByVal value As Boolean)
            _Sizable = value
        End Set
    End Property
    ''' <summary>
    ''' Set by MouseDown on a border panel and cleared by MouseUp; the MouseMove handlers resize
    ''' only while it is True.
    ''' </summary>
    Private _ResizeMode As Boolean
    Private Sub pnlRight_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRight.MouseMove
        ' Sizeable gates all three resize handlers. MousePosition and a top-level form's Location
        ' are both in screen coordinates, so the new width is the pointer's distance from the left
        ' edge: left 100 and pointer 500 give a width of 400.
        If _Sizable = False Then Exit Sub

        If _ResizeMode Then
            ' Requiring the pointer to be right of the left edge keeps the computed width
            ' positive.
            If MousePosition.X > Me.Location.X Then
                Dim p0 As Point = Me.Location
                Dim p As Point = MousePosition
                Me.Size = New Size(p.X - p0.X, Me.Height)
                Me.Refresh()
            End If
        End If
    End Sub
    Private Sub pnlFooter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlFooter.MouseMove
        If _Sizable = False Then Exit Sub

        If _ResizeMode Then
            ' The same rule applies to height: top 50 and pointer 450 give a height of 400.
            If MousePosition.Y > Me.Location.Y Then
                Dim p0 As Point = Me.Location
                Dim p As Point = MousePosition
                Me.Size = New Size(Me.Width, p.Y - p0.Y)
                Me.Refresh()
            End If
        End If
    End Sub
    Private Sub pnlLeft_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlLeft.MouseMove
        If _Sizable = False Then Exit Sub

        If _ResizeMode Then
            ' The left edge follows the pointer while the right edge stays where it is. For
            ' example, left 100, width 400 and pointer 80 give w = 420 at x = 80, so the right
            ' edge is still at 500.
            If MousePosition.X > Me.Location.X Then
                Dim p0 As Point = Me.Location
                Dim w As Integer = Me.Width - (MousePosition.X - p0.X)
                Me.Location = New Point(MousePosition.X, Me.Location.Y)
                Me.Size = New Size(w, Me.Height)
                Me.Refresh()
            Else
                Dim p0 As Point = Me.Location
                Dim w As Integer = Me.Width - (MousePosition.X - p0.X)
                Me.Location = New Point(MousePosition.X, Me.Location.Y)
                Me.Size = New Size(w, Me.Height)
                Me.Refresh()
            End If
        End If
    End Sub

End Class
