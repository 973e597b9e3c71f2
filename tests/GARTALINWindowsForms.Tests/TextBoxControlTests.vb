''' <summary>
''' Tests TextBoxControl by hosting each instance on a form from Host, driving it with simulated
''' clicks, typed characters and screen captures, then checking its events, text, colours and error
''' properties. Each test builds its own control, and the Using block disposes the host form when
''' the test ends.
''' </summary>
Public Class TextBoxControlTests
    <Fact> Public Sub SideButtonClicksRaiseBtn2ClickAndBtn3Click()
        Dim tb As New TextBoxControl With {.ShowButton = True, .ShowButtonExtra = True}
        Using Host(tb)
            Dim senders As New List(Of Object)
            AddHandler tb.btn2Click, Sub(s, e) senders.Add(s)
            AddHandler tb.btn3Click, Sub(s, e) senders.Add(s)
            Click(tb.EventButton)
            Click(tb.ExtraButtons)
            ' The expected order follows the click order, so each event must be raised with its
            ' own button as sender.
            Assert.Equal(New Object() {tb.EventButton, tb.ExtraButtons}, senders)
        End Using
    End Sub

    <Fact> Public Sub HintIsDrawnOnlyWhileEmpty()
        Dim tb As New TextBoxControl With {.Size = New Size(200, 30), .Hint = "WWWW", .ShowHint = True,
            .HintColor = Color.Red, .HintFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold)}
        Using Host(tb)
            ' Red is set only as the hint colour, so any red pixel in the client area counts as
            ' the hint being drawn.
            Assert.True(Shows(Capture(tb), Color.Red, tb.ClientRectangle))
            tb.Text = "x"
            Assert.False(Shows(Capture(tb), Color.Red, tb.ClientRectangle))
        End Using
    End Sub

    ''' <summary>
    ''' For AsDouble, typing 1.2.5a keeps 1.25, so the second dot and the letter are dropped;
    ''' AsString drops the digit and the dash.
    ''' </summary>
    <Theory>
    <InlineData(TextBoxControl.InputType.AsDouble, "1.2.5a", "1.25")>
    <InlineData(TextBoxControl.InputType.AsString, "a1B-", "aB")>
    <InlineData(TextBoxControl.InputType.Any, "a1.", "a1.")>
    Public Sub InputModeFiltersTypedKeys(ByVal mode As TextBoxControl.InputType, ByVal typed As String, ByVal kept As String)
        Dim tb As New TextBoxControl With {.InputMode = mode}
        Using Host(tb)
            Type(tb, typed)
            Assert.Equal(kept, tb.Text)
        End Using
    End Sub

    <Fact> Public Sub TextOverTheLimitSetsTheErrorStateAndResetClearsIt()
        Dim tb As New TextBoxControl With {.CheckLength = True, .CheckLengthLimit = 3}
        Using Host(tb)
            Dim normal As Color = tb.BackColor
            Dim raised As Integer = 0
            AddHandler tb.ErrorState, Sub(s, e) raised += 1
            tb.Text = "abcd"
            ' Single fails the test unless the control holds exactly one Button child, which
            ' serves as the error marker.
            Dim marker As Button = tb.Controls.OfType(Of Button)().Single()
            Assert.True(tb.CustomError)
            Assert.Equal(Color.Khaki, tb.BackColor)
            Assert.Equal("Entered value length is larger than 3 character", tb.ErrorText)
            Assert.True(marker.Visible)
            Assert.True(raised > 0)
            tb.Reset()
            Assert.False(tb.CustomError)
            Assert.Equal(normal, tb.BackColor)
            Assert.Equal("", tb.ErrorText)
            Assert.False(marker.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Either setting alone turns off the length check: a limit of 0 with checking on, or a limit
    ''' of 3 with checking off.
    ''' </summary>
    <Theory>
    <InlineData(True, 0)>
    <InlineData(False, 3)>
    Public Sub NoCheckWithoutCheckLengthOrWithLimitZero(ByVal check As Boolean, ByVal limit As Integer)
        Dim tb As New TextBoxControl With {.CheckLength = check, .CheckLengthLimit = limit}
        Using Host(tb)
            tb.Text = "abcdef"
            Assert.False(tb.CustomError)
            Assert.NotEqual(Color.Khaki, tb.BackColor)
        End Using
    End Sub
End Class
