' Manages one sales quotation on a form: its header fields, a line grid and a margin grid that
' share one table, and a grid of conditions that can be ticked. On load the key comes from the
' shared VELTEVIK_ globals; Inicia_campos resets everything, Llena_Campos reloads the header and
' then the lines and conditions, and Activa_Campos switches between new (1), editing (2) and
' viewing (3). Each database step opens the shared Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion before the next step opens it again. Line changes, searches and approvals go
' through modal dialogs that read VELTEVIK_ globals set just before ShowDialog and return values
' through the same globals. After any change the pattern is Grabar or a line procedure, then Suma
' on the server, then Llena_Campos so the totals shown come from the database.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVCotizacionaE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the usual designer pattern, components that must be disposed together with the form are
    ''' added to this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ButtonExportNV As System.Windows.Forms.Button
    ''' <summary>
    ''' A checkbox cell can hold Nothing until it is first set, so reading it as a Boolean needs a
    ''' check first.
    ''' </summary>
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Grabar reads this column by the name "idCondicion" as the condition id it sends with each
    ''' row's Sel value.
    ''' </summary>
    Friend WithEvents idCondicion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCond As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotasCond As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The fields from here on hold form state rather than controls. Public ones can be set by
    ''' other code before or after the form is shown.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object, so its type is only checked where the value is used, not where it is
    ''' assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Id of a quotation line that Llena_Detalle should scroll back to after a reload; 0 means no
    ''' line. Load resets it to 0, and ButtonRecEditar sets it before opening the line dialog.
    ''' </summary>
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' There is no initializer here, so this stays Nothing until some code assigns a table.
    ''' </summary>
    Public TablaRecursoVenta As DataTable
    Private idNV As Long
    ''' <summary>
    ''' Filled by calcularcambio from the parDoc column; it keeps its previous value when the rate
    ''' query returns no row.
    ''' </summary>
    Private parDoc As Object
    ''' <summary>
    ''' Filled by calcularcambio from the CombioAMonedaEmp column; a negative value makes the rate
    ''' fall back to 1.
    ''' </summary>
    Private CambioAMonedaEmp As Object

    ''' <summary>
    ''' Runs ClearMemory on every close, including the close done by ButtonEliminar after a delete.
    ''' </summary>
    Private Sub FormVCotizacionaE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Opens the quotation given by the search screen (VELTEVIK_LlaveActual), or a blank one for
    ''' Nuevo.
    ''' </summary>
    Private Sub FormVCotizacionaE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The globals are copied at once because the child dialogs this form opens later overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        KeyBuscar = 0
        WModif_Detalle = False
        Inicia_campos()
        ' Appending "" turns Nothing into "" so Val returns 0; a key of "15" loads quotation 15 in
        ' view mode, while 0, Nothing or non-numeric text leaves a blank header in mode 1.
        If Val(MOD_LlaveActual & "") <> 0 Then
            ' The id has to be in TxtIdCotizacion before Llena_Campos, because every load query
            ' reads the id from this text box.
            TxtIdCotizacion.Text = MOD_LlaveActual
            Llena_Campos()
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        ' Id 0 marks an unsaved quotation; Grabar sends it as the input of an in/out parameter and
        ' gets the new id back.
        TxtIdCotizacion.Text = 0
        TxtNroCotObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        txtcorreocontacto.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        TxtFormaPago.Text = ""
        ' The emission date is set before calcularcambio runs, since the rate query sends this
        ' date.
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        ' States are indexes into aEstadoDoc: 0 is the starting one, 2 is treated as finished by
        ' Editar, Terminar and Enviar.
        TxtEstadoCotizacion.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtNotasCot.Text = ""
        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtTotal.Text = 0
        TxtTituloIva.Text = "IVA " & Lee_Opciones("IVA") & "%"
        PanelIncremeto.Visible = False
        ' The default currency goes in before calcularcambio, which gives rate 1 without a query
        ' when the currency is "".
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()
        Llena_Glosa(ComboCategoria, 67)
        Llena_Glosa(ComboSubCategoria, 68)
        Llena_Vendedores()
        ' Set after Llena_Vendedores binds the list, because binding replaces the combo text with
        ' the first user.
        ComboVendedor.Text = VELTEVIK_Usuario
        ' Grids are unbound here; Llena_Condiciones then reloads the conditions with id 0, so
        ' every condition shows unticked.
        DGVRecursos.DataSource = Nothing
        DGVMargen.DataSource = Nothing
        Llena_Condiciones()
    End Sub

    ' 1 new header, 2 editing, 3 looking at a saved quotation.
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Example: n=1 leaves only the header panel and Grabar enabled; n=2 enables everything
        ' except Editar; n=3 enables everything except the header panel and Grabar.
        PanelCabeza.Enabled = (n <> 3)
        TabDetalle.Enabled = (n <> 1)
        ButtonGrabar.Enabled = (n <> 3)
        ButtonNuevo.Enabled = (n <> 1)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n <> 1)
        ButtonDuplicar.Enabled = (n <> 1)
        ButtonEnviar.Enabled = (n <> 1)
        ButtonImprimir.Enabled = (n <> 1)
        ButtonAdjuntos.Enabled = (n <> 1)
        ButtonNotas.Enabled = (n <> 1)
        ButtonEstado.Enabled = (n <> 1)
        ButtonTerminar.Enabled = (n <> 1)
        ' Aprobado also needs the approval state to differ from index 0 of aEstadoAprobado, i.e.
        ' the quotation must have been sent for approval.
        ButtonAprobado.Enabled = (n <> 1) And TxtEstadoAprobado.Text <> aEstadoAprobado(0)
    End Sub

    ' Fills a combo with one glosa list (67 categories, 68 sub-categories).
    Private Sub Llena_Glosa(ByVal Combo As ComboBox, ByVal Tipo As Integer)
        Dim dt As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_MGlosas_Buscar @Cliente,@Empresa,@Tipo", Conn)
        ' If() passes "" instead of Nothing when the global is unset, so the parameter always
        ' carries a value.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", Tipo)
        Try
            ' A failed fill is shown and the combo is still bound, then to an empty or partial
            ' table.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The typed or loaded text is saved because assigning DataSource selects the first row and
        ' replaces Text; it is put back afterwards.
        Dim Texto As String = Combo.Text
        Combo.DataSource = dt
        Combo.DisplayMember = "Nombre"
        ' Value and display are both the name, so Grabar can send the combo's Text as the stored
        ' category.
        Combo.ValueMember = "Nombre"
        Combo.Text = Texto
    End Sub

    Private Sub Llena_Vendedores()
        Dim dt As New DataTable
        Abre_Coneccion(False)
        ' The two trailing arguments are sent as empty literals; only the client parameter is
        ' bound.
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_admin_usuarios_Buscar @Cliente,'',''", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Binding puts the first user into the combo; callers set ComboVendedor.Text afterwards to
        ' the real seller.
        ComboVendedor.DataSource = dt
        ComboVendedor.DisplayMember = "Usuario"
        ComboVendedor.ValueMember = "Usuario"
    End Sub

    ''' <summary>
    ''' Loads the quotation TxtIdCotizacion, then its lines and conditions.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_VentaCotizacioncabeza_Editar @Cliente, @Empresa, @IdCotizacion", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdCotizacion", Val(TxtIdCotizacion.Text))
        ' The reader works on the shared Conn, which is closed only after Dr.Close below.
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader
        If Dr.Read Then
            ' Columns are matched by lower-cased name, so column order and case do not matter; a
            ' column with no Case is ignored, and a missing column leaves its field as it was.
            For i As Integer = 0 To Dr.FieldCount - 1
                ' DBNull becomes Nothing so that Valor & "" gives "" and Val gives 0 for empty
                ' columns.
                Dim Valor As Object = IIf(DBNull.Value.Equals(Dr.Item(i)), Nothing, Dr.Item(i))
                Select Case Dr.GetName(i).ToLower
                    Case "nrocotobra" : TxtNroCotObra.Text = Valor & ""
                    Case "obra" : TxtObra.Text = Valor & ""
                    Case "descripcion" : TxtDescripcion.Text = Valor & ""
                    Case "idper" : TxtIdPer.Text = Val(Valor & "")
                    Case "rut" : TxtRut.Text = Valor & ""
                    Case "nombre" : TxtNombre.Text = Valor & ""
                    Case "idatencion" : TxtIdAtencion.Text = Val(Valor & "")
                    Case "atencion" : TxtAtencion.Text = Valor & ""
                    Case "correocontacto" : txtcorreocontacto.Text = Valor & ""
                    Case "sucursal" : TxtSucursal.Text = Val(Valor & "")
                    Case "nombresucursal" : TxtNombreSucursal.Text = Valor & ""
                    Case "formapago" : TxtFormaPago.Text = Valor & ""
                    Case "moneda" : TxtMoneda.Text = Valor & ""
                    ' CDbl(Nothing) is 0, so a null rate shows 0 and ButtonGrabar then refuses to
                    ' save until a valid rate is set.
                    Case "cambio" : TxtCambio.Text = CDbl(Valor)
                    ' Null dates are skipped so the pickers keep their previous value instead of
                    ' failing on Nothing.
                    Case "femision" : If Not IsNothing(Valor) Then DTPFEmision.Value = Valor
                    Case "fechavence" : If Not IsNothing(Valor) Then DTPFechaVence.Value = Valor
                    Case "estadocotizacion" : TxtEstadoCotizacion.Text = Valor & ""
                    Case "estadoaprobado" : TxtEstadoAprobado.Text = Valor & ""
                    Case "notas" : TxtNotasCot.Text = Valor & ""
                    Case "categoria" : ComboCategoria.Text = Valor & ""
                    Case "subcategoria" : ComboSubCategoria.Text = Valor & ""
                    Case "vendedor" : ComboVendedor.Text = Valor & ""
                    Case "suma" : TxtSuma.Text = Val(Valor & "")
                    Case "neto" : TxtNeto.Text = Val(Valor & "")
                    Case "exento" : TxtExento.Text = Val(Valor & "")
                    Case "iva" : TxtIva.Text = Val(Valor & "")
                    Case "total" : TxtTotal.Text = Val(Valor & "")
                End Select
            Next
        End If
        Dr.Close()
        Cierra_Coneccion()
        ' The totals are reformatted with the company's currency decimals; with 2 decimals, 1234.5
        ' becomes "1,234.50" in a culture that groups with commas.
        For Each Caja As TextBox In {TxtSuma, TxtNeto, TxtExento, TxtIva, TxtTotal}
            Caja.Text = CDbl(Val(Caja.Text)).ToString("N" & VELTEVIK_DecimalesMoneda)
        Next
        ' Lines and conditions load after the header and both read the id from TxtIdCotizacion.
        Llena_Detalle()
        Llena_Condiciones()
    End Sub

    ''' <summary>
    ''' Loads the quotation's lines into the detail grid and the margin grid, and goes back to
    ''' KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Detalle()
        Dim Dt As New DataTable
        Abre_Coneccion(False)
        Dim Da As New SqlClient.SqlDataAdapter("exec TORVEREX_VentaCotizacionDetalle_Buscar @Cliente,@Empresa,@IdCotizacion", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Da.SelectCommand.Parameters.AddWithValue("@IdCotizacion", Val(TxtIdCotizacion.Text))
        Try
            Da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The detail grid goes through a BindingSource so Find and Position can reselect a line;
        ' the margin grid is bound to the same DataTable and shows the same rows.
        Dim Bs As New BindingSource
        Bs.DataSource = Dt
        DGVRecursos.DataSource = Bs
        DGVMargen.DataSource = Dt
        ' Repositioning needs a non-zero KeyBuscar and an IdCotizacionDet column; KeyBuscar is not
        ' cleared here, so later reloads return to the same line.
        If KeyBuscar <> 0 And Dt.Columns.Contains("IdCotizacionDet") Then
            ' Find returns -1 when no row has that id; the grid is scrolled only for a found row.
            Dim Fila As Integer = Bs.Find("IdCotizacionDet", KeyBuscar)
            Bs.Position = Fila
            If Fila >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = Fila
        End If
    End Sub

    ' Conditions the quotation may carry (the conditions list), with its own marked Seleccionado.
    Private Sub Llena_Condiciones()
        Dim Dt As New DataTable
        Dim DtCot As New DataTable
        Abre_Coneccion(False)
        Dim Da As New SqlClient.SqlDataAdapter("exec TORVEREX_VentaCotizacionCond_Buscar @Cliente,@Empresa", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim DaCot As New SqlClient.SqlDataAdapter("exec TORVEREX_VentaCotizacionCondiciones_Buscar @Cliente,@Empresa,@IdCotizacion", Conn)
        DaCot.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DaCot.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DaCot.SelectCommand.Parameters.AddWithValue("@IdCotizacion", Val(TxtIdCotizacion.Text))
        Try
            Da.Fill(Dt)
            ' The quotation's own conditions are read only for a saved quotation; with id 0 DtCot
            ' stays empty and every row stays "No".
            If Val(TxtIdCotizacion.Text) <> 0 Then DaCot.Fill(DtCot)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Seleccionado is added on the client after the fill; the procedure does not return it.
        Dt.Columns.Add("Seleccionado", GetType(String))
        For Each Fila As DataRow In Dt.Rows
            Fila("Seleccionado") = "No"
            If Dt.Columns.Contains("IdCondicion") And DtCot.Columns.Contains("IdCondicion") Then
                ' The filter is built from Val so it is always a numeric literal; IdCondicion 7
                ' gives "IdCondicion = 7", and any match in DtCot marks the row "Si".
                If DtCot.Select("IdCondicion = " & Val(Fila("IdCondicion") & "")).Length > 0 Then Fila("Seleccionado") = "Si"
            End If
        Next
        ' Binding raises DataBindingComplete, which turns Seleccionado into the Sel tick.
        DGVCondiciones.DataSource = Dt
    End Sub

    ' A condition that belongs to the quotation (Seleccionado = Si) shows ticked.
    Private Sub DGVCondiciones_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DGVCondiciones.DataBindingComplete
        ' Sel is not bound to the table, so its ticks are set here from Seleccionado after each
        ' binding; rows without a DataRowView are skipped.
        For Each Fila As DataGridViewRow In DGVCondiciones.Rows
            Dim Item As DataRowView = TryCast(Fila.DataBoundItem, DataRowView)
            If Not IsNothing(Item) AndAlso Item.Row.Table.Columns.Contains("Seleccionado") Then
                Fila.Cells("Sel").Value = (Item("Seleccionado") & "" = "Si")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves the header (TORVEREX_VentaCotizacioncabeza_Grabar) and the conditions ticked.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            ' Unlike the other calls, this one is a stored-procedure command with typed, sized
            ' parameters.
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_VentaCotizacioncabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            With Cmd.Parameters
                .Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                .Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                .Add("@Obra", SqlDbType.VarChar, 10).Value = TxtObra.Text
                .Add("@NroCotObra", SqlDbType.BigInt).Value = Val(TxtNroCotObra.Text)
                ' Dates are sent as short-date strings of the current culture, cut to the VarChar
                ' 10 size.
                .Add("@FEmision", SqlDbType.VarChar, 10).Value = DTPFEmision.Value.ToShortDateString
                .Add("@FechaVence", SqlDbType.VarChar, 10).Value = DTPFechaVence.Value.ToShortDateString
                .Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtDescripcion.Text
                .Add("@IdPer", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
                .Add("@Rut", SqlDbType.VarChar, 30).Value = TxtRut.Text
                .Add("@IdAtencion", SqlDbType.BigInt).Value = Val(TxtIdAtencion.Text)
                .Add("@Sucursal", SqlDbType.BigInt).Value = Val(TxtSucursal.Text)
                .Add("@FormaPago", SqlDbType.VarChar, 40).Value = TxtFormaPago.Text
                .Add("@Moneda", SqlDbType.VarChar, 20).Value = TxtMoneda.Text
                ' CDbl reads the rate with the current culture, so a value formatted by
                ' calcularcambio such as "950.50000" parses back.
                .Add("@Cambio", SqlDbType.Decimal).Value = CDbl(TxtCambio.Text)
                .Add("@EstadoCotizacion", SqlDbType.VarChar, 20).Value = TxtEstadoCotizacion.Text
                .Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
                .Add("@Notas", SqlDbType.Text).Value = TxtNotasCot.Text
                .Add("@Categoria", SqlDbType.VarChar, 50).Value = ComboCategoria.Text
                .Add("@SubCategoria", SqlDbType.VarChar, 50).Value = ComboSubCategoria.Text
                .Add("@Vendedor", SqlDbType.VarChar, 20).Value = ComboVendedor.Text
                .Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
            End With
            ' A new quotation (id 0) comes back with the id it was given.
            Dim Act As New SqlClient.SqlParameter("@IdCotizacion", SqlDbType.BigInt)
            ' InputOutput: the current id goes in (0 for a new quotation) and the id the procedure
            ' assigns comes back.
            Act.Direction = ParameterDirection.InputOutput
            Act.Value = Val(TxtIdCotizacion.Text)
            Cmd.Parameters.Add(Act)
            Cmd.ExecuteNonQuery()
            ' The text box changes only for a non-null, non-zero return, so a null output keeps
            ' the id it had.
            If Not IsDBNull(Act.Value) AndAlso Val(Act.Value & "") <> 0 Then TxtIdCotizacion.Text = Act.Value
            ' Conditions are written after the header so a new quotation already has its id; every
            ' row is sent, ticked as "Si" and unticked as "No".
            For Each Fila As DataGridViewRow In DGVCondiciones.Rows
                ' The grid's empty new row has no condition and is skipped.
                If Fila.IsNewRow Then Continue For
                Dim CmdC As New SqlClient.SqlCommand("exec TORVEREX_VentaCotizacionCondiciones_Grabar @IdCotizacion,@IdCondicion,@Seleccionado", Conn)
                CmdC.Parameters.AddWithValue("@IdCotizacion", Val(TxtIdCotizacion.Text))
                CmdC.Parameters.AddWithValue("@IdCondicion", Val(Fila.Cells("idCondicion").Value & ""))
                CmdC.Parameters.AddWithValue("@Seleccionado", IIf(Fila.Cells("Sel").Value = True, "Si", "No"))
                CmdC.ExecuteNonQuery()
            Next
            ' The connection is closed on both paths; errors are shown and not rethrown, so
            ' callers check TxtIdCotizacion afterwards.
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' The header totals are recomputed from the lines.
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            ' The totals are recomputed in the database only; the form shows them after the
            ' Llena_Campos call that every caller makes next.
            Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_VentaCotizacioncabeza_Suma @Cliente, @Empresa, @IdCotizacion", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@IdCotizacion", Val(TxtIdCotizacion.Text))
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' Rate of the currency in TxtMoneda on the emission date, or 1.
    Private Sub calcularcambio()
        ' No currency means rate 1 without any query.
        If TxtMoneda.Text = "" Then
            TxtCambio.Text = 1
            Exit Sub
        End If
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha", Conn)
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
        ' The date is sent as CStr of the picker value, i.e. in the current culture's date format.
        cmd.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' The read result is kept in Hay so the reader can be closed before the decision below.
        Dim Hay As Boolean = dr.Read
        If Hay Then
            parDoc = IIf(DBNull.Value.Equals(dr("parDoc")), "", dr("parDoc"))
            CambioAMonedaEmp = IIf(DBNull.Value.Equals(dr("CombioAMonedaEmp")), "", dr("CombioAMonedaEmp"))
        End If
        dr.Close()
        Cierra_Coneccion()
        ' Example: no row, CambioAMonedaEmp below 0, or parDoc "" or 0 all give rate 1; parDoc
        ' 950.5 with CambioAMonedaEmp 0 gives "950.50000" (N5, with culture separators).
        If Not Hay OrElse Val(CambioAMonedaEmp & "") < 0 OrElse Val(parDoc & "") = 0 Then
            TxtCambio.Text = 1
        Else
            TxtCambio.Text = CDbl(parDoc).ToString("N5")
        End If
    End Sub

    Private Function Lee_FormaPago() As String
        Abre_Coneccion(False)
        Dim SQLCm As New SqlClient.SqlCommand("exec TORVEREX_mperproveedores_Editar @cliente,@empresa,@idper", Conn)
        SQLCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SQLCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' The client id is passed as the text box string, not converted with Val.
        SQLCm.Parameters.AddWithValue("@idper", TxtIdPer.Text)
        Dim dr As SqlClient.SqlDataReader = SQLCm.ExecuteReader
        ' Returns "" when the client has no row or a null FormaPago.
        Lee_FormaPago = ""
        If dr.Read Then Lee_FormaPago = IIf(DBNull.Value.Equals(dr("FormaPago")), "", dr("FormaPago"))
        dr.Close()
        Cierra_Coneccion()
    End Function

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A work is required because Inicia_campos copies VELTEVIK_Obra into TxtObra for the new
        ' header.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Index 2 of aEstadoDoc blocks editing until Terminar sets the quotation back to index 1.
        If TxtEstadoCotizacion.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A client, a currency with a non-zero rate, and a due date not before the emission date
        ' are required before Grabar runs.
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Or Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe agregar Moneda y Cambio validos.")
            Exit Sub
        End If
        ' Only the dates are compared, so the time part of the pickers is ignored.
        If DTPFechaVence.Value.Date < DTPFEmision.Value.Date Then
            MsgBox("Fecha de Vencimiento no puede ser menor a Fecha de Emision")
            Exit Sub
        End If
        Grabar()
        ' A new quotation whose save failed still has id 0, so no notes, totals or reload follow.
        If Val(TxtIdCotizacion.Text) = 0 Then Exit Sub
        ' The first save logs the initial state and a creation note, then switches to Editar so
        ' later saves log Modifica.
        If MOD_AccionActual = "Nuevo" Then
            Graba_Estados("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Estado", TxtEstadoCotizacion.Text)
            Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Crea", "Crea Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            MOD_AccionActual = "Editar"
        Else
            Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Modifica", "Modifica Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        End If
        ' Totals are recomputed from the lines and the header is reloaded so the formatted totals
        ' and returned id show.
        Suma()
        Llena_Campos()
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdCotizacion.Text) = 0 Then Exit Sub
        ' An approved quotation (index 2 of aEstadoAprobado) cannot be deleted.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_VentaCotizacioncabeza_Eliminar @Cliente,@Empresa,@IdCotizacion", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@IdCotizacion", Val(TxtIdCotizacion.Text))
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            ' On failure the form stays open and no delete note is written.
            Exit Sub
        End Try
        ' The note uses the id still in the text box, so it is written after the delete and before
        ' the form closes.
        Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Elimina", "Elimina Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        Me.Close()
    End Sub

    ' A copy of the quotation with its lines, opened for editing.
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        If Val(TxtIdCotizacion.Text) = 0 Then Exit Sub
        If MsgBox("¿ Desea duplicar la Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_VentaCotizacioncabeza_Duplicar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@IdCotizacion", SqlDbType.BigInt).Value = Val(TxtIdCotizacion.Text)
            Cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
            Dim Act As New SqlClient.SqlParameter("@IdCotizacionAct", SqlDbType.BigInt)
            ' Output only: the procedure returns the id of the copy.
            Act.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(Act)
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The copy's id replaces the current one, so Llena_Campos below loads the copy; a null
            ' or 0 return reloads the original.
            If Not IsDBNull(Act.Value) AndAlso Val(Act.Value & "") <> 0 Then TxtIdCotizacion.Text = Act.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Llena_Campos()
        Activa_Campos(2)
        MsgBox("La Cotizacion ha sido duplicada.")
    End Sub

    ' Leaves the quotation Terminado, or back to Pendiente.
    Private Sub ButtonTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminar.Click
        If Val(TxtIdCotizacion.Text) = 0 Then Exit Sub
        ' Toggles between index 2 and index 1 of aEstadoDoc; a finished quotation goes back to 1,
        ' any other goes to 2.
        If TxtEstadoCotizacion.Text = aEstadoDoc(2) Then
            If MsgBox("¿ Esta seguro de dejar Pendiente la Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            TxtEstadoCotizacion.Text = aEstadoDoc(1)
        Else
            If MsgBox("¿ Esta seguro de dar por Terminada la Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            TxtEstadoCotizacion.Text = aEstadoDoc(2)
        End If
        ' The whole header is saved with the new state, then the state change is logged.
        Grabar()
        Graba_Estados("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Estado", TxtEstadoCotizacion.Text)
    End Sub

    Private Sub TxtEstadoCotizacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEstadoCotizacion.TextChanged
        ' Also fires when Llena_Campos loads the state, so the caption always matches the loaded
        ' state.
        If TxtEstadoCotizacion.Text = aEstadoDoc(2) Then
            ButtonTerminar.Text = "Pendiente"
        Else
            ButtonTerminar.Text = "Terminar"
        End If
    End Sub

    ' New line: the line screen opened on this quotation.
    Private Sub ButtonDesdeRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesdeRec.Click
        If Val(TxtIdCotizacion.Text) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Dim f As New FormCotizacionVentaRECR
        ' The globals are set before ShowDialog: key 0 asks for a new line, LlaveActual2 carries
        ' the quotation id.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Val(TxtIdCotizacion.Text)
        VELTEVIK_LlaveActual8 = ""
        f.ShowDialog()
        ' The note, total and reload run however the dialog was closed.
        Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Modif.Rec.", "Modifica Productos de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        ' A current cell that is also selected is required, so a grid with no chosen row is
        ' rejected.
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim f As New FormCotizacionVentaRECR
        VELTEVIK_AccionActual = "Editar"
        ' The line id is read from the IdCotizacionDet column of the current row.
        VELTEVIK_LlaveActual = DGVRecursos.Item("IdCotizacionDet", DGVRecursos.CurrentCell.RowIndex).Value
        ' Kept so the reload after the dialog scrolls back to the edited line.
        KeyBuscar = Val(VELTEVIK_LlaveActual & "")
        VELTEVIK_LlaveActual2 = Val(TxtIdCotizacion.Text)
        VELTEVIK_LlaveActual8 = ""
        f.ShowDialog()
        Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Modif.Rec.", "Modifica Productos de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_VentaCotizacionDetalle_Eliminar @IdCotizacionDet", Conn)
            ' The id goes through Val, so an empty cell sends 0.
            Cmd.Parameters.AddWithValue("@IdCotizacionDet", Val(DGVRecursos.Item("IdCotizacionDet", DGVRecursos.CurrentCell.RowIndex).Value & ""))
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Runs after the Try whether or not the delete succeeded, so the note, totals and reload
        ' always follow.
        Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Modif.Rec.", "Elimina Producto de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        Suma()
        Llena_Campos()
    End Sub

    Private Sub btnduplicarln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnduplicarln.Click
        ' Only shows the panel; BotonAceptarIncremento does the copying.
        PanelIncremeto.Visible = True
    End Sub

    ' The chosen line is copied as many times as TxtLineas says.
    Private Sub BotonAceptarIncremento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAceptarIncremento.Click
        ' IsNumeric rejects text such as "abc"; "3" passes and Val sends 3 as the number of
        ' copies.
        If IsNumeric(TxtLineas.Text) = False Then
            MessageBox.Show("Ingrese valores numéricos")
            Exit Sub
        End If
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_VentaCotizacionDetalle_duplicarUnLinea", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@IdCotizacionDet", SqlDbType.BigInt).Value = Val(DGVRecursos.Item("IdCotizacionDet", DGVRecursos.CurrentCell.RowIndex).Value & "")
            Cmd.Parameters.Add("@lineas", SqlDbType.Int).Value = Val(TxtLineas.Text)
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The panel is hidden and the data reloaded even when the procedure raised an error.
        PanelIncremeto.Visible = False
        Suma()
        Llena_Campos()
        MessageBox.Show("Lineas Duplicadas")
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        ' The document type string matches the one passed to Graba_Notas, with the quotation id in
        ' LlaveActual2.
        VELTEVIK_LlaveActual = "Cotizacion Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdCotizacion.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        If Val(TxtIdCotizacion.Text) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Dim f As New FormEAdjuntos
        ' Same document type and id convention as the notes dialog.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Cotizacion Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdCotizacion.Text)
        f.ShowDialog()
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Cotizacion Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdCotizacion.Text)
        ' The states dialog receives both the quotation id and its number within the work.
        VELTEVIK_LlaveActual3 = Val(TxtNroCotObra.Text)
        f.ShowDialog()
    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoCotizacion.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If
        ' Approvers are saved with the total multiplied by the rate; a total of 1,000 at rate
        ' 950.5 sends 950,500.
        Graba_Aprobadores(TxtObra.Text, "Cotizacion", Val(TxtIdCotizacion.Text), CDbl(TxtTotal.Text) * CDbl(TxtCambio.Text))
        Envia_Email_Aprobadores(TxtObra.Text, "Cotizacion", "Cotizacion", TxtNroCotObra.Text, Val(TxtIdCotizacion.Text))
        ' After the emails the approval state is read back from the database and the Aprobado
        ' button is enabled.
        TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, "Cotizacion", Val(TxtIdCotizacion.Text))
        ButtonAprobado.Enabled = True
        ' The first send moves a quotation from index 0 to index 1 of aEstadoDoc and logs that
        ' state.
        If TxtEstadoCotizacion.Text = aEstadoDoc(0) Then
            TxtEstadoCotizacion.Text = aEstadoDoc(1)
            Graba_Estados("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Estado", TxtEstadoCotizacion.Text)
        End If
        ' Saves the header so the new approval and document states are stored.
        Grabar()
        Graba_Notas("Cotizacion Venta", Val(TxtIdCotizacion.Text), "Enviar", "Envia Mail Aprobadores Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        MsgBox("Proceso terminado.")
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim Maprob As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Cotizacion"
        VELTEVIK_LlaveActual2 = Val(TxtIdCotizacion.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroCotObra.Text)
        ' The dialog gets "No" for a finished quotation and "Si" otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoCotizacion.Text = aEstadoDoc(2), "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' The current approval state goes in through varstr1 and the dialog's choice comes back
        ' through it; an empty return makes the form read the state from the database.
        VELTEVIK_varstr1 = TxtEstadoAprobado.Text
        Maprob.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtEstadoAprobado.Text = VELTEVIK_varstr1
        Else
            TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, "Cotizacion", Val(TxtIdCotizacion.Text))
        End If
        ' The header is saved so the approval state shown is stored.
        Grabar()
    End Sub

    ' Prints the quotation with the company's quotation format.
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Val(TxtIdCotizacion.Text) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Try
            ' The report format comes from the ImpCotizacion option for the current company.
            Dim NReporting As New Reporting(VELTEVIK_Cliente)
            NReporting.BuscaReporte(VELTEVIK_Empresa, Lee_Opciones("ImpCotizacion"))
            Dim Parametros As New ArrayList
            Dim ParamItem As New List(Of String)
            ' Each parameter is a list of name, value and flag; the False flag is stored as the
            ' string "False" in this List(Of String).
            ParamItem.Add("Empresa") : ParamItem.Add(VELTEVIK_Empresa) : ParamItem.Add(False)
            Parametros.Add(ParamItem)
            ParamItem = New List(Of String)
            ParamItem.Add("IdCotizacion") : ParamItem.Add(TxtIdCotizacion.Text) : ParamItem.Add(False)
            Parametros.Add(ParamItem)
            NReporting.CargaParametros(Parametros)
            NReporting.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        ' varnum1 is reset to 0 so a dialog closed without a choice leaves the form unchanged.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        If VELTEVIK_varnum1 = 0 Then Exit Sub
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        ' Contact and branch belong to the previous client, so they are cleared.
        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        ' The client's payment term is filled in only when none is set yet.
        If TxtFormaPago.Text = "" Then TxtFormaPago.Text = Lee_FormaPago()
    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then Exit Sub
        If VELTEVIK_Pais = "Chile" Then
            ' In Chile the value is left-padded with zeros to 10 characters, up to 8 zeros;
            ' "1234567-8" (9 characters) becomes "01234567-8".
            TxtRut.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut.Text))) & TxtRut.Text
        End If
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut", Conn)
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Dim Lector As SqlClient.SqlDataReader = Comando.ExecuteReader
        If Lector.Read Then
            ' A null IdPer gives 0, which later blocks saving.
            TxtIdPer.Text = IIf(DBNull.Value.Equals(Lector.Item("IdPer")), 0, Lector.Item("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(Lector.Item("Nombre")), "", Lector.Item("Nombre"))
        Else
            ' An unknown RUT clears the client id and name.
            MsgBox("Cliente No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
        End If
        Lector.Close()
        Cierra_Coneccion()
        If TxtFormaPago.Text = "" Then TxtFormaPago.Text = Lee_FormaPago()
    End Sub

    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim f As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' These are assigned even when nothing was chosen, so closing the dialog writes 0 and "".
        TxtIdAtencion.Text = VELTEVIK_varnum1
        TxtAtencion.Text = VELTEVIK_varstr1
        txtcorreocontacto.Text = VELTEVIK_varstr4
        ' The branch changes only when the chosen contact has one.
        If Val(VELTEVIK_varnum2 & "") <> 0 Then TxtSucursal.Text = VELTEVIK_varnum2
    End Sub

    ' The client's branch is taken from the branch search.
    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click
        Dim f As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Without a branch from the dialog the current branch stays.
        If Val(VELTEVIK_varnum2 & "") = 0 Then Exit Sub
        TxtSucursal.Text = VELTEVIK_varnum2
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mpersucursales_editar @Sucursal", Conn)
        Comando.Parameters.AddWithValue("@Sucursal", TxtSucursal.Text)
        Dim Lector As SqlClient.SqlDataReader = Comando.ExecuteReader
        ' Cleared first so a branch with no row ends with an empty name.
        TxtNombreSucursal.Text = ""
        If Lector.Read Then TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(Lector.Item("Descripcion")), "", Lector.Item("Descripcion"))
        Lector.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' The glosa list 12 holds the currencies.
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 = "" Then Exit Sub
        TxtMoneda.Text = VELTEVIK_varstr1
        ' A new currency needs its rate for the emission date.
        calcularcambio()
    End Sub

    Private Sub ButtonAyudaFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' varnum1 is reset so the dialog's value for the chosen term reaches CALCULA_FVENCE.
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 = "" Then Exit Sub
        TxtFormaPago.Text = VELTEVIK_varstr1
        ' The due date is recomputed from the emission date (passed twice), the current due date
        ' and the value returned by the dialog.
        DTPFechaVence.Value = CALCULA_FVENCE(DTPFEmision.Value, DTPFEmision.Value, DTPFechaVence.Value, VELTEVIK_varnum1)
    End Sub

    Private Sub ButtonCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCategoria.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 67
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' The list is reloaded after the dialog so entries added there appear before the choice is
        ' selected.
        Llena_Glosa(ComboCategoria, 67)
        If VELTEVIK_varstr1 <> "" Then ComboCategoria.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonSubCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSubCategoria.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 68
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Same reload as the category, with list 68.
        Llena_Glosa(ComboSubCategoria, 68)
        If VELTEVIK_varstr1 <> "" Then ComboSubCategoria.Text = VELTEVIK_varstr1
    End Sub

    ' The VAT typed by hand gives the total with the net and exempt amounts.
    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        ' Example: net 1,000, exempt 0 and VAT 190 give a total of 1,190, formatted with the
        ' company's currency decimals.
        TxtTotal.Text = (CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtIva.Text)).ToString("N" & VELTEVIK_DecimalesMoneda)
    End Sub

End Class
