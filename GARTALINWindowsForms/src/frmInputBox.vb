''' <summary>
''' Form for capturing various pieces of interest input
''' </summary>
''' <remarks>Set the Title, Message, DefaultValue, InputMethod and read the Output after the closing to recieve the data back</remarks>
Friend Class frmInputBox
    Inherits FormBasic

    ''' <summary>
    ''' Starts empty and changes only when OK is confirmed or the Output setter runs, so after
    ''' Cancel it still holds its earlier value (empty unless Output was set beforehand).
    ''' </summary>
    Dim _Output As String = ""

    Private Sub btnCancel_ClickButtonArea(Sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.ClickButtonArea
        ' Cancel closes without touching _Output, so callers should check DialogResult before
        ' reading Output.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_ClickButtonArea(Sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnOK.ClickButtonArea
        ' The typed text is copied into _Output only on confirmation; this is what Output returns
        ' once the form has closed.
        _Output = TextBoxControl1.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Property Output() As String
        Get
            Return _Output
        End Get
        Set(ByVal Value As String)
            _Output = Value
        End Set
    End Property

#Region "Properties"
    Public Property Title() As String
        Get
            Return lblFormTitle.Text
        End Get

        Set(ByVal value As String)
            lblFormTitle.Text = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return lblMessage.Text
        End Get

        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property

    Public Property DefaultValue() As String
        Get
            ' Reads the live text box, so after the user edits, this returns the current text
            ' rather than the default that was set.
            Return TextBoxControl1.Text
        End Get

        Set(ByVal value As String)
            TextBoxControl1.Text = value
        End Set
    End Property

    Public Property InputMethod() As GARTALIN.Windows.Forms.Controls.TextBoxControl.InputType
        Get
            Return TextBoxControl1.InputMode
        End Get

        Set(ByVal value As GARTALIN.Windows.Forms.Controls.TextBoxControl.InputType)
            TextBoxControl1.InputMode = value
        End Set
    End Property
#End Region

    Private Sub TextBoxControl1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxControl1.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then
            ' Enter and Escape reuse the button handlers, passing Nothing for the mouse arguments,
            ' which those handlers never read.
            btnOK_ClickButtonArea(btnOK, Nothing)
        ElseIf (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
            btnCancel_ClickButtonArea(btnCancel, Nothing)
        End If
    End Sub
End Class
