''' <summary>
''' Exercises the library's controls through captured bitmaps and simulated clicks, asserting which
''' colours appear in given regions. The ComboboxControl and LabelControl tests cover borders, label
''' auto-sizing and vertical right-to-left text. The GroupBoxControl tests cover the header check,
''' collapsing, title placement and the border-thickness range. TableLayoutControl is checked for a
''' coloured cell and the grid border, and ExtendedRichTextBox for its caret event.
''' </summary>
Public Class ControlTests
    <Fact> Public Sub ComboboxShowsItsBorderOnlyWhileShowBorderIsOn()
        Dim cb As New ComboboxControl With {.BorderColor = Color.Red, .ShowBorder = True}
        Using Host(cb)
            ' The left two-pixel strip over the full height is where the border must appear, and
            ' then vanish once ShowBorder is off.
            Dim edge As New Rectangle(0, 0, 2, cb.Height)
            Assert.True(Shows(Capture(cb), Color.Red, edge))
            cb.ShowBorder = False
            Assert.False(Shows(Capture(cb), Color.Red, edge))
        End Using
    End Sub

    <Fact> Public Sub LabelDrawsBordersOnTheSidesSet()
        Dim l As New LabelControl With {.AutoSized = False, .Size = New Size(100, 40), .BorderColor = Color.Red}
        Using Host(l)
            l.LeftBorder = True
            Dim b = Capture(l)
            ' Only LeftBorder is set, so column 0 must be red and the last column, 99, must not
            ' be.
            Assert.True(Shows(b, Color.Red, New Rectangle(0, 0, 1, 40)))
            Assert.False(Shows(b, Color.Red, New Rectangle(99, 0, 1, 40)))
        End Using
    End Sub

    <Fact> Public Sub LabelAutoSizedTakesTheTextSizePlusFour()
        Dim l As New LabelControl With {.AutoSized = True}
        Using Host(l)
            l.Text = "Hello world"
            Dim measured As SizeF
            Using g = l.CreateGraphics()
                measured = g.MeasureString("Hello world", l.Font)
            End Using
            ' Auto-size is the measured text plus 4 in each dimension, with CInt rounding to
            ' nearest (ties to even) rather than truncating. Vertical text swaps width and height.
            ' Once AutoSized is off, a text change keeps the size set by hand.
            Assert.Equal(New Size(CInt(measured.Width + 4), CInt(measured.Height + 4)), l.Size)
            l.TextDirection = LabelControl.Direction.Vertical
            Assert.Equal(New Size(CInt(measured.Height + 4), CInt(measured.Width + 4)), l.Size)
            l.AutoSized = False
            l.Size = New Size(200, 50)
            l.Text = "Hi"
            Assert.Equal(New Size(200, 50), l.Size)
        End Using
    End Sub

    <Theory>
    <InlineData(ContentAlignment.TopCenter)>
    <InlineData(ContentAlignment.BottomCenter)>
    Public Sub LabelVerticalRightToLeftTextSitsAtTheNamedEndInsideTheControl(ByVal align As ContentAlignment)
        Dim l As New LabelControl With {.AutoSized = False, .Size = New Size(60, 200), .ForeColor = Color.Red,
            .Font = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold), .TextDirection = LabelControl.Direction.Vertical,
            .RightToLeft = RightToLeft.Yes, .TextAlign = align}
        Using Host(l)
            l.Text = "WWW"
            Dim b = Capture(l)
            ' The 200-pixel height is split into halves. The named half is rows 0 to 99 for
            ' TopCenter and rows 100 to 199 for BottomCenter, and 100 - named.Y picks the other
            ' half for the next check.
            Dim named As New Rectangle(0, If(align = ContentAlignment.TopCenter, 0, 100), 50, 100)
            Assert.True(Shows(b, Color.Red, named))
            Assert.False(Shows(b, Color.Red, New Rectangle(0, 100 - named.Y, 60, 100)))
            ' Columns 50 to 59 must stay clear, so the text stays within the left 50 pixels of the
            ' 60-pixel width.
            Assert.False(Shows(b, Color.Red, New Rectangle(50, 0, 10, 200)))
        End Using
    End Sub

    Private Shared Function CheckGroup(Optional ByVal style As GroupBoxControl.CheckMode = GroupBoxControl.CheckMode.CheckBox) As GroupBoxControl
        Return New GroupBoxControl With {.Size = New Size(200, 150), .CheckStyle = style, .Text = "Options"}
    End Function

    <Theory>
    <InlineData(GroupBoxControl.CheckMode.CheckBox)>
    <InlineData(GroupBoxControl.CheckMode.RadioBox)>
    Public Sub ClickOnTheHeaderTogglesTheCheckButNotBelowIt(ByVal style As GroupBoxControl.CheckMode)
        Dim g = CheckGroup(style)
        Using Host(g)
            Dim headerClicks As Integer = 0, checkChanges As Integer = 0
            AddHandler g.HeaderClicked, Sub(s, e) headerClicks += 1
            AddHandler g.CheckChanged, Sub(s, e) checkChanges += 1
            ' A click at y 10 in the header both raises HeaderClicked and toggles the check. A
            ' click at y 80, below the header, must change neither the state nor either count.
            Click(g, 100, 10)
            Assert.True(g.Checked)
            Assert.Equal(1, headerClicks)
            Assert.Equal(1, checkChanges)
            Click(g, 100, 80)
            Assert.True(g.Checked)
            Assert.Equal(1, headerClicks)
            Assert.Equal(1, checkChanges)
        End Using
    End Sub

    <Fact> Public Sub TitleBesideTheCheckStaysInsideTheHeader()
        Dim g = CheckGroup()
        g.ForeColor = Color.Red
        g.HeaderAlignment = HorizontalAlignment.Right
        Using Host(g)
            Dim b = Capture(g)
            ' Right-aligned, the red title must fall within x 100 to 195 of the header, leaving
            ' the last four columns, 196 to 199, clear.
            Assert.True(Shows(b, Color.Red, New Rectangle(100, 0, 96, g.HeaderHeight)))
            Assert.False(Shows(b, Color.Red, New Rectangle(196, 0, 4, g.HeaderHeight)))
        End Using
    End Sub

    <Fact> Public Sub CollapseShrinksToTheHeaderAndRestores()
        Dim g = CheckGroup()
        g.ShowCollapseButton = True
        Using Host(g)
            Click(g.btn)
            Assert.True(g.Collapsed)
            ' Collapsed height is HeaderHeight + 2. Clearing Collapsed restores the 200 by 150
            ' size set before.
            Assert.Equal(g.HeaderHeight + 2, g.Height)
            g.Collapsed = False
            Assert.Equal(New Size(200, 150), g.Size)
        End Using
    End Sub

    <Theory>
    <InlineData(0, 1)>
    <InlineData(9, 5)>
    Public Sub GroupBorderThicknessStaysWithinOneToFive(ByVal given As Integer, ByVal kept As Integer)
        ' Values are clamped into 1 to 5: 0 becomes 1 and 9 becomes 5.
        Assert.Equal(kept, New GroupBoxControl With {.BorderThickness = given}.BorderThickness)
    End Sub

    <Fact> Public Sub TableCellColorFillsItsCellWithItsTextAndBordersOutlineTheCells()
        Dim t As New TableLayoutControl With {.Size = New Size(200, 100), .ColumnCount = 2, .RowCount = 1,
            .Font = New Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold), .ForeColor = Color.Black,
            .BorderColor = Color.Blue, .ShowBorder = True}
        t.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100))
        t.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100))
        t.RowStyles.Add(New RowStyle(SizeType.Absolute, 100))
        t.CellsColor.Add(New CellColor With {.Column = 1, .Row = 0, .Color = Color.Red, .CellText = "XX"})
        Using Host(t)
            Dim b = Capture(t)
            ' Cell (1, 0) spans x 100 to 199, so (110, 10) is filled red and its black text sits
            ' near the cell's middle. Column 0 has no CellColor and must show no red, and the blue
            ' border shows at x 0.
            Assert.Equal(Color.Red.ToArgb(), b.GetPixel(110, 10).ToArgb())
            Assert.True(Shows(b, Color.Black, New Rectangle(120, 30, 60, 40)))
            Assert.False(Shows(b, Color.Red, New Rectangle(5, 5, 90, 90)))
            Assert.Equal(Color.Blue.ToArgb(), b.GetPixel(0, 50).ToArgb())
        End Using
    End Sub

    <Fact> Public Sub RichTextBoxClickRaisesCaretPositionChanged()
        Dim r As New ExtendedRichTextBox With {.Text = "some text"}
        Using Host(r)
            Dim raised As Boolean = False
            AddHandler r.CaretPositionChanged, Sub(s, e) raised = True
            Click(r)
            Assert.True(raised)
        End Using
    End Sub
End Class
