''' <summary>
''' Declares no members, and none of the other classes here refer to it.
''' </summary>
Public Class Form1

End Class
