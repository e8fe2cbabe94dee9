''' <summary>
''' Runs one of three processing modes of Main, either from buttons that pass the two date pickers'
''' text as the range, or unattended at load from a command-line keyword. In unattended mode the
''' form closes itself after the matching run. Each run creates a new Main and finishes
''' synchronously before any message box appears.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Execute()
    End Sub

    Private Sub Execute()
        ' Disabled for the length of the blocking run and re-enabled only after the modal
        ' completion message is dismissed.
        Button1.Enabled = False
        Dim Main As New Main
        Main.procesar(DateTimePicker1.Text, DateTimePicker2.Text, True)
        MsgBox("Proceso Finalizado")
        Button1.Enabled = True
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tipoEjecucion As String
        Dim fechaDesde As DateTime

        tipoEjecucion = Command()
        Dim utils As New Utils
        Dim fechaNow As DateTime = DateTime.Now

        fechaDesde = utils.read_last_run()

        ' Comparing a DateTime to Nothing tests for its default value, so when read_last_run
        ' yields no date the window starts seven minutes before now, e.g. 10:00 gives 09:53.
        If fechaDesde = Nothing Then
            fechaDesde = fechaNow.AddMinutes(-7)
        End If


        Dim Main As New Main

        ' Only the keywords tarea, estadocotizacion and estadoreserva trigger work, and any other
        ' or empty command line leaves the form open for the buttons. The two status runs receive
        ' Nothing for both dates.
        If tipoEjecucion IsNot Nothing And tipoEjecucion = "tarea" Then
            Main.procesar(fechaDesde, fechaNow, False)
            Me.Close()
        End If

        If tipoEjecucion IsNot Nothing And tipoEjecucion = "estadocotizacion" Then
            Main.procesarEstatusCotizacion(Nothing, Nothing)
            Me.Close()
        End If

        If tipoEjecucion IsNot Nothing And tipoEjecucion = "estadoreserva" Then
            Main.procesarEstatusReserva(Nothing, Nothing)
            Me.Close()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ExecuteQuotation()
    End Sub


    Private Sub ExecuteQuotation()
        Button2.Enabled = False
        Dim Main As New Main
        Main.procesarEstatusCotizacion(DateTimePicker1.Text, DateTimePicker2.Text)
        MsgBox("Proceso Finalizado Cotizacion")
        Button2.Enabled = True
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ExecuteReserva()
    End Sub

    Private Sub ExecuteReserva()
        Button3.Enabled = False
        Dim Main As New Main
        Main.procesarEstatusReserva(DateTimePicker1.Text, DateTimePicker2.Text)
        MsgBox("Estatus Finalizado Reserva")
        Button3.Enabled = True
    End Sub

End Class
