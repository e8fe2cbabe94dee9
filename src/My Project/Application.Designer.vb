Namespace My

    ''' <summary>
    ''' The start: Form1 is the main form of My.Application.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ApiTramitesWelnofen.Form1
        End Sub
    End Class
End Namespace
