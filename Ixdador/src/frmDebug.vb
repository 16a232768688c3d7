''' <summary>
''' Shows the text of an exception no screen handled (ModMain.ShowDebugOutput fills rtfError); the
''' Close button ends the dialog.
''' </summary>
Public Class frmDebug

End Class
