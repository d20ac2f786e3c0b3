''' <summary>
''' Form class with an empty body; it adds no logic here.
''' </summary>
Public Class Form1

End Class
