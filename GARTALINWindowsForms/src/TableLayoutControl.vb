' Extends TableLayoutPanel so chosen cells get a fill colour and drawn text, and every cell can
' get an outline. The CellPaint handler matches CellsColor entries by column and row, then draws
' the outline or erases it with BackColor. The three border properties call Refresh, so a change
' is redrawn at once.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.ComponentModel

Public Class TableLayoutControl
    Inherits Global.System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Empty by default. The setter accepts Nothing, which the paint handler checks for.
    ''' </summary>
    Dim _CellsColor As List(Of CellColor) = New List(Of CellColor) With {.Capacity = 0}
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property CellsColor() As List(Of CellColor)
        Get
            Return _CellsColor
        End Get
        Set(ByVal value As List(Of CellColor))
            _CellsColor = value
        End Set
    End Property
    Dim _ShowBorder As Boolean = False
    Public Property ShowBorder() As Boolean
        Get
            Return _ShowBorder
        End Get
        Set(ByVal value As Boolean)
            _ShowBorder = value
            Refresh()
        End Set
    End Property
    Dim _BorderColor As Color = Color.Black
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            Refresh()
        End Set
    End Property
    Dim _BorderType As DashStyle = DashStyle.Solid
    Public Property BorderType() As DashStyle
        Get
            Return _BorderType
        End Get
        Set(ByVal value As DashStyle)
            _BorderType = value
            Refresh()
        End Set
    End Property
    Public Sub New()
        ' Background erasing happens inside WM_PAINT, which reduces flicker while cells repaint.
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub
    Private Sub TableLayoutControl_CellPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.TableLayoutCellPaintEventArgs) Handles Me.CellPaint
        If _CellsColor IsNot Nothing Then
            For index = 0 To _CellsColor.Count - 1
                ' Every entry that matches this cell is drawn, in list order, so with duplicate
                ' entries the last one's fill and text end up on top.
                If e.Column = _CellsColor(index).Column And e.Row = _CellsColor(index).Row Then
                    e.Graphics.FillRectangle(New SolidBrush(_CellsColor(index).Color), e.CellBounds)
                    e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    If RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                        Dim stf1 As StringFormat = New StringFormat
                        stf1.FormatFlags = StringFormatFlags.DirectionRightToLeft
                        stf1.Alignment = _CellsColor(index).HorizontalAlighnment
                        stf1.LineAlignment = _CellsColor(index).VerticalAlighnment
                        ' Digits are shaped with national substitution for the fixed language code
                        ' given, and only the right-to-left branch does this.
                        stf1.SetDigitSubstitution(3073, StringDigitSubstitute.National)
                        e.Graphics.DrawString(_CellsColor(index).CellText, Font, New SolidBrush(ForeColor), e.CellBounds, stf1)
                    Else
                        Dim stf2 As StringFormat = New StringFormat
                        stf2.Alignment = _CellsColor(index).HorizontalAlighnment
                        stf2.LineAlignment = _CellsColor(index).VerticalAlighnment
                        e.Graphics.DrawString(_CellsColor(index).CellText, Font, New SolidBrush(ForeColor), e.CellBounds, stf2)

                    End If
                End If
            Next
        End If
        ' Any exception while drawing the outline is discarded, leaving the fill and text that
        ' were already drawn.
        Try
            Dim X As Integer = e.CellBounds.X
            Dim Y As Integer = e.CellBounds.Y
            Dim Width As Integer = e.CellBounds.Width
            Dim Height As Integer = e.CellBounds.Height

            Dim P As Pen = New Pen(_BorderColor) With {.DashStyle = _BorderType}

            If _ShowBorder Then
                ' DrawRectangle covers Width+1 by Height+1 pixels, so the last row and column are
                ' shrunk by one to keep their outer edge inside the panel. Example: a last-column
                ' cell at X 100 with Width 50 draws to pixel 149 instead of 150.
                If e.Row = RowCount - 1 Then Height -= 1
                If e.Column = ColumnCount - 1 Then Width -= 1
                e.Graphics.DrawRectangle(P, New Rectangle(X, Y, Width, Height))
            Else
                P.Dispose()
                ' With borders off, the same rectangle is drawn in BackColor to erase any outline
                ' left from when ShowBorder was True.
                P = New Pen(BackColor)
                e.Graphics.DrawRectangle(P, New Rectangle(X, Y, Width, Height))
            End If
            P.Dispose()
        Catch ex As Exception
        End Try

    End Sub
End Class
