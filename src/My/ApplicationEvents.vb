Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The shortcut's arguments (Class設定.ToString引値) go into the viewer's settings. ShowInTaskbar is
        ''' set here, before the window exists: set later, Mono leaves the old window on the screen.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Form画像表示.SE.引値読込(e.CommandLine)
            Form画像表示.ShowInTaskbar = Form画像表示.SE.タスクバー
        End Sub
    End Class
End Namespace
