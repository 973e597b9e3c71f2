''' <summary>
''' Holds a Single position, a color and a Boolean flag in plain read-write properties that check
''' nothing. The constructor assigns through the properties rather than the fields, so any setter
''' code also runs at construction.
''' </summary>
Friend Class cblPointer

    Private _pPos As Single
    Private _pColor As System.Drawing.Color
    Private _pIsCurr As Boolean

    Sub New(ByVal pt As Single, ByVal c As System.Drawing.Color, ByVal IsCurr As Boolean)
        pPos = pt
        pColor = c
        pIsCurr = IsCurr
    End Sub

    Public Property pPos() As Single
        Get
            Return _pPos
        End Get
        Set(ByVal value As Single)
            _pPos = value
        End Set
    End Property

    Public Property pColor() As System.Drawing.Color
        Get
            Return _pColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _pColor = value
        End Set
    End Property

    Public Property pIsCurr() As Boolean
        Get
            Return _pIsCurr
        End Get
        Set(ByVal value As Boolean)
            _pIsCurr = value
        End Set
    End Property

End Class
