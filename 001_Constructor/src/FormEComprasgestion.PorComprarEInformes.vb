' Event handlers for a purchase-management form, acting on the resource grid DGVRecursos and on
' shared VELTEVIK_ globals. Saving a pending purchase and recalculating one resource call stored
' procedures, then refresh the grid and rerun Suma. The other buttons look up the work's budget to
' open a budget form or a Crystal report, or open a child form after loading keys and an action
' into the globals. Database calls bracket their work with Abre_Coneccion and Cierra_Coneccion.
' Option Compare Text makes string comparisons such as SelectedValue <> "" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormEComprasgestion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current row's to-buy quantity and price through a stored procedure, then
    ''' recomputes that row's derived cells in place so the grid matches without a reload.
    ''' </summary>
    Private Sub Grabar_PorComprar()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_ComprasGestionDet_GrabaPorCompar", Conn) 'Comando a ejecutar
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so the procedure may run a long time before it fails.
            cmd.CommandTimeout = 15000

            Dim parIdavanceDet As New SqlClient.SqlParameter("@idavanceDet", SqlDbType.BigInt)
            parIdavanceDet.Value = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(parIdavanceDet)

            Dim parPorComprarCant As New SqlClient.SqlParameter("@PorComprarCant", SqlDbType.Money)
            parPorComprarCant.Value = DGVRecursos.Item("PorComprarCant", DGVRecursos.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(parPorComprarCant)
            Dim parPorComprarPrecio As New SqlClient.SqlParameter("@PorComprarPrecio", SqlDbType.Money)
            parPorComprarPrecio.Value = DGVRecursos.Item("PorComprarPrecio", DGVRecursos.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(parPorComprarPrecio)

            ' Only the procedure's side effect matters here; the reader's rows are never read.
            cmd.ExecuteReader() 'Ejecutamos la consulta

            Cierra_Coneccion()
            ' These cells are updated only when the save succeeded, because an exception jumps to
            ' the Catch. Example: cant 10, price 5, bought 200, budget 300 gives to-buy value 50,
            ' projected 200 + 50 = 250 and difference 300 - 250 = 50.
            DGVRecursos.Item("PorComprarValor", DGVRecursos.CurrentCell.RowIndex).Value = DGVRecursos.Item("PorComprarCant", DGVRecursos.CurrentCell.RowIndex).Value * DGVRecursos.Item("PorComprarPrecio", DGVRecursos.CurrentCell.RowIndex).Value
            DGVRecursos.Item("Proyectado", DGVRecursos.CurrentCell.RowIndex).Value = DGVRecursos.Item("CompradoValor", DGVRecursos.CurrentCell.RowIndex).Value + (DGVRecursos.Item("PorComprarPrecio", DGVRecursos.CurrentCell.RowIndex).Value * DGVRecursos.Item("PorComprarCant", DGVRecursos.CurrentCell.RowIndex).Value)
            DGVRecursos.Item("Diferencia", DGVRecursos.CurrentCell.RowIndex).Value = DGVRecursos.Item("PptoValor", DGVRecursos.CurrentCell.RowIndex).Value - (DGVRecursos.Item("CompradoValor", DGVRecursos.CurrentCell.RowIndex).Value + (DGVRecursos.Item("PorComprarPrecio", DGVRecursos.CurrentCell.RowIndex).Value * DGVRecursos.Item("PorComprarCant", DGVRecursos.CurrentCell.RowIndex).Value))


            ' Suma runs after the row is updated, so it sees the new values.
            Suma()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The cursor is reset whether or not the save failed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ListBClaseN3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBClaseN3.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Runs the search and then Suma, so Suma sees the rows the search loaded.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar_Campos()
        Suma()
    End Sub

    ''' <summary>
    ''' Changing the budget type reloads the fields with argument 0 and then reruns Suma.
    ''' </summary>
    Private Sub ComboTipoPto_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoPto.SelectedValueChanged
        Llena_Campos(0)
        Suma()
    End Sub

    Private Sub ButtonPorGastar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPorGastar.Click
        Dim formact As New FormEComprasGestionDetCos

        ' The three class-level selections go to the child form through globals, with "" when
        ' nothing is chosen. IIf evaluates both branches before choosing.
        VELTEVIK_varstr4 = IIf(ListBClaseN1.SelectedValue <> "", ListBClaseN1.SelectedValue, "")
        VELTEVIK_varstr5 = IIf(ListBClaseN2.SelectedValue <> "", ListBClaseN2.SelectedValue, "")
        VELTEVIK_varstr6 = IIf(ListBClaseN3.SelectedValue <> "", ListBClaseN3.SelectedValue, "")
        VELTEVIK_LlaveActual = TxtIdAvance.Text
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks, so the reload and Suma below run only after the child form closes.
        formact.ShowDialog()
        Llena_Campos(0)
        Suma()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim formpre As New FormERecursos

        ' Editing needs a current cell that is also selected. Otherwise a message is shown and
        ' nothing opens.
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                ' The resource id goes into both VELTEVIK_LlaveActual and KeyBuscar.
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                formpre.ShowDialog()
            Else
                MsgBox("Debe serleccionar recurso")
                Exit Sub
            End If
        Else
            MsgBox("Debe serleccionar recurso")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Recalculates the current row's resource on the server, then reloads the grid and reruns
    ''' Suma.
    ''' </summary>
    Private Sub ButtonActualizaRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonActualizaRec.Click
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
            Try
                Abre_Coneccion(False)
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_ComprasGestion_CalcularUNO", Conn) 'Comando a ejecutar
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                Dim parCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                parCliente.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(parCliente)

                Dim parEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                parEmpresa.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(parEmpresa)

                Dim parObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
                parObra.Value = TxtObra.Text
                cmd.Parameters.Add(parObra)

                Dim parIdavance As New SqlClient.SqlParameter("@IdAvance", SqlDbType.BigInt)
                ' Val turns non-numeric text into 0, so an empty IdAvance box sends 0 instead of
                ' raising an error.
                parIdavance.Value = Val(TxtIdAvance.Text)
                cmd.Parameters.Add(parIdavance)

                Dim parIdavanceDet As New SqlClient.SqlParameter("@idavanceDet", SqlDbType.BigInt)
                parIdavanceDet.Value = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(parIdavanceDet)

                cmd.ExecuteReader() 'Ejecutamos la consulta

                Cierra_Coneccion()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' The reload sits outside the Try, so it still runs after a failed recalculation has
            ' shown its error.
            Buscar_Campos()
            Suma()
        Else
            MsgBox("Debe serleccionar recurso")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the resources-by-activity report, filtered by the current row's Clase3 and by the
    ''' work's IdPptoTrabajo.
    ''' </summary>
    Private Sub ButtonInfRecxActiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInfRecxActiv.Click
        Dim IdPpto As Long

        If IsNothing(DGVRecursos.CurrentCell) Then
            MsgBox("Debe serleccionar recurso")
            Exit Sub
        End If

        Abre_Coneccion(False)
        Dim cmdb As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @cliente, @empresa, @obra", Conn)
        ' If(x, "") passes "" when a global is Nothing, so the parameter always has a value.
        cmdb.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmdb.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmdb.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))
        Dim drCb As SqlClient.SqlDataReader = cmdb.ExecuteReader()
        If drCb.Read Then
            ' A NULL IdPptoTrabajo becomes 0, and that 0 is what the report receives.
            IdPpto = IIf(DBNull.Value.Equals(drCb.Item("IdPptoTrabajo")), 0, drCb.Item("IdPptoTrabajo"))
            drCb.Close()
            Cierra_Coneccion()
        Else
            drCb.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If


        Dim formr As New CrystalDecisions.CrystalReports.Engine.ReportDocument()

        Dim formvis As New Constructor.FormInformes

        formr.Load(VELTEVIK_RutaInformes & "\" & "Inf_PptoRecursosActiv.rpt")
        formr.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim ci As New CrystalDecisions.Shared.ConnectionInfo
        Dim t As CrystalDecisions.CrystalReports.Engine.Table
        Dim [to] As CrystalDecisions.Shared.TableLogOnInfo

        ' Each table in the report gets the same server, database and login, and its Location is
        ' set to database.dbo.table, so the report reads from the database the program uses.
        For Each t In formr.Database.Tables
            ci.ServerName = VELTEVIK_Conn_ftp
            ci.DatabaseName = VELTEVIK_Conn_bdatos
            ci.UserID = VELTEVIK_Conn_usuario
            ci.Password = VELTEVIK_Conn_clave
            [to] = t.LogOnInfo
            [to].ConnectionInfo = ci
            t.ApplyLogOnInfo([to])
            t.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            t.Location = VELTEVIK_Conn_bdatos & ".dbo." & t.Name
        Next

        formr.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        formr.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        formr.SetParameterValue("@IdPpto", IdPpto)
        formr.SetParameterValue("@Clase", DGVRecursos.Item("Clase3", DGVRecursos.CurrentCell.RowIndex).Value)

        formvis.CrystalReportViewer1.ReportSource = formr
        formvis.ShowDialog()
        ' The report is closed and disposed only after the modal viewer returns.
        formr.Close()
        formr.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the budget form in edit mode for the work's IdPpto, but only when Valida_UsuarioObra
    ''' returns True.
    ''' </summary>
    Private Sub ButtonVerPptoO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonVerPptoO.Click
        Dim IdPpto As Long

        Abre_Coneccion(False)
        Dim cmdb As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @cliente, @empresa, @obra", Conn)
        cmdb.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmdb.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmdb.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))
        Dim drCb As SqlClient.SqlDataReader = cmdb.ExecuteReader()
        If drCb.Read Then
            ' This handler reads IdPpto, while ButtonVerPptoW reads IdPptoTrabajo. That column is
            ' the only difference between the two.
            IdPpto = IIf(DBNull.Value.Equals(drCb.Item("IdPpto")), 0, drCb.Item("IdPpto"))
            drCb.Close()
            Cierra_Coneccion()
        Else
            drCb.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        If Valida_UsuarioObra(IdPpto) = True Then
            Dim formact As New FormEPresupuesto

            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = IdPpto

            formact.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ButtonVerPptoO, but opens the budget stored in IdPptoTrabajo.
    ''' </summary>
    Private Sub ButtonVerPptoW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonVerPptoW.Click
        Dim IdPpto As Long

        Abre_Coneccion(False)
        Dim cmdb As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @cliente, @empresa, @obra", Conn)
        cmdb.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmdb.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmdb.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))
        Dim drCb As SqlClient.SqlDataReader = cmdb.ExecuteReader()
        If drCb.Read Then
            ' A NULL value becomes 0, and that 0 is still passed to Valida_UsuarioObra.
            IdPpto = IIf(DBNull.Value.Equals(drCb.Item("IdPptoTrabajo")), 0, drCb.Item("IdPptoTrabajo"))
            drCb.Close()
            Cierra_Coneccion()
        Else
            drCb.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        If Valida_UsuarioObra(IdPpto) = True Then
            Dim formact As New FormEPresupuesto

            VELTEVIK_AccionActual = "Editar"
            ' The key and action are set before ShowDialog, so the budget form reads them when it
            ' opens.
            VELTEVIK_LlaveActual = IdPpto

            formact.ShowDialog()
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formAyu As New FormAAyuda

        ' The help form is keyed by this form's name through VELTEVIK_LlaveActual. Show leaves it
        ' non-modal, so this screen stays usable.
        VELTEVIK_LlaveActual = "FormEComprasgestion"
        formAyu.Show()
    End Sub

End Class
