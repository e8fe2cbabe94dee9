Imports System.Xml
Imports ApiTramitesWelnofen.MagayaWS

''' <summary>
''' Holds one charge line as public fields. The shown code fills only codProducto and transmision,
''' from master charge definitions; the other fields keep their declared defaults.
''' </summary>
Public Class Cargo
    Public idTramite As String
    Public codProducto As String
    Public descProducto As String
    Public tipoCargo As String
    Public tipoCargoXCuenta As String
    Public rucCliente As String
    Public nombreOficial As String
    Public cantidad As Double = 0.0
    Public costo As Double = 0.0
    Public precio As Double = 0.0
    Public costoMinimo As Double = 0.0
    Public precioMinimo As Double = 0.0
    Public codigoDivisa As String
    Public cambioDivisa As Double
    Public mostrarDoc As Integer = 0
    Public transmision As String
    Public prepagado As Integer = 0
    Public nota As String
    Public ordenar As Integer
    Public idPc As String
    Public rubroRelacionado As String
    Public porcentajeIva As Double = 0
    Public valorIva As Double = 0
    Public flag_iva As Integer = 0
    Public aplicar_a As String

    ''' <summary>
    ''' Sets nothing, so strings start as Nothing and numbers as 0, including cambioDivisa and
    ''' ordenar, which have no initializer.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Returns an empty list when the call reports an error or throws. A thrown error is logged.
    ''' </summary>
    Public Shared Function consultar_definiciones_cargos_maestros(access_key As Integer) As List(Of Cargo)
        Dim cliente As CSSoapServiceSoapClient = New CSSoapServiceSoapClient()
        Dim wcf_request As GetTransactionRequest = New GetTransactionRequest()
        Dim wcf_response As GetTransactionResponse = New GetTransactionResponse()
        Dim wcf_error As api_session_error = New api_session_error()
        Dim xmldoc As New XmlDocument()
        Dim nodeList As XmlNodeList
        Dim Util As New Utils

        Dim listaCargosMaestros As List(Of Cargo) = New List(Of Cargo)
        Try
            wcf_request.access_key = access_key
            ' The XML parsed below is read from wcf_response.trans_xml, the same field passed here
            ' as the second argument.
            wcf_error = cliente.GetChargeDefinitions(wcf_request.access_key, wcf_response.trans_xml)

            If wcf_error = api_session_error.no_error Then
                xmldoc.LoadXml(wcf_response.trans_xml)
                ' Collects every ChargeDefinition element in the document, at any depth.
                nodeList = xmldoc.GetElementsByTagName("ChargeDefinition")

                For Each nodoActual In nodeList
                    Dim cargoMaestro As Cargo = New Cargo()
                    cargoMaestro.codProducto = Util.getValueNode(nodoActual, True, "Code")

                    Dim transmisionCamp As String = Util.getValueCustomField(nodoActual, "transmision")
                    ' Only the exact text "true" marks the charge for transmission ("1"). A
                    ' missing field gives "0".
                    If transmisionCamp IsNot Nothing And transmisionCamp = "true" Then
                        cargoMaestro.transmision = "1"
                    Else
                        cargoMaestro.transmision = "0"
                    End If

                    ' If a later node throws, the definitions already added here remain in the
                    ' list that is returned.
                    listaCargosMaestros.Add(cargoMaestro)
                Next
            End If
        Catch ex As Exception
            ' Logs only the exception message, at level 2, then falls through to return whatever
            ' the list holds.
            Util.SysLog("Error al intentar obtener los la definición de cargos masters. Mensaje de Error : " & ex.Message, 2)
        End Try
        Return listaCargosMaestros
    End Function

    ''' <summary>
    ''' Returns the transmission flag of the first definition with the same code, or Nothing when
    ''' none matches.
    ''' </summary>
    Public Shared Function consultar_definicion_transmision_del_maestro(codigo_cargo As String, ByRef lista_definiciones_maestros As List(Of Cargo)) As String
        ' The comparison is exact and case-sensitive. A codigo_cargo of Nothing matches an entry
        ' whose codProducto is Nothing or "", by VB string equality.
        For Each cargoActual In lista_definiciones_maestros
            If codigo_cargo = cargoActual.codProducto Then
                Return cargoActual.transmision
            End If
        Next
        ' Nothing differs from "0", so callers can tell an unknown code from a charge not marked
        ' for transmission.
        Return Nothing
    End Function
End Class
