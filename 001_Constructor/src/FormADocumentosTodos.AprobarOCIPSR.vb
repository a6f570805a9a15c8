' Approves the document in the selected row of the DGVBuscar grid and opens edit dialogs for other
' record kinds. Each edit routine copies the current row's key into shared globals
' (VELTEVIK_AccionActual, VELTEVIK_LlaveActual, VELTEVIK_LlaveActual2, KeyBuscar) before showing a
' modal form, so they are set when that form opens. Each approval routine follows the same order:
' find the current user among the four approver columns, stamp today's date in that row, send all
' four user/date pairs to the stored procedure TORVEREX_mestadosaprob_Aprobar, refresh the grid,
' then update the header status and email the approvers. BUSCA_OBRA finds the Obra for a partida
' by way of its budget. Option Compare Text makes every string comparison here case-insensitive,
' including the user and "FP" checks.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormADocumentosTodos
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Opens FormEContDoc2 with the row's IdLibroCabeza as the key and its TipoLibro as the second
  ''' key.
  ''' </summary>
  Private Sub Editar_LibCont()
    Dim fE As New FormEContDoc2
    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    ' A current cell that is not selected ends the method silently, as a missing cell does.
    If DGVBuscar.CurrentCell.Selected = True Then
      VELTEVIK_AccionActual = "Editar"
      VELTEVIK_LlaveActual = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
      ' KeyBuscar gets the same IdLibroCabeza value as VELTEVIK_LlaveActual.
      KeyBuscar = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
      VELTEVIK_LlaveActual2 = DGVBuscar.Item("TipoLibro", DGVBuscar.CurrentCell.RowIndex).Value
      ' ShowDialog blocks until the dialog closes; this method does not refresh the grid
      ' afterwards.
      fE.ShowDialog()
    End If
  End Sub

  ''' <summary>
  ''' Same pattern as Editar_LibCont, keyed by IdMaq, opening FormEMaqAdmin.
  ''' </summary>
  Private Sub Editar_LiqMaq()
    Dim fE As New FormEMaqAdmin
    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    If DGVBuscar.CurrentCell.Selected = True Then
      VELTEVIK_AccionActual = "Editar"
      VELTEVIK_LlaveActual = DGVBuscar.Item("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
      ' Clearing the second key stops a TipoLibro left by an earlier Editar_LibCont call from
      ' reaching this dialog.
      VELTEVIK_LlaveActual2 = ""
      KeyBuscar = DGVBuscar.Item("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
      fE.ShowDialog()
    End If
  End Sub

  ''' <summary>
  ''' Keyed by IdEpAdmin; it differs from Editar_AdelantosEP only in the dialog it opens.
  ''' </summary>
  Private Sub Editar_Retenciones()
    Dim fE As New FormEEPRetencion
    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    If DGVBuscar.CurrentCell.Selected = True Then
      VELTEVIK_AccionActual = "Editar"
      VELTEVIK_LlaveActual = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
      VELTEVIK_LlaveActual2 = ""
      KeyBuscar = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
      fE.ShowDialog()
    End If
  End Sub

  ''' <summary>
  ''' Keyed by IdEpAdmin like Editar_Retenciones, but opens FormEEPAdelanto.
  ''' </summary>
  Private Sub Editar_AdelantosEP()
    Dim fE As New FormEEPAdelanto
    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    If DGVBuscar.CurrentCell.Selected = True Then
      VELTEVIK_AccionActual = "Editar"
      VELTEVIK_LlaveActual = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
      VELTEVIK_LlaveActual2 = ""
      KeyBuscar = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
      fE.ShowDialog()
    End If
  End Sub

  ''' <summary>
  ''' Approves a purchase order row. The database is written only if the current user is one of the
  ''' row's four approvers. Status, email and portal steps run only after the procedure call
  ''' succeeds.
  ''' </summary>
  Private Sub Aprobar_OC()
    Dim VIdOCCabeza As Long
    Dim NroOcObra As String
    Dim Obra As String
    Dim VTipoDoc As String
    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    If DGVBuscar.CurrentCell.Selected = True Then
      ' Under Option Compare Text, "fp" also matches. The FP label "O.Compra Fuera Ppto" is 19
      ' characters, which fits the 20-character @tipodoc parameter.
      If DGVBuscar.Item("ModoOC", DGVBuscar.CurrentCell.RowIndex).Value = "FP" Then
        VTipoDoc = "O.Compra Fuera Ppto"
      Else
        VTipoDoc = "O.Compra"
      End If
      ' Slots are checked in order and the first match wins. If the user is in Usuario2 and
      ' Usuario4, only Fecha2 is stamped. The short-date string is written into the grid cell, and
      ' that cell later feeds @fechaN.
      If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      Else
        ' No approver slot matches, so nothing is sent to the database and no date is stamped.
        MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
        Exit Sub
      End If
      ' Key, order number and Obra go into locals before the grid refresh inside the Try, so later
      ' steps use them whatever Buscar_OC does to the grid.
      VIdOCCabeza = DGVBuscar.Item("IdOCabeza", DGVBuscar.CurrentCell.RowIndex).Value
      NroOcObra = DGVBuscar.Item("NroOCObra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
      Obra = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
      Try
        ' Opens the shared Conn that the command below uses.
        Abre_Coneccion(False)
        Dim comm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
        comm.CommandType = CommandType.StoredProcedure
        ' CommandTimeout is in seconds, so 5000 allows well over an hour.
        comm.CommandTimeout = 5000
        ' For VarChar parameters, SqlClient sends at most Size characters, so longer values are
        ' cut to that length.
        Dim pcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        pcliente.Value = VELTEVIK_Cliente
        comm.Parameters.Add(pcliente)
        Dim pempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        pempresa.Value = VELTEVIK_Empresa
        comm.Parameters.Add(pempresa)
        Dim ptipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        ptipodoc.Value = VTipoDoc
        comm.Parameters.Add(ptipodoc)
        Dim pNroDoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
        ' Re-reads IdOCabeza from the grid; the value is the same as VIdOCCabeza.
        pNroDoc.Value = DGVBuscar.Item("IdOCabeza", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pNroDoc)
        ' All four users and dates are sent, not just the stamped one, so the procedure receives
        ' the row's full approval state, including earlier approvers' dates.
        Dim pUsuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
        pUsuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario1)
        Dim pUsuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
        pUsuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario2)
        Dim pUsuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
        pUsuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario3)
        Dim pUsuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
        pUsuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario4)
        Dim pFecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
        pFecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha1)
        Dim pFecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
        pFecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha2)
        Dim pFecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
        pFecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha3)
        Dim pFecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
        pFecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha4)
        ' Runs the procedure; the returned reader is not read.
        comm.ExecuteReader()
        ' The connection is closed before Buscar_OC runs.
        Cierra_Coneccion()
        'Ahora ver cambios de estado de Formularios
        Buscar_OC()
      Catch ex As Exception
        ' On any error the full exception text is shown and the method stops, so the status
        ' update, email and portal steps are skipped. The date stamped in the grid cell stays in
        ' memory.
        MsgBox(ex.ToString)
        Exit Sub
      End Try

      ' Actualiza Estado de transacción 
      Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, Obra, "O.Compra", VIdOCCabeza, aEstadoAprobado(2), VTipoDoc, NroOcObra)
      ' The status call above passes both the fixed kind "O.Compra" and VTipoDoc. This email uses
      ' "O.Compra" for both arguments, whatever the FP mode.
      Envia_Email_Aprobadores(Obra, "O.Compra", "O.Compra", NroOcObra, VIdOCCabeza)

      ' Portal de Proveedores
      GRABAR_PORTALPROVEEDORES_OC(CStr(VIdOCCabeza))

    End If
  End Sub

  ''' <summary>
  ''' Two lookups on the shared connection. The first gets idppto from obrapresuppar by idpar. The
  ''' second finds the Obra in mobras for the current client and company whose idPpto or
  ''' idpptoTrabajo equals it. Example: idpar 57 gives idppto 12, then the Obra row with idPpto=12
  ''' or idpptoTrabajo=12. Only the first row of each query is read.
  ''' </summary>
  Private Function BUSCA_OBRA(ByVal vidpar As Long) As String
    Dim VTempIdPpto As Long
    Dim VTempObra As String
    Dim miComando As SqlCommand
    Abre_Coneccion(False)
    miComando = New SqlCommand
    ' String.Format has no placeholders here, so the concatenated text passes through unchanged.
    miComando.CommandText = String.Format("select idppto from obrapresuppar where idpar=" & vidpar)
    miComando.Connection = Conn
    Dim DR1 As SqlDataReader
    DR1 = miComando.ExecuteReader()
    If DR1.Read Then
      ' A missing or NULL idppto becomes 0, and the second query then searches for budget 0.
      VTempIdPpto = IIf(DBNull.Value.Equals(DR1("idppto")), 0, DR1("idppto"))
    Else
      VTempIdPpto = 0
    End If
    ' The reader must be closed before the next ExecuteReader on the same connection, because a
    ' SqlConnection without MARS allows one open reader at a time.
    DR1.Close()
    miComando = New SqlCommand
    miComando.CommandText = "select Obra from mobras where Cliente=@cliente and Empresa=@empresa and (idPpto=@idppto or idpptoTrabajo=@idppto)"
    miComando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
    miComando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
    miComando.Parameters.AddWithValue("@idppto", VTempIdPpto)
    miComando.Connection = Conn
    DR1 = miComando.ExecuteReader()
    If DR1.Read Then
      ' A NULL Obra or no matching row yields an empty string, not Nothing.
      VTempObra = IIf(DBNull.Value.Equals(DR1("Obra")), "", DR1("Obra"))
    Else
      VTempObra = ""
    End If
    DR1.Close()
    ' Closes the connection before returning; Aprobar_iP opens it again for its own call.
    Cierra_Coneccion()
    Return VTempObra
  End Function

  ''' <summary>
  ''' Approves a partida start row. It uses the same approver-slot and procedure sequence as
  ''' Aprobar_OC, with the fixed type "Inic.Partida", the key IdPar and no FP variant.
  ''' </summary>
  Private Sub Aprobar_iP()
    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    If DGVBuscar.CurrentCell.Selected = True Then
      If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      Else
        ' No approver slot matches, so the method stops before BUSCA_OBRA or any database write.
        MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
        Exit Sub
      End If
      Dim VIdparCabeza As Long = DGVBuscar.Item("IdPar", DGVBuscar.CurrentCell.RowIndex).Value
      Dim VPartidaCabeza As String = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value.ToString
      ' BUSCA_OBRA runs outside the Try below, so a database error during this lookup is not
      ' caught by this method's handler.
      Dim VTrab As String = BUSCA_OBRA(VIdparCabeza)
      Try
        Abre_Coneccion(False)
        Dim comm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
        comm.CommandType = CommandType.StoredProcedure
        comm.CommandTimeout = 5000
        Dim pcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        pcliente.Value = VELTEVIK_Cliente
        comm.Parameters.Add(pcliente)
        Dim pempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        pempresa.Value = VELTEVIK_Empresa
        comm.Parameters.Add(pempresa)
        Dim ptipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        ' "Inic.Partida" is fixed here; partida rows have no out-of-budget variant.
        ptipodoc.Value = "Inic.Partida"
        comm.Parameters.Add(ptipodoc)
        Dim pNroDoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
        pNroDoc.Value = DGVBuscar.Item("IdPar", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pNroDoc)
        Dim pUsuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
        pUsuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario1)
        Dim pUsuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
        pUsuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario2)
        Dim pUsuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
        pUsuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario3)
        Dim pUsuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
        pUsuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario4)
        Dim pFecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
        pFecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha1)
        Dim pFecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
        pFecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha2)
        Dim pFecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
        pFecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha3)
        Dim pFecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
        pFecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha4)
        ' Runs the procedure; its reader is not read.
        comm.ExecuteReader()
        Cierra_Coneccion()

        ' Llenar_IP is called after the connection is closed, and still inside the Try, so its
        ' errors also skip the status and email steps.
        Llenar_IP()

      Catch ex As Exception
        ' On failure the status update and email below do not run.
        MsgBox(ex.ToString)
        Exit Sub
      End Try

      ' Actualiza Estado de transacción 
      Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "Inic.Partida", VIdparCabeza, aEstadoAprobado(2), "Inic.Partida", VPartidaCabeza)
      ' The email goes to the Obra found through the budget, while the status call above uses
      ' VELTEVIK_Obra.
      Envia_Email_Aprobadores(VTrab, "Inic.Partida", "Inic.Partida", VPartidaCabeza, VIdparCabeza)

    End If
  End Sub

  ''' <summary>
  ''' Approves a resource request row with the same sequence as Aprobar_OC, keyed by IdSCabeza. It
  ''' has no portal step.
  ''' </summary>
  Private Sub Aprobar_SR()
    Dim VIdSRCabeza As Long
    Dim NroSrObra As String
    Dim Obra As String
    Dim VTipoDoc As String

    If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
    If DGVBuscar.CurrentCell.Selected = True Then
      ' The FP label "S.Recurso Fuera Ppto" is exactly 20 characters, the full size of @tipodoc; a
      ' longer label would be cut to 20.
      If DGVBuscar.Item("ModoSR", DGVBuscar.CurrentCell.RowIndex).Value = "FP" Then
        VTipoDoc = "S.Recurso Fuera Ppto"
      Else
        VTipoDoc = "S.Recursos"
      End If
      ' The first matching approver slot is stamped; later slots are not checked once one matches.
      If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      ElseIf DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
        DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), DateFormat.ShortDate)
      Else
        ' No approver slot matches, so nothing is written.
        MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
        Exit Sub
      End If
      ' Locals are captured before llenar_sr runs, so the status and email steps use this row's
      ' values.
      VIdSRCabeza = DGVBuscar.Item("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value
      NroSrObra = DGVBuscar.Item("NroSRObra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
      Obra = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
      Try
        Abre_Coneccion(False)
        Dim comm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
        comm.CommandType = CommandType.StoredProcedure
        ' Timeout in seconds, as in the other approval calls.
        comm.CommandTimeout = 5000
        Dim pcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        pcliente.Value = VELTEVIK_Cliente
        comm.Parameters.Add(pcliente)
        Dim pempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        pempresa.Value = VELTEVIK_Empresa
        comm.Parameters.Add(pempresa)
        Dim ptipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        ptipodoc.Value = VTipoDoc
        comm.Parameters.Add(ptipodoc)
        Dim pNroDoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
        ' Re-reads IdSCabeza; the value is the same as VIdSRCabeza.
        pNroDoc.Value = DGVBuscar.Item("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pNroDoc)
        Dim pUsuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
        pUsuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario1)
        Dim pUsuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
        pUsuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario2)
        Dim pUsuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
        pUsuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario3)
        Dim pUsuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
        pUsuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pUsuario4)
        Dim pFecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
        pFecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha1)
        Dim pFecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
        pFecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha2)
        Dim pFecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
        pFecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha3)
        Dim pFecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
        pFecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
        comm.Parameters.Add(pFecha4)
        ' Runs the procedure; its reader is not read.
        comm.ExecuteReader()
        Cierra_Coneccion()
        'Ahora ver cambios de estado de Formularios
        llenar_sr()
      Catch ex As Exception
        ' Errors skip the status update and email.
        MsgBox(ex.ToString)
        Exit Sub
      End Try
      ' Actualiza Estado de transacción 
      Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, Obra, "S.Recursos", VIdSRCabeza, aEstadoAprobado(2), VTipoDoc, NroSrObra)
      ' The kind passed is fixed "S.Recursos" even for FP rows; only the status call above also
      ' receives VTipoDoc.
      Envia_Email_Aprobadores(Obra, "S.Recursos", "S.Recursos", NroSrObra, VIdSRCabeza)
    End If
  End Sub

End Class
