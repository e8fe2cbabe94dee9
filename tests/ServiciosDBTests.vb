''' <summary>
''' The saves of ServiciosDB and Reserva against the stand-in database, with objects built here
''' as the replication builds them.
''' </summary>
Public Class ServiciosDBTests

    ''' <summary>
    ''' Read once for each test instance; because xUnit builds a new instance for every Fact, each
    ''' test gets its own parameters and its own ServiciosDB.
    ''' </summary>
    Private ReadOnly parametros As Parametros = New Utils().leerParametros()
    Private ReadOnly servicios As New ServiciosDB()

    ''' <summary>
    ''' Runs before every Fact. SysDirectory is called before any database access, then every table
    ''' the saves write to is emptied. The COUNT(*) checks below depend on starting from empty
    ''' tables, and the assembly attribute that turns off parallel tests keeps other tests from
    ''' sharing them.
    ''' </summary>
    Public Sub New()
        Dim utils As New Utils()
        utils.SysDirectory()
        LimpiarBd()
    End Sub

    ''' <summary>
    ''' Every call returns the same guid, SH-T1, so two calls that differ only in the shipment
    ''' number describe the same shipment. Each shipment carries one charge, one event and one cost,
    ''' and a booking whose quotation has the FOB Incoterm.
    ''' </summary>
    Private Shared Function Embarque(numero As String) As Tramite
        Return New Tramite With {.Guid = "SH-T1", .NumEmbarque = numero, .TipoTransaccion = "I", .Fecha = #12/1/2026 11:00#,
            .Reserva = New Reserva With {.Numero = "BK-1", .Cotizacion = New Cotizacion With {.Numero = "QT-1", .Incoterm = "FOB"}}, .ExisteCotizacion = True,
            .ListaCargos = New List(Of Cargo) From {New Cargo With {.codProducto = "FLETE", .cantidad = 1, .precio = 1500.5, .transmision = "1"}},
            .ListaEventos = New List(Of Evento) From {New Evento With {.Nombre = "Zarpe", .Fecha = #12/9/2026#, .IncluirSeguimiento = "S"}},
            .ListaCostos = New List(Of Cargo) From {New Cargo With {.codProducto = "THC", .descProducto = "Manejo", .precio = 95.25, .transmision = "0"}}}
    End Function

    <Fact>
    Public Sub ingresaTramites_guarda_el_embarque_con_sus_hijos_y_actualiza_por_guid()
        servicios.ingresaTramites(New List(Of Tramite) From {Embarque("H-0001")}, parametros)
        ' The incoterm stored in tramite comes from Reserva.Cotizacion.Incoterm, and each child
        ' row is looked up by this id.
        Dim id = Sql("SELECT id FROM tramite WHERE guid_magaya = ?", "SH-T1")
        Assert.Equal("FOB", Sql("SELECT codigo_incoterms FROM tramite WHERE id = ?", id))
        Assert.Equal(1500.5D, CDec(Sql("SELECT precio FROM servicio WHERE id_tramite = ?", id)))
        Assert.Equal("Zarpe", Sql("SELECT nombre FROM observacion WHERE id_tramite = ?", id))
        Assert.Equal("Manejo", Sql("SELECT desc_producto FROM costo WHERE id_tramite = ?", id))
        ' The single save is expected to leave five log rows for the guid, none of them marked as
        ' an error.
        Assert.Equal(5L, Sql("SELECT COUNT(*) FROM bitacora WHERE guid_magaya = ? AND bit_error = 0", "SH-T1"))

        ' Once id_facturado is set, the second save must log one message that mentions Facturado.
        ' It must still update the same row by guid rather than adding a second one: the number
        ' changes to H-0001-B, and the cost stays at one row instead of doubling.
        Sql("UPDATE tramite SET id_facturado = 77 WHERE id = ?", id)
        servicios.ingresaTramites(New List(Of Tramite) From {Embarque("H-0001-B")}, parametros)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM bitacora WHERE guid_magaya = ? AND mensaje_error LIKE ?", "SH-T1", "%Facturado%"))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM tramite"))
        Assert.Equal("H-0001-B", Sql("SELECT numero_magaya FROM tramite WHERE id = ?", id))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM costo WHERE id_tramite = ?", id))
    End Sub

    <Fact>
    Public Sub un_error_sin_id_no_detiene_el_resto_del_lote()
        ' An empty guid makes the first item of each batch fail. The test checks that the item
        ' after it is still saved, both for shipments and for quotations.
        Dim sinGuid As Tramite = Embarque("H-0000")
        sinGuid.Guid = ""
        servicios.ingresaTramites(New List(Of Tramite) From {sinGuid, Embarque("H-0001")}, parametros)
        Assert.Equal("H-0001", Sql("SELECT numero_magaya FROM tramite WHERE guid_magaya = ?", "SH-T1"))
        servicios.guardarCotizaciones(New List(Of Cotizacion) From {New Cotizacion With {.Guid = "", .TipoTransaccion = "I"},
            New Cotizacion With {.Guid = "QT-T1", .Numero = "QT-1", .TipoTransaccion = "I", .Fecha = #12/1/2026#}}, parametros)
        Assert.Equal("QT-1", Sql("SELECT numero_magaya FROM cotizacion WHERE guid_magaya = ?", "QT-T1"))
    End Sub

    <Fact>
    Public Sub anulaTramites_de_un_guid_desconocido_deja_el_error_en_la_bitacora()
        ' An unknown guid must not throw. Instead, exactly one bitacora row with bit_error = 1 is
        ' expected for it.
        servicios.anulaTramites(New List(Of Transaccion) From {New Transaccion With {.Guid = "NO-EXISTE", .Fecha = #12/1/2026#}}, parametros)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM bitacora WHERE guid_magaya = ? AND bit_error = 1", "NO-EXISTE"))
    End Sub

    <Fact>
    Public Sub cotizacion_se_guarda_con_eventos_se_lista_abierta_y_cambia_de_estatus()
        servicios.guardarCotizaciones(New List(Of Cotizacion) From {New Cotizacion With {.Guid = "QT-T1", .Numero = "QT-1", .Estado = "Open", .TipoTransaccion = "I",
            .Fecha = #12/1/2026#, .Ingreso = 1500, .ListaEventos = New List(Of Evento) From {New Evento With {.Nombre = "Enviada", .Fecha = #12/1/2026#}}}}, parametros)
        Assert.Equal("Enviada", Sql("SELECT e.nombre_evento FROM cotizacion_evento e JOIN cotizacion c ON c.id = e.id_cotizacion WHERE c.guid_magaya = ?", "QT-T1"))
        ' obtenerEstatusBd is expected to return the guids of quotations still open, here only
        ' QT-T1. Once the status is set to Closed, the list comes back empty.
        Assert.Equal(New List(Of String) From {"QT-T1"}, servicios.obtenerEstatusBd(parametros))

        servicios.actualizarEstatusCotizaciones(New List(Of Cotizacion) From {New Cotizacion With {.Guid = "QT-T1", .Estado = "Closed"}}, parametros)
        Assert.Equal("Closed", Sql("SELECT estado FROM cotizacion WHERE guid_magaya = ?", "QT-T1"))
        Assert.Empty(servicios.obtenerEstatusBd(parametros))
    End Sub

    <Fact>
    Public Sub reserva_se_guarda_con_eventos_y_seguro_cambia_de_estatus_y_se_anula()
        ' The RUC 0992345678001 with aplicaSeguro "S" is expected to produce a tramite_seguro row
        ' for client CLI-0001. Event rows are keyed by the booking number BK-1, not by its guid.
        ' save returns 0 on success.
        Dim reserva As New Reserva With {.Guid = "BK-T1", .numero_reserva = "BK-1", .rucCliente = "0992345678001", .aplicaSeguro = "S", .estado = "Abierto",
            .eventos_con_fecha_y_hora = New List(Of EventoReserva) From {New EventoReserva(#12/1/2026#, "Confirmada")}}
        Assert.Equal(0, reserva.save())
        Assert.Equal("Confirmada", Sql("SELECT nombre FROM evento_reserva WHERE id_reserva = ?", "BK-1"))
        Assert.Equal("CLI-0001", Sql("SELECT id_cliente FROM tramite_seguro WHERE guid_reserva = ?", "BK-T1"))
        Assert.Equal(New List(Of String) From {"BK-T1"}, servicios.obtenerEstatusBdReserva(parametros))

        servicios.actualizarEstatusReservaciones(New List(Of Reserva) From {New Reserva With {.Guid = "BK-T1", .estado = "Cancelado"}}, parametros)
        Assert.Equal("Cancelado", Sql("SELECT estado FROM reserva WHERE guid = ?", "BK-T1"))

        ' anular finds the booking by guid, returns True and sets anulado to 1.
        Assert.True(Reserva.anular(New Transaccion With {.Guid = "BK-T1", .Fecha = #12/2/2026#}))
        Assert.Equal(1, Sql("SELECT anulado FROM reserva WHERE guid = ?", "BK-T1"))
    End Sub

    <Fact>
    Public Sub reserva_sin_ruc_conocido_no_crea_el_seguro()
        ' With a RUC that matches no client, the booking row is still written, but no insurance
        ' row is created.
        Assert.Equal(0, New Reserva With {.Guid = "BK-T2", .numero_reserva = "BK-2", .rucCliente = "0000000000001", .aplicaSeguro = "S"}.save())
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM reserva"))
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tramite_seguro"))
    End Sub

    <Fact>
    Public Sub reserva_o_evento_rechazados_por_el_procedimiento_no_se_dan_por_guardados()
        ' A booking with an empty guid and an event built on its own, with no booking, must both
        ' return 1. No event row may be left behind.
        Assert.Equal(1, New Reserva With {.Guid = "", .numero_reserva = "BK-3"}.save())
        Assert.Equal(1, New EventoReserva(#12/1/2026#, "Confirmada").save())
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM evento_reserva"))
    End Sub

    <Fact>
    Public Sub sin_conexion_a_la_bd_la_reserva_y_sus_eventos_devuelven_error()
        ' The text passed to Replace must match the passSqlServer entry in the configuration file
        ' exactly. If it does not, the copied configuration is unchanged and GuardarSinBd would
        ' reach the database with the normal settings.
        ConOtraConfiguracion("key=""passSqlServer"" value=""welnofen""", "key=""passSqlServer"" value=""errada""", AddressOf GuardarSinBd)
    End Sub

    ''' <summary>
    ''' Shared and without arguments because it runs as a CrossAppDomainDelegate in the other
    ''' domain. Every call there must report failure: 1 from the two saves and False from anular.
    ''' </summary>
    Private Shared Sub GuardarSinBd()
        Assert.Equal(1, New Reserva With {.Guid = "BK-T3", .numero_reserva = "BK-3"}.save())
        Assert.Equal(1, New EventoReserva(#12/1/2026#, "Confirmada").save())
        Assert.False(Reserva.anular(New Transaccion With {.Guid = "BK-T3", .Fecha = #12/2/2026#}))
    End Sub
End Class
