Option Compare Text

Imports Constructor.ModuloConstructor
Imports System.Data
Imports System.Data.SqlClient
Imports Newtonsoft

Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

#Region "Exportar a Contabilidad"

    ''' <summary>
    ''' Checks run in this order and each failure shows a message and exits, so nothing is written
    ''' to the ledger unless every check passes.
    ''' </summary>
    Private Sub EXPORTA_CONTABILIDAD()
        ' Document type "31" is never sent to accounting; the sub returns silently.
        If ComboTipoDoc.SelectedValue = "31" Then
            Exit Sub
        End If
        Dim vid As Long, vIdNuevoLibroCabeza As Long
        Dim vtipodoc As String = ""
        Dim xTipoDoc As New TipoDoc
        Dim dt_docs As New DataTable

        ' Peru, Mexico and Guatemala match the document by the combo's text and use ZTipoDoc;
        ' other countries match by the selected value and use ZNombreDoc. The same vtipodoc then
        ' drives both the duplicate check and the transfer.
        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Or VELTEVIK_Pais.ToUpper.ToString = "MEXICO" Or VELTEVIK_Pais.ToUpper.ToString = "GUATEMALA" Then
            VELTEVIK_FORMULARIO = "CONTA"
            dt_docs = ParamObtenerDocumentosDTEPE(VELTEVIK_IdLibroCabeza, "DTE")
            SetATipoDoc(dt_docs, ComboTipoDoc.Text, xTipoDoc)
            vtipodoc = xTipoDoc.ZTipoDoc
        Else
            VELTEVIK_FORMULARIO = "FACT"
            dt_docs = ParamObtenerDocumentosDTE()
            SetATipoDoc(dt_docs, ComboTipoDoc.SelectedValue.ToString, xTipoDoc)
            vtipodoc = xTipoDoc.ZNombreDoc
        End If

        ' An empty period status means the period does not exist.
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No existe. No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim Fechahoy As Date
        Dim FechaDoc As Date
        ' Both dates are cut to the first of their month, so only month and year are compared. A
        ' document dated later in the current month passes, while any day of the next month is
        ' rejected.
        Fechahoy = DateTime.Parse("01" & "-" & Str(Month(VELTEVIK_Fecha)) & "-" & Str(Year(VELTEVIK_Fecha)))
        FechaDoc = DateTime.Parse("01" & "-" & Str(Month(DTPFechaDoc.Value)) & "-" & Str(Year(DTPFechaDoc.Value)))
        If Fechahoy < FechaDoc Then
            MsgBox("Fecha de Emision es mayor al período Actual.  No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim vmje As String
        vmje = Chequea_Cuentas(VELTEVIK_IdLibroCabeza)
        If vmje <> "" Then
            MsgBox(vmje)
            Exit Sub
        End If

        ' The closed-period check runs only after the account check has passed.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede enviar a contabilidad.")
            Exit Sub
        End If

        ' A non-zero id means this RUT, type and number are already recorded in the document
        ' date's year. The existing entry must be deleted before exporting again.
        vid = Chequea_NroDoc(TxtRut.Text, vtipodoc, TxtNroDoc.Text)
        If vid <> 0 Then
            MsgBox("Documento No se puede exportar a Contabilidad porque ya existe. Debe eliminar para exportar automaticamente.")
            Exit Sub
        End If

        If vmje <> "" Then
            vIdNuevoLibroCabeza = Trasladar_Documento(vtipodoc, VELTEVIK_IdLibroCabeza, "Pendiente")
        Else
            vIdNuevoLibroCabeza = Trasladar_Documento(vtipodoc, VELTEVIK_IdLibroCabeza, "Centralizado")
        End If
        ' The new ledger id is shown even when it is 0.
        TxtIdLibroCabeza.Text = vIdNuevoLibroCabeza

        ' Centralization runs only when the transfer returned a real id.
        If vIdNuevoLibroCabeza <> 0 And vmje = "" Then
            Centralizar_Documento(vIdNuevoLibroCabeza, vtipodoc, TxtNroDoc.Text)
        End If

        MsgBox("Proceso Terminado.")

    End Sub

    ''' <summary>
    ''' Returns "" only when the detail accounts report nothing and the yearly parameters exist for
    ''' the year of VELTEVIK_Fecha.
    ''' </summary>
    Private Function Chequea_Cuentas(ByVal vidDTEcabeza As Long) As String
        Dim myCommand As SqlCommand
        Dim myreader As SqlDataReader

        Dim vmensajedev As String = ""

        Abre_Coneccion(False)
        myCommand = New SqlCommand
        myCommand.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_ChequeaCuentas " & vidDTEcabeza)
        myCommand.Connection = Conn

        myreader = myCommand.ExecuteReader()
        If myreader.Read Then
            vmensajedev = IIf(DBNull.Value.Equals(myreader("Respuesta")), "", myreader("Respuesta"))
        End If
        myreader.Close()

        myCommand = New SqlCommand
        myCommand.CommandText = "exec TORVEREX_contparametros_ChequeaCuentas @Cliente,@Empresa," & Year(VELTEVIK_Fecha)
        myCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        myCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        myCommand.Connection = Conn
        myreader = myCommand.ExecuteReader()
        ' Any returned row means the yearly account parameters are undefined.
        If myreader.Read Then
            vmensajedev = vmensajedev & " Cuentas en Contabilidad->Parametros anuales sin definir."
        End If
        myreader.Close()

        Cierra_Coneccion()

        Return vmensajedev
    End Function

    ''' <summary>
    ''' Returns 0 when no row is found or the id is null.
    ''' </summary>
    Private Function Chequea_NroDoc(ByVal vrut As String, ByVal vtipodoc As String, ByVal vnrodoc As String) As Long
        Dim id As Long
        Dim myCommand As SqlCommand
        Dim myreader As SqlDataReader

        Abre_Coneccion(False)
        myCommand = New SqlCommand
        myCommand.CommandText = "exec TORVEREX_contlibrocabeza_chequeadocumento @Cliente,@Empresa,@Rut,@TipoDoc,@NroDoc," & Year(DTPFechaDoc.Value)
        myCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        myCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        myCommand.Parameters.AddWithValue("@Rut", vrut)
        myCommand.Parameters.AddWithValue("@TipoDoc", vtipodoc)
        myCommand.Parameters.AddWithValue("@NroDoc", vnrodoc)
        myCommand.Connection = Conn
        myreader = myCommand.ExecuteReader()
        If myreader.Read Then
            id = IIf(DBNull.Value.Equals(myreader("IdLibroCabeza")), 0, myreader("IdLibroCabeza"))
        Else
            id = 0
        End If
        myreader.Close()
        Cierra_Coneccion()

        Return id
    End Function

    ''' <summary>
    ''' Uses only the first reference row and looks up the referenced document's ledger id. Returns
    ''' 0 when there is no reference, the folio is not numeric, no match is found, or an error
    ''' occurs.
    ''' </summary>
    Private Function Busca_Ref_Cont(ByVal vIdDTECabeza As Long) As Long
        Dim myreader As SqlDataReader
        Dim myCommand As SqlCommand
        Dim tpodoc As String
        Dim folio As String
        Dim vid As Long

        Abre_Coneccion(False)
        Try
            myCommand = New SqlCommand
            myCommand.CommandText = String.Format("Select TpoDocRef,FolioRef from FE_DocReferencia where IdDTECabeza=" & vIdDTECabeza)
            myCommand.Connection = Conn
            myreader = myCommand.ExecuteReader()
            If myreader.Read Then
                tpodoc = IIf(DBNull.Value.Equals(myreader("TpoDocRef")), 0, myreader("TpoDocRef"))
                folio = IIf(DBNull.Value.Equals(myreader("FolioRef")), 0, myreader("FolioRef"))
            Else
                tpodoc = ""
                folio = ""
            End If
            myreader.Close()

            If tpodoc <> "" And folio <> "" And IsNumeric(folio) Then

                myCommand.CommandText = "Select IdLibroCabeza from FE_DocCabeza where Cliente=@Cliente and Empresa=@Empresa and TipoDTE=@TipoDTE and Folio=@Folio"
                myCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                myCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                myCommand.Parameters.AddWithValue("@TipoDTE", tpodoc)
                myCommand.Parameters.AddWithValue("@Folio", folio)
                myCommand.Connection = Conn
                myreader = myCommand.ExecuteReader()
                If myreader.Read Then
                    vid = IIf(DBNull.Value.Equals(myreader("IdLibroCabeza")), 0, myreader("IdLibroCabeza"))
                Else
                    vid = 0
                End If
                myreader.Close()
            Else
                vid = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Cierra_Coneccion()
        Return vid
    End Function

#End Region


End Class
