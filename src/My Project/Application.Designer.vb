Namespace My

    ''' <summary>
    ''' The start: Form1 is the main form of My.Application.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            ' Mono's HTTP channel hands a reply over through the current SynchronizationContext;
            ' on the window thread, blocked in a synchronous service call, it would wait for the timeout.
            System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
            Me.MainForm = Global.ApiTramitesWelnofen.Form1
        End Sub
    End Class
End Namespace
