' Wraps two SOAP web service proxies, wsDTE and wsDTECFG, together with two direct SQL updates on
' fe_librocabeza. Each web-service method follows the same path: it reads company parameters from
' TORVEREX_ObtenerParametrosEmpresa, copies cliente, empresa, usuario and clave into an
' AuthHeader, points the proxy at a URL column from the same row, calls one operation and turns a
' non-success result into an exception. wsDTE operations treat Codigo "0" as success, while
' wsDTECFG operations treat "00" as success. The two database updates run on the shared Conn
' opened by Abre_Coneccion, and their Finally blocks close it with Cierra_Coneccion. Every catch
' block throws again, so callers must handle the failures themselves.
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Xml
Imports System.Data.SqlTypes

Partial Public Class ClaseFacturador
#Region "Funciones wsDTE"
    ''' <summary>
    ''' Sends a purchase ("C") or sales ("V") book XML for the given period to wsDTE and returns the
    ''' service's Observacion when Codigo is "0". Only the first character of tipo is sent,
    ''' upper-cased, so "total" becomes "T". An empty tipo makes Substring throw, and the catch
    ''' below rewraps that error.
    ''' </summary>
    Public Shared Function Generarlibro(ByVal xml As String, ByVal libro As String, ByVal periodo As String, ByVal tipo As String) As String
        Dim retorno As String = ""
        Dim dtParamEmpresa As New Data.DataTable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTE As String = ""
        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            ' An empty parameter table throws before any service call. If the table has several
            ' rows, each pass overwrites the variables, so the values of the last row are the ones
            ' used.
            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTE = drDatos.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If

            ' The header is attached to the proxy through AuthHeaderValue below, before the
            ' service operation is invoked.
            Dim autorizacion As New wsDTE.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTE As New wsDTE.WebService
            wsDTE.Url = URLwsDTE
            Dim resultado As New wsDTE.Resultado
            wsDTE.AuthHeaderValue = autorizacion

            ' libro selects the operation. For "G" or any other value no call is made, and
            ' resultado stays the freshly constructed object.
            If libro = "C" Then
                resultado = wsDTE.generaLibroCompraTotal(periodo, tipo.Substring(0, 1).ToUpper, xml)
            ElseIf libro = "V" Then
                resultado = wsDTE.generaLibroVentaManualTotal(periodo, tipo.Substring(0, 1).ToUpper, xml)
            ElseIf libro = "G" Then
            End If

            ' On failure the service's Mensaje, not Observacion, becomes the exception text.
            If resultado.Codigo = "0" Then
                retorno = resultado.Observacion
            Else
                Throw New Exception(resultado.Mensaje.ToString)
            End If
        Catch ex As Exception
            ' Rewrapping keeps only the message text, so callers see the service or validation
            ' message but not the original exception type.
            Throw New Exception(ex.Message)
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Asks wsDTE to submit a book identified by id and returns Observacion when Codigo is "0". id
    ''' goes through CDbl, so a non-numeric id throws before the call and reaches the caller as a
    ''' plain Exception. Unlike Generarlibro, a failed result uses Observacion as the exception
    ''' text.
    ''' </summary>
    Public Shared Function ENVIARLIBRO(ByVal libro As String, ByVal periodo As String, ByVal tipo As String, ByVal id As String) As String
        Dim retorno As String = ""
        Dim dtParamEmpresa As New Data.DataTable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTE As String = ""
        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTE = drDatos.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTE.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave
            Dim wsDTE As New wsDTE.WebService
            wsDTE.Url = URLwsDTE
            Dim resultado As New wsDTE.Resultado
            wsDTE.AuthHeaderValue = autorizacion
            ' Timeout is in milliseconds, so 90000 gives the submission 90 seconds before the
            ' proxy abandons the request.
            wsDTE.Timeout = 90000
            resultado = wsDTE.enviaLibro(libro, periodo, tipo.Substring(0, 1).ToUpper, CDbl(id))

            If resultado.Codigo = "0" Then
                retorno = resultado.Observacion
            Else
                Throw New Exception(resultado.Observacion)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Stores the book state, and optionally the track id, on one fe_librocabeza row. trakid is
    ''' tested with Val, so "", "0" or text with no leading digits counts as zero and leaves trackid
    ''' untouched. "123abc" gives 123, which is non-zero, so the full string "123abc" is written as
    ''' trackid.
    ''' </summary>
    Public Shared Sub Actualiza_EstadoLibro(ByVal estado As String, ByVal trakid As String, ByVal idlbrcabeza As Long)
        Dim error_ As Boolean = False
        Try
            ' Opens the shared Conn. The Finally block closes it again even when building or
            ' running the command throws.
            Abre_Coneccion(False)
            Dim ConnAct As New SqlClient.SqlCommand()
            If Not Val(trakid) = 0 Then
                Dim newquery As String = ""
                newquery = "update fe_librocabeza set estadoSII = @estado, trackid = @trackid"
                ' Only when the new state equals element 1 of aEstadoLibrosDTE is fenvio stamped.
                ' getdate() takes the time from the database server's clock, not from the client.
                If estado = aEstadoLibrosDTE(1) Then
                    newquery = newquery & ",fenvio = getdate()"
                End If
                ' idlbrcabeza is a Long and is appended as text, while estado and trackid are
                ' passed as parameters.
                newquery = newquery & " where idlbrcabeza = " & idlbrcabeza

                ConnAct.CommandText = String.Format(newquery)
                ConnAct.Parameters.AddWithValue("@trackid", If(trakid, ""))
            Else
                ConnAct.CommandText = String.Format("update fe_librocabeza set estadoSII = @estado where idlbrcabeza = " & idlbrcabeza)
            End If
            ' Both branches use @estado, so it is added once after the If. A Nothing estado is
            ' stored as an empty string.
            ConnAct.Parameters.AddWithValue("@estado", If(estado, ""))

            ConnAct.Connection = Conn
            ConnAct.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures are shown in a message box and then rethrown, so callers can tell the
            ' update did not happen.
            MsgBox(ex.ToString)
            Throw
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Sets idmaster on one fe_librocabeza row, linking that book header to the given master id.
    ''' The id is written inside quotes as a text literal.
    ''' </summary>
    Public Shared Sub Actualiza_idmaestroLibro(ByVal idlbrcabeza As Long, ByVal idlbrmaestro As Long)
        Dim error_ As Boolean = False
        Try
            Abre_Coneccion(False)
            Dim ConnAct As New SqlClient.SqlCommand()
            ConnAct.CommandText = String.Format("update fe_librocabeza set idmaster ='" & idlbrmaestro.ToString & "' where idlbrcabeza = " & idlbrcabeza.ToString)
            ConnAct.Connection = Conn
            ConnAct.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' As in Actualiza_EstadoLibro, the error is shown in a message box and then rethrown,
            ' and the connection is still closed in Finally.
            Throw
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Uploads a CAF file for the given document type through wsDTECFG.ActualizaCAF. This method
    ''' reads the URLwsDTECFG column, not URLwsDTE. On success ("00") it shows a message box and
    ''' returns nothing, so it is meant for interactive use. Any other code raises the service's
    ''' Mensaje.
    ''' </summary>
    Public Shared Sub DTE_ActualizarCAFVIGENTE(ByVal tipo As String, ByVal caffile As String)
        Dim dtParamEmpresa As New Data.DataTable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""
        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTECFG.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTECFG As New wsDTECFG.PriririxDTECFG
            wsDTECFG.Url = URLwsDTECFG
            Dim resultado As New wsDTECFG.Resultado
            wsDTECFG.AuthHeaderValue = autorizacion

            ' caffile is passed through exactly as received, and the service interprets its
            ' content.
            resultado = wsDTECFG.ActualizaCAF(tipo, caffile)

            If resultado.Codigo = "00" Then
                MsgBox("Datos Actualizados Correctamente")
            Else
                Throw New Exception(resultado.Mensaje)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Changes the state and sub-state of a received document, identified by id, through wsDTECFG.
    ''' It uses the same "00" success code and confirmation message box as DTE_ActualizarCAFVIGENTE.
    ''' </summary>
    Public Shared Sub SubEstado_DTERECIBIDO(ByVal id As String, ByVal estado As String, ByVal subestado As String)
        Dim dtParamEmpresa As New Data.DataTable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""
        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTECFG.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTECFG As New wsDTECFG.PriririxDTECFG
            wsDTECFG.Url = URLwsDTECFG
            Dim resultado As New wsDTECFG.Resultado
            wsDTECFG.AuthHeaderValue = autorizacion

            ' VELTEVIK_Usuario is sent so the service records which user changed the reception
            ' sub-state.
            resultado = wsDTECFG.ActualizaSubEstadoDeRecepcion(id, estado, subestado, VELTEVIK_Usuario)

            If resultado.Codigo = "00" Then
                MsgBox("Datos Actualizados Correctamente")
            Else
                Throw New Exception(resultado.Mensaje)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the DataSet from BuscarConciliacionSII unchanged. The result has no Codigo to check,
    ''' so failures reach the caller only as exceptions raised by the proxy, rewrapped with their
    ''' message.
    ''' </summary>
    Public Shared Function DTE_DAOObtenerConcilia(ByVal ano As String, ByVal mes As String, ByVal tipo As Integer, ByVal folio As String, ByVal rut As String, ByVal estado As String) As DataSet
        Dim dtParamEmpresa As New Data.DataTable
        Dim rstDatos As New Data.DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""

        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTECFG.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTECFG As New wsDTECFG.PriririxDTECFG
            wsDTECFG.Url = URLwsDTECFG
            wsDTECFG.AuthHeaderValue = autorizacion

            ' tipo is an Integer here while the other filters are strings, and all of them are
            ' forwarded exactly as received.
            rstDatos = wsDTECFG.BuscarConciliacionSII(ano, mes, tipo, folio, rut, estado)

            Return rstDatos
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the first table of the documents emitted in the given year and month. If the service
    ''' returns a DataSet with no tables, Tables(0) throws, and the catch rewraps that error.
    ''' </summary>
    Public Shared Function DTE_ObtenerEmisiones(ByVal ano As Integer, ByVal mes As Integer) As Data.DataTable
        Dim errorDTE As String = ""
        Dim dtParamEmpresa As New Data.DataTable
        Dim dtRetorno As New Data.DataTable
        Dim dsRetorno As New Data.DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""
        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTECFG.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTECFG As New wsDTECFG.PriririxDTECFG
            wsDTECFG.Url = URLwsDTECFG
            wsDTECFG.AuthHeaderValue = autorizacion
            dsRetorno = wsDTECFG.BuscarDocumentosEmitidos(ano, mes)
            Return dsRetorno.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Downloads one emission file from wsDTECFG, writes it under VELTEVIK_RutaTemporales and returns
    ''' its path.
    ''' </summary>
    Public Shared Function ObtenerArchivosEmision(ByVal tipodte As String, ByVal folio As String, ByVal modo As String, ByVal tipoarchivo As String) As String
        Dim dtParamEmpresa As New Data.DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""
        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTECFG.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTECFG As New wsDTECFG.PriririxDTECFG
            wsDTECFG.Url = URLwsDTECFG
            Dim resultado As New wsDTECFG.Resultado
            wsDTECFG.AuthHeaderValue = autorizacion

            resultado = wsDTECFG.getArchivosProcesoEmision(tipodte, folio, modo, tipoarchivo)

            If resultado.Codigo = "00" Then
                ' The name is built as DTE + tipodte + F + folio + _ + tipoarchivo + _ + timestamp
                ' + ".xml". For example, tipodte "33", folio "1500" and tipoarchivo "PDF" give
                ' DTE33F1500_PDF_<stamp>.xml. The extension is always .xml whatever tipoarchivo
                ' says. The stamp runs from the two-digit year to hundredths of a second, so two
                ' downloads in the same hundredth would target the same path.
                Dim rutapdf = VELTEVIK_RutaTemporales & "\" & "DTE" & tipodte & "F" & folio & "_" & tipoarchivo & "_" & DateTime.Now.ToString("yyMMddHHmmssff") & ".xml"
                ' Observacion carries the file content Base64-encoded. Text that is not valid
                ' Base64 throws a FormatException before anything is written.
                Dim MyByte() As Byte = Convert.FromBase64String(resultado.Observacion)
                ' WriteAllBytes creates or overwrites the file. The folder in
                ' VELTEVIK_RutaTemporales must already exist.
                IO.File.WriteAllBytes(rutapdf, MyByte)
                GC.Collect()
                Return rutapdf
            Else
                Throw New Exception(resultado.Mensaje.ToString)
            End If


        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Merges wsDTE state text into a table of emitted documents. It adds six string columns to
    ''' dtaura and fills them from the first dtdte row with the same type and folio. dtaura is
    ''' changed in place and the same instance is returned. Calling it twice on one table fails,
    ''' because the columns already exist. Rows with no match keep DBNull in the new columns.
    ''' </summary>
    Public Shared Function uniremisiones(ByVal dtaura As DataTable, ByVal dtdte As DataTable) As DataTable
        dtaura.Columns.Add("Intercambio", Type.GetType("System.String"))
        dtaura.Columns.Add("Recepcion", Type.GetType("System.String"))
        dtaura.Columns.Add("Aprobacion", Type.GetType("System.String"))
        dtaura.Columns.Add("19983", Type.GetType("System.String"))
        dtaura.Columns.Add("idmaaster", Type.GetType("System.String"))
        dtaura.Columns.Add("evento", Type.GetType("System.String"))
        For Each item As DataRow In dtaura.Rows
            Dim TipoDTE = item.Item("TipoDTE").ToString
            Dim Folio = item.Item("Folio").ToString
            ' Values are placed in quotes in the filter expression. For example, TipoDTE 33 and
            ' Folio 1500 give "tipo_dte='33' and folio_dte='1500'", so both dtdte columns are
            ' compared as text.
            Dim fila() As DataRow = dtdte.Select("tipo_dte='" & TipoDTE & "' and folio_dte='" & Folio & "'")
            If fila.Length > 0 Then
                ' Only fila(0) is used, so if dtdte holds duplicate type/folio rows, the first one
                ' in Select order wins.
                item.Item("Intercambio") = fila(0)("glosaintercambio").ToString
                item.Item("Recepcion") = fila(0)("glosaRecepcion").ToString
                item.Item("Aprobacion") = fila(0)("glosaaprobacion").ToString
                item.Item("19983") = fila(0)("glosa19983").ToString
                item.Item("idmaaster") = fila(0)("id").ToString
                item.Item("evento") = fila(0)("evento").ToString
            End If
        Next
        Return dtaura
    End Function

    ''' <summary>
    ''' Registers an acceptance or claim action (accion) for a document of the given issuer rut,
    ''' type and number through wsDTE. It returns Observacion when Codigo is "0" and raises
    ''' Observacion otherwise. tipo and num go through CType to Integer, so non-numeric or
    ''' out-of-range text throws before any request.
    ''' </summary>
    Public Shared Function DTE_ACEPTACIONRECLAMODTE(ByVal rut As String, ByVal tipo As String, ByVal num As String, ByVal accion As String) As String
        Dim dtParamEmpresa As New Data.DataTable
        Dim rstDatos As New Data.DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""

        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    ' The URLwsDTE column is read because the call goes to wsDTE.WebService. The
                    ' local name URLwsDTECFG is reused from the wsDTECFG methods but holds the
                    ' wsDTE address here.
                    URLwsDTECFG = drDatos.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTE.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTE As New wsDTE.WebService
            Dim resultado As New wsDTE.Resultado
            wsDTE.Timeout = 90000
            wsDTE.Url = URLwsDTECFG
            wsDTE.AuthHeaderValue = autorizacion

            resultado = wsDTE.REGISTROACEPTACIONRECLAMODTE(rut, CType(tipo, Integer), CType(num, Integer), accion)

            If resultado.Codigo = "0" Then
                Return resultado.Observacion
            Else
                Throw New Exception(resultado.Observacion)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fetches the reception dates for one document and returns them in a Hashtable under the fixed
    ''' keys FECHADIA, FECHAMAXACUSE and FECHARECIBESII. Callers must use these exact keys. tipo and
    ''' num are converted to Integer as in DTE_ACEPTACIONRECLAMODTE.
    ''' </summary>
    Public Shared Function DTE_OBTENERFECHAS(ByVal rut As String, ByVal tipo As String, ByVal num As String) As Hashtable
        Dim dtParamEmpresa As New Data.DataTable
        Dim rstDatos As New Data.DataSet
        Dim retfechas As New Hashtable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""

        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTE.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTE As New wsDTE.WebService

            Dim resultado As New wsDTE.FechasSII
            wsDTE.Timeout = 90000
            wsDTE.Url = URLwsDTECFG
            wsDTE.AuthHeaderValue = autorizacion

            ' This call returns a FechasSII object rather than a Resultado, but it uses the same
            ' "0" success code and Observacion error text.
            resultado = wsDTE.OBTENERFECHARECEPCIONENSII(rut, CType(tipo, Integer), CType(num, Integer))
            If resultado.Codigo = "0" Then
                retfechas.Add("FECHADIA", resultado.FechadelDia)
                retfechas.Add("FECHAMAXACUSE", resultado.FechaMaxAcuse)
                retfechas.Add("FECHARECIBESII", resultado.FechaRecepcionSII)
                Return retfechas
            Else
                Throw New Exception(resultado.Observacion)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Fetches a document's history from wsDTE as XML carried in Observacion and loads it into a
    ''' DataSet. A "0" code with an empty Observacion counts as failure, so the exception message is
    ''' empty in that case.
    ''' </summary>
    Public Shared Function DTE_OBTENERhistorial(ByVal rut As String, ByVal tipo As String, ByVal num As String) As DataSet
        Dim dtParamEmpresa As New Data.DataTable
        Dim rstDatos As New Data.DataSet

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""

        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTE.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTE As New wsDTE.WebService
            Dim resultado As New wsDTE.Resultado
            wsDTE.Timeout = 90000
            wsDTE.Url = URLwsDTECFG
            wsDTE.AuthHeaderValue = autorizacion

            resultado = wsDTE.OBTENERHISTORIALDTESII(rut, CType(tipo, Integer), CType(num, Integer))

            If resultado.Codigo = "0" And Not resultado.Observacion = "" Then
                Dim rawString = resultado.Observacion
                Dim sr As New System.IO.StringReader(rawString)
                ' ReadXml infers tables and columns from the XML, so the table layout depends on
                ' what the service returns.
                Dim xr As XmlTextReader = New XmlTextReader(New StringReader(rawString))
                ' Clearing XmlResolver stops the reader from resolving external entities or DTD
                ' references in the XML the service supplies.
                xr.XmlResolver = Nothing
                rstDatos.ReadXml(xr)
                Return rstDatos
            Else
                Throw New Exception(resultado.Observacion)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Imports the purchase/sales register for a period through wsDTECFG and returns its first
    ''' table.
    ''' </summary>
    Public Shared Function DTE_ObtenerRegistroCV(ByVal ano As String, ByVal mes As String, ByVal tipo As String) As Data.DataTable
        Dim dtParamEmpresa As New Data.DataTable
        Dim rstDatos As New Data.DataSet
        ' The period is the trimmed year followed by a two-digit month. mes "3" becomes "003", and
        ' Right keeps "03". mes "12" keeps "12". A longer value such as "123" is cut to "23".
        Dim periodo As String = ano.Trim + Right("00" + mes.Trim, 2)
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim URLwsDTECFG As String = ""

        Try
            dtParamEmpresa = TORVEREX_ObtenerParametrosEmpresa()

            If Not dtParamEmpresa Is Nothing And dtParamEmpresa.Rows.Count > 0 Then
                For Each drDatos As DataRow In dtParamEmpresa.Rows
                    cliente = drDatos.Item("cliente").ToString
                    empresa = drDatos.Item("empresa").ToString
                    usuario = drDatos.Item("usuario").ToString
                    clave = drDatos.Item("clave").ToString
                    URLwsDTECFG = drDatos.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If

            Dim autorizacion As New wsDTECFG.AuthHeader
            autorizacion.Cliente = cliente
            autorizacion.Empresa = empresa
            autorizacion.Username = usuario
            autorizacion.Password = clave

            Dim wsDTECFG As New wsDTECFG.PriririxDTECFG
            wsDTECFG.Url = URLwsDTECFG
            wsDTECFG.AuthHeaderValue = autorizacion

            ' tipo is passed as received, and the period string is the only value derived here.
            rstDatos = wsDTECFG.ImportarRegistroCV(tipo, periodo)

            ' As in DTE_ObtenerEmisiones, a DataSet with no tables makes Tables(0) throw, and the
            ' catch rewraps that error.
            Return rstDatos.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function


#End Region

End Class
