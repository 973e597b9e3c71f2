Public Class TextBoxControlTests
    <Fact> Public Sub SideButtonClickRaisesBtn2Click()
        Dim tb = Shown(New TextBoxControl With {.ShowButton = True})
        Dim sender As Object = Nothing
        AddHandler tb.btn2Click, Sub(s, e) sender = s
        Click(tb.EventButton)
        Assert.Same(tb.EventButton, sender)
        tb.FindForm().Dispose()
    End Sub
End Class
