''' <summary>
''' Form class that declares no handlers or members of its own.
''' </summary>
Public Class diaException

End Class
