' A PictureBox subclass whose empty constructor adds no behavior of its own.
Imports System.Windows.Forms

Namespace Pictures
Public Class FotoBox
    Inherits PictureBox


    Public Sub New()
    End Sub

End Class
End Namespace
