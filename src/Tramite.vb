''' <summary>
''' Holds one shipment's data as public fields, including two lists of Cargo for charges and costs,
''' its events and its booking. The two shared functions build charge lists from a shipment node.
''' Each loads the master charge definitions for the access key and walks the Charges node through
''' Utils.getValueNode. It keeps only charges of one account type and rewrites numeric text to use a
''' comma as the decimal separator. Both catch any error, log it and return whatever was gathered
''' before the failure.
''' </summary>
Public Class Tramite

    Public Guid As String
    Public NumEmbarque As String
    Public ViaEmbarque As String
    Public TipoTransaccion As String
    Public RucCliente As String
    Public NombreCliente As String
    Public RucConsigFinal As String
    Public NombreConsigFinal As String
    Public RucConsigIntermedio As String
    Public NombreConsigIntermedio As String
    Public RucProveedor As String

    Public NombreProveedor As String
    Public RucAgenteCarga As String
    Public NombreAgenteCarga As String
    Public RucAgenteDestino As String
    Public NombreAgenteDestino As String
    Public NombreUsuario As String
    Public FormaPago As String
    Public GuidPadre As String
    Public NumEmbarquePadre As String
    Public Detalle As String 'Campo Custom 
    Public Pedido As String
    Public Producto As String
    Public Sub New()

    End Sub

    Public FechaEmbarque As Date
    Public FechaLlegada As Date
    Public FechaEstimadaEmbarque As Date
    Public FechaEstimadaLlegada As Date
    Public Estado As String
    Public Fecha As Date
    Public ListoFacturar As Integer
    Public TipoCarga As String
    Public Expedidor As String
    Public PuertoEmbarque As String
    Public PuertoDestino As String
    Public NumeroGuia As String
    Public Contenedor As String
    Public Bultos As Decimal
    Public Volumen As Decimal
    Public PesoBruto As Decimal
    Public ListaCargos As List(Of Cargo)
    Public ListaCostos As List(Of Cargo)
    Public ListaEventos As List(Of Evento)
    Public Reserva As Reserva
    Public ExisteCotizacion As Boolean
    Public Gasto As Decimal
    Public NumeroBlguiaMaster As String
    Public OpcionFree As String
    Public Comision As Decimal
    Public ModificaPadre As Boolean
    Public Directo As String
    Public Mrn As String
    Public Modo As String
    Public doc_completa As Boolean
    Public Peso As Decimal
    Public Transportista As String
    Public EmitidoPor As String
    Public CategoriaValraria As String
    Public Agilidad As String
    Public Comunicacion As String
    Public Resolucion As String
    Public CustomerService As String


    ''' <summary>
    ''' Builds the income-side charges. nombreOficial is copied onto every item, and cost and
    ''' minimum amounts are fixed at zero because only the selling price is read.
    ''' </summary>
    Public Shared Function obtener_cargos_de_embarque(shipNode As Object,
                                                      nombreOficial As String,
                                                      access_key As Integer) As List(Of Cargo)
        Dim utl As New Utils
        Dim result As New List(Of Cargo)


        ' The master definitions are fetched once per call and used to look up each charge's
        ' transmission setting by product code. If that fetch throws, no charge is processed and
        ' an empty list is returned.
        Try
            'obtener_definiciones_de_cargos 
            Dim defCargos As List(Of Cargo) = Cargo.consultar_definiciones_cargos_maestros(access_key)

            ' Passing False returns the Charges node itself rather than text, so it can be
            ' iterated. A missing node yields an empty list without an error.
            Dim charges = utl.getValueNode(shipNode, False, "Charges")

            If charges IsNot Nothing Then
                'with charge definition info node
                Dim orden As Integer = 1
                For Each charge In charges

                    Dim objCargo As New Cargo

                    objCargo.tipoCargoXCuenta = utl.getValueNode(charge, True, "ChargeDefinition", "AccountDefinition", "Type")
                    ' Charges whose account definition type is anything other than Income,
                    ' including a missing type, are skipped and take no order number.
                    If objCargo.tipoCargoXCuenta = "Income" Then

                        objCargo.codProducto = utl.getValueNode(charge, True, "ChargeDefinition", "Code")
                        objCargo.tipoCargo = utl.getValueNode(charge, True, "ChargeDefinition", "Type")
                        objCargo.rucCliente = utl.getValueNode(charge, True, "Entity", "EntityID")
                        objCargo.nombreOficial = nombreOficial
                        ' Replacing the dot with a comma turns the service's decimal text into
                        ' comma-decimal form, e.g. 2.50 becomes 2,50.
                        objCargo.cantidad = Replace(utl.getValueNode(charge, True, "Quantity"), ".", ",")
                        objCargo.costo = 0

                        objCargo.precio = Replace(utl.getValueNode(charge, True, "PriceInCurrency"), ".", ",")
                        objCargo.costoMinimo = 0
                        objCargo.precioMinimo = 0


                        objCargo.codigoDivisa = utl.getValueNode(charge, True, "Currency", , , , "Code")

                        objCargo.cambioDivisa = Replace(utl.getValueNode(charge, True, "Currency", "ExchangeRate"), ".", ",")

                        objCargo.mostrarDoc = utl.convertToBin(utl.getValueNode(charge, True, "ShowInDocuments"))

                        objCargo.transmision = Cargo.consultar_definicion_transmision_del_maestro(objCargo.codProducto, defCargos)

                        objCargo.prepagado = utl.convertToBin(utl.getValueNode(charge, True, "IsPrepaid"))
                        objCargo.nota = utl.getValueNode(charge, True, "Description")

                        ' orden counts only kept charges, so Income, CostOfGoodsSold, Income in
                        ' that order gives ordenar 1 and 2.
                        objCargo.ordenar = orden

                        objCargo.idPc = "PC-01"

                        Dim taxName As String
                        taxName = utl.getValueNode(charge, True, "ChargeDefinition", "TaxDefinition", "Code")

                        ' The VAT flag defaults to 0. It becomes 1 only when the lower-cased tax
                        ' code equals i.v.a, and a missing tax code keeps 0.
                        objCargo.flag_iva = 0

                        If taxName IsNot Nothing Then
                            If taxName.ToLower = "i.v.a" Then
                                objCargo.flag_iva = 1
                            End If
                        End If

                        result.Add(objCargo)
                        orden = orden + 1

                    End If

                Next

            End If

        Catch ex As Exception
            ' Errors are logged at level 2 and swallowed, so the caller gets the charges built
            ' before the failure rather than an exception.
            utl.SysLog("Error al intentar obtener la lista de cargos del embarque. Mensaje error: " & ex.Message, 2)
        End Try


        Return result

    End Function

    ''' <summary>
    ''' Builds the cost-side charges from the same Charges node, keeping CostOfGoodsSold entries.
    ''' Unlike the income list, it adds the description, the related service field, the tax rate and
    ''' amount, and the entity name, and it sets no order number.
    ''' </summary>
    Public Shared Function obtener_costos_de_embarque(shipNode As Object,
                                                      access_key As Integer) As List(Of Cargo)
        Dim utl As New Utils
        Dim result As New List(Of Cargo)


        Try
            Dim defCargos As List(Of Cargo) = Cargo.consultar_definiciones_cargos_maestros(access_key)

            Dim charges = utl.getValueNode(shipNode, False, "Charges")
            ' The shipment's CreatedByName becomes nombreOficial on every cost, rather than a
            ' value supplied by the caller.
            Dim user As String = utl.getValueNode(shipNode, True, "CreatedByName")

            If charges IsNot Nothing Then
                'with charge definition info node
                For Each charge In charges

                    Dim objCosto As New Cargo

                    Dim tipoCargoXCuenta As String = utl.getValueNode(charge, True, "ChargeDefinition", "AccountDefinition", "Type")

                    If tipoCargoXCuenta = "CostOfGoodsSold" Then

                        objCosto.tipoCargoXCuenta = tipoCargoXCuenta
                        objCosto.codProducto = utl.getValueNode(charge, True, "ChargeDefinition", "Code")
                        objCosto.descProducto = utl.getValueNode(charge, True, "ChargeDefinition", "Description")
                        ' Reads the charge's rubroservicio custom field through Utils instead of a
                        ' fixed node path.
                        objCosto.rubroRelacionado = utl.getValueCustomField(charge, "rubroservicio")
                        objCosto.cantidad = Replace(utl.getValueNode(charge, True, "Quantity"), ".", ",")

                        objCosto.precio = Replace(utl.getValueNode(charge, True, "PriceInCurrency"), ".", ",")
                        objCosto.porcentajeIva = Replace(utl.getValueNode(charge, True, "TaxDefinition", "Rate"), ".", ",")
                        objCosto.valorIva = Replace(utl.getValueNode(charge, True, "TaxAmount"), ".", ",")

                        objCosto.codigoDivisa = utl.getValueNode(charge, True, "Currency", , , , "Code")

                        objCosto.cambioDivisa = Replace(utl.getValueNode(charge, True, "Currency", "ExchangeRate"), ".", ",")

                        objCosto.nombreOficial = user

                        objCosto.nota = utl.getValueNode(charge, True, "Description")

                        objCosto.transmision = Cargo.consultar_definicion_transmision_del_maestro(objCosto.codProducto, defCargos)

                        ' aplicar_a takes the entity's name, whereas the income list stores the
                        ' entity's ID as rucCliente.
                        objCosto.aplicar_a = utl.getValueNode(charge, True, "Entity", "Name")

                        result.Add(objCosto)

                    End If

                Next
            End If

        Catch ex As Exception
            ' Logged and swallowed like the income list, so any costs gathered before the error
            ' are still returned.
            utl.SysLog("Error al intentar obtener la lista de costos del embarque. Mensaje error: " & ex.Message, 2)
        End Try

        Return result

    End Function


End Class
