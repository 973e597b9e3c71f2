' Lets the user drag a control, typically a borderless form, by pressing the left button on
' another control and moving the mouse. The hooked control's MouseDown records the grab point, and
' MouseMove shifts the base control by the pointer's distance from that point. MouseUp ends the
' drag. A disable flag, set by DisableHook and cleared by EnableHook, makes all three handlers
' return at once.
Imports System.Windows.Forms

#Region "Private Class for Moving Form Without Border"

Partial Friend Class MoveFormWithoutBorder
    Private WithEvents HookedControl As Control
    Private BaseControlToMove As Control
    Private Disable As Boolean = False
    Private MoveHook As Boolean
    Private OffsetLocation As Point

    ''' <summary>
    ''' Assigning the WithEvents field attaches the three Handles methods below to this control's
    ''' mouse events.
    ''' </summary>
    Sub New(ByVal ControlToHook As Control, ByVal BaseControl As Control)
        '设置HookControl,以便捕获窗体事件,激活移动方法(Control_MouseXXXXX())
        HookedControl = ControlToHook

        '指定窗体(需要移动的窗体)
        BaseControlToMove = BaseControl
    End Sub

    Private Sub Control_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HookedControl.MouseDown
        If Disable Then Exit Sub            '直接终止

        'move start
        If e.Button() = MouseButtons.Left Then
            MoveHook = True
            ' Stores the grab point in the hooked control's client coordinates. Later moves are
            ' measured against this point.
            OffsetLocation = e.Location
        End If

    End Sub

    Private Sub Control_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HookedControl.MouseMove
        If Disable Then Exit Sub            '直接终止

        '如果MOUSE移动动作成立,则进行相应的移动窗体动作
        If MoveHook Then
            Dim X, Y, Xoffset, Yoffset As Integer
            X = e.X
            Y = e.Y
            ' Example: grabbed at (10,5), pointer now at (14,8), so the base moves by (4,3). If
            ' the hooked control moves with the base, the pointer is then back at (10,5) in its
            ' coordinates. That is why OffsetLocation is left unchanged here.
            Xoffset = e.Location.X - OffsetLocation.X        '计算出X偏差
            Yoffset = e.Location.Y - OffsetLocation.Y        '计算出Y偏差

            BaseControlToMove.Location = New Point(BaseControlToMove.Location.X + Xoffset, BaseControlToMove.Location.Y + Yoffset)          '设置窗体的位置
        End If

    End Sub

    Private Sub Control_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HookedControl.MouseUp
        If Disable Then Exit Sub            '直接终止

        'move end
        If e.Button() = MouseButtons.Left Then
            MoveHook = False                            '关闭标记
            OffsetLocation = New Point()                      '清空指针位置参数
        End If

    End Sub


    '关闭移动窗体钩子
    Public Sub DisableHook()
        ' Also ends any drag in progress. EnableHook only clears the flag, so a new left press is
        ' needed before moving resumes.
        Disable = True
        MoveHook = False                            '关闭标记
        OffsetLocation.X = 0                        '清空X轴坐标偏移
        OffsetLocation.Y = 0                        '清空Y轴坐标偏移
    End Sub

    '打开移动窗体钩子
    Public Sub EnableHook()
        Disable = False
    End Sub

End Class

#End Region
