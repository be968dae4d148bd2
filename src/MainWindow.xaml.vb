''' <summary>
''' Declares the main window class, which adds no members of its own here.
''' </summary>
Public Class MainWindow

End Class
