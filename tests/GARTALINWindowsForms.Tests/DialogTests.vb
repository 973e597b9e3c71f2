''' <summary>
''' Drives mduDialogs' message box and input box. Each test hands OnDialog a callback for the
''' dialog's form name; the callback reads the dialog's controls by name and answers through a
''' button or key, and the test then checks what the call returned. The tests cover the button sets,
''' right-to-left taken from the owner, confirm and cancel paths, and integer-only input.
''' </summary>
Public Class DialogTests
    Private Shared Function VisibleButtons(ByVal f As Form) As String()
        ' Texts of the visible controls on Panel1, in the panel's Controls order, which is the
        ' order the test compares against.
        Return (From c As Control In Find(f, "Panel1").Controls Where c.Visible Select c.Text).ToArray()
    End Function

    <Fact> Public Sub ShowMessageReturnsTheButtonPressed()
        Using owner As New Form
            owner.Show()
            Dim title As String = Nothing, message As String = Nothing, buttons As String() = Nothing
            OnDialog("frmMessageBoxBasic", Sub(f)
                                               title = Find(f, "lblFormTitle").Text
                                               message = Find(f, "lblMessage").Text
                                               buttons = VisibleButtons(f)
                                               Click(Find(f, "btnNo"))
                                           End Sub)
            ' Pressing No must make ShowMessage return No. The title and message must carry
            ' through, and YesNoCancel must show exactly Yes, No and Cancel in that order.
            Dim result As DialogResult = mduDialogs.ShowMessage(owner, "Save changes?", "Editor", mduDialogs.Buttons.YesNoCancel)
            Assert.Equal(DialogResult.No, result)
            Assert.Equal("Editor", title)
            Assert.Equal("Save changes?", message)
            Assert.Equal({"Yes", "No", "Cancel"}, buttons)
        End Using
    End Sub

    <Fact> Public Sub ShowMessageOffersOnlyOkAndTakesRightToLeftFromTheOwner()
        Using owner As New Form With {.RightToLeft = RightToLeft.Yes}
            owner.Show()
            Dim buttons As String() = Nothing, rtl As RightToLeft, dock As DockStyle
            OnDialog("frmMessageBoxBasic", Sub(f)
                                               buttons = VisibleButtons(f)
                                               rtl = f.RightToLeft
                                               dock = Find(f, "btnOK").Dock
                                               Click(Find(f, "btnOK"))
                                           End Sub)
            ' Called without a button set, the box offers only OK. Under the owner's
            ' right-to-left, OK is docked Left.
            Assert.Equal(DialogResult.OK, mduDialogs.ShowMessage(owner, "Done"))
            Assert.Equal({"OK"}, buttons)
            Assert.Equal(RightToLeft.Yes, rtl)
            Assert.Equal(DockStyle.Left, dock)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the input box over a shown owner with prompt "Name?", title "Input" and default text
    ''' "old", and passes value ByRef so each test can see whether it was written.
    ''' </summary>
    Private Shared Function Ask(ByVal answer As Action(Of Form), ByRef value As String, Optional ByVal mode As TextBoxControl.InputType = TextBoxControl.InputType.Any) As DialogResult
        Using owner As New Form
            owner.Show()
            OnDialog("frmInputBox", answer)
            Return mduDialogs.InputBox(owner, "Name?", "Input", "old", mode, value)
        End Using
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub InputBoxConfirmedHandsBackTheTypedText(ByVal byEnter As Boolean)
        Dim shownText As String = Nothing, prompt As String = Nothing, value As String = "unchanged"
        Dim result = Ask(Sub(f)
                             Dim box = CType(Find(f, "TextBoxControl1"), TextBoxControl)
                             shownText = box.Text
                             prompt = Find(f, "lblMessage").Text
                             ' SelectAll makes the typed text replace "old" instead of being added
                             ' to it.
                             box.SelectAll()
                             Type(box, "Ann")
                             If byEnter Then Key(box, Keys.Enter) Else Click(Find(f, "btnOK"))
                         End Sub, value)
        Assert.Equal(DialogResult.OK, result)
        ' Enter and the OK button both confirm the typed text and hand it back.
        Assert.Equal("Ann", value)
        Assert.Equal("old", shownText)
        Assert.Equal("Name?", prompt)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub InputBoxCancelledLeavesTheValue(ByVal byEscape As Boolean)
        Dim value As String = "unchanged"
        Dim result = Ask(Sub(f)
                             Dim box = Find(f, "TextBoxControl1")
                             Type(box, "zzz")
                             If byEscape Then Key(box, Keys.Escape) Else Click(Find(f, "btnCancel"))
                         End Sub, value)
        Assert.Equal(DialogResult.Cancel, result)
        ' Even with "zzz" typed, Escape or Cancel must leave the caller's value as it was.
        Assert.Equal("unchanged", value)
    End Sub

    <Fact> Public Sub InputBoxAsIntegerDropsLetters()
        Dim value As String = Nothing
        Ask(Sub(f)
                Dim box = CType(Find(f, "TextBoxControl1"), TextBoxControl)
                box.Text = ""
                Type(box, "4a2")
                Click(Find(f, "btnOK"))
            End Sub, value, TextBoxControl.InputType.AsInteger)
        ' In AsInteger mode letters are dropped as typed, so "4a2" comes back as "42".
        Assert.Equal("42", value)
    End Sub
End Class
