''' <summary>
''' Checks CButton through real rendering and window messages. A 60 by 30 button with no text must
''' show its fill at the centre pixel and its border on the top row. A left release outside the
''' button must not raise ClickButtonArea.
''' </summary>
Public Class CButtonTests
    <Fact> Public Sub PaintsItsFillInsideItsBorder()
        Dim b As New CButton With {.Size = New Size(60, 30), .ColorFillSolid = Color.Lime, .BorderColor = Color.Blue, .Text = ""}
        Using Host(b)
            Dim shot = Capture(b)
            Assert.Equal(Color.Lime.ToArgb(), shot.GetPixel(30, 15).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), shot.GetPixel(30, 0).ToArgb())
        End Using
    End Sub

    <Fact> Public Sub ReleasingOutsideRaisesNoClickButtonArea()
        Dim b As New CButton With {.Size = New Size(60, 30)}
        Using Host(b)
            Dim raised As Boolean = False
            AddHandler b.ClickButtonArea, Sub(s, e) raised = True
            Mouse(b, WM_LBUTTONDOWN, 5, 5)
            Mouse(b, WM_LBUTTONUP, 90, 5)
            Assert.False(raised)
        End Using
    End Sub
End Class
