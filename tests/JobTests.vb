''' <summary>
''' The jobs as Form1 starts them, through Main, against both stand-ins and the sample folder.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' The sample quotation's and booking's GUIDs; the tests also use them as the names of the
    ''' transaction files in Datos (GUID &amp; ".xml").
    ''' </summary>
    Private Const Cotizacion As String = "6f1c2a40-0001-4c1e-9a10-000000000001"
    Private Const Reserva As String = "6f1c2a40-0002-4c1e-9a10-000000000002"
    ''' <summary>
    ''' One Main instance is shared by the status tests, while Procesar builds a fresh Main for each
    ''' run.
    ''' </summary>
    Private ReadOnly main As New Main()

    ''' <summary>
    ''' xUnit builds a new JobTests instance for every Fact, so LimpiarBd runs before each test.
    ''' </summary>
    Public Sub New()
        LimpiarBd()
    End Sub

    ''' <summary>
    ''' Procesar over the sample day, with the dates as the window's pickers give them.
    ''' </summary>
    Private Shared Sub Procesar()
        ' These strings are read day first. The first test expects the last run to be #12/1/2026
        ' 23:59:59#, VB's month-first literal for 1 December 2026, which is this window's end
        ' bound.
        Call New Main().procesar("01/12/2026 00:00:00", "01/12/2026 23:59:59", True)
    End Sub

    <Fact>
    Public Sub procesar_replica_los_embarques_y_anula_el_eliminado()
        Procesar()
        Dim id = Sql("SELECT id FROM tramite WHERE numero_magaya = ?", "H-000401-26")
        Assert.Equal("BK-000201", Sql("SELECT numero_reserva FROM tramite WHERE id = ?", id))
        Assert.Equal("A", Sql("SELECT categoria_Valraria FROM tramite WHERE id = ?", id))
        ' CDec turns the returned price into a Decimal, so the comparison is numeric whatever
        ' number type the query gives back.
        Assert.Equal(95.25D, CDec(Sql("SELECT precio FROM servicio WHERE id_tramite = ? AND codigo_producto = ?", id, "THC")))
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM observacion WHERE id_tramite = ?", id))
        Assert.Equal(800.5D, CDec(Sql("SELECT precio FROM costo WHERE id_tramite = ?", id)))
        ' The second house, H-000402-26, is expected to stay in tramite with anulado set to 1.
        Assert.Equal(1, Sql("SELECT anulado FROM tramite WHERE numero_magaya = ?", "H-000402-26"))
        Assert.Equal(#12/1/2026 23:59:59#, New Utils().read_last_run())
    End Sub

    <Fact>
    Public Sub procesar_replica_un_house_de_numero_corto()
        ' CambiarTransaccion returns the file's text from before the edit. Here transaction 0003
        ' gets the short house number H-401 in place of H-000401-26.
        Dim original = CambiarTransaccion("6f1c2a40-0003-4c1e-9a10-000000000003", "<Number>H-000401-26</Number>", "<Number>H-401</Number>")
        Try
            Procesar()
        Finally
            ' The original text is written back in Finally, before the assertion, so a failing run
            ' does not leave the sample file edited for later tests.
            File.WriteAllText(Path.Combine(Datos, "6f1c2a40-0003-4c1e-9a10-000000000003.xml"), original)
        End Try
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM tramite WHERE numero_magaya = ?", "H-401"))
    End Sub

    <Fact>
    Public Sub procesar_replica_la_cotizacion_con_sus_eventos()
        Procesar()
        Dim id = Sql("SELECT id FROM cotizacion WHERE guid_magaya = ?", Cotizacion)
        Assert.Equal(750D, CDec(Sql("SELECT gasto FROM cotizacion WHERE id = ?", id)))
        Assert.Equal("Naviera del Pacifico", Sql("SELECT Proveedor FROM cotizacion WHERE id = ?", id))
        Assert.Equal("Cotizacion enviada", Sql("SELECT nombre_evento FROM cotizacion_evento WHERE id_cotizacion = ?", id))
    End Sub

    <Fact>
    Public Sub procesar_replica_la_reserva_con_eventos_y_seguro()
        Procesar()
        Assert.Equal("A", Sql("SELECT categoriaValraria_reserva FROM reserva WHERE guid = ?", Reserva))
        Assert.Equal("FOB", Sql("SELECT codigo_incoterms FROM reserva WHERE guid = ?", Reserva))
        Assert.Equal("Buena", Sql("SELECT comunicacion FROM reserva WHERE guid = ?", Reserva))
        ' Booking events are keyed by the booking number, BK-000201, which the first test expects
        ' in tramite.numero_reserva.
        Assert.Equal("Reserva confirmada", Sql("SELECT nombre FROM evento_reserva WHERE id_reserva = ?", "BK-000201"))
        Assert.Equal("CLI-0001", Sql("SELECT id_cliente FROM tramite_seguro WHERE guid_reserva = ?", Reserva))
    End Sub

    <Fact>
    Public Sub procesar_con_clave_errada_no_replica_ni_registra_la_corrida()
        Dim utils As New Utils()
        ' The last run is set to a known date before the failed run, so the test can show that the
        ' failed run leaves it unchanged.
        utils.write_last_run(#11/30/2026#)
        ' Procesar runs with passMagaya set to errada instead of replica.
        ConOtraConfiguracion("key=""passMagaya"" value=""replica""", "key=""passMagaya"" value=""errada""", AddressOf Procesar)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tramite"))
        Assert.Equal(#11/30/2026#, utils.read_last_run())
    End Sub

    <Fact>
    Public Sub estatus_de_cotizacion_guarda_la_cerrada_y_deja_la_abierta()
        Procesar()
        main.procesarEstatusCotizacion(Nothing, Nothing)
        Assert.Equal("Open", Sql("SELECT estado FROM cotizacion WHERE guid_magaya = ?", Cotizacion))
        ' The stub answers a status query with the Status text of the transaction's root, so after
        ' this edit the next pass sees Closed.
        Dim original = CambiarTransaccion(Cotizacion, "<Status>Open</Status>", "<Status>Closed</Status>")
        Try
            main.procesarEstatusCotizacion(Nothing, Nothing)
        Finally
            File.WriteAllText(Path.Combine(Datos, Cotizacion & ".xml"), original)
        End Try
        Assert.Equal("Closed", Sql("SELECT estado FROM cotizacion WHERE guid_magaya = ?", Cotizacion))
    End Sub

    <Fact>
    Public Sub estatus_de_reserva_guarda_la_cancelada_traducida_y_deja_la_que_esta_en_proceso()
        Procesar()
        Dim original = CambiarTransaccion(Reserva, "<BookingStatus>Open</BookingStatus>", "<BookingStatus>InProcess</BookingStatus>")
        Try
            main.procesarEstatusReserva(Nothing, Nothing)
            ' After a pass that sees InProcess, the stored state is expected to still be Abierto.
            Assert.Equal("Abierto", Sql("SELECT estado FROM reserva WHERE guid = ?", Reserva))
            ' The return value is dropped because original already holds the untouched file for
            ' the Finally block to restore.
            CambiarTransaccion(Reserva, "<BookingStatus>InProcess</BookingStatus>", "<BookingStatus>Canceled</BookingStatus>")
            main.procesarEstatusReserva(Nothing, Nothing)
        Finally
            File.WriteAllText(Path.Combine(Datos, Reserva & ".xml"), original)
        End Try
        ' The Canceled status is expected to be stored as Cancelado.
        Assert.Equal("Cancelado", Sql("SELECT estado FROM reserva WHERE guid = ?", Reserva))
    End Sub
End Class
