' Shared helpers for a batch process: a daily text log, lookups of values in late-bound XML nodes
' by child element name, merging of record lists keyed by Guid, unit and text conversions, and a
' persisted last-run timestamp. The instance fields fix the log and last-run file names, all
' relative to the application startup folder. SysDirectory must run before SysLog can write,
' because the log file sits inside the logs folder. The XML readers all descend through
' recorreNodo, and getExpenseParent builds on getValueNode and getValueCustomField. Several
' methods create a separate Utils instance just to log.
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports System.Globalization

Public Class Utils
    Dim dirName As String = "\logs"
    ''' <summary>
    ''' The date is taken once when the instance is built, so an instance kept past midnight keeps
    ''' writing to the previous day's file.
    ''' </summary>
    Dim LogFile As String = dirName & "\" & DateTime.Now.ToString("dd-MM-yyyy") & ".log"
    Dim LastRunFile As String = "last_run.info"

    Public Function SysDirectory() As Boolean
        ' Creates the logs folder only when it is missing; the result is False in both cases.
        If IO.Directory.Exists(Application.StartupPath + dirName) Then
        Else
            IO.Directory.CreateDirectory(Application.StartupPath + dirName)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Funcion de log.
    ''' </summary>
    ''' <param name="TextLogP">Texto del log.</param>
    ''' <param name="TipoLog">1: Information, 2: Error.</param>
    Public Function SysLog(TextLogP As String, Optional TipoLog As Integer = 1) As Boolean
        Dim TipoLogText As String = ""
        ' Captured on entry so that frame 1 is the method that called SysLog, not SysLog itself.
        Dim stMsg As New StackTrace()

        ' Opens in append mode. It throws if the logs folder does not exist yet, so SysDirectory
        ' has to have run first.
        Using sw As IO.StreamWriter = New IO.StreamWriter(Application.StartupPath + LogFile, True)
            If TipoLog = 1 Then
                TipoLogText = " [INFO] "
            ElseIf TipoLog = 2 Then
                ' Error entries are tagged with the calling method. For example, a failure logged
                ' from getValueNode is written as " [ERROR]{Utils.getValueNode} ".
                Dim Clase As String = stMsg.GetFrame(1).GetMethod().DeclaringType.Name
                Dim Funcion As String = stMsg.GetFrame(1).GetMethod().Name()
                TipoLogText = " [ERROR]{" & Clase & "." & Funcion & "} "
            End If
            ' A TipoLog other than 1 or 2 writes the line with no tag at all.
            sw.WriteLine(DateTime.Now.ToString("dd/MM/yyyy") & " " & DateTime.Now.ToString("HH:mm:ss") & TipoLogText & TextLogP)
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Descends up to four levels, taking the first child whose name matches at each level. A level
    ''' is used only if every level before it was given. If any level is not found, the chain yields
    ''' Nothing.
    ''' </summary>
    Public Function getValueNode(nodeList As Object, retornaTexto As Boolean, nameNivel1 As String, Optional nameNivel2 As String = Nothing, Optional nameNivel3 As String = Nothing, Optional nameNivel4 As String = Nothing, Optional nameAttribute As String = Nothing) As Object
        Dim list As Object = Nothing
        Try
            '1er nivel del nodo
            list = recorreNodo(nodeList, nameNivel1)
            '2do nivel del nodo
            If nameNivel2 IsNot Nothing Then
                list = recorreNodo(list, nameNivel2)
                '3er nivel del nodo
                If nameNivel3 IsNot Nothing Then
                    list = recorreNodo(list, nameNivel3)
                    '4to nivel del nodo
                    If nameNivel4 IsNot Nothing Then
                        list = recorreNodo(list, nameNivel4)
                    End If
                End If
            End If

            ' With retornaTexto False, the node itself is returned, so callers can keep walking or
            ' iterate it.
            If list IsNot Nothing AndAlso retornaTexto Then
                ' Comparing a string to Nothing with = is also true for an empty string, so an
                ' empty attribute name returns the inner text instead.
                If nameAttribute = Nothing Then
                    Return list.InnerText
                Else
                    Return list.getAttribute(nameAttribute)
                End If
            Else
                Return list
            End If
        Catch ex As Exception
            ' Any late-binding failure, such as a node without getAttribute, is logged and turned
            ' into Nothing.
            SysLog("Error en Nodo: " & nameNivel1 & ". " & ex.Message, 2)
            Return Nothing
        End Try
    End Function

    Public Function getValueCustomField(nodeList As Object, internalName As String) As Object
        Dim list As Object = Nothing
        Try
            '1er nivel del nodo
            list = recorreNodo(nodeList, "CustomFields")

            Dim nodeCustomField As Object
            Dim definition As Object

            If list IsNot Nothing Then
                ' Scans the entries under CustomFields and stops at the first one whose
                ' definition's InternalName matches. A matching entry with no Value child returns
                ' Nothing even if a later entry also matches.
                For Each nodeCustomField In list.ChildNodes
                    definition = recorreNodo(nodeCustomField, "CustomFieldDefinition")
                    Dim defInternal As Object
                    defInternal = recorreNodo(definition, "InternalName")
                    If defInternal IsNot Nothing Then
                        If defInternal.InnerText = internalName Then
                            Dim nodeValue As Object
                            nodeValue = recorreNodo(nodeCustomField, "Value")
                            If nodeValue IsNot Nothing Then
                                Return nodeValue.InnerText
                            Else
                                Return Nothing
                            End If
                        End If
                    End If
                Next
            End If
            Return Nothing
        Catch ex As Exception
            SysLog("Error en Campo: " & internalName & ". " & ex.Message, 2)
            Return Nothing
        End Try
    End Function


    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '-- Funcion que devuelve un nodo identificado por el nombre pasado como parametro.
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Function recorreNodo(nodeList As Object, nombreRama As String) As Object
        If nodeList IsNot Nothing Then
            Dim nodeRama As Object
            ' Checks only direct children, never deeper descendants. Returns the first match, so
            ' duplicates after it are ignored.
            For Each nodeRama In nodeList.ChildNodes
                If nodeRama.Name = nombreRama Then
                    Return nodeRama
                End If
            Next
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' The list is updated in place. An existing Guid only gets its Fecha refreshed and returns
    ''' True; a new Guid is appended and returns False.
    ''' </summary>
    Public Function agregarTransaccion(ByRef transaccionList As List(Of Transaccion), transaccionActual As Transaccion) As Boolean
        For Each transaccion In transaccionList
            If transaccion.Guid = transaccionActual.Guid Then
                transaccion.Fecha = transaccionActual.Fecha
                Return True
            End If
        Next
        transaccionList.Add(transaccionActual)
        Return False
    End Function

    Public Function agregaTramites(ByRef tramiteList As List(Of Tramite), tramitesUidActual As List(Of Tramite)) As Boolean
        Dim ind As Boolean = False
        ' The existing list is rescanned for each incoming item, including items appended earlier
        ' in this loop. Two incoming items with the same Guid therefore collapse into one entry
        ' that takes the later Fecha.
        For Each tramiteActual In tramitesUidActual
            For Each tramiteExistente In tramiteList
                If tramiteExistente.Guid = tramiteActual.Guid Then
                    tramiteExistente.Fecha = tramiteActual.Fecha
                    ' Costs and expense totals are replaced only when the incoming item is flagged
                    ' to change the parent; otherwise only the date moves.
                    If tramiteActual.ModificaPadre Then
                        tramiteExistente.ListaCostos = tramiteActual.ListaCostos
                        tramiteExistente.Gasto = tramiteActual.Gasto
                    End If
                    ind = True
                    Exit For
                End If
            Next
            If Not ind Then
                tramiteList.Add(tramiteActual)
            End If
            ' Reset so that each incoming item starts as not found.
            ind = False
        Next
        Return False
    End Function

    Public Function agregaCotizaciones(ByRef cotizacionList As List(Of Cotizacion), cotizacionActual As Cotizacion) As Boolean
        Dim ind As Boolean = False
        ' Items with no Guid are neither merged nor added, and the function returns False for
        ' them.
        If cotizacionActual IsNot Nothing AndAlso cotizacionActual.Guid IsNot Nothing Then
            For Each cotizacionExistente In cotizacionList
                If cotizacionExistente.Guid = cotizacionActual.Guid Then
                    cotizacionExistente.Fecha = cotizacionActual.Fecha
                    ind = True
                    Exit For
                End If
            Next
            If Not ind Then
                cotizacionList.Add(cotizacionActual)
            End If
        End If

        ' True means an existing entry was refreshed. False means the item was appended or
        ' skipped.
        Return ind
    End Function

    Public Function convertToBin(valor As String) As Integer
        If valor IsNot Nothing Then
            ' Case-insensitive, so "True" and "TRUE" give 1. Nothing and every other text give 0.
            If valor.ToLower = "true" Then
                Return 1
            End If
        End If
        Return 0
    End Function

    Public Function convertToDateTime(valor As String) As DateTime
        Dim fecha As Date
        If valor IsNot Nothing Then
            Try
                ' Parsing follows the current culture. On failure or Nothing input, the default
                ' Date value (DateTime.MinValue) is returned.
                fecha = Date.Parse(valor)
            Catch ex As Exception
                SysLog("Valor: " & valor & " no se pudo convertir a formato fecha. " & ex.Message, 2)
            End Try
        End If
        Return fecha
    End Function

    Public Function addBitacora(ByRef listaBitacora As List(Of Bitacora), UidMagaya As String, NumMagaya As String, Mensaje As String,
                                Optional EsError As Integer = 0, Optional IdTramite As String = "", Optional NumError As Integer = 0) As Boolean
        Dim bitacora As New Bitacora
        bitacora.IdTramite = IdTramite
        bitacora.UidMagaya = UidMagaya
        bitacora.NumMagaya = NumMagaya
        ' Only one message field is filled; the other stays Nothing, which depends on whether
        ' EsError is zero.
        If EsError = 0 Then
            bitacora.MensajeExito = Mensaje
        Else
            bitacora.MensajeError = Mensaje
        End If
        bitacora.EsError = EsError
        bitacora.NumError = NumError

        listaBitacora.Add(bitacora)
        Return True
    End Function

    Public Function leerParametros() As Parametros
        Dim parametro As New Parametros
        Dim Util As New Utils
        Try
            ' Missing keys come back as Nothing. If an assignment throws, the settings after it
            ' stay unassigned, and the partly filled object is still returned after the error is
            ' logged.
            parametro.ipSqlServer = System.Configuration.ConfigurationManager.AppSettings.Get("ipSqlServer")
            parametro.bdSqlServer = System.Configuration.ConfigurationManager.AppSettings.Get("bdSqlServer")
            parametro.userSqlServer = System.Configuration.ConfigurationManager.AppSettings.Get("userSqlServer")
            parametro.passSqlServer = System.Configuration.ConfigurationManager.AppSettings.Get("passSqlServer")
            parametro.userMagaya = System.Configuration.ConfigurationManager.AppSettings.Get("userMagaya")
            parametro.passMagaya = System.Configuration.ConfigurationManager.AppSettings.Get("passMagaya")
            parametro.diasCotizacion = System.Configuration.ConfigurationManager.AppSettings.Get("diasCotizacion")
            parametro.diasReserva = System.Configuration.ConfigurationManager.AppSettings.Get("diasReserva")
        Catch ex As Exception
            Util.SysLog("Error General al leer archivo Configuración: " & ex.Message, 2)
        End Try

        Return parametro
    End Function

    Public Function obtenerPesoKg(pesoActual As String, unidadActual As String) As Decimal
        Dim Util As New Utils
        If pesoActual IsNot Nothing And unidadActual IsNot Nothing Then
            Try
                Dim cultInfo As New CultureInfo("en-US")
                ' Parsed with en-US, so "." is the decimal separator whatever the machine culture
                ' is.
                Dim peso1 As Decimal = Decimal.Parse(pesoActual, cultInfo)
                If unidadActual = "kg" Then
                    Return Math.Round(peso1, 2)
                ElseIf unidadActual = "lb" Then
                    ' For example, "22" in lb gives 22 / 2.2 = 10.00. The rounding is to two
                    ' decimals.
                    Return Math.Round(peso1 / 2.2, 2)
                End If
            Catch ex As Exception
                Util.SysLog("Error en funcion obtenerPesoKg: " & pesoActual & " - " & ex.Message, 2)
            End Try
        End If
        ' Nothing converts to 0 for a Decimal, so an unknown unit, a null input or a parse failure
        ' all yield 0.
        Return Nothing
    End Function

    Public Function obtenerVolumenM3(volumenActual As String, unidadActual As String) As Decimal
        Dim Util As New Utils
        If volumenActual IsNot Nothing And unidadActual IsNot Nothing Then
            Try
                Dim cultInfo As New CultureInfo("en-US")
                Dim volumen1 As Decimal = Decimal.Parse(volumenActual, cultInfo)
                If unidadActual = "m3" Then
                    Return Math.Round(volumen1, 2)
                ElseIf unidadActual = "ft3" Then
                    ' For example, "100" in ft3 gives 100 / 35.315 ≈ 2.8317, which rounds to 2.83.
                    Return Math.Round(volumen1 / 35.315, 2)
                End If
            Catch ex As Exception
                Util.SysLog("Error en funcion obtenerVolumenM3: " & volumenActual & " - " & ex.Message, 2)
            End Try
        End If
        Return Nothing
    End Function


    Public Function getExpenseParent(nodeList As Object, ByRef listaCostos As List(Of Cargo)) As Decimal
        Dim list As Object = Nothing
        Dim gastoTotal As Decimal = 0
        Try
            '1er nivel del nodo
            list = getValueNode(nodeList, False, "Charges")
            ' Read once from the parent and copied into every cost built from it.
            Dim nombreOficial As String = getValueNode(nodeList, True, "CreatedByName")


            Dim charge As Object
            If list IsNot Nothing Then
                For Each charge In list
                    Dim accountDefType As String = getValueNode(charge, True, "ChargeDefinition", "AccountDefinition", "Type")
                    ' Only charges of this account type become costs or count toward the total.
                    If accountDefType = "CostOfGoodsSold" Then
                        Dim costo As Cargo = New Cargo
                        Dim amount As String = getValueNode(charge, True, "Amount")
                        Dim cultInfo As New CultureInfo("en-US")


                        costo.tipoCargoXCuenta = accountDefType
                        costo.codProducto = getValueNode(charge, True, "ChargeDefinition", "Code")
                        costo.descProducto = getValueNode(charge, True, "ChargeDefinition", "Description")
                        costo.rubroRelacionado = getValueCustomField(charge, "rubroservicio")

                        ' Numeric texts are kept as strings with "." swapped for ",". For example,
                        ' a Quantity of "2.5" is stored as "2,5".
                        costo.cantidad = Replace(getValueNode(charge, True, "Quantity"), ".", ",")
                        costo.precio = Replace(getValueNode(charge, True, "PriceInCurrency"), ".", ",")
                        costo.porcentajeIva = Replace(getValueNode(charge, True, "TaxDefinition", "Rate"), ".", ",")
                        costo.valorIva = Replace(getValueNode(charge, True, "TaxAmount"), ".", ",")
                        ' Reads the Code attribute of the Currency node rather than a child
                        ' element.
                        costo.codigoDivisa = getValueNode(charge, True, "Currency", Nothing, Nothing, Nothing, "Code")
                        costo.cambioDivisa = Replace(getValueNode(charge, True, "Currency", "ExchangeRate"), ".", ",")
                        costo.nombreOficial = nombreOficial
                        costo.nota = getValueNode(charge, True, "Description")

                        Dim transmisionCamp As String = getValueCustomField(charge, "transmision")
                        ' Any value other than exactly "true", including a missing field, is
                        ' stored as "0".
                        If transmisionCamp IsNot Nothing And transmisionCamp = "true" Then
                            costo.transmision = "1"
                        Else
                            costo.transmision = "0"
                        End If

                        ' The cost is added before its amount is parsed. If the parse throws, the
                        ' list keeps this and earlier costs, but the function returns 0.
                        listaCostos.Add(costo)

                        If amount IsNot Nothing Then
                            ' The amount uses "." as its separator. For example, "10.50" and
                            ' "4.25" sum to 14.75.
                            Dim amount1 As Decimal = Decimal.Parse(amount, cultInfo)
                            gastoTotal = Decimal.Add(gastoTotal, amount1)
                        End If
                    End If
                Next
                Return gastoTotal
            Else
                Return gastoTotal
            End If
        Catch ex As Exception
            SysLog("Error en Nodo: . " & ex.Message, 2)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Unrecognized values, including Nothing, pass through unchanged. The same rule applies to the
    ''' two translators below.
    ''' </summary>
    Public Shared Function traducir_metodo_transportacion(metodo As String) As String
        If metodo = "Ocean" Then
            Return "MARITIMO"
        ElseIf metodo = "Air" Then
            Return "AEREA"
        ElseIf metodo = "Ground" Then
            Return "TERRESTRE"
        Else
            Return metodo
        End If
    End Function

    Public Shared Function traducir_direccion(direccion As String) As String
        If direccion = "Incoming" Then
            Return "Importación"
        ElseIf direccion = "Outgoing" Then
            Return "Exportación"
        Else
            Return direccion
        End If
    End Function


    Public Shared Function traducir_estado(estado As String) As String
        If estado = "Open" Then
            Return "Abierto"
        ElseIf estado = "Closed" Then
            Return "Cerrado"
        ElseIf estado = "Canceled" Then
            Return "Cancelado"
        Else
            Return estado
        End If
    End Function

    ''' <summary>
    ''' Only the exact lowercase text "true" gives True. "True", Nothing and everything else give
    ''' False.
    ''' </summary>
    Public Shared Function resolver_incluye_tracking(valor As String) As Boolean
        If valor = "true" Then
            Return True
        ElseIf valor = "false" Then
            Return False
        End If

        Return False
    End Function

    Public Shared Function convertir_valor_booleano(valor As String) As Boolean
        If valor = "true" Then
            Return True
        ElseIf valor = "false" Then
            Return False
        End If

        Return False
    End Function

    Public Shared Function obtener_guid_subentidad(nodosList As XmlNodeList) As String
        ' Returns the GUID attribute of the first node and ignores the rest. An empty list gives
        ' Nothing.
        For Each nodoActual In nodosList
            Return nodoActual.getAttribute("GUID")
        Next
        Return Nothing
    End Function

    Public Function write_last_run(lastRun As DateTime) As Boolean
        ' Overwrites the file each time, so it only ever holds the latest timestamp.
        Using sw As IO.StreamWriter = New IO.StreamWriter(Application.StartupPath + "\" + LastRunFile, False)
            sw.WriteLine(lastRun.ToString("dd/MM/yyyy HH:mm:ss"))
        End Using
        Return False
    End Function

    Public Function read_last_run() As DateTime
        Dim lastRunText As String = ""
        Dim lastRunDate As Date = Nothing

        Try
            Using sr As IO.StreamReader = New IO.StreamReader(Application.StartupPath + "\" + LastRunFile)
                lastRunText = sr.ReadLine()
            End Using
            ' Uses the same pattern as write_last_run. The "/" and ":" follow the current culture
            ' in both methods, so the text round-trips on the same machine.
            lastRunDate = DateTime.ParseExact(lastRunText, "dd/MM/yyyy HH:mm:ss", Nothing)
        Catch ex As Exception
            ' A missing file or unreadable text yields the default Date instead of an exception.
            lastRunDate = Nothing
        End Try

        Return lastRunDate
    End Function

End Class
