''' <summary>
''' Extends the combo box so that, while ShowBorder is true, a rectangle in BorderColor is painted
''' over the control after each native paint. Each setter calls Refresh, which sends the repaint
''' through WndProc. WndProc lets the base paint first and then hands DrawBorder a new Graphics.
''' </summary>
Public Class ComboboxControl
    Inherits System.Windows.Forms.ComboBox

    Private _ShowBorder As Boolean
    Private _BorderColor As Color

    Public Property ShowBorder() As Boolean
        Set(ByVal value As Boolean)
            _ShowBorder = value
            Refresh()
        End Set
        Get
            Return _ShowBorder
        End Get
    End Property

    Public Property BorderColor() As Color
        Set(ByVal value As Color)
            _BorderColor = value
            Refresh()
        End Set
        Get
            Return _BorderColor
        End Get
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base control paints first so the border drawn afterward is not painted over.
        MyBase.WndProc(m)
        ' &HF is WM_PAINT: the border is drawn over the native paint while ShowBorder is on.
        If m.Msg = &HF AndAlso _ShowBorder Then
            Using g As Graphics = CreateGraphics()
                DrawBorder(New PaintEventArgs(g, ClientRectangle))
            End Using
        End If
    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
    Private Sub DrawBorder(ByVal e As PaintEventArgs)
        Dim nativeHdc As IntPtr
        nativeHdc = e.Graphics.GetHdc()
        Dim g As Graphics = Graphics.FromHdc(nativeHdc)
        Dim p As New Pen(_BorderColor, 3)
        ' The 3-pixel pen is centered on the path, so with Width 100 the right edge lies at x = 99
        ' and part of the stroke falls outside the control.
        g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
        e.Graphics.ReleaseHdc(nativeHdc)
        p.Dispose()
        g.Dispose()
    End Sub
End Class
