Public Class CustomListTests
    ''' <summary>
    ''' Also fixes the item's ToString as title and value joined by a semicolon.
    ''' </summary>
    <Fact> Public Sub GivesTitleAndValueAndNothingForABadIndex()
        Dim list As New CustomList
        list.Items.Add(New CustomListItem With {.Title = "Size", .Value = "12"})
        Assert.Equal("Size", list.GetTitle(0))
        Assert.Equal("12", list.GetValue(0))
        Assert.Null(list.GetTitle(1))
        Assert.Null(list.GetValue(-1))
        Assert.Equal("Size;12", list.Items(0).ToString())
    End Sub

    ''' <summary>
    ''' Form derives from Control yet must be rejected, and a plain string must be rejected too.
    ''' </summary>
    <Fact> Public Sub ExtendsControlsAndToolStripItemsButNotForms()
        Dim list As New CustomList
        Assert.True(list.CanExtend(New Button))
        Assert.True(list.CanExtend(New ToolStripButton))
        Assert.False(list.CanExtend(New Form))
        Assert.False(list.CanExtend("text"))
    End Sub
End Class
