''' <summary>
''' Logica di interazione per BindingExpressionsWindow.xaml
''' </summary>
Partial Public Class BindingExpressionsWindow

End Class
