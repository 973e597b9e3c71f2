' Declares GridExtender in the Controls namespace as a class with no members.
Namespace Controls
Public Class GridExtender

End Class
End Namespace
