' Loads a client's name, tax ID and a custom-field flag from the Magaya web service into a
' Cliente, keyed by the guid passed to the constructor. A caller builds the object with that guid
' and then calls cargar_cliente_ws with an access key. The Boolean result says whether the lookup
' ran without an exception, not whether a client was found.
Imports System.Xml

Public Class Cliente
    Public guid As String
    Public nombre As String
    Public ruc As String
    Public documentacion_completa As Boolean

    Public Sub New()

    End Sub

    Public Sub New(guid As String)
        Me.guid = guid
        Me.documentacion_completa = False
    End Sub

    ''' <summary>
    ''' Returns False only when guid is Nothing or an exception is thrown. A service error code, or
    ''' XML with no Client element, still returns True and leaves nombre, ruc and
    ''' documentacion_completa as they were.
    ''' </summary>
    Public Function cargar_cliente_ws(access_key As Integer)
        If IsNothing(Me.guid) Then
            Return False
        End If

        Dim ss_client As New MagayaWS.CSSoapServiceSoapClient
        Dim req_reserva As New MagayaWS.GetTransactionRequest
        Dim response As New MagayaWS.GetTransactionResponse
        Dim api_error As New MagayaWS.api_session_error
        Dim xmlDoc As New XmlDocument()
        Dim nodos As XmlNodeList 'Nodos del XML
        Dim flag As Integer = 1024
        Dim utils As New Utils

        Try
            req_reserva.access_key = access_key
            req_reserva.type = "CL"
            req_reserva.flags = flag
            req_reserva.number = Me.guid

            api_error = ss_client.GetTransaction(req_reserva.access_key, req_reserva.type, req_reserva.flags, req_reserva.number, response.trans_xml)
            If api_error = MagayaWS.api_session_error.no_error Then 'Se realiza el llamado correctamente
                'Capturar la respuesta
                xmlDoc.LoadXml(response.trans_xml)
                nodos = xmlDoc.GetElementsByTagName("Client")

                ' Only the first Client element is read; Exit For skips any others.
                For Each objNodo In nodos
                    Me.nombre = utils.getValueNode(objNodo, True, "Name", Nothing, Nothing, Nothing, Nothing)
                    Me.ruc = utils.getValueNode(objNodo, True, "EntityID", Nothing, Nothing, Nothing, Nothing)

                    Me.documentacion_completa = utils.convertir_valor_booleano(utils.getValueCustomField(objNodo, "documentacion_completa"))


                    Exit For
                Next

            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
            ' Clearing guid makes every later call return False at once until a guid is set again.
            Me.guid = Nothing
            Return False
        End Try

        Return True

    End Function
End Class
