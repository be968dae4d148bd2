''' <summary>
''' Logica di interazione per App.xaml
''' </summary>
Partial Public Class Application


End Class
