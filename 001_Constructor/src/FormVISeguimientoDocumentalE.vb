Option Compare Text

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic
Imports Infragistics.Win
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports Microsoft.Office.Interop

Public Class FormVISeguimientoDocumentalE

    ''' <summary>
    ''' Mode copied from VELTEVIK_AccionActual on load; only the value "Nuevo" selects creation mode
    ''' in Activa_Campos.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' When nonzero, Buscar moves the grid's current row to the row whose Id equals this value.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public XIdTipodesde As String
    Public XEstadoDocto As String
    Public XIdAdminDocum As Long


    Private Sub FormVISeguimientoDocumentalE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAdmin.Text = VELTEVIK_LlaveActual
        XIdTipodesde = ""
        TxtNombre.Text = VELTEVIK_LlaveActual6
        MOD_LlaveActual = 54
        XEstadoDocto = "0"
        XIdTipodesde = ""

        ' Inicia_campos must run before Buscar, because Buscar hides and formats grid columns and
        ' sets the combo text, which needs the combo items to exist.
        Inicia_campos()

        Buscar()

        If Not MOD_AccionActual = "Nuevo" Then
            Activa_Campos(2)
        Else
            Activa_Campos(1)
        End If


    End Sub



    ''' <summary>
    ''' Prepares the controls: shows the header fields when an Id was passed in, and loads the type
    ''' list from TORVEREX_VIGlosas_buscar.
    ''' </summary>
    Private Sub Inicia_campos()

        If Not TxtIdAdmin.Text = "" Then
            LblIdAdmin.Visible = True
            TxtIdAdmin.Visible = True
            TxtNombre.Visible = True
            DGVBuscar.Columns("RazonSocial").Visible = False
            DGVBuscar.Columns("NombreCliente").Visible = False
        End If

        comboTipoDoc.Items.Clear()
        ' The blank first item is what SelectedIndex 0 selects below, so the combo starts with no
        ' type and ButtonGrabar refuses to save until one is picked.
        comboTipoDoc.Items.Add("")
        Abre_Coneccion(False)
        Dim x As String = "exec TORVEREX_VIGlosas_buscar @Cliente, @Empresa, @Llave"
        Dim cmd3 As New SqlCommand(x, Conn)
        cmd3.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd3.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd3.Parameters.AddWithValue("@Llave", MOD_LlaveActual)
        Dim dr3 As SqlDataReader
        dr3 = cmd3.ExecuteReader
        While dr3.Read
            comboTipoDoc.Items.Add(dr3.Item("Nombre"))
        End While
        Cierra_Coneccion()
        ' Selecting index 0 raises SelectedIndexChanged1, which warns only when
        ' TxtTipoUsoDocumental holds a different non-empty value.
        comboTipoDoc.SelectedIndex = 0


        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        DGVBuscar.EditMode = DataGridViewEditMode.EditOnKeystroke


    End Sub

    ''' <summary>
    ''' Sets the form mode: 1 is creating (header only, Grabar only), 2 is editing, and 3 is
    ''' read-only view. Any other value leaves every control unchanged.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        Dim CodAccion As String = "F11"

        If n = 1 Then

            PanelCabeza.Enabled = True
            PanelDetalle.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonEnviar.Enabled = False

            LblAccion.Text = "Creando..."

        Else
            If n = 2 Then

                PanelCabeza.Enabled = True
                PanelDetalle.Enabled = True



                ButtonGrabar.Enabled = True
                ' New and Delete depend on Valida_Usuario for action code "F11" with 2 and 4
                ' respectively; the other buttons are fixed per mode.
                ButtonNuevo.Enabled = Valida_Usuario(CodAccion, 2)
                ButtonEditar.Enabled = False
                ButtonEliminar.Enabled = Valida_Usuario(CodAccion, 4)
                ButtonImprimir.Enabled = True
                ButtonNotas.Enabled = True
                ButtonEnviar.Enabled = True

                LblAccion.Text = "Editando..."

            ElseIf n = 3 Then

                PanelCabeza.Enabled = False
                PanelDetalle.Enabled = False
                ButtonGrabar.Enabled = False
                ButtonNuevo.Enabled = False
                ButtonEditar.Enabled = True
                ButtonEliminar.Enabled = Valida_Usuario(CodAccion, 4)

                ButtonImprimir.Enabled = True
                ButtonNotas.Enabled = False
                ButtonEnviar.Enabled = False

                LblAccion.Text = "Vista"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads the header and the grid. The header is read only when the Id text is numeric and
    ''' nonzero, but the grid query always runs, even with an empty Id.
    ''' </summary>
    Private Sub Buscar()

        If Val(TxtIdAdmin.Text) <> 0 Then

            Abre_Coneccion(False)

            Dim cm As SqlCommand = New SqlCommand()
            cm.CommandText = String.Format("exec TORVEREX_VIAdmin_Editar @Cliente, @Empresa, @IdAdmin")
            cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            cm.Parameters.AddWithValue("@IdAdmin", TxtIdAdmin.Text)
            cm.Connection = Conn
            Dim dr As SqlDataReader = cm.ExecuteReader

            If dr.Read Then

                ' TxtTipoUsoDocumental is filled before the combo text, so the
                ' SelectedIndexChanged1 check sees equal values and shows no warning on reload.
                TxtTipoUsoDocumental.Text = IIf(DBNull.Value.Equals(dr("TipoUsoDocumental")), "", dr("TipoUsoDocumental"))

                comboTipoDoc.Text = IIf(DBNull.Value.Equals(dr("TipoUsoDocumental")), "", dr("TipoUsoDocumental"))

                TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))

                ' The saved type becomes the grid filter, so only rows of that type are requested
                ' below.
                XIdTipodesde = comboTipoDoc.Text

            End If

            dr.Close()
            Cierra_Coneccion()

        End If

        Abre_Coneccion(False)
        Dim da As Data.SqlClient.SqlDataAdapter
        da = New SqlDataAdapter("exec TORVEREX_VIAdminDocumentacion_Editar @Cliente, @Empresa, @Llave, @IdAdmin, @IdTipo, @Estado", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActual)
        da.SelectCommand.Parameters.AddWithValue("@IdAdmin", TxtIdAdmin.Text)
        da.SelectCommand.Parameters.AddWithValue("@IdTipo", If(XIdTipodesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Estado", If(XEstadoDocto, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        bs.DataSource = dt


        ' Columns are not generated, so only the columns set up on DGVBuscar are shown;
        ' FechaEntrada and FechaSalida must exist there, or the format lines throw.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.DefaultCellStyle.NullValue = ""
        DGVBuscar.Columns("FechaEntrada").DefaultCellStyle.Format = "d"
        DGVBuscar.Columns("FechaSalida").DefaultCellStyle.Format = "d"
        DGVBuscar.Refresh()
        Cierra_Coneccion()

        ' For a Long, Nothing is 0, so this only repositions when a nonzero key was set. Find
        ' returns -1 when no row matches, and the scroll is then skipped.
        If KeyBuscar <> Nothing Then
            Dim mk As Integer = bs.Find("Id", KeyBuscar)
            bs.Position = mk
            ' The grid is rebound to the BindingSource itself so that the Position set above
            ' becomes the current row.
            DGVBuscar.DataSource = bs
            If mk >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = mk
            End If
        End If


    End Sub

    ''' <summary>
    ''' Saves only the grid's current row through TORVEREX_VIAdminDocumentacion_Grabar, sending both
    ''' dates as short-date text and an empty string for a missing date.
    ''' </summary>
    Private Sub Grabar()
        Try


            Dim FechaEntrada As String
            Dim FechaSalida As String

            If IsDate(DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value) Then
                FechaEntrada = FormatDateTime(CDate(DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value.ToString), vbShortDate)
                ' 1/1/1900 is the placeholder that CellEndEdit writes into an empty date cell; it
                ' is turned back into "" here so it is never stored as a real date.
                If DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value = CDate("1/1/1900") Then
                    FechaEntrada = ""
                End If
            Else
                FechaEntrada = ""
            End If

            If IsDate(DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value) Then
                FechaSalida = FormatDateTime(CDate(DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value.ToString), vbShortDate)
                If DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value = CDate("1/1/1900") Then
                    FechaSalida = ""
                End If
            Else
                FechaSalida = ""
            End If

            ' An existing row (Id > 0) is always saved, but a new row (Id 0) only once it has an
            ' entry date. For example, Id 0 with only an exit date typed is skipped.
            If Val(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value) > 0 Or (Val(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value) = 0 And Not Trim(FechaEntrada) = "") Then


                XIdAdminDocum = 0

                Abre_Coneccion(False)

                Dim cmd As New SqlCommand("TORVEREX_VIAdminDocumentacion_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim v_id As New SqlParameter("@Id", SqlDbType.BigInt)
                v_id.Value = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(v_id)
                Dim v_idadmin As New SqlParameter("@IdAdmin", SqlDbType.BigInt)
                v_idadmin.Value = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(v_idadmin)
                Dim v_idparam As New SqlParameter("@IdParametro", SqlDbType.BigInt)
                v_idparam.Value = DGVBuscar.Item("idParametro", DGVBuscar.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(v_idparam)
                Dim v_fentrada As New SqlParameter("@FechaEntrada", SqlDbType.VarChar, 10)
                v_fentrada.Value = FechaEntrada
                cmd.Parameters.Add(v_fentrada)
                Dim v_fsalida As New SqlParameter("@FechaSalida", SqlDbType.VarChar, 10)
                v_fsalida.Value = FechaSalida
                cmd.Parameters.Add(v_fsalida)
                Dim v_Max_Id As New SqlParameter("@IdAdminDocum", SqlDbType.BigInt)
                v_Max_Id.Direction = ParameterDirection.Output
                cmd.Parameters.Add(v_Max_Id)
                cmd.ExecuteReader()
                Cierra_Coneccion()
                ' The procedure returns the row Id through the output parameter, which can only be
                ' read after the command has run.
                XIdAdminDocum = v_Max_Id.Value

                ' Writing the new Id back into the cell means the next edit of this row is sent
                ' with Id > 0 rather than as another new row.
                If Val(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value) = 0 Then
                    DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value = XIdAdminDocum
                End If

            End If   'If Val(DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value) > 0 Or ..

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        ' A type is required before saving; the blank first combo item counts as none.
        If comboTipoDoc.Text.Trim = "" Then
            MsgBox("Debe seleccionar Tipo Uso Documental.")
            Exit Sub
        End If

        ' Saving only happens for an existing record; with Id 0 or non-numeric text the click does
        ' nothing after the type check.
        If Not Val(TxtIdAdmin.Text) = 0 Then

            TxtTipoUsoDocumental.Text = comboTipoDoc.Text.Trim

            GrabarAdminDocumental()

            ' After saving, the form drops to view mode and reloads, so the header, filter and
            ' grid reflect the stored type.
            Activa_Campos(3)
            Buscar()

        End If

    End Sub
    ''' <summary>
    ''' Rewrites the administration header. It reads the current record through
    ''' TORVEREX_VIAdmin_Editar and sends every field back unchanged except TipoUsoDocumental, which
    ''' is taken from TxtTipoUsoDocumental. If no record is read, nothing is written.
    ''' </summary>
    Private Sub GrabarAdminDocumental()


        Abre_Coneccion(False)

        Dim cm As SqlCommand = New SqlCommand()
        cm.CommandText = String.Format("exec TORVEREX_VIAdmin_Editar @Cliente, @Empresa, @IdAdmin")
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm.Parameters.AddWithValue("@IdAdmin", TxtIdAdmin.Text)
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader

        If dr.Read Then
            Try

                Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_VIAdmin_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim p_IdAdmin As New SqlParameter("@IdAdmin", SqlDbType.BigInt)
                p_IdAdmin.Value = Val(TxtIdAdmin.Text)
                cmd.Parameters.Add(p_IdAdmin)
                Dim p_Cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                p_Cliente.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(p_Cliente)
                Dim p_Empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                p_Empresa.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(p_Empresa)
                Dim p_CodProy As New SqlParameter("@CodProy", SqlDbType.VarChar, 10)
                ' Each DBNull from the read record becomes "" or 0, so the procedure receives
                ' plain values instead of nulls.
                p_CodProy.Value = IIf(DBNull.Value.Equals(dr("CodProy")), "", dr("CodProy"))
                cmd.Parameters.Add(p_CodProy)
                Dim p_NroAdmin As New SqlParameter("@NroAdmin", SqlDbType.BigInt)
                p_NroAdmin.Value = IIf(DBNull.Value.Equals(dr("NroAdmin")), 0, dr("NroAdmin"))
                cmd.Parameters.Add(p_NroAdmin)
                Dim p_FEmision As New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
                p_FEmision.Value = IIf(DBNull.Value.Equals(dr("FEmision")), "", dr("FEmision"))
                cmd.Parameters.Add(p_FEmision)
                Dim p_IdPersona As New SqlParameter("@IdPer", SqlDbType.BigInt)
                p_IdPersona.Value = IIf(DBNull.Value.Equals(dr("IdPer")), 0, dr("IdPer"))
                cmd.Parameters.Add(p_IdPersona)
                Dim p_Rut As New SqlParameter("@Rut", SqlDbType.VarChar, 10)
                p_Rut.Value = IIf(DBNull.Value.Equals(dr("Rut")), 0, dr("Rut"))
                cmd.Parameters.Add(p_Rut)
                Dim p_IdContacto As New SqlParameter("@IdContacto", SqlDbType.BigInt)
                p_IdContacto.Value = IIf(DBNull.Value.Equals(dr("IdContacto")), 0, dr("IdContacto"))
                cmd.Parameters.Add(p_IdContacto)
                Dim v_Sucursal As New SqlParameter("@IdSucursal", SqlDbType.BigInt)
                v_Sucursal.Value = IIf(DBNull.Value.Equals(dr("Sucursal")), 0, dr("Sucursal"))
                cmd.Parameters.Add(v_Sucursal)
                Dim v_Descripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
                v_Descripcion.Value = IIf(DBNull.Value.Equals(dr("Descripcion")), "", dr("Descripcion"))
                cmd.Parameters.Add(v_Descripcion)
                Dim p_Estado As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
                p_Estado.Value = IIf(DBNull.Value.Equals(dr("Estado")), "", dr("Estado"))
                cmd.Parameters.Add(p_Estado)
                Dim p_EstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
                p_EstadoAprobado.Value = IIf(DBNull.Value.Equals(dr("EstadoAprobado")), "", dr("EstadoAprobado"))
                cmd.Parameters.Add(p_EstadoAprobado)
                Dim p_Total As New SqlParameter("@total", SqlDbType.Money)
                p_Total.Value = IIf(DBNull.Value.Equals(dr("total")), 0, dr("total"))
                cmd.Parameters.Add(p_Total)
                Dim p_TotalPie As New SqlParameter("@totalPie", SqlDbType.Money)
                p_TotalPie.Value = IIf(DBNull.Value.Equals(dr("totalPie")), 0, dr("totalPie"))
                cmd.Parameters.Add(p_TotalPie)
                Dim p_TotalReserva As New SqlParameter("@totalReserva", SqlDbType.Money)
                p_TotalReserva.Value = IIf(DBNull.Value.Equals(dr("totalReserva")), 0, dr("totalReserva"))
                cmd.Parameters.Add(p_TotalReserva)
                Dim p_IdVendedor As New SqlParameter("@IdVendedor", SqlDbType.BigInt)
                p_IdVendedor.Value = IIf(DBNull.Value.Equals(dr("IdVendedor")), 0, dr("IdVendedor"))
                cmd.Parameters.Add(p_IdVendedor)
                Dim p_TipoUsoDoc As New SqlParameter("@TipoUsoDocumental", SqlDbType.VarChar, 50)
                p_TipoUsoDoc.Value = TxtTipoUsoDocumental.Text.Trim
                cmd.Parameters.Add(p_TipoUsoDoc)
                ' The two output parameters are required by the procedure, but their returned
                ' values are not read here.
                Dim p_IdAdminAct As New SqlParameter("@IdAdminAct", SqlDbType.BigInt)
                p_IdAdminAct.Direction = ParameterDirection.Output
                cmd.Parameters.Add(p_IdAdminAct)
                Dim p_NroAdminAct As New SqlParameter("@NroAdminAct", SqlDbType.BigInt)
                p_NroAdminAct.Direction = ParameterDirection.Output
                cmd.Parameters.Add(p_NroAdminAct)
                cmd.ExecuteReader()
                Cierra_Coneccion()
                ' Keeps the stored type in step with the combo so the change warning compares
                ' against what was just saved.
                TxtTipoUsoDocumental.Text = comboTipoDoc.Text.Trim
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If


    End Sub
    Private Sub comboTipoDoc_SelectedIndexChanged(sender As Object, e As EventArgs)

        If comboTipoDoc.Text = "Todos" Then
            XIdTipodesde = ""
            DGVBuscar.Columns("NombreGlosa").Visible = True
        Else
            XIdTipodesde = comboTipoDoc.Text
            DGVBuscar.Columns("NombreGlosa").Visible = False
        End If
        Buscar()

    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click


        ' Answering No cancels the whole delete, and nothing is sent to the database.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        Try

            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VIAdminDocumentacion_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim p_IdAdmin As New SqlParameter("@IdAdmin", SqlDbType.BigInt)
            p_IdAdmin.Value = Val(TxtIdAdmin.Text)
            cmd.Parameters.Add(p_IdAdmin)
            ' Removes the documentation rows of this record as a whole, not only the selected grid
            ' row.
            cmd.ExecuteReader()
            Cierra_Coneccion()
            ' Clearing the text before GrabarAdminDocumental re-saves the header with an empty
            ' type, so the record no longer names the type of the rows just deleted.
            TxtTipoUsoDocumental.Text = ""
            GrabarAdminDocumental()

            MsgBox("Datos Eliminados.")

            Buscar()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only edits in grid columns 8 and 9 are checked and saved; edits in other columns are not
    ''' saved from here.
    ''' </summary>
    Private Sub DGVBuscar_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellEndEdit


        If Not IsNothing(DGVBuscar.CurrentCell) Then


            If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Then

                ' A cell that is not a valid date is set to the 01/01/1900 placeholder, so the
                ' comparisons below always have two values. Grabar later turns the placeholder
                ' back into an empty date.
                If Not IsDate(DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900"
                End If


                If Not IsDate(DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900"
                End If

                ' An exit date without an entry date is refused. For example, entrada empty and
                ' salida 05/03 gives entrada 01/01/1900 and salida not the placeholder, so the
                ' edit is cancelled.
                If DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900" And DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value <> "01/01/1900" Then
                    MsgBox("Debe ingresar Fecha Entrada si es que se indica Fecha de Salida del documento.")
                    DGVBuscar.CancelEdit()
                    Exit Sub
                End If


                ' The order check is skipped when the exit date is the placeholder, so a row with
                ' only an entry date passes and is saved.
                If Not DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900" And DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value < DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value Then
                    MsgBox("Fecha Salida no puede ser menor a Fecha Entrada del documento.")
                    DGVBuscar.CancelEdit()
                    Exit Sub
                End If


                ' Only edits that pass both checks reach the save, which writes just this row.
                Grabar()

            End If


        End If

    End Sub

    ''' <summary>
    ''' Switches from view mode back to editing so the detail grid and buttons are usable again.
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click

        Activa_Campos(2)

    End Sub

    ''' <summary>
    ''' Only warns; the combo change is not undone, and the stored type changes only when
    ''' ButtonGrabar is pressed.
    ''' </summary>
    Private Sub comboTipoDoc_SelectedIndexChanged1(sender As Object, e As EventArgs) Handles comboTipoDoc.SelectedIndexChanged

        If Not TxtTipoUsoDocumental.Text.Trim = "" And Not comboTipoDoc.Text.Trim = TxtTipoUsoDocumental.Text.Trim Then
            MsgBox("Al cambiar el Tipo de uso Documental, se perderan datos de Tipo de Uso previo.")
        End If


    End Sub

End Class
