' Lets the logged-in user approve the document selected in DGVBuscar, with one routine per
' document type: Asignacion EP, Salida Bodega and Libro Cont. Each routine finds which of the
' row's four approver slots holds the current user and puts today's short date in that slot's date
' cell. It then sends the row's four user/date pairs, with client, company, document type and id,
' to the stored procedure TORVEREX_mestadosaprob_Aprobar. After a successful call it reruns the
' matching search, sets the header status through Cambia_Estado_CabezaForm1 and notifies approvers
' through Envia_Email_Aprobadores. The routines share the grid, the VELTEVIK_ session values, the
' connection from Abre_Coneccion and the aEstadoAprobado array.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Approves the selected Asignacion EP row, taking its id from IdEpAdmin and its number from
    ''' NroContrato.
    ''' </summary>
    Private Sub Aprobar_AsigEp()
        ' With no current cell the routine does nothing and shows no message, and the same holds
        ' when the cell is not selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' The slot tests run from Usuario1 to Usuario4 and stop at the first match. Option
            ' Compare Text makes these comparisons ignore case. With Usuario1 "u1", Usuario2 "U2"
            ' and a logged user "u2", the first test fails, the second passes and only Fecha2 is
            ' set. A user listed in two slots only ever fills the lower-numbered one.
            If (DGVBuscar.CurrentCell.Selected) Then
                ' Determina fecha con la válida (Nueva fecha o Actualizada)
                If (DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    ' FormatDateTime with 2 gives the short date with no time, in the machine's
                    ' regional pattern. The date is written into the grid cell so the @fecha
                    ' parameters below read it along with the other slots.
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                Else
                    ' Reached when the user is in none of the four slots, so no date is written
                    ' and the procedure is never called.
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Return
                End If
                ' These reads come before the Try, so a value that cannot convert to Int64 raises
                ' outside the handler. The three locals feed the status and email calls, which run
                ' after Buscar_AsigEP, so those calls do not depend on what the grid shows after
                ' the refresh.
                Dim lID As Int64 = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                Dim lNumero As String = DGVBuscar.Item("NroContrato", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim lObra As String = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Try
                    Abre_Coneccion(False)
                    ' All three routines call this same procedure, and only @tipodoc and @nrodoc
                    ' tell the document kinds apart.
                    Dim oComm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    oComm.CommandType = CommandType.StoredProcedure
                    ' The timeout is in seconds, so 5000 allows about 83 minutes before the call
                    ' fails.
                    oComm.CommandTimeout = 5000

                    ' For a VarChar parameter with a set size, a longer string value is cut to
                    ' that size when sent, here 10 characters.
                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    oComm.Parameters.Add(prmCliente)


                    Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmEmpresa.Value = VELTEVIK_Empresa
                    oComm.Parameters.Add(prmEmpresa)


                    Dim prmTipoDoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' This text is 13 characters, within the 20 allowed, and the same text labels
                    ' the status change and the email.
                    prmTipoDoc.Value = "Asignacion EP"
                    oComm.Parameters.Add(prmTipoDoc)


                    Dim prmNroDoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ' This reads IdEpAdmin from the row again, the same cell that gave lID.
                    prmNroDoc.Value = DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmNroDoc)


                    ' All four users are sent, not just the matching one, so the procedure
                    ' receives the row's whole approver list.
                    Dim prmUsuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    prmUsuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario1)


                    Dim prmUsuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    prmUsuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario2)


                    Dim prmUsuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    prmUsuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario3)


                    Dim prmUsuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    prmUsuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario4)


                    ' Each @fecha value is the grid cell as it stands, with the date just written
                    ' in one slot and the others unchanged. A ten-character short date such as the
                    ' dd-MM-yyyy pattern fits exactly.
                    Dim prmFecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    prmFecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha1)


                    Dim prmFecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    prmFecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha2)


                    Dim prmFecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    prmFecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha3)


                    Dim prmFecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    prmFecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha4)

                    ' This runs the procedure. Any rows it returns are not read.
                    oComm.ExecuteReader()
                    Cierra_Coneccion()
                    ' Reached only when the procedure call did not throw, so the search is rerun
                    ' with the saved approval.
                    Buscar_AsigEP()

                Catch ex As Exception
                    ' The message shows the full exception text, stack trace included. The Return
                    ' then skips the status change and the email.
                    MsgBox(ex.ToString())
                    Return
                End Try
                ' This sits after the Try, so the status change and email run only when the
                ' procedure call succeeded. The status value is taken from index 2 of
                ' aEstadoAprobado.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, lObra, "Asignacion EP", lID, aEstadoAprobado(2), "Asignacion EP", lNumero)
                ' The email goes out after the status change, using the obra, number and id taken
                ' from the row before the save.
                Envia_Email_Aprobadores(lObra, "Asignacion EP", "Asignacion EP", lNumero, lID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Approves the selected Salida Bodega row. The steps match Aprobar_AsigEp, but the id comes
    ''' from IdBCabeza, the number from NroBodObra and the refresh from Buscar_SalBod.
    ''' </summary>
    Private Sub Aprobar_SalBod()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then

                ' As in Aprobar_AsigEp, only the first slot that matches the user, ignoring case,
                ' gets today's date.
                If (DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                Else
                    ' No slot matched, so the routine stops before touching the database.
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Return
                End If
                ' This read happens before the Try, so the row must hold a value convertible to
                ' Int64. The id and the NroBodObra number are kept apart, so the email can show a
                ' number different from the key sent as @nrodoc.
                Dim lID As Int64 = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Dim lNumero As String = DGVBuscar.Item("NroBodObra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim lObra As String = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Try
                    Abre_Coneccion(False)
                    Dim oComm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    oComm.CommandType = CommandType.StoredProcedure
                    ' The timeout is the same 5000 seconds used by the other routines.
                    oComm.CommandTimeout = 5000

                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    oComm.Parameters.Add(prmCliente)


                    Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmEmpresa.Value = VELTEVIK_Empresa
                    oComm.Parameters.Add(prmEmpresa)


                    Dim prmTipoDoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' "Salida Bodega" is 13 characters and fits in the VarChar(20).
                    prmTipoDoc.Value = "Salida Bodega"
                    oComm.Parameters.Add(prmTipoDoc)


                    Dim prmNroDoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ' @nrodoc is the IdBCabeza header key, the same value held in lID.
                    prmNroDoc.Value = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmNroDoc)


                    Dim prmUsuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    prmUsuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario1)


                    Dim prmUsuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    prmUsuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario2)


                    Dim prmUsuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    prmUsuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario3)


                    Dim prmUsuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    prmUsuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario4)


                    ' The @fecha values include the date written into the grid just above.
                    Dim prmFecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    prmFecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha1)


                    Dim prmFecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    prmFecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha2)


                    Dim prmFecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    prmFecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha3)


                    Dim prmFecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    prmFecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha4)

                    ' The procedure's returned rows are not read. Only success or an exception
                    ' matters here.
                    oComm.ExecuteReader()
                    Cierra_Coneccion()
                    ' The refresh runs only after a successful call.
                    Buscar_SalBod()

                Catch ex As Exception
                    ' On failure the full exception is shown, and the status and email steps are
                    ' skipped.
                    MsgBox(ex.ToString())
                    Return
                End Try

                ' This lies outside the Try and runs only when the procedure call above
                ' succeeded.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, lObra, "Salida Bodega", lID, aEstadoAprobado(2), "Salida Bodega", lNumero)
                ' The email is sent only after the status change call returns.
                Envia_Email_Aprobadores(lObra, "Salida Bodega", "Salida Bodega", lNumero, lID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Approves the selected Libro Cont. row. Unlike the other two routines, it takes both id and
    ''' number from IdLibroCabeza, and it takes the obra from outside the row.
    ''' </summary>
    Private Sub Aprobar_libCont()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then

                ' The slot matching follows the same first-match, case-ignoring order as the other
                ' routines.
                If (DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                ElseIf (DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario) Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now(), 2)
                Else
                    ' The user is not in any approver slot, so nothing is dated or saved.
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Return
                End If
                ' The row must hold a value convertible to Int64, because this runs outside the
                ' Try.
                Dim lID As Int64 = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                ' The number is the same id in text form, so an IdLibroCabeza of 1523 gives
                ' lNumero "1523".
                Dim lNumero As String = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Try
                    Abre_Coneccion(False)
                    Dim oComm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    oComm.CommandType = CommandType.StoredProcedure
                    oComm.CommandTimeout = 5000

                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    oComm.Parameters.Add(prmCliente)


                    Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmEmpresa.Value = VELTEVIK_Empresa
                    oComm.Parameters.Add(prmEmpresa)


                    Dim prmTipoDoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' "Libro Cont." is 11 characters, within the 20 allowed.
                    prmTipoDoc.Value = "Libro Cont."
                    oComm.Parameters.Add(prmTipoDoc)


                    Dim prmNroDoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ' @nrodoc is the IdLibroCabeza key read again from the row.
                    prmNroDoc.Value = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmNroDoc)


                    Dim prmUsuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    prmUsuario1.Value = DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario1)


                    Dim prmUsuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    prmUsuario2.Value = DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario2)


                    Dim prmUsuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    prmUsuario3.Value = DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario3)


                    Dim prmUsuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    prmUsuario4.Value = DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmUsuario4)


                    ' The @fecha values carry the date just written into the matching slot.
                    Dim prmFecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    prmFecha1.Value = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha1)


                    Dim prmFecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    prmFecha2.Value = DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha2)


                    Dim prmFecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    prmFecha3.Value = DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha3)


                    Dim prmFecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    prmFecha4.Value = DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    oComm.Parameters.Add(prmFecha4)

                    ' The procedure runs here, and any result set is ignored.
                    oComm.ExecuteReader()
                    Cierra_Coneccion()
                    ' Reached only after a successful call, so the refreshed search reflects the
                    ' approval.
                    Buscar_libCont()

                Catch ex As Exception
                    ' On any exception the routine shows the text and leaves before the status
                    ' change and email.
                    MsgBox(ex.ToString())
                    Return
                End Try

                ' The obra for the status change comes from VELTEVIK_Obra, while the email below uses
                ' ComboObra.Text. Neither is taken from the selected row. Both calls run only when
                ' the save succeeded.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "Libro Cont.", lID, aEstadoAprobado(2), "Libro Cont.", lNumero)
                ' ComboObra.Text is read at this moment, so it is whatever the combo shows after
                ' Buscar_libCont has run.
                Envia_Email_Aprobadores(ComboObra.Text, "Libro Cont.", "Libro Cont.", lNumero, lID)
            End If
        End If
    End Sub

End Class
