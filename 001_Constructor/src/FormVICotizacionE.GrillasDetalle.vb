' Shows and edits the detail grids of a quotation form: attachments, product lines, characteristic
' parameters and simulation, plus the send, approval, state and lookup buttons. Each grid loader
' runs a stored procedure keyed by the quotation id in TxtIdCot, fills a new DataTable and binds
' it. When a saved key (KeyBuscar or KeyBuscar1) is nonzero, the loader rebinds through a
' BindingSource to select and scroll to that row. Edit and delete handlers store the selected
' row's id in that key before they run a procedure or open a modal dialog, then reload the grid so
' the same row comes back into view. Dialogs get their inputs from the shared VELTEVIK_* globals
' set before ShowDialog, and some return results in the same globals, which are read afterwards.
Imports System.Data.SqlClient
Partial Public Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    ' GRILLA DE ADJUNTOS
    Private Sub Llena_Detalle()
        ' Llena Grilla
        Dim dataAdapt As New SqlDataAdapter("exec " & "TORVEREX_madjuntos_buscar @Cliente,@Empresa,@IdTipoDesde,@IdDesde", Conn)
        ' Loads the attachments of the current quotation into DGVAdjuntos. A missing client,
        ' company or type is sent as an empty string, and Val turns the id text into a number, so
        ' a blank or non-numeric TxtIdCot is sent as 0.
        dataAdapt.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        dataAdapt.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        dataAdapt.SelectCommand.Parameters.AddWithValue("@IdTipoDesde", If(Me.XIdTipodesde, ""))
        dataAdapt.SelectCommand.Parameters.AddWithValue("@IdDesde", Val(TxtIdCot.Text))
        Dim bs1 = New BindingSource
        Dim dt1 As New DataTable
        dataAdapt.Fill(dt1)
        bs1.DataSource = dt1
        ' The grid is first bound straight to the DataTable. It is rebound to the BindingSource
        ' below only when there is a key to locate, so that the BindingSource position becomes the
        ' grid's current row.
        Me.DGVAdjuntos.DataSource = bs1.DataSource

        ' Posiciona Grilla
        If Me.KeyBuscar1 <> 0 Then
            Dim index As Integer
            ' KeyBuscar1 holds the IdAdjunto stored by the attachment delete handler. Find returns
            ' -1 when no row carries that value, for instance once that row has been deleted.
            index = bs1.Find("IdAdjunto", Me.KeyBuscar1)
            bs1.Position = index
            Me.DGVAdjuntos.DataSource = bs1
            ' FirstDisplayedScrollingRowIndex rejects a negative index, so the grid scrolls only
            ' to a row that was found.
            If index >= 0 Then
                Me.DGVAdjuntos.FirstDisplayedScrollingRowIndex = index
            End If
        End If
        Cierra_Coneccion()

    End Sub

    Private Sub ButtonEspEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspEditar.Click
        Editar()
    End Sub
    ''' <summary>
    ''' Downloads the attachment of the selected row into the temporary folder and opens it. The
    ''' current cell must exist and be selected, otherwise the same message is shown in both cases.
    ''' </summary>
    Private Sub Editar()
        Dim ok As Boolean
        Dim file As New FolderBrowserDialog

        If Not IsNothing(DGVAdjuntos.CurrentCell) Then
            If DGVAdjuntos.CurrentCell.Selected = True Then
                ' The remote name is the type, a space and the stored file name: type "COT" with
                ' file "plano.pdf" gives "COT plano.pdf". The local copy keeps the plain file name
                ' under VELTEVIK_RutaTemporales, joined with "/".
                Dim archivorenombre As String = CStr(Me.XIdTipodesde + " " & Me.DGVAdjuntos.Item("Archivo", Me.DGVAdjuntos.CurrentCell.RowIndex).Value)
                Dim ArchivoLocal As String = CStr(VELTEVIK_RutaTemporales + "/" & Me.DGVAdjuntos.Item("Archivo", Me.DGVAdjuntos.CurrentCell.RowIndex).Value)
                ok = Bajar_Archivo(archivorenombre, ArchivoLocal)
                If ok Then
                    ' Process.Start on a file path opens the file in the application associated
                    ' with its extension. It runs only when Bajar_Archivo reports success.
                    Process.Start(ArchivoLocal)
                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Editar()
    End Sub
    Private Sub ButtonEspBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspBorrar.Click
        If Not IsNothing(DGVAdjuntos.CurrentCell) Then
            If DGVAdjuntos.CurrentCell.Selected = True Then
                ' The id is stored before the confirmation, so KeyBuscar1 keeps it even when the
                ' user answers No.
                Me.KeyBuscar1 = Me.DGVAdjuntos.Item("IdAdjunto", Me.DGVAdjuntos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim ParIdAdjunto As New SqlParameter("@idadjunto", SqlDbType.BigInt)
                ParIdAdjunto.Value = Me.DGVAdjuntos.Item("IdAdjunto", Me.DGVAdjuntos.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(ParIdAdjunto)

                ' A failing delete only shows the exception text. The connection is still closed
                ' and Llena_Campos still runs afterwards.
                Try
                    cmd.ExecuteReader()
                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()

                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub


    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        actualizar()
    End Sub
    Private Sub actualizar()

        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VIParametrosRecibe_Actualizar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            ' Clave
            Dim ParCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            ParCliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(ParCliente)

            Dim ParEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            ParEmpresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(ParEmpresa)

            Dim ParIdDesde As New SqlParameter("@idDesde", SqlDbType.BigInt)
            ParIdDesde.Value = Val(TxtIdCot.Text)
            cmd.Parameters.Add(ParIdDesde)

            Dim ParUso As New SqlParameter("@uso", SqlDbType.VarChar, 50)
            ParUso.Value = Me.ComboTipoCotizacion.SelectedValue
            cmd.Parameters.Add(ParUso)

            Dim ParIdTipoDesde As New SqlParameter("@IdTipoDesde", SqlDbType.VarChar, 50)
            ParIdTipoDesde.Value = XIdTipodesde
            cmd.Parameters.Add(ParIdTipoDesde)

            cmd.ExecuteReader()
            Cierra_Coneccion()

            Me.BuscarGrillaDatos()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' GRILLA DE PRODUCTOS
    Private Sub BuscarGrillaProductos()
        'DGVProductos
        Dim mSql As String
        'Llena grilla
        Abre_Coneccion(False)
        ' Product lines are queried with the fixed module 'Cotizacion'. The raw TxtIdCot text is
        ' passed as the id, not its Val.
        mSql = "exec TORVEREX_VIProductoDet_Buscar 'Cotizacion',@IdDesde"

        Dim dataAdapt As New SqlDataAdapter(mSql, Conn)
        dataAdapt.SelectCommand.Parameters.AddWithValue("@IdDesde", TxtIdCot.Text)
        Dim bs5 = New BindingSource
        Dim dt5 As New DataTable
        dataAdapt.Fill(dt5)
        bs5.DataSource = dt5
        Me.DGVProductos.DataSource = bs5.DataSource
        Cierra_Coneccion()
        ' Posiciona Grilla
        Dim index As Integer
        ' KeyBuscar is shared with the parameters grid. Here it is matched against Idcotdet, the
        ' product line id stored by the product edit and delete handlers.
        If Me.KeyBuscar <> 0 Then
            index = bs5.Find("Idcotdet", Me.KeyBuscar)
            bs5.Position = index
            Me.DGVProductos.DataSource = bs5
            If index >= 0 Then
                Me.DGVProductos.FirstDisplayedScrollingRowIndex = index
            End If
        End If

        Dim Total As Double
        Dim Monto As Double

        Dim dbComm As SqlCommand
        Dim dbRead As SqlDataReader
        ' Totals are computed only when VELTEVIK_Pais is "CHILE" in any letter case. For other
        ' countries the three summary boxes keep whatever text they had before.
        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            Abre_Coneccion(False)
            dbComm = New SqlCommand
            dbComm.CommandText = String.Format("exec " & "TORVEREX_VIProductoDet_MontoPie 'Cotizacion',@IdDesde")
            dbComm.Parameters.AddWithValue("@IdDesde", TxtIdCot.Text)
            dbComm.Connection = Conn
            dbRead = dbComm.ExecuteReader
            If dbRead.Read Then
                ' MontoPie is used as a percentage of the grid total. A NULL value leaves it at 0,
                ' and so does the case where the procedure returns no row.
                Monto = IIf(DBNull.Value.Equals(dbRead("MontoPie")), 0, (dbRead("MontoPie")))
            End If
            dbRead.Close()
            Cierra_Coneccion()
            If Me.DGVProductos.Rows.Count > 0 Then
                For Each row As DataGridViewRow In DGVProductos.Rows
                    If Not row Is Nothing Then
                        ' Rows whose Total cell prints as empty are skipped, so blank totals add
                        ' nothing to the sum.
                        If row.Cells("Total").Value.ToString.Length <> 0 Then
                            Total = Total + row.Cells("Total").Value
                        End If
                    End If
                Next
            End If
            ' Worked example: lines of 1000 and 500 give Total 1500, and a MontoPie of 20 turns
            ' into 1500 × 20 / 100 = 300.
            Monto = (Total * Monto) / 100

            ' Calcula subtotales
            Me.TxtResCotiz.Text = Total.ToString("N2")
            Me.TxtPieCotiz.Text = Monto.ToString("N2")
            ' The net amount is the grid total minus the percentage share, 1500 − 300 = 1200 in
            ' the example above. N2 formats each value with two decimals and the current culture's
            ' separators.
            Me.TxtMontoCotiz.Text = (Total - Monto).ToString("N2")

        End If

    End Sub

    ' GRILLA DE PARAMETROS
    Private Sub BuscarGrillaDatos()
        ' Loads the characteristic values of the quotation for the current client and company. The
        ' fixed trailing 'Cotizacion' and 'Si' arguments complete the procedure call.
        Abre_Coneccion(False)

        Dim mSql As String
        mSql = "exec TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDesde,'Cotizacion'"
        mSql = mSql + ",'Si'"

        Dim dataAdapt As New SqlDataAdapter(mSql, Conn)
        dataAdapt.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        dataAdapt.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        dataAdapt.SelectCommand.Parameters.AddWithValue("@IdDesde", Me.TxtIdCot.Text)
        Dim bs1 = New BindingSource
        Dim dt1 As New DataTable
        dataAdapt.Fill(dt1)
        bs1.DataSource = dt1
        Me.DGVParametros.DataSource = bs1.DataSource
        Cierra_Coneccion()

        ' Posiciona Grilla
        If Me.KeyBuscar <> 0 Then
            Dim index As Integer
            ' Here KeyBuscar is compared with Idcontdet, the id stored by Editar_Grilla and by the
            ' clear handler. A value left over from the product grid is searched here too; when it
            ' matches no row, Find returns -1 and the grid is not scrolled.
            index = bs1.Find("Idcontdet", Me.KeyBuscar)
            bs1.Position = index
            Me.DGVParametros.DataSource = bs1
            If index >= 0 Then
                Me.DGVParametros.FirstDisplayedScrollingRowIndex = index
            End If
        End If

        Exit Sub
    End Sub


    ' GRILLA DE SIMULACION
    Private Sub BuscarGrillaSimulacion()

        ' Loads the simulation rows of the quotation into DGV1 in 'Grilla' mode. This grid is
        ' never repositioned, and any error only shows its text.
        Try
            Abre_Coneccion(False)
            Dim mSql As String
            mSql = "exec TORVEREX_VISimulacionDiv_Buscar @IdDesde, 'Grilla'"
            Dim dataAdapt As New SqlDataAdapter(mSql, Conn)
            dataAdapt.SelectCommand.Parameters.AddWithValue("@IdDesde", TxtIdCot.Text)
            Dim bs1 = New BindingSource
            Dim dt1 As New DataTable
            dataAdapt.Fill(dt1)
            bs1.DataSource = dt1
            Me.DGV1.DataSource = bs1.DataSource

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub ButtonEdit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Editar_Grilla()
    End Sub
    ''' <summary>
    ''' Opens the parameter editor for the selected row. The editor gets the row id in
    ''' VELTEVIK_LlaveActual, the name in both VELTEVIK_LlaveActual2 and VELTEVIK_LlaveActual4, and
    ''' the data type in VELTEVIK_LlaveActual3, all set before ShowDialog.
    ''' </summary>
    Private Sub Editar_Grilla()
        Dim Forma As New FormVIParametrosEdit
        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                Me.KeyBuscar = Me.DGVParametros.Item("IdContdet", Me.DGVParametros.CurrentCell.RowIndex).Value

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Me.DGVParametros.Item("IdContdet", Me.DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Me.DGVParametros.Item("Nombre", Me.DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = Me.DGVParametros.Item("TipoDato", Me.DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = Me.DGVParametros.Item("Nombre", Me.DGVParametros.CurrentCell.RowIndex).Value

                Forma.ShowDialog()

                ' The reload runs after the modal dialog closes, with KeyBuscar set above, so the
                ' edited row is selected again.
                Me.BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click
        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                ' Stored before the confirmation so that the reload below can reselect this row.
                Me.KeyBuscar = Me.DGVParametros.Item("IdContdet", Me.DGVParametros.CurrentCell.RowIndex).Value
                ' This clears the parameter's value through TORVEREX_VIParametrosRecibe_Limpiar; the
                ' row itself stays in the grid.
                If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_VIParametrosRecibe_Limpiar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim ParIDParam As New SqlParameter("@idContDet", SqlDbType.BigInt)
                ParIDParam.Value = Me.DGVParametros.Item("IdContdet", Me.DGVParametros.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(ParIDParam)

                Try
                    cmd.ExecuteReader()
                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()

                Me.BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub ButtonNotas_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        ' Opens the audit notes keyed by type and numeric quotation id. Keys 3 and 4 are blanked
        ' so the dialog does not receive values left by an earlier dialog.
        Dim Forma As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Me.XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(Me.TxtIdCot.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Forma.ShowDialog()

    End Sub
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        ' Sending is refused while the approval state equals aEstadoAprobado(2). Otherwise
        ' approvers are mailed and recorded before any state changes.
        If Not Me.TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            ' This check runs before the mail, approver and state steps, so nothing is sent or
            ' saved when the required data is missing.
            If Not DatosObligatoriosCotizacion() Then
                MsgBox("Las características y valores de la cotización son obligatorios, No es posible enviar")
                Exit Sub
            End If
            ' The mail step gets the type twice and the quotation number as text, while
            ' Graba_Aprobadores gets Val of the same number.
            Call Lee_Aprobadores_Mail(Me.TxtCodProy.Text, Me.XIdTipodesde, Me.XIdTipodesde, Me.TxtNroCot.Text, 0)
            Call Graba_Aprobadores(Me.TxtCodProy.Text, Me.XIdTipodesde, Val(Me.TxtNroCot.Text), 0)
            Me.TxtEstadoAprobado.Text = aEstadoAprobado(1)
            ' The state set just above is replaced by what Llena_EstadoAprobado returns for the
            ' project and type. aEstadoAprobado(2) is kept as is, and any other result shows as
            ' aEstadoAprobado(1).
            If Llena_EstadoAprobado(Me.TxtCodProy.Text, Me.XIdTipodesde) = aEstadoAprobado(2) Then
                Me.TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                Me.TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            Me.ButtonAprobado.Enabled = True

            Call Activa_Campos(3)
            Me.ButtonEliminar.Enabled = False
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Return
        End If
        ' Only a document still in aEstadoDoc(0) moves to aEstadoDoc(1), and that change is also
        ' written through Graba_Estados.
        If Me.TxtEstado.Text = aEstadoDoc(0) Then
            Me.TxtEstado.Text = aEstadoDoc(1)
            Call Graba_Estados(Me.XIdTipodesde, Val(Me.TxtIdCot.Text), "Estado", Me.TxtEstado.Text)
        End If

        ' Grabar runs only after both state boxes hold their new values. The note and the optional
        ' client follow-up come after it.
        Grabar()
        Call Graba_Notas(Me.XIdTipodesde, Val(Me.TxtIdCot.Text), "Enviar", "Envia Mail Aprobadores Cotización Nº" + Me.TxtNroCot.Text)
        If MessageBox.Show("Proceso Terminado, Desea crear seguimiento para esta cotización", "Seguimiento de cliente", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Call CrearSeguimientoCliente()
        End If

    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        ' Opens the document state form keyed by type, numeric id and numeric quotation number.
        Dim Forma As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Me.XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(Me.TxtIdCot.Text)
        VELTEVIK_LlaveActual3 = Val(Me.TxtNroCot.Text)
        Forma.ShowDialog()
    End Sub


    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim Forma As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Me.XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(Me.TxtIdCot.Text)
        VELTEVIK_LlaveActual3 = Val(Me.TxtNroCot.Text)
        ' The approval form receives "No" when the document state is "Terminado", and "Si"
        ' otherwise.
        VELTEVIK_LlaveActual4 = IIf(Me.TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' VELTEVIK_varstr1 is cleared first, so an empty value after the dialog means no state was
        ' chosen. Only a state that differs from the current one is saved and logged.
        VELTEVIK_varstr1 = ""
        Forma.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then
            If Me.TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                Me.TxtEstadoAprobado.Text = VELTEVIK_varstr1
                ' The note is written after Grabar and quotes the new state from TxtEstadoAprobado
                ' together with the type and number.
                Call Grabar()
                Call Graba_Notas(Me.XIdTipodesde, Val(Me.TxtIdCot.Text), "Aprobar", "Cambio de estado de aprobacion a " + Me.TxtEstadoAprobado.Text + ".   " + Me.XIdTipodesde + " Nº" + Me.TxtNroCot.Text)
            End If

        End If

    End Sub

    Private Sub ButtonAyudaProy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaProy.Click
        Dim Forma As New FormVIProyectoB

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = 0
        Forma.ShowDialog()

        ' The project code is always overwritten with VELTEVIK_varstr2 as the selection form leaves it.
        Me.TxtCodProy.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim Forma As New FormBPersonas
        ' setear variables señalando que retornaremos valores y 
        ' pasar algun otro para filltrar la busqueda
        VELTEVIK_AccionActual = "Seleccionar"
        ' The return globals are reset before the dialog, so values the dialog does not set read
        ' as 0 and empty strings instead of leftovers from an earlier lookup. The current RUT is
        ' passed in VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        VELTEVIK_varstr6 = ""
        VELTEVIK_varstr7 = ""

        VELTEVIK_LlaveActual3 = Me.TxtRut.Text
        Forma.ShowDialog()

        Me.TxtIdPer.Text = VELTEVIK_varnum1
        ' Example of the name rule below: with VELTEVIK_varstr4 blank and " Ana", "Perez", "Soto "
        ' in VELTEVIK_varstr7, VELTEVIK_varstr5 and VELTEVIK_varstr6, the name becomes "Ana Perez
        ' Soto".
        Me.TxtRut.Text = VELTEVIK_varstr1
        ' When VELTEVIK_varstr4 is blank, the name is built from VELTEVIK_varstr7, VELTEVIK_varstr5 and
        ' VELTEVIK_varstr6 joined by single spaces.
        Me.TxtNombre.Text = IIf(VELTEVIK_varstr4.Trim <> "", VELTEVIK_varstr4, VELTEVIK_varstr7.Trim + " " + VELTEVIK_varstr5.Trim + " " + VELTEVIK_varstr6.Trim)

        ' Address and contact lookups run only for a positive person id. The reset above makes
        ' that id 0 when the dialog returned none.
        If Val(Me.TxtIdPer.Text) > 0 Then
            Call Buscar_direccionprincipal()
            Call Buscar_contactoprincipal()
        End If

    End Sub
    Private Sub ButtonProdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProdNuevo.Click
        ' The client name is passed to the product editor through VELTEVIK_varstr10 before the form is
        ' created.
        VELTEVIK_varstr10 = Me.TxtNombre.Text
        Dim Forma As New FormVIProductosEEdit
        ' A new line is opened with action "Nuevo" and key 0, with the quotation id, type and
        ' VELTEVIK_Proyecto in keys 2 to 4. The product reload afterwards also recomputes the
        ' Chile totals.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Val(Me.TxtIdCot.Text)
        VELTEVIK_LlaveActual3 = Me.XIdTipodesde
        VELTEVIK_LlaveActual4 = VELTEVIK_Proyecto
        Forma.ShowDialog()
        Me.BuscarGrillaProductos()
    End Sub

    Private Sub ButtonProdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProdEditar.Click
        editarProductos()
    End Sub

    ''' <summary>
    ''' Opens the product editor for the selected line, then logs a "Modif.Prod" note and calls
    ''' Llena_Campos, whether or not anything changed in the dialog.
    ''' </summary>
    Private Sub editarProductos()
        Dim Forma As New FormVIProductosEEdit
        If Not IsNothing(DGVProductos.CurrentCell) Then
            If DGVProductos.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Me.DGVProductos.Item("IdCotDet", Me.DGVProductos.CurrentCell.RowIndex).Value
                Me.KeyBuscar = Me.DGVProductos.Item("IdCotDet", Me.DGVProductos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Val(Me.TxtIdCot.Text)
                VELTEVIK_LlaveActual3 = Me.XIdTipodesde

                Forma.ShowDialog()

                Call Graba_Notas(Me.XIdTipodesde, Val(Me.TxtIdCot.Text), "Modif.Prod", "Modifica Producto de " + Me.XIdTipodesde + " Nº" + Me.TxtNroCot.Text + " Proy:" + Me.TxtCodProy.Text)

                Me.Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
        ' The product grid reload runs on every path, including after the selection message.
        Me.BuscarGrillaProductos()
    End Sub

    Private Sub ButtonProdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProdBorrar.Click
        If Not IsNothing(DGVProductos.CurrentCell) Then
            If DGVProductos.CurrentCell.Selected = True Then
                Me.KeyBuscar = Me.DGVProductos.Item("IdCotDet", Me.DGVProductos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                ' The type goes in as @Modulo and the line id as @IdClave. A failure only shows
                ' its text, and the note, Llena_Campos and the grid reload still run.
                Dim cmd As New SqlCommand("TORVEREX_VIProductoDet_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim ParModulo As New SqlParameter("@Modulo", SqlDbType.VarChar, 20)
                ParModulo.Value = Me.XIdTipodesde
                cmd.Parameters.Add(ParModulo)

                Dim ParIdClave As New SqlParameter("@IdClave", SqlDbType.BigInt)
                ParIdClave.Value = Me.DGVProductos.Item("IdCotDet", Me.DGVProductos.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(ParIdClave)

                Try
                    cmd.ExecuteReader()
                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                ' A delete is logged with the same "Modif.Prod" note text as an edit.
                Call Graba_Notas(Me.XIdTipodesde, Val(Me.TxtIdCot.Text), "Modif.Prod", "Modifica Producto de " + Me.XIdTipodesde + " Nº" + Me.TxtNroCot.Text + " Proy:" + Me.TxtCodProy.Text)
                Me.Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

        ' KeyBuscar still holds the deleted line id. Once that row is gone, Find returns -1 and
        ' the grid is not scrolled.
        Me.BuscarGrillaProductos()

    End Sub
End Class
