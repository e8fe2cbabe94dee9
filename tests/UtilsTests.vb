''' <summary>
''' The rules in Utils and Reserva that the replication jobs rest on.
''' </summary>
Public Class UtilsTests

    Private ReadOnly utils As New Utils()

    ''' <summary>
    ''' Runs before each Fact, so SysDirectory has always been called before any Utils method under
    ''' test.
    ''' </summary>
    Public Sub New()
        utils.SysDirectory()
    End Sub

    ''' <summary>
    ''' Returns the root element, so the names passed to getValueNode start one level below the
    ''' root.
    ''' </summary>
    Private Shared Function Nodo(xml As String) As XmlElement
        Dim doc As New XmlDocument()
        doc.LoadXml(xml)
        Return doc.DocumentElement
    End Function

    <Fact>
    Public Sub getValueNode_recorre_niveles_y_lee_atributo()
        ' getValueNode follows the names one level at a time. With True it returns the text, and
        ' with False it returns the node itself. The seventh argument reads that attribute instead
        ' of the text. A missing level gives Nothing.
        Dim raiz = Nodo("<A><B><C Code=""X1"">texto</C></B></A>")
        Assert.Equal("texto", utils.getValueNode(raiz, True, "B", "C"))
        Assert.Equal("X1", utils.getValueNode(raiz, True, "B", "C", , , "Code"))
        Assert.Equal("C", utils.getValueNode(raiz, False, "B", "C").Name)
        Assert.Null(utils.getValueNode(raiz, True, "Z", "C"))
    End Sub

    <Fact>
    Public Sub getValueCustomField_decide_la_primera_coincidencia()
        Dim campo = "<CustomField><CustomFieldDefinition><InternalName>{0}</InternalName></CustomFieldDefinition>{1}</CustomField>"
        ' The first forma_pago field has no Value element and the second has Prepaid. The asserts
        ' expect only the first match by InternalName to be considered, so forma_pago gives
        ' Nothing, just as an absent name does.
        Dim raiz = Nodo("<S><CustomFields>" & String.Format(campo, "pedido", "<Value>PO-1</Value>") &
                        String.Format(campo, "forma_pago", "") & String.Format(campo, "forma_pago", "<Value>Prepaid</Value>") & "</CustomFields></S>")
        Assert.Equal("PO-1", utils.getValueCustomField(raiz, "pedido"))
        Assert.Null(utils.getValueCustomField(raiz, "forma_pago"))
        Assert.Null(utils.getValueCustomField(raiz, "producto"))
    End Sub

    <Fact>
    Public Sub agregaTramites_une_por_guid_y_solo_el_padre_cambia_costos()
        Dim costos As New List(Of Cargo) From {New Cargo()}
        ' Merging by guid takes the later Fecha but keeps Gasto at 5. Only an item with
        ' ModificaPadre set replaces Gasto (9) and the cost list, and the same list instance is
        ' kept. A new guid, H2, is appended.
        Dim lista As New List(Of Tramite) From {New Tramite With {.Guid = "H1", .Fecha = #12/1/2026#, .Gasto = 5}}
        utils.agregaTramites(lista, New List(Of Tramite) From {New Tramite With {.Guid = "H1", .Fecha = #12/2/2026#, .Gasto = 9}})
        Assert.Equal(#12/2/2026#, lista(0).Fecha)
        Assert.Equal(5D, lista(0).Gasto)
        utils.agregaTramites(lista, New List(Of Tramite) From {New Tramite With {.Guid = "H1", .ModificaPadre = True, .Gasto = 9, .ListaCostos = costos},
                                                             New Tramite With {.Guid = "H2"}})
        Assert.Equal(2, lista.Count)
        Assert.Equal(9D, lista(0).Gasto)
        Assert.Same(costos, lista(0).ListaCostos)
    End Sub

    <Fact>
    Public Sub agregaCotizaciones_ignora_vacias_y_une_por_guid()
        Dim lista As New List(Of Cotizacion)
        ' False for Nothing, for a quotation without a guid, and for a first insertion. True only
        ' when the guid already exists and the later date is merged in.
        Assert.False(utils.agregaCotizaciones(lista, Nothing))
        Assert.False(utils.agregaCotizaciones(lista, New Cotizacion()))
        Assert.False(utils.agregaCotizaciones(lista, New Cotizacion With {.Guid = "Q1", .Fecha = #12/1/2026#}))
        Assert.True(utils.agregaCotizaciones(lista, New Cotizacion With {.Guid = "Q1", .Fecha = #12/3/2026#}))
        Assert.Equal(1, lista.Count)
        Assert.Equal(#12/3/2026#, lista(0).Fecha)
    End Sub

    <Fact>
    Public Sub obtenerPesoKg_y_obtenerVolumenM3_convierten_unidades()
        ' Results have two decimals: 10 lb gives 4.55 and 100 ft3 gives 2.83. Commas are read as
        ' thousands separators. An unknown unit or non-numeric text gives 0.
        Assert.Equal(4.55D, utils.obtenerPesoKg("10", "lb"))
        Assert.Equal(1250.5D, utils.obtenerPesoKg("1,250.5", "kg"))
        Assert.Equal(0D, utils.obtenerPesoKg("10", "oz"))
        Assert.Equal(2.83D, utils.obtenerVolumenM3("100", "ft3"))
        Assert.Equal(3.46D, utils.obtenerVolumenM3("3.456", "m3"))
        Assert.Equal(0D, utils.obtenerVolumenM3("abc", "m3"))
    End Sub

    <Fact>
    Public Sub insertar_en_no_duplica_la_reserva()
        Dim lista As New List(Of Reserva)
        ' True when the booking is added, False when a booking with the same guid is already in
        ' the list.
        Assert.True(New Reserva With {.Guid = "B1"}.insertar_en(lista))
        Assert.False(New Reserva With {.Guid = "B1"}.insertar_en(lista))
        Assert.Equal(1, lista.Count)
    End Sub

    <Fact>
    Public Sub last_run_se_guarda_y_sin_archivo_es_la_fecha_vacia()
        ' The time round-trips to the second through last_run.info in the startup folder. Once the
        ' file is gone, Date.MinValue comes back.
        utils.write_last_run(#12/1/2026 16:45:30#)
        Assert.Equal(#12/1/2026 16:45:30#, utils.read_last_run())
        File.Delete(Path.Combine(System.Windows.Forms.Application.StartupPath, "last_run.info"))
        Assert.Equal(Date.MinValue, utils.read_last_run())
    End Sub
End Class
