' Removes the window border when the form loads, leaving a frameless window.
Imports System.Windows.Forms

Public Class CustomForm
    Private Sub CustomForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.FormBorderStyle = FormBorderStyle.None    'Obsolete
    End Sub
End Class
