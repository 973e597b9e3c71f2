Imports System.Reflection

''' <summary>
''' Drives controls as the message loop does: mouse and key messages go through each control's own
''' WndProc, and dialogs are answered from a timer inside their modal loop.
''' </summary>
Public Module UI
    Public Const WM_KEYDOWN As Integer = &H100
    Public Const WM_CHAR As Integer = &H102
    Public Const WM_MOUSEMOVE As Integer = &H200
    Public Const WM_LBUTTONDOWN As Integer = &H201
    Public Const WM_LBUTTONUP As Integer = &H202
    Public Const WM_LBUTTONDBLCLK As Integer = &H203

    Private ReadOnly WndProcMethod As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)

    Public Sub Send(ByVal c As Control, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        WndProcMethod.Invoke(c, New Object() {Message.Create(c.Handle, msg, New IntPtr(wParam), New IntPtr(lParam))})
    End Sub

    Public Sub Mouse(ByVal c As Control, ByVal msg As Integer, ByVal x As Integer, ByVal y As Integer)
        Send(c, msg, If(msg = WM_LBUTTONUP, 0, 1), (y << 16) Or (x And &HFFFF))
    End Sub

    Public Sub Click(ByVal c As Control, Optional ByVal x As Integer = 3, Optional ByVal y As Integer = 3)
        Mouse(c, WM_LBUTTONDOWN, x, y)
        Mouse(c, WM_LBUTTONUP, x, y)
    End Sub

    Public Sub Type(ByVal c As Control, ByVal text As String)
        For Each ch As Char In text
            Send(c, WM_CHAR, AscW(ch), 1)
        Next
    End Sub

    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        Send(c, WM_KEYDOWN, k, 1)
    End Sub

    Public Function Find(ByVal f As Control, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Calls answer with the first shown form of the given name once a modal loop runs. A dialog
    ''' that answer leaves open is ended with Abort, so a failing test can't hang.
    ''' </summary>
    Public Sub OnDialog(ByVal name As String, ByVal answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Name = name AndAlso f.Visible Then
                                       t.Dispose()
                                       answer(f)
                                       If f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.Abort
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' What the screen shows of c, after pending paints have run.
    ''' </summary>
    Public Function Capture(ByVal c As Control) As Bitmap
        c.Refresh()
        Application.DoEvents()
        Dim b As New Bitmap(c.Width, c.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.CopyFromScreen(c.PointToScreen(Point.Empty), Point.Empty, c.Size)
        End Using
        Return b
    End Function

    Public Function Shows(ByVal b As Bitmap, ByVal colour As Color, ByVal area As Rectangle) As Boolean
        For x As Integer = area.Left To area.Right - 1
            For y As Integer = area.Top To area.Bottom - 1
                If b.GetPixel(x, y).ToArgb() = colour.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' A shown form holding c.
    ''' </summary>
    Public Function Host(ByVal c As Control) As Form
        Dim f As New Form With {.ClientSize = New Size(400, 300)}
        f.Controls.Add(c)
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
