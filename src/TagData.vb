''' <summary>
''' Holds a file name, path, id, online and saved flags, and initial content in public fields, with
''' saved starting False.
''' </summary>
Friend Class TagData

    Public online As Boolean
    Public filename As String
    Public path As String
    Public id As Integer
    Public saved As Boolean = False
    Public InitContent As String

End Class
