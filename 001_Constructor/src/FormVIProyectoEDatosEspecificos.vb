' Shows a project's header and its detail lines, and saves changes to the specific data of each
' line: role, address, level names, up to four custom text fields and delivery date. On load, the
' document key comes from the shared VELTEVIK_ values. Controls are set up and the custom-field
' columns are relabelled before the project types, the header and the grid are loaded from stored
' procedures. The header stays read-only. A grid edit that ends in a saved column, or a replicate
' click, moves through Grabar, which always writes the row holding the grid's current cell.
' Database steps run between Abre_Coneccion and Cierra_Coneccion on the shared Conn.
Option Compare Text
Imports System.Data
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Public Class FormVIProyectoEDatosEspecificos

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual in Load; the shared value itself is what the dialogs
    ''' receive.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Both search keys are reset to 0 on every load.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Origin tag handed to the notes dialog. It starts as "Proyecto" but Load replaces it with
    ''' VELTEVIK_LlaveActual2.
    ''' </summary>
    Public XIdTipodesde As String
    Private Sub FormVIProyectoEDatosEspecificos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Becomes True as soon as the custom-field lookup in RescatarCamposEspeciales returns any row.
    ''' It is reset to False on each lookup.
    ''' </summary>
    Public ClienteConCamposEspeciales As Boolean

    ''' <summary>
    ''' Order matters. Inicia_campos fills ComboOrden and relabels grid columns before
    ''' LlenaGrillaDetalle passes ComboOrden.Text as the sort. Both fill steps need TxtIdDocumento,
    ''' which is set first.
    ''' </summary>
    Private Sub FormVIProyectoEDatosEspecificos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XIdTipodesde = "Proyecto"
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        ' Val keeps only the leading number, so "15abc" becomes 15 and text without a number
        ' becomes 0. This overwrites the raw key written two lines above.
        TxtIdDocumento.Text = Val(VELTEVIK_LlaveActual)
        KeyBuscar = 0
        KeyBuscar1 = 0
        Inicia_campos()
        Llena_TipoProyectos()
        Llena_Campos()
        LlenaGrillaDetalle()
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
        ' Default states come from index 0 of the shared state arrays. Llena_Campos replaces them
        ' when the header row is found.
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtEstado.Text = aEstadoDoc(0)
        TxtCResultado.Text = ""

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' Setting SelectedIndex here fires ComboOrden_SelectedIndexChanged, so the grid is first
        ' filled during this call, before the explicit fill in Load.
        ComboVigente.SelectedIndex = 0

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Ubicacion")
        ComboOrden.Items.Add("NombreProd")
        ComboOrden.SelectedIndex = 0

        DGVDetalle.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGVDetalle.MultiSelect = False
        ' Typing starts an edit immediately, and DGVDetalle_CellEndEdit turns the finished edit
        ' into a save.
        DGVDetalle.EditMode = DataGridViewEditMode.EditOnKeystroke
        DGVDetalle.DefaultCellStyle.NullValue = ""
        DGVDetalle.Columns("FechaEntrega").DefaultCellStyle.Format = "d"

        DGVDetalle.Refresh()
        ' Needs the designer columns NombreNivel1-4, CampoTexto1-4 and FechaEntrega to exist by
        ' name; a missing one throws here.
        RescatarCamposEspeciales()
        DGVDetalle.Refresh()

        ' DropDownList limits ComboOrden.Text to "Ubicacion" or "NombreProd", the two values sent
        ' as @Orden.
        ComboOrden.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    ''' <summary>
    ''' Reads at most one header row by client, company and numeric id. Each DBNull column becomes
    ''' "". When no row comes back, the fields keep the defaults from Inicia_campos.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand

        cmd.CommandText = String.Format("exec TORVEREX_ViProyecto_editar @Cliente,@Empresa,@IdDocumento")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Sent as the text of the numeric id, for example "0" when the key was empty.
        cmd.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))

        cmd.Connection = Conn
        Dim read As SqlDataReader = cmd.ExecuteReader()

        If read.Read() Then
            TxtIdDocumento.Text = IIf(DBNull.Value.Equals(read("IdDocumento")), "", read("IdDocumento"))
            TxtCodProyecto.Text = IIf(DBNull.Value.Equals(read("CodProy")), "", read("CodProy"))
            TxtNombreProyecto.Text = IIf(DBNull.Value.Equals(read("NombreProy")), "", read("NombreProy"))
            txtDescripcion.Text = IIf(DBNull.Value.Equals(read("descripcion")), "", read("descripcion"))
            TxtDireccion.Text = IIf(DBNull.Value.Equals(read("Direccion")), "", read("Direccion"))
            TxtComuna.Text = IIf(DBNull.Value.Equals(read("Comuna")), "", read("Comuna"))
            TxtCiudad.Text = IIf(DBNull.Value.Equals(read("Ciudad")), "", read("Ciudad"))
            TxtFonos.Text = IIf(DBNull.Value.Equals(read("Fono")), "", read("Fono"))
            TxtEMail.Text = IIf(DBNull.Value.Equals(read("Email")), "", read("Email"))

            TxtCResultado.Text = IIf(DBNull.Value.Equals(read("CResultado")), "", read("CResultado"))
            TxtMoneda2.Text = IIf(DBNull.Value.Equals(read("Moneda")), "", read("Moneda"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(read("Estado")), "", read("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(read("EstadoAprobado")), "", read("EstadoAprobado"))

            ' The Activo value is matched against the "Si"/"No" items added in Inicia_campos.
            ComboVigente.Text = IIf(DBNull.Value.Equals(read("Activo")), "", read("Activo"))
            ' Matched against the Nombre values bound in Llena_TipoProyectos, since that column is
            ' both display and value member.
            ComboTipoProyecto.SelectedValue = IIf(DBNull.Value.Equals(read("TipoProyecto")), "", read("TipoProyecto"))

        End If
        ' The reader is closed before the connection helper runs, so Conn is free for the next
        ' query.
        read.Close()
        Cierra_Coneccion()

        Label37.Text = VELTEVIK_NombreNivel3

        ' ToUpper makes the country match case-insensitive, so "Peru" and "PERU" both relabel the
        ' Rol header.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            DGVDetalle.Columns("Rol").HeaderText = "Reg. Públicos"
        End If

    End Sub
    Private Sub Activa_Campos(ByVal n As Integer)
        TxtCodProyecto.ReadOnly = True

        PanelCabeza.Enabled = False

        LblAccion.Text = "Editar Detalle"
    End Sub
    ''' <summary>
    ''' Fills a fresh DataTable for this document in the chosen order and binds it straight to the
    ''' grid. Every Columns.Remove call throws ArgumentException if the procedure stops returning
    ''' that column.
    ''' </summary>
    Private Sub LlenaGrillaDetalle()

        Abre_Coneccion(False)
        Dim consulta As String = "TORVEREX_VIProyectoDet_Buscar @IdDocumento,@Orden"
        Dim adaptador As New SqlDataAdapter(consulta, Conn)
        adaptador.SelectCommand.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
        adaptador.SelectCommand.Parameters.AddWithValue("@Orden", ComboOrden.Text)
        Dim bs As New BindingSource()
        Dim datos As New DataTable
        adaptador.Fill(datos)
        datos.Columns.Remove("IdProy")
        datos.Columns.Remove("IdRec")
        datos.Columns.Remove("Precio")
        datos.Columns.Remove("Descuento")

        datos.Columns.Remove("IdReserva")
        datos.Columns.Remove("IdPromesa")
        datos.Columns.Remove("IdEscritura")
        datos.Columns.Remove("MtTerreno")
        datos.Columns.Remove("MtConstruido")
        datos.Columns.Remove("Bloqueado")
        datos.Columns.Remove("CantCotiza")
        datos.Columns.Remove("ReservaSN")
        datos.Columns.Remove("PromesaSN")
        datos.Columns.Remove("EscrituraSN")

        bs.DataSource = datos
        DGVDetalle.DataSource = bs.DataSource
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Counts grid rows, and both boxes use N2, so 12 rows show as "12.00". totaliza is never added
    ''' to, so txtTotal shows "0.00".
    ''' </summary>
    Private Sub total()
        Dim totaliza As Double
        Dim cantidad As Long
        For n = 0 To Me.DGVDetalle.Rows.Count - 1
            cantidad = cantidad + 1
        Next
        txtTotal.Text = totaliza.ToString("N2")
        TxtCantidad.Text = cantidad.ToString("N2")
    End Sub
    Private Sub DGVDetalle_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVDetalle.DoubleClick
        total()
    End Sub
    ''' <summary>
    ''' Hands the notes form its key through the shared VELTEVIK_ values: the origin tag and the
    ''' numeric document id, with the last two keys blanked. The form is then opened modally.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim opcion As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        ' These shared VELTEVIK_ values are overwritten before the dialog opens and are not restored
        ' afterwards.
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        opcion.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sends "Proyecto" and the numeric id through the shared values. Edit and delete rights come
    ''' from Valida_Usuario on "M10" with levels 3 and 4, converted to "Si"/"No".
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim ADJ As New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Proyecto"
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        ADJ.MOD_EDITA = IIf(Valida_Usuario("M10", 3), "Si", "No")
        ADJ.MOD_ELIMINA = IIf(Valida_Usuario("M10", 4), "Si", "No")

        ADJ.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads list 47 of glosas for the current client and company into the type combo. The Nombre
    ''' column is declared first, and Fill adds any further columns the procedure returns.
    ''' </summary>
    Private Sub Llena_TipoProyectos()
        'Agregar el componente DataTable
        Dim dt As New DataTable
        'inclusion de las columnas
        dt.Columns.Add("Nombre", GetType(System.String))

        Dim str As String
        str = "TORVEREX_VIglosas_Buscar @Cliente,@Empresa,47"
        ' No Abre_Coneccion call is made here. SqlDataAdapter.Fill opens Conn itself if it is
        ' closed and returns it to its previous state.
        Dim da = New SqlDataAdapter(str, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(dt)

        ComboTipoProyecto.DataSource = dt
        ComboTipoProyecto.DisplayMember = "Nombre"
        ComboTipoProyecto.ValueMember = "Nombre"
        ' Index 0 is set only when the type list holds at least one row.
        If dt.Rows.Count > 0 Then ComboTipoProyecto.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Re-queries the grid so the procedure applies the new order; rows are not sorted in memory.
    ''' </summary>
    Private Sub ComboOrden_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOrden.SelectedIndexChanged
        LlenaGrillaDetalle()
    End Sub
    ''' <summary>
    ''' Hides the four level-name and four custom-text columns. It then shows one CampoTexto column
    ''' per parameter row, up to four. For example, rows "Lote" and "Manzana" show CampoTexto1 and
    ''' CampoTexto2 with those headers, while 3 and 4 stay hidden. Rows past the fourth only reach
    ''' LstCamposExtras.
    ''' </summary>
    Private Sub RescatarCamposEspeciales()

        LstCamposExtras.Items.Clear()
        ClienteConCamposEspeciales = False
        DGVDetalle.Columns("NombreNivel1").Visible = False
        DGVDetalle.Columns("NombreNivel2").Visible = False
        DGVDetalle.Columns("NombreNivel3").Visible = False
        DGVDetalle.Columns("NombreNivel4").Visible = False
        DGVDetalle.Columns("CampoTexto1").Visible = False
        DGVDetalle.Columns("CampoTexto2").Visible = False
        DGVDetalle.Columns("CampoTexto3").Visible = False
        DGVDetalle.Columns("CampoTexto4").Visible = False

        Abre_Coneccion(False)

        Dim consulta As String = "exec TORVEREX_VIParametros_Buscar @Cliente,@Empresa,0, 'Si','CamposEspeciales'"
        Dim adaptador As New SqlDataAdapter(consulta, Conn)
        adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim bs As New BindingSource()
        Dim datos As New DataTable
        Dim ds As New DataSet
        Try
            adaptador.Fill(datos)
            bs.DataSource = datos
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVDetalle.Columns("CampoTexto1").Visible = False
        DGVDetalle.Columns("CampoTexto1").Visible = False
        DGVDetalle.Columns("CampoTexto1").Visible = False
        DGVDetalle.Columns("CampoTexto1").Visible = False

        For n = 0 To datos.Rows.Count - 1

            ClienteConCamposEspeciales = True

            ' Every row, including those beyond the fourth, is listed by its trimmed name.
            LstCamposExtras.Items.Add(datos.Rows(n)("Nombre").ToString.Trim)

            If n = 0 Then
                DGVDetalle.Columns("CampoTexto1").HeaderText = datos.Rows(n)("Nombre").ToString.Trim
                DGVDetalle.Columns("CampoTexto1").Visible = True
            End If

            If n = 1 Then
                DGVDetalle.Columns("CampoTexto2").HeaderText = datos.Rows(n)("Nombre").ToString.Trim
                DGVDetalle.Columns("CampoTexto2").Visible = True
            End If

            If n = 2 Then
                DGVDetalle.Columns("CampoTexto3").HeaderText = datos.Rows(n)("Nombre").ToString.Trim
                DGVDetalle.Columns("CampoTexto3").Visible = True
            End If


            If n = 3 Then
                DGVDetalle.Columns("CampoTexto4").HeaderText = datos.Rows(n)("Nombre").ToString.Trim
                DGVDetalle.Columns("CampoTexto4").Visible = True
            End If


        Next

        ' Grid edit settings and the date format are applied again after the column changes.
        DGVDetalle.EditMode = DataGridViewEditMode.EditOnKeystroke
        DGVDetalle.DefaultCellStyle.NullValue = ""
        DGVDetalle.Columns("FechaEntrega").DefaultCellStyle.Format = "d"

    End Sub

    ''' <summary>
    ''' Each row's mark is set from the box, so every row ends up marked or unmarked together.
    ''' </summary>
    Private Sub CheckSeleccionarTodos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSeleccionarTodos.CheckedChanged
        For n = 0 To Me.DGVDetalle.Rows.Count - 1
            Me.DGVDetalle.Rows(n).Cells("Seleccion").Value = CheckSeleccionarTodos.Checked
        Next
        Me.DGVDetalle.Refresh()

    End Sub

    Private Sub DGVDetalle_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVDetalle.CellEndEdit
        If IsNothing(Me.DGVDetalle.CurrentCell) Then
            Exit Sub
        End If

        ' Column positions follow the designer order: 6 is Rol, 7 is Direccion and 16 is
        ' CampoTexto4. Edits in these positions, or in a level name, special text or delivery date
        ' column, trigger a save.
        Dim nombreColumna As String = Me.DGVDetalle.Columns(e.ColumnIndex).Name
        ' Under Option Compare Text the "FechaEntrega" equality ignores case, but StartsWith is a
        ' .NET call and stays case-sensitive. VB's Or evaluates every operand.
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 16 Or nombreColumna.StartsWith("NombreNivel") Or nombreColumna.StartsWith("CampoTexto") Or nombreColumna = "FechaEntrega" Then
            ' Checks the delivery date of the current row whatever column was edited. A Rol edit
            ' on a row with a blank date is therefore cancelled and not saved.
            If Not IsDate(Me.DGVDetalle.Rows(Me.DGVDetalle.CurrentCell.RowIndex).Cells("FechaEntrega").Value) Then
                MsgBox("Debe Ingresar Fecha Valida.")
                Me.DGVDetalle.CancelEdit()
                Exit Sub
            End If
            Grabar()

        End If

    End Sub

    ''' <summary>
    ''' Saves the row of the grid's current cell, not an index passed in, so callers must place
    ''' CurrentCell on the target row first. Each grid value is sent as a named parameter of the
    ''' stored procedure.
    ''' </summary>
    Private Sub Grabar()

        Dim s As String
        Dim stringFechaEntrega As String

        If IsDate(DGVDetalle.Item("FechaEntrega", Me.DGVDetalle.CurrentCell.RowIndex).Value) Then
            s = FormatDateTime(DGVDetalle.Item("FechaEntrega", Me.DGVDetalle.CurrentCell.RowIndex).Value.ToString, DateFormat.ShortDate)
            ' 1/1/1900 is sent as an empty date. Day and month are both 1, so CDate reads it the
            ' same under any culture.
            If DGVDetalle.Item("FechaEntrega", Me.DGVDetalle.CurrentCell.RowIndex).Value = CDate("1/1/1900") Then
                stringFechaEntrega = ""
            Else
                stringFechaEntrega = s
            End If
        Else
            stringFechaEntrega = ""
        End If

        Try
            Abre_Coneccion(False)

            ' StoredProcedure mode binds parameters by name, so their order here does not matter.
            Dim cmd As New SqlCommand("TORVEREX_VIProyectoDet_ActualizaDatosEspecificos", Conn)
            cmd.CommandType = CommandType.StoredProcedure


            Dim paramidProyDet As New SqlParameter("@idProyDet", SqlDbType.BigInt)
            paramidProyDet.Value = DGVDetalle.Item("IdProyDet", Me.DGVDetalle.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(paramidProyDet)

            Dim paramRol As New SqlParameter("@Rol", SqlDbType.VarChar, 100)
            ' DBNull becomes "". Longer strings are cut to the declared VarChar size when
            ' SqlParameter sends them.
            paramRol.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("Rol", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("Rol", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramRol)

            Dim paramDireccion As New SqlParameter("@Direccion", SqlDbType.VarChar, 200)
            paramDireccion.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("Direccion", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("Direccion", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramDireccion)

            Dim paramNombreNivel1 As New SqlParameter("@NombreNivel1", SqlDbType.VarChar, 100)
            paramNombreNivel1.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("NombreNivel1", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("NombreNivel1", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramNombreNivel1)

            Dim paramNombreNivel2 As New SqlParameter("@NombreNivel2", SqlDbType.VarChar, 100)
            paramNombreNivel2.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("NombreNivel2", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("NombreNivel2", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramNombreNivel2)

            Dim paramNombreNivel3 As New SqlParameter("@NombreNivel3", SqlDbType.VarChar, 100)
            paramNombreNivel3.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("NombreNivel3", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("NombreNivel3", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramNombreNivel3)

            Dim paramNombreNivel4 As New SqlParameter("@NombreNivel4", SqlDbType.VarChar, 100)
            paramNombreNivel4.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("NombreNivel4", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("NombreNivel4", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramNombreNivel4)

            Dim paramCampoTexto1 As New SqlParameter("@CampoTexto1", SqlDbType.VarChar, 100)
            paramCampoTexto1.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("CampoTexto1", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("CampoTexto1", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramCampoTexto1)

            Dim paramCampoTexto2 As New SqlParameter("@CampoTexto2", SqlDbType.VarChar, 100)
            paramCampoTexto2.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("CampoTexto2", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("CampoTexto2", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramCampoTexto2)

            Dim paramCampoTexto3 As New SqlParameter("@CampoTexto3", SqlDbType.VarChar, 100)
            paramCampoTexto3.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("CampoTexto3", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("CampoTexto3", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramCampoTexto3)

            Dim paramCampoTexto4 As New SqlParameter("@CampoTexto4", SqlDbType.VarChar, 100)
            paramCampoTexto4.Value = IIf(DBNull.Value.Equals(DGVDetalle.Item("CampoTexto4", Me.DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle.Item("CampoTexto4", Me.DGVDetalle.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(paramCampoTexto4)

            Dim paramFechaEntrega As New SqlParameter("@FechaEntrega", SqlDbType.VarChar, 100)
            ' The date goes as text in the current culture's short format, or as "" when there is
            ' no usable date.
            paramFechaEntrega.Value = stringFechaEntrega
            cmd.Parameters.Add(paramFechaEntrega)

            cmd.ExecuteReader()

            Cierra_Coneccion()


        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Handling this event suppresses the grid's default error dialog. A bad value is discarded
    ''' through CancelEdit only when the current cell is selected.
    ''' </summary>
    Private Sub DGVDetalle_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVDetalle.DataError
        If IsNothing(Me.DGVDetalle.CurrentCell) Then
            Exit Sub
        End If
        If Not Me.DGVDetalle.CurrentCell.Selected Then
            Exit Sub
        End If
        Me.DGVDetalle.CancelEdit()
    End Sub

    ''' <summary>
    ''' For each row whose Seleccion box is True, copies the role, address and picker date, then
    ''' saves that row. This makes one procedure call per selected row.
    ''' </summary>
    Private Sub ButtonReplicar_Click(sender As Object, e As EventArgs) Handles ButtonReplicar.Click
        For n = 0 To Me.DGVDetalle.Rows.Count - 1
            ' An untouched checkbox holds Nothing, which compares as False, so that row is
            ' skipped.
            If Me.DGVDetalle.Rows(n).Cells("Seleccion").Value = True Then
                Me.DGVDetalle.Rows(n).Cells("Rol").Value = TxtRol.Text
                Me.DGVDetalle.Rows(n).Cells("Direccion").Value = txtDireccionDetalle.Text
                ' Stored as a short-date string, which IsDate in Grabar accepts.
                Me.DGVDetalle.Rows(n).Cells("FechaEntrega").Value = FormatDateTime(DTPFechaEntrega.Value, DateFormat.ShortDate)

                ' Moving the current cell is what makes Grabar save this row rather than the row
                ' the user last edited.
                Me.DGVDetalle.CurrentCell = Me.DGVDetalle.Rows(n).Cells("Rol")
                Grabar()
            End If
        Next

    End Sub

End Class
