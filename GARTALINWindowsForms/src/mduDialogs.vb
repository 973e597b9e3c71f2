' Shows modal message and input dialogs whose right-to-left setting is copied from the caller's
' control. Each function builds a dialog form, fills it, shows it modally, disposes it and returns
' a DialogResult. Owner must be a Control, because each function casts it to one; any other object
' makes the cast throw.
Imports GARTALIN.Windows.Forms.Controls
Public Module mduDialogs
    ''' <summary>
    ''' The integer values are converted directly to frmMessageBoxBasic.Buttons, so the members must
    ''' stay in the same order as that enum.
    ''' </summary>
    Public Enum Buttons
        OkayOnly
        OKCancel
        YesNo
        YesNoCancel
        RetryCancel
        AbortRetryIgnore
    End Enum

    Public Function ShowMessage(ByVal Owner As Object, ByVal Message As String) As DialogResult
        Dim msgBox As New frmMessageBoxBasic
        msgBox.Title = ""
        msgBox.Message = Message
        msgBox.ButtonsStyle = frmMessageBoxBasic.Buttons.OkayOnly
        msgBox.RightToLeft = CType(Owner, Control).RightToLeft
        ' Late-bound access: this works only with Option Strict off, and only if Owner exposes a
        ' RightToLeftLayout property.
        msgBox.RightToLeftLayout = Owner.RightToLeftLayout
        msgBox.ShowDialog()
        msgBox.Dispose()

        ' The dialog's own result is discarded, so this overload always reports OK.
        Return DialogResult.OK
    End Function

    Public Function ShowMessage(ByVal Owner As Object, ByVal Message As String, ByVal Title As String) As DialogResult
        Dim msgBox As New frmMessageBoxBasic
        msgBox.Title = Title
        msgBox.Message = Message
        msgBox.ButtonsStyle = frmMessageBoxBasic.Buttons.OkayOnly
        msgBox.RightToLeft = CType(Owner, Control).RightToLeft
        msgBox.RightToLeftLayout = Owner.RightToLeftLayout
        msgBox.ShowDialog()
        msgBox.Dispose()

        Return DialogResult.OK
    End Function

    Public Function ShowMessage(ByVal Owner As Object, ByVal Message As String, ByVal Title As String, ByVal ButtonStyle As Buttons) As DialogResult
        Dim msgBox As New frmMessageBoxBasic
        msgBox.Title = Title
        msgBox.Message = Message
        msgBox.ButtonsStyle = CType(ButtonStyle, frmMessageBoxBasic.Buttons)
        msgBox.RightToLeft = CType(Owner, Control).RightToLeft
        ' Unlike the simpler overloads, the layout is mirrored only when the owner is
        ' right-to-left; it is not copied from Owner.
        If msgBox.RightToLeft = RightToLeft.Yes Then
            msgBox.RightToLeftLayout = True
        End If

        ' Assigning to the function name sets the return value, so the pressed button is reported.
        ShowMessage = msgBox.ShowDialog()
        msgBox.Dispose()
    End Function

    Public Function InputBox(ByVal Owner As Object, ByVal Prompt As String, ByVal Title As String, ByVal DefaultValue As String, ByVal ValueType As TextBoxControl.InputType, ByRef _Output As String) As DialogResult
        Dim dlgEdit As New frmInputBox
        dlgEdit.RightToLeft = CType(Owner, Control).RightToLeft
        If dlgEdit.RightToLeft = RightToLeft.Yes Then
            dlgEdit.RightToLeftLayout = True
        End If

        ' Docking both buttons to the left in right-to-left mode keeps the OK and Cancel buttons
        ' on the mirrored side.
        If dlgEdit.RightToLeft = RightToLeft.Yes Then
            dlgEdit.btnOK.Dock = DockStyle.Left
            dlgEdit.btnCancel.Dock = DockStyle.Left
        Else
            dlgEdit.btnOK.Dock = DockStyle.Right
            dlgEdit.btnCancel.Dock = DockStyle.Right
        End If

        dlgEdit.Title = Title
        dlgEdit.Message = Prompt
        dlgEdit.DefaultValue = DefaultValue
        dlgEdit.InputMethod = ValueType

        ' _Output is assigned only when the user confirms. On Cancel or close, the caller's
        ' variable keeps its previous value.
        If dlgEdit.ShowDialog = DialogResult.OK Then
            _Output = dlgEdit.Output
        End If

        dlgEdit.Dispose()
        Return dlgEdit.DialogResult
    End Function

End Module
