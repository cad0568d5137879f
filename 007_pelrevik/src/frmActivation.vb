''' <summary>
''' Class declared with no members, fields or event handlers of its own.
''' </summary>
Public Class frmActivation

End Class
