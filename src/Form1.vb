''' <summary>
''' Declares a form class that has no code of its own.
''' </summary>
Public Class Form1


End Class
