''' <summary>
''' Logica di interazione per App.xaml
''' </summary>
Partial Public Class Application

    ''' <summary>
    ''' Opens the window whose class name is the first command-line argument, MainWindow when there
    ''' is none.
    ''' </summary>
    Private Sub Application_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
        Dim name As String = If(e.Args.Length > 0, e.Args(0), "MainWindow")
        CType(Activator.CreateInstance(Type.GetType("WpfApplication1." & name)), Window).Show()
    End Sub

End Class
