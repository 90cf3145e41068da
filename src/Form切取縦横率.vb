''' <summary>
''' Declares the form class with no code of its own here.
''' </summary>
Public Class Form切取縦横率

End Class
