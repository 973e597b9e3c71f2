' Holds the settings for one grid cell as a serializable value object: its row and column
' position, fill color, text, and the text's horizontal and vertical alignment. It has no
' behaviour of its own. Each property reads or writes its backing field directly, so callers set
' only what they need and rely on the defaults for the rest.
Imports System.Windows.Forms

#Region " Celltext and cellcolor Class "

<Serializable()> Public Class CellColor

    ''' <summary>
    ''' A new instance addresses cell 0,0, is transparent with empty text, and centres its text both
    ''' ways. These values match the field initializers below.
    ''' </summary>
    Public Sub New()
        _Row = 0
        _Column = 0
        _Color = Drawing.Color.Transparent
        _CellText = ""
        _TextAlighnment = StringAlignment.Center
        _VerticalAlighnment = StringAlignment.Center
    End Sub
    ''' <summary>
    ''' Row and Column are stored exactly as given, with no range check, so negative or out-of-range
    ''' indexes are kept unchanged.
    ''' </summary>
    Public Property Row() As Integer
        Get
            Return _Row
        End Get
        Set(ByVal Value As Integer)
            _Row = Value
        End Set
    End Property
    Dim _Row As Integer = 0
    Public Property Column() As Integer
        Get
            Return _Column
        End Get
        Set(ByVal Value As Integer)
            _Column = Value
        End Set
    End Property
    Dim _Column As Integer = 0
    Public Property Color() As Drawing.Color
        Get
            Return _Color
        End Get
        Set(ByVal Value As Drawing.Color)
            _Color = Value
        End Set
    End Property
    ''' <summary>
    ''' Transparent has zero alpha, so filling a cell with the default color paints nothing over
    ''' what is beneath it.
    ''' </summary>
    Dim _Color As Drawing.Color = Drawing.Color.Transparent
    Public Property CellText() As String
        Get
            Return _CellText
        End Get
        Set(ByVal Value As String)
            _CellText = Value
        End Set
    End Property
    Dim _CellText As String = ""
    ''' <summary>
    ''' The horizontal value is kept in _TextAlighnment. The property name and the field name
    ''' differ.
    ''' </summary>
    Public Property HorizontalAlighnment() As StringAlignment
        Get
            Return _TextAlighnment
        End Get
        Set(ByVal Value As StringAlignment)
            _TextAlighnment = Value
        End Set
    End Property
    Dim _TextAlighnment As StringAlignment = StringAlignment.Center
    Public Property VerticalAlighnment() As StringAlignment
        Get
            Return _VerticalAlighnment
        End Get
        Set(ByVal Value As StringAlignment)
            _VerticalAlighnment = Value
        End Set
    End Property
    Dim _VerticalAlighnment As StringAlignment = StringAlignment.Center
End Class

#End Region
