''' <summary>
''' A modal message dialog that returns a DialogResult naming the button the user picked. The caller
''' sets Title (the window caption), Message (the label text) and ButtonsStyle, then shows the form.
''' The Load handler reads ButtonsStyle once to decide which of the seven buttons are visible. Each
''' button's handler records its matching DialogResult and closes the form, which ends ShowDialog
''' with that value. A RightToLeft handler moves the buttons to the opposite edge for right-to-left
''' layouts.
''' </summary>
Friend Class frmMessageBoxBasic

    Property Title() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property
    Property Message() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property
    Enum Buttons
        OkayOnly
        OKCancel
        YesNo
        YesNoCancel
        RetryCancel
        AbortRetryIgnore
    End Enum
    ''' <summary>
    ''' Defaults to a single OK button. It is read only in the Load handler, so it must be set
    ''' before the form is shown.
    ''' </summary>
    Private _ButtonsStyle As Buttons = Buttons.OkayOnly
    Property ButtonsStyle() As Buttons
        Get
            Return _ButtonsStyle
        End Get
        Set(ByVal value As Buttons)
            ' Changing the style after the form has loaded does not update which buttons are
            ' visible, because visibility is applied only once, during Load.
            _ButtonsStyle = value
        End Set
    End Property
    ''' <summary>
    ''' Every button handler follows the same pattern: it sets DialogResult first and then closes,
    ''' so ShowDialog returns that value. Here Cancel yields DialogResult.Cancel.
    ''' </summary>
    Private Sub btnCancel_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub btnOK_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnNo_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNo.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
    Private Sub btnYes_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnYes.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub btnAbort_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAbort.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub
    Private Sub btnRetry_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRetry.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub btnIgnore_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnIgnore.ClickButtonArea
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each case sets all seven buttons explicitly, so the result does not depend on the visibility
    ''' chosen in the designer. For example, YesNoCancel shows Yes, No and Cancel and hides OK,
    ''' Abort, Retry and Ignore. A value cast into Buttons that matches no enum member hits no case
    ''' and leaves the designer's visibility unchanged.
    ''' </summary>
    Private Sub frmMessageBoxBasic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Select Case _ButtonsStyle
            Case Buttons.OkayOnly
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = True
                Me.btnNo.Visible = False
                Me.btnYes.Visible = False
                Me.btnAbort.Visible = False
                Me.btnRetry.Visible = False
                Me.btnIgnore.Visible = False
            Case Buttons.OKCancel
                Me.btnCancel.Visible = True
                Me.btnOK.Visible = True
                Me.btnNo.Visible = False
                Me.btnYes.Visible = False
                Me.btnAbort.Visible = False
                Me.btnRetry.Visible = False
                Me.btnIgnore.Visible = False
            Case Buttons.YesNo
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnNo.Visible = True
                Me.btnYes.Visible = True
                Me.btnAbort.Visible = False
                Me.btnRetry.Visible = False
                Me.btnIgnore.Visible = False
            Case Buttons.YesNoCancel
                Me.btnCancel.Visible = True
                Me.btnOK.Visible = False
                Me.btnNo.Visible = True
                Me.btnYes.Visible = True
                Me.btnAbort.Visible = False
                Me.btnRetry.Visible = False
                Me.btnIgnore.Visible = False
            Case Buttons.RetryCancel
                Me.btnCancel.Visible = True
                Me.btnOK.Visible = False
                Me.btnNo.Visible = False
                Me.btnYes.Visible = False
                Me.btnAbort.Visible = False
                Me.btnRetry.Visible = True
                Me.btnIgnore.Visible = False
            ' This is the only style that shows Abort and Ignore, and the only one besides
            ' RetryCancel that shows Retry.
            Case Buttons.AbortRetryIgnore
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnNo.Visible = False
                Me.btnYes.Visible = False
                Me.btnAbort.Visible = True
                Me.btnRetry.Visible = True
                Me.btnIgnore.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs when Panel1's RightToLeft changes, but the test reads the form's own RightToLeft
    ''' setting. The loop casts every child of Panel1 to CButton, so Panel1 must hold only CButton
    ''' controls or the cast fails.
    ''' </summary>
    Private Sub Panel1_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.RightToLeftChanged
        For Each ctrl As CButton In Panel1.Controls
            ' Only RightToLeft.Yes docks the buttons to the left edge. Both No and Inherit fall to
            ' the Else branch and dock them to the right.
            If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                ctrl.Dock = DockStyle.Left
            Else
                ctrl.Dock = DockStyle.Right
            End If
        Next
    End Sub
End Class
