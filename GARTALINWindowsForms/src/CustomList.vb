' Defines title/value string pairs and a designer component that holds an editable list of them.
' CustomListItem stores the two strings. CustomList keeps the items in a List whose contents the
' designer serializes. Through CanExtend, it also answers the extender-provider query for ordinary
' controls and tool strip items but not forms. Index lookups go through GetTitle and GetValue,
' which return Nothing on any failure instead of throwing.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.ComponentModel.Com2Interop
Imports System.Drawing.Design

<Serializable()> _
Public Class CustomListItem
    Public Sub New()
        _Title = ""
        _Value = ""
    End Sub

    Private _Title As String = ""
    Private _Value As String = ""

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            Me._Title = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only mirror of Title. Renaming an item through Title changes Name too.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public ReadOnly Property Name() As String
        Get
            Return _Title
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property Value() As String
        Get
            Return _Value
        End Get
        Set(ByVal value As String)
            Me._Value = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the two strings with a semicolon, e.g. Title "Red" and Value "1" give "Red;1". Because
    ''' this is declared Overloads rather than Overrides, it runs only when called through a
    ''' CustomListItem reference. Through an Object reference, Object.ToString is used instead.
    ''' </summary>
    Overloads Function ToString() As String
        Return _Title + ";" + _Value
    End Function

End Class

<Serializable()> _
Public Class CustomList : Inherits Component : Implements IExtenderProvider

    ''' <summary>
    ''' Form is tested inside the Control branch because a Form is itself a Control. Without that
    ''' test, forms would be accepted.
    ''' </summary>
    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend
        If TypeOf (extendee) Is Control Then
            If TypeOf (extendee) Is Form Then
                Return False
            Else
                Return True
            End If
        ElseIf TypeOf (extendee) Is ToolStripItem Then
            Return True
        Else
            Return False
        End If
    End Function

    Sub New()
        ' Starts with an empty list. The designer or caller fills it through Items, whose setter
        ' may also replace the list or set it to Nothing.
        _Items = New List(Of CustomListItem) With {.Capacity = 0}
    End Sub

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property Items() As List(Of CustomListItem)
        Get

            Return Me._Items
        End Get
        Set(ByVal value As List(Of CustomListItem))

            Me._Items = value
        End Set
    End Property
    Dim _Items As List(Of CustomListItem)

    ''' <summary>
    ''' Any exception yields Nothing, including an index outside 0 to Count-1, a Nothing entry, or
    ''' Items set to Nothing. Callers therefore must check for Nothing rather than catch.
    ''' </summary>
    Function GetTitle(ByVal idx As Integer) As String
        Try
            Return Me.Items(idx).Title
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Function GetValue(ByVal idx As Integer) As String
        Try
            Return Me.Items(idx).Value
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
