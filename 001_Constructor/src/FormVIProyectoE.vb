Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVIProyectoE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtOtrosCostos As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label

    ''' <summary>
    ''' These are public fields, not properties, so any caller can change them while the form is
    ''' open and nothing on the form is notified of the change.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' This is typed Object, so it can hold a key of any type and starts as Nothing until a caller
    ''' sets it.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Long fields start at 0 until a caller assigns a value.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' This starts as Nothing, and Visual Basic's = operator treats Nothing and "" as equal, while
    ''' String methods called on it throw a NullReferenceException.
    ''' </summary>
    Public XIdTipodesde As String
    ''' <summary>
    ''' This starts as False unless a caller sets it before the form uses it.
    ''' </summary>
    Public ClienteConCamposEspeciales As Boolean

    ''' <summary>
    ''' The project's units (products) in the chosen order, as the project view screen lists them.
    ''' </summary>
    Private Sub LlenaGrillaContactos()
        Abre_Coneccion(False)
        Dim CMD As New SqlClient.SqlDataAdapter("TORVEREX_VIProyectoDet_Buscar @IdDocumento,@Orden,@TipoDesde", Conn)
        CMD.SelectCommand.Parameters.AddWithValue("@IdDocumento", Val(TxtIdDocumento.Text))
        CMD.SelectCommand.Parameters.AddWithValue("@Orden", ComboOrden.Text)
        CMD.SelectCommand.Parameters.AddWithValue("@TipoDesde", If(XIdTipodesde, ""))
        Dim DataTable1 As New DataTable
        Try
            CMD.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        DGVContactos.AutoGenerateColumns = False
        DGVContactos.DataSource = DataTable1
    End Sub

    Private Sub FormVIProyectoE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIProyectoE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XIdTipodesde = "Proyecto"

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        ' Val turns a non-numeric key into 0, which means a new document; the line above is
        ' overwritten by this one.
        TxtIdDocumento.Text = Val(VELTEVIK_LlaveActual)

        KeyBuscar = 0
        KeyBuscar1 = 0

        Inicia_campos()
        ' The type combo must be bound before Llena_Campos sets SelectedValue and before the
        ' parameter grid reads it.
        Llena_TipoProyectos()
        Llena_Campos()
        LlenaGrillaParametros()
        LlenaGrillaContactos()
        ' Runs after the units grid is filled, because it sums that grid's rows.
        total()


        If Val(TxtIdDocumento.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If


    End Sub

    Private Sub Inicia_campos()
        TxtNombreProyecto.Text = ""
        TxtCodProyecto.Text = ""
        txtDescripcion.Text = ""
        ComboTipoProyecto.SelectedValue = ""
        TxtDireccion.Text = ""
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        TxtFonos.Text = ""
        TxtEMail.Text = ""
        TxtMoneda2.Text = ""
        TxtEstadoAprobado.Text = aEstadoAprobado(0) 'estado (borrador,aprobado,anulado)
        TxtEstado.Text = aEstadoDoc(0) 'estado (borrador,aprobado,anulado)
        TxtCResultado.Text = ""

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Ubicacion")
        ComboOrden.Items.Add("NombreProd")
        ' Setting SelectedIndex fires ComboOrden_SelectedIndexChanged, which loads the units grid
        ' here. That creates the CampoTexto and Rol data columns before RescatarCamposEspeciales
        ' and the Peru header change below touch them, so keep this step ahead of those lines.
        ComboOrden.SelectedIndex = 0

        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False

        DGVContactos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVContactos.MultiSelect = False


        DGVParametros.Refresh()
        RescatarCamposEspeciales()
        DGVContactos.Refresh()

        ComboOrden.DropDownStyle = ComboBoxStyle.DropDownList
        Label37.Text = VELTEVIK_NombreNivel3
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            DGVContactos.Columns("Rol").HeaderText = "Reg. Públicos"
        End If

    End Sub

    Private Sub LlenaGrillaParametros()
        ' A document id of 0 loads no parameters.
        If TxtIdDocumento.Text = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim sql As String

        sql = "TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDocumento,'Proyecto'"
        sql += ",'Si'"
        sql = sql & ",@TipoProyecto"
        Dim CMD As New SqlDataAdapter(sql, Conn)
        AgregaParametro(CMD.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(CMD.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        AgregaParametro(CMD.SelectCommand, "@IdDocumento", TxtIdDocumento.Text)
        ' In VB, Nothing compares equal to "", so an unselected combo sends an empty type.
        AgregaParametro(CMD.SelectCommand, "@TipoProyecto", IIf(ComboTipoProyecto.SelectedValue <> "", ComboTipoProyecto.SelectedValue, ""))
        Dim BindingSource1 As New BindingSource
        Dim DataTable1 As New DataTable
        CMD.Fill(DataTable1)
        BindingSource1.DataSource = DataTable1
        DGVParametros.DataSource = BindingSource1.DataSource
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Campos()
        Dim DS As New DataSet
        Abre_Coneccion(False)
        Dim myCommand As New SqlCommand
        myCommand.CommandText = String.Format("exec TORVEREX_ViProyecto_editar @Cliente,@Empresa,@IdDocumento")
        myCommand.Connection = Conn
        AgregaParametro(myCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(myCommand, "@Empresa", VELTEVIK_Empresa)
        AgregaParametro(myCommand, "@IdDocumento", Val(TxtIdDocumento.Text))
        Dim dr As SqlDataReader = myCommand.ExecuteReader()
        If dr.Read() Then
            ' Every null column maps to "", so a missing record field clears the box instead of
            ' failing.
            TxtIdDocumento.Text = IIf(DBNull.Value.Equals(dr.Item("IdDocumento")), "", dr.Item("IdDocumento"))
            TxtCodProyecto.Text = IIf(DBNull.Value.Equals(dr.Item("CodProy")), "", dr.Item("CodProy"))
            TxtNombreProyecto.Text = IIf(DBNull.Value.Equals(dr.Item("NombreProy")), "", dr.Item("NombreProy"))
            txtDescripcion.Text = IIf(DBNull.Value.Equals(dr.Item("descripcion")), "", dr.Item("descripcion"))
            TxtDireccion.Text = IIf(DBNull.Value.Equals(dr.Item("Direccion")), "", dr.Item("Direccion"))
            TxtComuna.Text = IIf(DBNull.Value.Equals(dr.Item("Comuna")), "", dr.Item("Comuna"))
            TxtCiudad.Text = IIf(DBNull.Value.Equals(dr.Item("Ciudad")), "", dr.Item("Ciudad"))
            TxtFonos.Text = IIf(DBNull.Value.Equals(dr.Item("Fono")), "", dr.Item("Fono"))
            TxtEMail.Text = IIf(DBNull.Value.Equals(dr.Item("Email")), "", dr.Item("Email"))
            TxtCResultado.Text = IIf(DBNull.Value.Equals(dr.Item("CResultado")), "", dr.Item("CResultado"))
            TxtMoneda2.Text = IIf(DBNull.Value.Equals(dr.Item("Moneda")), "", dr.Item("Moneda"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(dr.Item("Estado")), "", dr.Item("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dr.Item("EstadoAprobado")), "", dr.Item("EstadoAprobado"))

            ComboVigente.Text = IIf(DBNull.Value.Equals(dr.Item("Activo")), "", dr.Item("Activo"))
            ComboTipoProyecto.SelectedValue = IIf(DBNull.Value.Equals(dr.Item("TipoProyecto")), "", dr.Item("TipoProyecto"))

        End If
        dr.Close()
        Cierra_Coneccion()
        ' This refills the parameter grid with the type just loaded. Load calls it again
        ' afterwards, so it runs twice on open.
        LlenaGrillaParametros()
        DGVParametros.Refresh()
    End Sub

    ''' <summary>
    ''' n is not read. Every call locks the header and shows "Vista".
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer) 'n=1 Agregar, 2 Editar, 3 Vista
        ' The header is typed while creating or editing; the code only while creating.
        TxtCodProyecto.ReadOnly = (n <> 1)
        PanelCabeza.Enabled = (n <> 3)
        ButtonGrabar.Enabled = (n <> 3)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n = 3)
        ButtonEstado.Enabled = (n = 3)
        ButtonAprobado.Enabled = (n = 3)
        ButtonNotas.Enabled = True
        LblAccion.Text = IIf(n = 1, "Creando...", IIf(n = 2, "Editando...", "Vista"))
    End Sub

    Private Sub total()

        Dim xtotal As Double
        Dim xcantidad As Long
        For i = 0 To DGVContactos.Rows.Count - 1
            ' Each row adds its price, and each row counts once, even with a zero price.
            xtotal = xtotal + Val(DGVContactos.Rows(i).Cells("Precio").Value)
            xcantidad = xcantidad + 1
        Next

        txtTotal.Text = xtotal.ToString("N2")
        ' The count also uses "N2", so two rows with prices 1500.5 and 2000 show Total 3,500.50
        ' and Cantidad 2.00 (separators depend on culture).
        TxtCantidad.Text = xcantidad.ToString("N2")
    End Sub

    Private Sub DGVContactos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVContactos.DoubleClick
        total()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        ' Notes are keyed by XIdTipodesde as received from the caller, while attachments always
        ' use "Proyecto".
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        ' The shared VELTEVIK_ globals are overwritten here and not restored. This form copied its own
        ' keys in Load, so it no longer depends on them.
        f.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Proyecto"
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)

        f.MOD_EDITA = IIf(Valida_Usuario("M10", 3), "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("M10", 4), "Si", "No")
        f.ShowDialog()

    End Sub

    Private Sub Llena_TipoProyectos()
        Dim dt As New DataTable
        dt.Columns.Add("Nombre", GetType(String))

        Dim sql As String
        Dim cmd As SqlDataAdapter

        sql = "TORVEREX_VIglosas_Buscar @Cliente,@Empresa,47" 'Proyectos

        cmd = New SqlDataAdapter(sql, Conn)
        AgregaParametro(cmd.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(cmd.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        cmd.Fill(dt)

        ComboTipoProyecto.DataSource = dt
        ComboTipoProyecto.DisplayMember = "Nombre"
        ' Display and value are both the name, so Llena_Campos selects the type by its name text.
        ComboTipoProyecto.ValueMember = "Nombre"
        ' SelectedIndex = 0 throws if the query returns no rows. Fill opens and closes Conn itself
        ' when it is closed, so no Abre_Coneccion is needed.
        ComboTipoProyecto.SelectedIndex = 0
    End Sub

    Private Sub ComboOrden_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOrden.SelectedIndexChanged
        LlenaGrillaContactos()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub Imprimir()

 
    End Sub

    ''' <summary>
    ''' This handler and DGVContactos_DoubleClick both handle DGVContactos.DoubleClick, so one
    ''' double-click recomputes totals and may also open the product view.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVContactos.DoubleClick
        'CARACTERISTICAS DEL PRODUCTO
        Dim xId As String = "0"
        Dim xsql As String = ""
        If Not IsNothing(DGVContactos.CurrentCell) Then
            ' Opens only when the current cell is selected. A row with no positive idrec shows a
            ' message instead.
            If DGVContactos.CurrentCell.Selected Then
                Dim f As New FormVIProductosV
                VELTEVIK_AccionActual = "Ver"
                VELTEVIK_LlaveActual2 = "Producto"
                VELTEVIK_LlaveActual = DGVContactos.Item("idrec", DGVContactos.CurrentCell.RowIndex).Value.ToString

                If Val(VELTEVIK_LlaveActual) > 0 Then
                    f.ShowDialog()
                Else
                    MsgBox("No Se encontraron Caracteristicas")
                End If

            End If
        End If
    End Sub

    Private Sub DGVContactos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVContactos.CellContentClick
        Dim xId As String = "0"
        Dim xsql As String = ""

        ' These are positions in the Columns collection, not DisplayIndex. Reordering in
        ' LlenaGrillaContactos does not change them, but adding, removing or moving a designer
        ' column shifts which column each number hits.
        If e.ColumnIndex = 14 Then
            xId = DGVContactos.Item("IdReserva", e.RowIndex).Value.ToString
            xsql = "exec TORVEREX_VIReserva_Editar @Cliente,@Empresa,@Id"
        End If
        If e.ColumnIndex = 15 Then
            xId = DGVContactos.Item("IdPromesa", e.RowIndex).Value.ToString
            xsql = "exec TORVEREX_VIPromesa_Editar @Cliente,@Empresa,@Id"
        End If
        If e.ColumnIndex = 16 Then
            xId = DGVContactos.Item("IdEscritura", e.RowIndex).Value.ToString
            xsql = "exec TORVEREX_VIEscritura_Editar @Cliente,@Empresa,@Id"
        End If

        ' Clicks outside the three columns leave xId at "0" and do nothing.
        If Val(xId) > 0 Then
            Abre_Coneccion(False)

            Dim myCommand As New SqlCommand
            Dim xadmin As Integer = 0

            myCommand.CommandText = String.Format(xsql)
            myCommand.Connection = Conn
            AgregaParametro(myCommand, "@Cliente", VELTEVIK_Cliente)
            AgregaParametro(myCommand, "@Empresa", VELTEVIK_Empresa)
            AgregaParametro(myCommand, "@Id", Val(xId))
            Dim dr As SqlDataReader = myCommand.ExecuteReader()

            If dr.Read() Then xadmin = IIf(DBNull.Value.Equals(dr.Item("idadmin")), "", dr.Item("idadmin"))
            dr.Close()
            Cierra_Coneccion()

            ' After editing the sale, the grid and totals are reloaded because the unit's states
            ' may have changed.
            If Val(xadmin) > 0 Then
                Dim f As New FormVIAdminE
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = xadmin
                f.ShowDialog()
                LlenaGrillaContactos()
                total()
            End If

        End If
    End Sub

    Private Sub RescatarCamposEspeciales()
        LstCamposExtras.Items.Clear()
        ClienteConCamposEspeciales = False

        ' Hide all four first, so names no longer returned do not leave a column visible.
        DGVContactos.Columns("CampoTexto1").Visible = False
        DGVContactos.Columns("CampoTexto2").Visible = False
        DGVContactos.Columns("CampoTexto3").Visible = False
        DGVContactos.Columns("CampoTexto4").Visible = False

        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_VIParametros_Buscar @Cliente,@Empresa,0, 'Si','CamposEspeciales'"
        Dim CMD As New SqlDataAdapter(sql, Conn)
        AgregaParametro(CMD.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(CMD.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        Dim BindingSource1 As New BindingSource
        Dim DataTable1 As New DataTable
        Dim DataSet1 As New DataSet

        Try
            CMD.Fill(DataTable1)
            BindingSource1.DataSource = DataTable1
        Catch ex As Exception
            ' On failure the table stays empty, so ClienteConCamposEspeciales remains False.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        For i = 0 To DataTable1.Rows.Count - 1
            ClienteConCamposEspeciales = True

            LstCamposExtras.Items.Add(DataTable1.Rows(i).Item("Nombre").ToString.Trim)

            ' Only the first four names get a grid column. Later names go only into
            ' LstCamposExtras.
            If i = 0 Then
                DGVContactos.Columns("CampoTexto1").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto1").Visible = True
            End If
            If i = 1 Then
                DGVContactos.Columns("CampoTexto2").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto2").Visible = True
            End If
            If i = 2 Then
                DGVContactos.Columns("CampoTexto3").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto3").Visible = True
            End If
            If i = 3 Then
                DGVContactos.Columns("CampoTexto4").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto4").Visible = True
            End If

        Next i

    End Sub

    Private Sub ButtonExportarDetalleProyecto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExportarDetalleProyecto.Click
        ExportarExcelGrillaDetalleProyecto()
    End Sub

    Private Sub ExportarExcelGrillaDetalleProyecto()
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Exportador.Export(Grilla1, SaveFile.FileName)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
            MsgBox("Exportacion completa", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub AgregaParametro(ByVal cmd As SqlCommand, ByVal nombre As String, ByVal valor As Object)
        ' Every value reaches the server as text, and Nothing becomes "" through the
        ' concatenation. CStr uses the current culture, so a fractional Double can come out with a
        ' comma, for example "1,5".
        cmd.Parameters.AddWithValue(nombre, CStr("" & valor))
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_AccionActual = "Nuevo"
        TxtIdDocumento.Text = 0
        Inicia_campos()
        DGVParametros.DataSource = Nothing
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtCodProyecto.Text.Trim = "" Or TxtNombreProyecto.Text.Trim = "" Then
            MsgBox("Debe ingresar Codigo y Nombre del Proyecto.")
            Exit Sub
        End If
        Dim Nuevo As Boolean = (Val(TxtIdDocumento.Text) = 0)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_ViProyecto_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim Id As SqlParameter = cmd.Parameters.Add("@IdDocumento", SqlDbType.BigInt)
            Id.Value = Val(TxtIdDocumento.Text)
            Id.Direction = ParameterDirection.InputOutput
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@CodProy", SqlDbType.VarChar, 20).Value = TxtCodProyecto.Text
            cmd.Parameters.Add("@NombreProy", SqlDbType.VarChar, 100).Value = TxtNombreProyecto.Text
            cmd.Parameters.Add("@Descripcion", SqlDbType.VarChar, 200).Value = txtDescripcion.Text
            cmd.Parameters.Add("@Direccion", SqlDbType.VarChar, 100).Value = TxtDireccion.Text
            cmd.Parameters.Add("@Comuna", SqlDbType.VarChar, 50).Value = TxtComuna.Text
            cmd.Parameters.Add("@Ciudad", SqlDbType.VarChar, 50).Value = TxtCiudad.Text
            cmd.Parameters.Add("@Fono", SqlDbType.VarChar, 50).Value = TxtFonos.Text
            cmd.Parameters.Add("@Email", SqlDbType.VarChar, 100).Value = TxtEMail.Text
            cmd.Parameters.Add("@CResultado", SqlDbType.VarChar, 20).Value = TxtCResultado.Text
            cmd.Parameters.Add("@Moneda", SqlDbType.VarChar, 20).Value = TxtMoneda2.Text
            cmd.Parameters.Add("@Estado", SqlDbType.VarChar, 20).Value = TxtEstado.Text
            cmd.Parameters.Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add("@Activo", SqlDbType.VarChar, 2).Value = ComboVigente.Text
            cmd.Parameters.Add("@TipoProyecto", SqlDbType.VarChar, 50).Value = If(ComboTipoProyecto.SelectedValue, "").ToString
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdDocumento.Text = Id.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        If Nuevo Then
            Graba_Estados(XIdTipodesde, Val(TxtIdDocumento.Text), "Estado", TxtEstado.Text)
            Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Crea", "Crea Proyecto " & TxtCodProyecto.Text)
        Else
            Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Modifica", "Modifica Proyecto " & TxtCodProyecto.Text)
        End If
        MOD_AccionActual = "Editar"
        Llena_Campos()
        Activa_Campos(3)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_ViProyecto_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdDocumento", SqlDbType.BigInt).Value = Val(TxtIdDocumento.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim formulario As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdDocumento.Text)
        formulario.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MiForm As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = aEstadoDoc(2), "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        MiForm.ShowDialog()
        If VELTEVIK_varstr1 <> "" And TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
            TxtEstadoAprobado.Text = VELTEVIK_varstr1
            ButtonGrabar_Click(ButtonGrabar, EventArgs.Empty)
        End If
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtMoneda2.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaCResultados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultados.Click
        Dim f As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The units of the project, in the order chosen, are read again.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        LlenaGrillaContactos()
        total()
    End Sub

    ''' <summary>
    ''' A delivery date takes only digits and date separators.
    ''' </summary>
    Private Sub txtFechaEntrega_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFechaEntrega.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "/"c Or e.KeyChar = "-"c Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The project's additional parameters, edited in FormVIParametrosRecibeE and listed again.
    ''' </summary>
    Private Sub ButtonParametrosAdic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParametrosAdic.Click
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        Dim f As New FormVIParametrosRecibeE
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual2 = TxtNombreProyecto.Text
        VELTEVIK_LlaveActual3 = XIdTipodesde
        VELTEVIK_LlaveActual4 = If(ComboTipoProyecto.SelectedValue, "").ToString
        f.ShowDialog()
        LlenaGrillaParametros()
    End Sub

    Private Sub DGVParametros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVParametros.DoubleClick
        ButtonParametrosAdic_Click(ButtonParametrosAdic, EventArgs.Empty)
    End Sub

    Private Sub ButtonAyudaCiudad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCiudad.Click
        Dim FormPase As New FormBLocalidades2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        FormPase.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtCiudad.Text = VELTEVIK_varstr1
            TxtComuna.Text = VELTEVIK_varstr2
        End If
    End Sub

End Class
