''' <summary>
''' Tests FormBasic's own window chrome on forms that are actually shown. Covered are the title
''' label, the placement of the caption-button panel by button count and right-to-left, the help and
''' close buttons, minimum header and border sizes, dragging and maximizing through the title, and
''' right-edge resizing gated by Sizeable. Shown puts each form at (100, 100) so moves are measured
''' from a known origin.
''' </summary>
Public Class FormBasicTests
    Private Shared Function Shown(ByVal f As FormBasic) As FormBasic
        f.StartPosition = FormStartPosition.Manual
        f.Location = New Point(100, 100)
        f.Show()
        ' DoEvents lets the pending show and layout messages run before the tests read positions
        ' and sizes.
        Application.DoEvents()
        Return f
    End Function

    <Fact> Public Sub TitleFollowsTextAndButtonPanelIsPlacedByTheButtonsShown()
        Using f = Shown(New FormBasic With {.ShowHelpButton = True, .ShowMinimizeButton = True, .ShowMaximizeButton = True, .ShowCloseButton = True})
            f.Text = "Report"
            Assert.Equal("Report", Find(f, "lblFormTitle").Text)
            ' The panel's right edge sits 2 px inside the header: 131 wide for four buttons, 41 for
            ' close alone. (Mono's font scaling widens the buttons themselves, so the offset is
            ' what shows the count rule here.)
            Dim header = Find(f, "pnlHeader"), panel = Find(f, "pnlControl")
            Assert.Equal(131 + 2, header.Width - panel.Left)
            f.ShowHelpButton = False
            f.ShowMinimizeButton = False
            f.ShowMaximizeButton = False
            Assert.Equal(41 + 2, header.Width - panel.Left)
            Assert.True(Find(f, "btnClose").Visible)
            Assert.False(Find(f, "btnHelp").Visible)
        End Using
    End Sub

    <Fact> Public Sub RightToLeftPutsTheButtonsAtTheLeftAndTheIconAtTheRight()
        Using f = Shown(New FormBasic With {.ShowCloseButton = True, .ShowHelpButton = True, .RightToLeft = RightToLeft.Yes})
            ' Under right-to-left, the button panel moves to the header's left at (2, 2), and the
            ' close button and icon swap their dock sides.
            Assert.Equal(New Point(2, 2), Find(f, "pnlControl").Location)
            Assert.Equal(DockStyle.Left, Find(f, "btnClose").Dock)
            Assert.Equal(DockStyle.Right, Find(f, "pbImage").Dock)
        End Using
    End Sub

    <Fact> Public Sub HelpButtonRaisesHelpButtonClicked()
        Using f = Shown(New FormBasic With {.ShowHelpButton = True})
            Dim raised As Boolean = False
            AddHandler f.HelpButtonClicked, Sub(s, e) raised = True
            Click(Find(f, "btnHelp"))
            Assert.True(raised)
        End Using
    End Sub

    <Fact> Public Sub CloseButtonReturnsCancel()
        Using f As New FormBasic With {.ShowCloseButton = True}
            OnDialog("FormBasic", Sub(d) Click(Find(d, "btnClose")))
            ' Closing through the custom close button makes ShowDialog return Cancel.
            Assert.Equal(DialogResult.Cancel, f.ShowDialog())
        End Using
    End Sub

    <Fact> Public Sub HeaderTypeAndBorderThicknessKeepTheirMinimums()
        Using f = Shown(New FormBasic With {.HeaderType = 0, .BorderThickness = 1})
            ' A HeaderType of 0 is raised to 1 and a BorderThickness of 1 is raised to 3. The
            ' header's height and the right edge's width follow the kept values, and both
            ' properties are compared as Long.
            Assert.Equal(1L, f.HeaderType)
            Assert.Equal(1, Find(f, "pnlHeader").Height)
            Assert.Equal(3L, f.BorderThickness)
            Assert.Equal(3, Find(f, "pnlRight").Width)
        End Using
    End Sub

    <Fact> Public Sub DraggingTheTitleMovesTheFormButNotWhileMaximized()
        Using f = Shown(New FormBasic)
            Dim title = Find(f, "lblFormTitle")
            Mouse(title, WM_LBUTTONDOWN, 10, 5)
            Mouse(title, WM_MOUSEMOVE, 14, 8)
            Mouse(title, WM_LBUTTONUP, 14, 8)
            ' Dragging the title from (10, 5) to (14, 8) moves the form by (4, 3) from (100, 100).
            Assert.Equal(New Point(104, 103), f.Location)
            f.MaximizeMe()
            Mouse(title, WM_LBUTTONDOWN, 10, 5)
            Mouse(title, WM_MOUSEMOVE, 30, 30)
            Mouse(title, WM_LBUTTONUP, 30, 30)
            ' Once maximized, the form sits at (0, 0), and the same kind of drag must leave it
            ' there.
            Assert.Equal(New Point(0, 0), f.Location)
        End Using
    End Sub

    <Fact> Public Sub MaximizeFillsTheWorkingAreaAndRestoreGivesBackTheSizeAtLoad()
        Using f = Shown(New FormBasic With {.ShowMaximizeButton = True})
            Dim atLoad As Size = f.Size
            Click(Find(f, "btnMaximize"))
            Assert.Equal(Screen.PrimaryScreen.WorkingArea.Size, f.Size)
            Mouse(Find(f, "lblFormTitle"), WM_LBUTTONDBLCLK, 5, 5)
            Mouse(Find(f, "lblFormTitle"), WM_LBUTTONUP, 5, 5)
            ' A double-click on the title restores the size the form had when first shown, not the
            ' maximized size.
            Assert.Equal(atLoad, f.Size)
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub DraggingTheRightEdgeResizesOnlyWhenSizeable(ByVal sizeable As Boolean)
        Using f = Shown(New FormBasic With {.Sizeable = sizeable})
            Dim before As Integer = f.Width
            Dim edge = Find(f, "pnlRight")
            Mouse(edge, WM_LBUTTONDOWN, 1, 50)
            ' The width must end at 500, the cursor's distance from the form's left edge, and not
            ' anything from the message's (1, 50). The resize therefore follows Cursor.Position,
            ' and when Sizeable is off the width stays as it was.
            Cursor.Position = New Point(f.Left + 500, f.Top + 50)
            Mouse(edge, WM_MOUSEMOVE, 1, 50)
            Mouse(edge, WM_LBUTTONUP, 1, 50)
            Assert.Equal(If(sizeable, 500, before), f.Width)
            ' The designer writes the value only where it differs from the declared default.
            Assert.Equal(sizeable, ComponentModel.TypeDescriptor.GetProperties(f)("Sizeable").ShouldSerializeValue(f))
        End Using
    End Sub
End Class
