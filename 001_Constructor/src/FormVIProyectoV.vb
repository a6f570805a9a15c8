' A read-only view of one project. Load copies the shared VELTEVIK_ keys into this form, then
' fills the header, the parameters grid and the detail grid through stored procedures, and finally
' totals the detail prices. Each query opens and closes the shared Conn, and every value is passed
' to it as text through AgregaParametro. Clicks on the detail grid open a product view or the
' admin form behind a reservation, promise or deed. Buttons open audit notes and attachments, and
' export the detail rows. Option Compare Text makes the file's = and <> string comparisons
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO 'para escribir archivos
Imports Microsoft.Office.Interop

Public Class FormVIProyectoV
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public XIdTipodesde As String 'Mod 25/04/2012
    ''' <summary>
    ''' Set to True by RescatarCamposEspeciales when at least one special-field row comes back;
    ''' otherwise it is False.
    ''' </summary>
    Public ClienteConCamposEspeciales As Boolean

    Private Sub FormEPersonas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormVIProyectoE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XIdTipodesde = "Proyecto"

        ' The shared keys are read first, because the buttons and grid clicks below overwrite
        ' those globals before opening other forms.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        ' Val keeps only the leading number, so "37" stays 37 and an empty key becomes 0. Load
        ' later treats 0 as a new record.
        TxtIdDocumento.Text = Val(VELTEVIK_LlaveActual)

        KeyBuscar = 0
        KeyBuscar1 = 0

        ' The order matters. The type combo must be filled before Llena_Campos selects a stored
        ' type, and the parameters grid reads that selection. total must run after the detail grid
        ' is bound, since it sums that grid.
        Inicia_campos()
        Llena_TipoProyectos()
        Llena_Campos()
        LlenaGrillaParametros()
        LlenaGrillaContactos()
        total()


        ' Both branches end in the same view-only state, because Activa_Campos does not branch on
        ' its argument.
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
        ' Defaults are the first entries of the shared status arrays. Llena_Campos replaces them
        ' only when the project row is found.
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
        ' Clear resets the index to -1, so setting 0 raises SelectedIndexChanged, which runs
        ' LlenaGrillaContactos. That binds the detail grid before RescatarCamposEspeciales and the
        ' Rol header change below look up its columns.
        ComboOrden.SelectedIndex = 0

        ' Single full-row selection means CurrentCell identifies exactly one record for the
        ' double-click handlers.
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
        ' Comparing the text with 0 converts it to a number, so a project with no id skips the
        ' query and the grid stays unbound.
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
        ' In VB a Nothing SelectedValue compares equal to "", so an empty or unset type is sent as
        ' an empty string.
        AgregaParametro(CMD.SelectCommand, "@TipoProyecto", IIf(ComboTipoProyecto.SelectedValue <> "", ComboTipoProyecto.SelectedValue, ""))
        Dim BindingSource1 As New BindingSource
        Dim DataTable1 As New DataTable
        CMD.Fill(DataTable1)
        BindingSource1.DataSource = DataTable1
        DGVParametros.DataSource = BindingSource1.DataSource
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' When the procedure returns no row, every field keeps the blank or default value set by
    ''' Inicia_campos.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim DS As New DataSet
        Abre_Coneccion(False)
        Dim myCommand As New SqlCommand
        myCommand.CommandText = String.Format("exec TORVEREX_ViProyecto_editar @Cliente,@Empresa,@IdDocumento")
        myCommand.Connection = Conn
        AgregaParametro(myCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(myCommand, "@Empresa", VELTEVIK_Empresa)
        AgregaParametro(myCommand, "@IdDocumento", Val(TxtIdDocumento.Text))
        ' Only the first row is read. The reader must be closed before Cierra_Coneccion and before
        ' the nested grid refresh reuses Conn.
        Dim dr As SqlDataReader = myCommand.ExecuteReader()
        If dr.Read() Then
            ' Each DBNull column is mapped to "" so that assigning it to Text does not fail.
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
            ' The value list of this combo is the Nombre column, so the stored type name selects
            ' the matching entry.
            ComboTipoProyecto.SelectedValue = IIf(DBNull.Value.Equals(dr.Item("TipoProyecto")), "", dr.Item("TipoProyecto"))

        End If
        dr.Close()
        Cierra_Coneccion()
        ' The parameters grid is refilled here because its query depends on the project type that
        ' has just been selected.
        LlenaGrillaParametros()
        DGVParametros.Refresh()
    End Sub

    Private Sub Activa_Campos(ByVal n As Integer) 'n=1 Agregar, 2 Agregar mediante copia, 3 Editar

        ' Every call sets the same read-only state: the header panel is disabled and only the
        ' notes button is enabled.
        TxtCodProyecto.ReadOnly = True
        PanelCabeza.Enabled = False
        ButtonNotas.Enabled = True
        LblAccion.Text = "Vista"
    End Sub

    Private Sub LlenaGrillaContactos()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "TORVEREX_VIProyectoDet_Buscar @IdDocumento,@Orden,@TipoDesde"

        Dim CMD As New SqlDataAdapter(sql, Conn)
        AgregaParametro(CMD.SelectCommand, "@IdDocumento", Val(TxtIdDocumento.Text))
        AgregaParametro(CMD.SelectCommand, "@Orden", ComboOrden.Text)
        AgregaParametro(CMD.SelectCommand, "@TipoDesde", XIdTipodesde)
        Dim BindingSource1 As New BindingSource
        Dim DataTable1 As New DataTable
        CMD.Fill(DataTable1)
        BindingSource1.DataSource = DataTable1
        DGVContactos.DataSource = BindingSource1.DataSource

        ' DisplayIndex changes only the visual order, not ColumnIndex, so the fixed column numbers
        ' in CellContentClick are unaffected.
        DGVContactos.Columns("CodProd").DisplayIndex = 1
        DGVContactos.Columns("NombreProd").DisplayIndex = 2
        DGVContactos.Columns("Ubicacion").DisplayIndex = 3
        DGVContactos.Columns("UniProd").DisplayIndex = 4
        DGVContactos.Columns("Terreno").DisplayIndex = 5
        DGVContactos.Columns("Construido").DisplayIndex = 6
        DGVContactos.Columns("Precio").DisplayIndex = 7
        DGVContactos.Columns("Descuento").DisplayIndex = 8
        DGVContactos.Columns("Bloqueado").DisplayIndex = 9
        DGVContactos.Columns("Cotizado").DisplayIndex = 10
        DGVContactos.Columns("Reserva").DisplayIndex = 11
        DGVContactos.Columns("Promesa").DisplayIndex = 12
        DGVContactos.Columns("Escritura").DisplayIndex = 13
        DGVContactos.Columns("Estado").DisplayIndex = 14

        ' For Peru, Rol keeps the display position it got from binding. Only its header is
        ' renamed, in Inicia_campos.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
        Else
            DGVContactos.Columns("Rol").DisplayIndex = 15
        End If

        DGVContactos.Columns("Direccion").DisplayIndex = 16
        DGVContactos.Columns("NombreNivel1").DisplayIndex = 17
        DGVContactos.Columns("NombreNivel2").DisplayIndex = 18
        DGVContactos.Columns("NombreNivel3").DisplayIndex = 19
        DGVContactos.Columns("NombreNivel4").DisplayIndex = 20
        DGVContactos.Columns("CampoTexto1").DisplayIndex = 21
        DGVContactos.Columns("CampoTexto2").DisplayIndex = 22
        DGVContactos.Columns("CampoTexto3").DisplayIndex = 23
        DGVContactos.Columns("CampoTexto4").DisplayIndex = 24
        DGVContactos.Columns("FechaEntrega").DisplayIndex = 25

        ' Grilla1 is bound to the same DataTable, so the export writes the same rows that the
        ' detail grid shows.
        Grilla1.DataSource = BindingSource1.DataSource

        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Every detail row is counted, and its Precio is read with Val, which parses a leading number
    ''' with a period decimal. For example, prices 1000 and "250.5" give a total of 1250.5 and a
    ''' count of 2. The N2 format then shows the count as "2.00".
    ''' </summary>
    Private Sub total()

        Dim xtotal As Double
        Dim xcantidad As Long
        For i = 0 To DGVContactos.Rows.Count - 1
            xtotal = xtotal + Val(DGVContactos.Rows(i).Cells("Precio").Value)
            xcantidad = xcantidad + 1
        Next

        txtTotal.Text = xtotal.ToString("N2")
        TxtCantidad.Text = xcantidad.ToString("N2")
    End Sub


    Private Sub DGVContactos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVContactos.DoubleClick
        ' This handler and DGVBuscar_DoubleClick both handle the same event, so one double click
        ' recomputes the totals and also opens the product view.
        total()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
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

        ' The edit and delete rights of the attachments form come from two Valida_Usuario checks
        ' and are passed as the strings "Si" or "No".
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
        ' Nombre is both the display text and the value, so SelectedValue is the type name string.
        ComboTipoProyecto.DisplayMember = "Nombre"
        ComboTipoProyecto.ValueMember = "Nombre"
        ' SelectedIndex is set only when the query returns rows. Fill opens and closes Conn itself
        ' when it is closed, so no Abre_Coneccion is needed.
        If dt.Rows.Count > 0 Then ComboTipoProyecto.SelectedIndex = 0
    End Sub

    Private Sub ComboOrden_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOrden.SelectedIndexChanged
        ' Changing the sort order re-runs the detail query. The totals are not recomputed here.
        LlenaGrillaContactos()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub Imprimir()

 
    End Sub

    ''' <summary>
    ''' Opens the product view for the row of the selected current cell. The product key travels in
    ''' VELTEVIK_LlaveActual and the kind "Producto" in VELTEVIK_LlaveActual2.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVContactos.DoubleClick
        'CARACTERISTICAS DEL PRODUCTO
        Dim xId As String = "0"
        Dim xsql As String = ""
        If Not IsNothing(DGVContactos.CurrentCell) Then
            If DGVContactos.CurrentCell.Selected Then
                Dim f As New FormVIProductosV
                VELTEVIK_AccionActual = "Ver"
                VELTEVIK_LlaveActual2 = "Producto"
                VELTEVIK_LlaveActual = DGVContactos.Item("idrec", DGVContactos.CurrentCell.RowIndex).Value.ToString

                ' An idrec of zero, empty or non-numeric gives Val 0, so the message is shown
                ' instead of the form.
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

        ' These are positions in the Columns collection, not display positions. A click in any
        ' other column leaves xId at "0", and nothing happens.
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

        ' The admin form opens only when the chosen id is positive and the procedure returns a
        ' positive idadmin.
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

            ' A DBNull idadmin becomes 0, which skips opening the admin form.
            If dr.Read() Then xadmin = IIf(DBNull.Value.Equals(dr.Item("idadmin")), 0, dr.Item("idadmin"))
            dr.Close()
            Cierra_Coneccion()

            If Val(xadmin) > 0 Then
                Dim f As New FormVIAdminE
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = xadmin
                f.ShowDialog()
                ' After the admin form closes, the grid and totals are reloaded so that they show
                ' what is now stored.
                LlenaGrillaContactos()
                total()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Hides the four extra text columns, then shows and relabels one column for each special-field
    ''' name returned. At most four names become columns; any further names appear only in
    ''' LstCamposExtras.
    ''' </summary>
    Private Sub RescatarCamposEspeciales()
        LstCamposExtras.Items.Clear()
        ClienteConCamposEspeciales = False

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
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        For i = 0 To DataTable1.Rows.Count - 1
            ClienteConCamposEspeciales = True

            LstCamposExtras.Items.Add(DataTable1.Rows(i).Item("Nombre").ToString.Trim)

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
        ' The name is cleared before the dialog opens, so a cancelled dialog leaves it "" and no
        ' export is attempted.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Exportador.Export(Grilla1, SaveFile.FileName)
                MsgBox("Exportacion completa", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If

    End Sub

    'pasa el valor como texto, igual que si fuera escrito en la consulta
    Private Sub AgregaParametro(ByVal cmd As SqlCommand, ByVal nombre As String, ByVal valor As Object)
        ' Concatenating with "" turns Nothing into "" and a number into its text, so a Val result
        ' of 25 is sent as "25".
        cmd.Parameters.AddWithValue(nombre, CStr("" & valor))
    End Sub
End Class
