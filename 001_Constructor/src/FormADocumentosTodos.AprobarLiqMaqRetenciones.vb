' Records the current user's approval on the row selected in DGVBuscar for three document kinds,
' each handled by its own method with the same sequence. Each method finds which of the four
' approver slots holds the user, stamps that slot's date cell in the grid, and sends the row's
' four users and four dates to the TORVEREX_mestadosaprob_Aprobar stored procedure, with the kind
' as @tipodoc. After a successful save it reloads the grid for that kind, calls
' Cambia_Estado_CabezaForm1 with aEstadoAprobado(2), and emails the approvers. The methods share
' the grid's current row, the VELTEVIK_ session values and the Conn connection used between
' Abre_Coneccion and Cierra_Coneccion. Option Compare Text makes the user-name matches
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Approves the selected machinery settlement for the current user's approver slot. It saves
    ''' all four users and dates through TORVEREX_mestadosaprob_Aprobar, reloads the list, updates the
    ''' document status and emails the approvers.
    ''' </summary>
    Private Sub Aprobar_LiqMaq()

        ' Nothing happens unless there is a current cell and it is selected, and no message is
        ' shown when either check fails; that cell's row is the document acted on throughout.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                ' The ElseIf chain stops at the first slot naming the user, so a user listed in
                ' two slots gets only one date. Example: Usuario1 = "A", Usuario2 = "b", current
                ' user "B": slot 1 fails, slot 2 matches under text comparison, Fecha2 gets
                ' today's short date, and the other three dates go to the database unchanged.
                If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    ' The date is written into the grid cell rather than a local because the
                    ' parameters below read all four dates back from the row.
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    ' Reached when the user holds none of the four slots. The method stops before
                    ' any database call, so no date is saved and neither the status nor the email
                    ' is touched.
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")

                    Exit Sub
                End If

                Dim nrodoc As Long = DGVBuscar.Item("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                ' Id is kept as text. It goes to the BigInt @nrodoc parameter, is converted with
                ' CLng for the status and email calls, and appears as-is in the email text.
                Dim Id As String = DGVBuscar.Item("idMliq", DGVBuscar.CurrentCell.RowIndex).Value

                Dim Obra As String = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                ' Obra and nrocont are read here, while the row is still current, because the
                ' calls after the reload below use them.
                Dim nrocont As Long = DGVBuscar.Item("nrocontrato", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                Try
                    Abre_Coneccion(False)

                    ' One stored procedure serves all three document kinds; only @tipodoc and the
                    ' document number differ between the methods.
                    Dim cmd As New SqlClient.SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' CommandTimeout is in seconds, so 5000 allows about 83 minutes before the
                    ' call is abandoned.
                    cmd.CommandTimeout = 5000

                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(prmCliente)

                    Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmempresa.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(prmempresa)

                    Dim prmtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' @tipodoc is VarChar(20). "Liquidacion Maq" is 15 characters and the longest
                    ' kind in this file, "Adelantos Est Pago", is 18, so none is cut.
                    prmtipodoc.Value = "Liquidacion Maq"
                    cmd.Parameters.Add(prmtipodoc)

                    Dim prmnrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    prmnrodoc.Value = Id
                    cmd.Parameters.Add(prmnrodoc)

                    ' All four user slots and all four dates are sent, not just the one stamped
                    ' above, so the procedure receives the row's complete approval state.
                    Dim prmusuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    prmusuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario1)

                    Dim prmusuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    prmusuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario2)

                    Dim prmusuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    prmusuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario3)

                    Dim prmusuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    prmusuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario4)

                    ' Dates travel as VarChar(10) text in the current culture's short-date format,
                    ' the same string placed in the grid above.
                    Dim prmfecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    prmfecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha1)

                    Dim prmfecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    prmfecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha2)

                    Dim prmfecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    prmfecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha3)

                    Dim prmfecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    prmfecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha4)

                    ' The procedure is run for its effect; no result is taken from it.
                    cmd.ExecuteReader()

                    Cierra_Coneccion()

                    ' Reloading the settlement list refreshes the grid with the saved state; the
                    ' values needed afterwards are already held in locals.
                    Buscar_liqMaquinaria()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    ' Leaving on any error skips the status change and the email, so both follow
                    ' only a successful save and reload.
                    Exit Sub
                End Try

                ' Id is passed twice: converted to Long as the document number, and as text in the
                ' last argument, where the other two methods pass the contract number.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, Obra, "Liquidacion Maq", CLng(Id), aEstadoAprobado(2), "Liquidacion Maq", Id)

                ' Unlike the other two methods, this one calls Envia_Email_Aprobadores1 with a
                ' ready-made reminder naming the settlement, contract, site and company.
                Envia_Email_Aprobadores1(Obra, "Liquidacion Maq", CLng(Id), "Recuerde aprobar Liquidación de maquinaria N°" & Id & " del contrato N°" & nrocont & " de la obra " & Obra & ", empresa " & VELTEVIK_Empresa)

            End If
        End If

    End Sub

    Private Sub Aprobar_Retenciones()
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")

                    Exit Sub
                End If

                ' Id becomes a Long by way of the cell's text, while NroContrato is converted
                ' straight from the cell value. Both conversions happen before the Try, so its
                ' Catch does not cover them.
                Dim Id As Long = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim nrocont As Long = DGVBuscar.Item("NroContrato", DGVBuscar.CurrentCell.RowIndex).Value

                Dim Obra As String = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                Try
                    Abre_Coneccion(False)

                    ' The parameter set below is identical to Aprobar_LiqMaq's except for the kind
                    ' text and the numeric Id.
                    Dim cmd As New SqlClient.SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 5000

                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(prmCliente)

                    Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmempresa.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(prmempresa)

                    Dim prmtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    prmtipodoc.Value = "Retenciones"
                    cmd.Parameters.Add(prmtipodoc)

                    Dim prmnrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    prmnrodoc.Value = Id
                    cmd.Parameters.Add(prmnrodoc)

                    Dim prmusuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    prmusuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario1)

                    Dim prmusuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    prmusuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario2)

                    Dim prmusuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    prmusuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario3)

                    Dim prmusuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    prmusuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario4)

                    Dim prmfecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    prmfecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha1)

                    Dim prmfecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    prmfecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha2)

                    Dim prmfecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    prmfecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha3)

                    Dim prmfecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    prmfecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha4)

                    cmd.ExecuteReader()

                    Cierra_Coneccion()

                    ' This is the same loader Aprobar_AdelantosEP uses; the kind string selects
                    ' which list is shown.
                    Buscar_RetencionesAdelantos("Retenciones")

                Catch ex As Exception
                    ' An error here leaves the status and approvers as they were, because the
                    ' calls below are skipped.
                    MsgBox(ex.ToString)
                    Exit Sub
                End Try

                ' Here the final argument is the contract number, whereas Aprobar_LiqMaq passes
                ' the document Id in that position.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, Obra, "Retenciones", Id, aEstadoAprobado(2), "Retenciones", nrocont)


                ' The kind string is passed twice, followed by the contract number and then the
                ' document Id.
                Envia_Email_Aprobadores(Obra, "Retenciones", "Retenciones", nrocont, Id)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the same sequence for payment-statement advances under "Adelantos Est Pago". It reads
    ''' the same IdEpAdmin and NroContrato columns as Aprobar_Retenciones, so the grid must hold
    ''' those columns when either method runs.
    ''' </summary>
    Private Sub Aprobar_AdelantosEP()
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")

                    Exit Sub
                End If

                Dim Id As Long = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim nrocont As Long = DGVBuscar.Item("NroContrato", DGVBuscar.CurrentCell.RowIndex).Value
                Dim Obra As String = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                Try
                    Abre_Coneccion(False)

                    Dim cmd As New SqlClient.SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 5000

                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(prmCliente)

                    Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmempresa.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(prmempresa)

                    Dim prmtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' The same text is used for the reload, the status change and the email below,
                    ' so changing it here means changing it in each of those calls.
                    prmtipodoc.Value = "Adelantos Est Pago"
                    cmd.Parameters.Add(prmtipodoc)

                    Dim prmnrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    prmnrodoc.Value = Id
                    cmd.Parameters.Add(prmnrodoc)

                    Dim prmusuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    prmusuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario1)

                    Dim prmusuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    prmusuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario2)

                    Dim prmusuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    prmusuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario3)

                    Dim prmusuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    prmusuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmusuario4)

                    Dim prmfecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    prmfecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha1)

                    Dim prmfecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    prmfecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha2)

                    Dim prmfecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    prmfecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha3)

                    Dim prmfecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    prmfecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmfecha4)

                    cmd.ExecuteReader()

                    Cierra_Coneccion()

                    ' Reloads the advances list after the save, before the status and email steps
                    ' that use the locals read earlier.
                    Buscar_RetencionesAdelantos("Adelantos Est Pago")

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Exit Sub
                End Try

                ' As in Aprobar_Retenciones, the Long Id is the document number and nrocont comes
                ' last, after the approved-status value aEstadoAprobado(2).
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, Obra, "Adelantos Est Pago", Id, aEstadoAprobado(2), "Adelantos Est Pago", nrocont)


                ' The email reuses the same kind string, contract number and Id as the status call
                ' above.
                Envia_Email_Aprobadores(Obra, "Adelantos Est Pago", "Adelantos Est Pago", nrocont, Id)

            End If
        End If
    End Sub

End Class
