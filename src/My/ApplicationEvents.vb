Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The shortcut's arguments (Class設定.ToString引値) go into the viewer's settings.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Form画像表示.SE.引値読込(e.CommandLine)
        End Sub
    End Class
End Namespace
