''' <summary>
''' Interaction logic for BrowserWindow.xaml
''' </summary>
Partial Public Class BrowserWindow

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
