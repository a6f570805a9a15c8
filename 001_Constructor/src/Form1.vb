' Manages one resource (product) record stored in SQL Server through stored procedures, along with
' a grid of parameter rows linked to it. Load copies its inputs from shared VELTEVIK_ globals,
' fills the header with Llena_Campos, fills the grid with BuscarGrillaDatos, and picks a mode with
' Activa_Campos. Saving goes Grabar, then actualizar, then Llena_Campos, then view mode. Child
' dialogs get their inputs through VELTEVIK_ globals set before ShowDialog, and their results are
' read from those globals after it returns. Option Compare Text makes every string comparison here
' case-insensitive, so "producto" matches "Producto".
Option Compare Text

Public Class Form1
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Holds the IdContdet of the grid row last edited or cleared; BuscarGrillaDatos scrolls back
    ''' to that row, and 0 turns repositioning off.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Origin type taken from VELTEVIK_LlaveActual2 at load; it is passed to notes, approvals, the
    ''' deletion check and actualizar, and it selects the list shown in ButtonAydaGlosa_Click.
    ''' </summary>
    Public XIdTipodesde As String
    ''' <summary>
    ''' Grabar sets this False on entry and True right after ExecuteNonQuery returns, so an error in
    ''' its later steps still leaves it True; callers check it before writing notes.
    ''' </summary>
    Private GrabarOk As Boolean

    Private Sub FormVIProductosE_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormVIProductosE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The caller reads VELTEVIK_varnum1 after this form closes, so it must be set before
        ' ClearMemory.
        VELTEVIK_varnum1 = Val(TxtIdDocumento.Text) ' para pasar datos a la consulta
        Call ClearMemory()
    End Sub

    ''' <summary>
    ''' TxtIdDocumento must be set before Llena_Campos and BuscarGrillaDatos, since both read it.
    ''' Inicia_campos runs first so that database values overwrite its defaults. A nonzero id opens
    ''' in view mode; 0 opens in create mode.
    ''' </summary>
    Private Sub FormERecursos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        KeyBuscar1 = 0
        Inicia_campos()
        Llena_Campos()
        Call BuscarGrillaDatos()
        If Val(TxtIdDocumento.Text) <> 0 Then '  codigo = 0 cuando crea uno nuevo
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If
    End Sub


    ''' <summary>
    ''' Resets the header to defaults, using the first entry of aEstadoDoc and of aEstadoAprobado as
    ''' the initial states.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtUnidad.Text = ""
        ComboVigente.Text = "Si"
        ComboConStock.Text = "Si"
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        ' The lists are cleared before being refilled, so repeated calls from ButtonNuevo_Click do
        ' not duplicate "Si"/"No"; index 0 selects "Si".
        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0

        ' With full-row, single selection, clicking any cell selects its row, which makes
        ' CurrentCell.Selected True as Editar_Grilla and ButtonElim_Click require.
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False 'set multi select as False

    End Sub

    ''' <summary>
    ''' n is 1 for create, 2 for edit and 3 for view; any other value leaves the controls unchanged.
    ''' The parameter panel is disabled in create mode and is enabled only in edit mode.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then ' Modo Crear nuevo
            TxtCodigo.ReadOnly = False
            PanelCabeza.Enabled = True
            PanelParametros.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonNotas.Enabled = False

            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then ' Modo Edición
            TxtCodigo.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelParametros.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = True
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = True
            ButtonDuplicar.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True


            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then ' Modo Vista
            TxtCodigo.ReadOnly = True
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            PanelParametros.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = True
            ButtonEditar.Enabled = True
            ButtonEliminar.Enabled = True
            ButtonDuplicar.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True


            LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' Loads one record by id. With id 0, no query runs and the header keeps whatever Inicia_campos
    ''' or earlier code left there.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim ds As New DataSet
        Dim dr As SqlClient.SqlDataReader = Nothing
        Dim cmd As SqlClient.SqlCommand

        If Val(TxtIdDocumento.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Try
            cmd = New SqlClient.SqlCommand
            cmd.CommandText = "exec TORVEREX_ViMrecursos_editar @Cliente, @Empresa, @IdDocumento"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' Passing the text through Val and CStr normalizes it, for example " 12" becomes "12".
            cmd.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
            cmd.Connection = Conn

            dr = cmd.ExecuteReader()
            ' When no row comes back, every field keeps its previous value.
            If dr.Read() Then
                ' Each DBNull column becomes an empty string; any other value is converted to text
                ' when it is assigned.
                TxtIdDocumento.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdDocumento")), "", dr.Item("IdDocumento"))
                TxtCodigo.Text = IIf(System.DBNull.Value.Equals(dr.Item("Idrec")), "", dr.Item("Idrec"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
                TxtClase.Text = IIf(System.DBNull.Value.Equals(dr.Item("Clase")), "", dr.Item("Clase"))
                TxtNombreClase.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombreClase")), "", dr.Item("NombreClase"))
                TxtUnidad.Text = IIf(System.DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))
                ComboVigente.Text = IIf(System.DBNull.Value.Equals(dr.Item("Vigente")), "", dr.Item("Vigente"))
                TxtTipoProducto.Text = IIf(System.DBNull.Value.Equals(dr.Item("TipoRecursoV")), "", dr.Item("TipoRecursoV"))
                ComboConStock.Text = IIf(System.DBNull.Value.Equals(dr.Item("ConStock")), "", dr.Item("ConStock"))
                TxtEstado.Text = IIf(System.DBNull.Value.Equals(dr.Item("Estado")), "", dr.Item("Estado"))
                TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoAprobado")), "", dr.Item("EstadoAprobado"))

            End If
            Finally
                ' The reader and connection are closed even if the query throws, and the exception
                ' then reaches the caller, such as Load or the Catch in Grabar.
                If dr IsNot Nothing Then dr.Close()
                Call Cierra_Coneccion()
            End Try
        Else
            DGVParametros.Refresh()
        End If

    End Sub

    Private Sub Grabar()
        Dim param03, param04, param05, param55, param06, param31, param07 As SqlClient.SqlParameter
        GrabarOk = False
        Try
            Call Abre_Coneccion(False)

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_VImrecursos_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param01 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param01)
            Dim param02 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param02)

            param03 = New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20) ' es el codigo
            param03.Value = TxtCodigo.Text
            cmd.Parameters.Add(param03)

            param04 = New SqlClient.SqlParameter("@clase", SqlDbType.VarChar, 10)
            param04.Value = TxtClase.Text
            cmd.Parameters.Add(param04)

            param05 = New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 120)
            param05.Value = TxtNombre.Text
            cmd.Parameters.Add(param05)

            param55 = New SqlClient.SqlParameter("@unidad", SqlDbType.VarChar, 20)
            param55.Value = TxtUnidad.Text
            cmd.Parameters.Add(param55)

            param06 = New SqlClient.SqlParameter("@constock", SqlDbType.Char, 2)
            param06.Value = ComboConStock.Text
            cmd.Parameters.Add(param06)

            param31 = New SqlClient.SqlParameter("@vigente", SqlDbType.Char, 2)
            param31.Value = ComboVigente.Text
            cmd.Parameters.Add(param31)

            param07 = New SqlClient.SqlParameter("@TipoRecursoV", SqlDbType.VarChar, 50) ' es el TipoRecurso
            param07.Value = TxtTipoProducto.Text
            cmd.Parameters.Add(param07)

            Dim param08 As New SqlClient.SqlParameter("@IdDocumento", SqlDbType.BigInt)
            ' A new record has empty or "0" text here, so 0 is sent.
            param08.Value = Val(TxtIdDocumento.Text)
            cmd.Parameters.Add(param08)

            Dim param09 As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 20)
            param09.Value = TxtEstado.Text
            cmd.Parameters.Add(param09)

            Dim param11 As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            param11.Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add(param11)


            ' Output parameters hold their values only after ExecuteNonQuery returns, which is why
            ' they are read further down.
            Dim paramc1 As New SqlClient.SqlParameter("@IdDocumentoAct", SqlDbType.BigInt)
            paramc1.Direction = ParameterDirection.Output
            cmd.Parameters.Add(paramc1)
            Dim paramcc1 As New SqlClient.SqlParameter("@IdRecAct", SqlDbType.BigInt)
            paramcc1.Direction = ParameterDirection.Output
            cmd.Parameters.Add(paramcc1)


            cmd.ExecuteNonQuery()
            GrabarOk = True
            Call Cierra_Coneccion()

            TxtIdDocumento.Text = paramc1.Value ' Traer el codigo nuevo que se actualizo en la BD
            TxtCodigo.Text = paramcc1.Value

            ' actualizar runs here, once TxtIdDocumento holds the id of the stored product.
            Call actualizar()

            ' Reloading pulls any values the procedure changed, then the form locks into view
            ' mode.
            Call Llena_Campos()
            Call Activa_Campos(3)

        Catch exc As Exception
            MsgBox(exc.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every check runs even after one fails, so each missing field gets its own message; for
    ''' example, an empty Clase and Nombre show two messages and nothing is saved.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        Dim True01 As Boolean = True

        If TxtClase.Text = "" Then
            True01 = False
            MsgBox("Debe agregar Clase de Recurso")
        End If
        If TxtNombre.Text = "" Then
            True01 = False
            MsgBox("Debe agregar Nombre")
        End If
        If TxtTipoProducto.Text = "" Then
            True01 = False
            MsgBox("Debe agregar Producto")
        End If
        If ComboConStock.Text = "" Then
            True01 = False
            MsgBox("Debe agregar Con Stock")
        End If

        If True01 = True Then
            Call Grabar()
        End If
        ' This note is written only when the checks above passed and Grabar succeeded.
        If True01 = True AndAlso GrabarOk Then
            Call Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Graba", "Graba Productos Nº" & TxtCodigo.Text)
        End If
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        ' Setting the id to 0 first makes Llena_Campos skip the query; the grid is only repainted,
        ' not queried again.
        TxtIdDocumento.Text = 0
        TxtCodigo.Text = ""
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        ' aEstadoAprobado(2) is the approved state, and an approved record cannot enter edit mode.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' A "No" from Control_Eliminacion stops the deletion before anything is sent to the
        ' database.
        If Control_Eliminacion(XIdTipodesde, Val(TxtIdDocumento.Text)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_VImrecursos_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param01 As New SqlClient.SqlParameter("@idDocumento", SqlDbType.BigInt)
            param01.Value = Val(TxtIdDocumento.Text)
            cmd.Parameters.Add(param01)
            Dim param02 As New SqlClient.SqlParameter("@IdTipoDesde", SqlDbType.VarChar)
            param02.Value = XIdTipodesde
            cmd.Parameters.Add(param02)

            cmd.ExecuteReader()
            Call Cierra_Coneccion()

            Call Graba_Notas(XIdTipodesde, TxtIdDocumento.Text, "Eliminar", "Eliminar Producto Nº" & TxtCodigo.Text)
            ' The form closes only after the delete and its note succeed; on an exception it stays
            ' open and shows the error.
            Me.Close()
        Catch exc As Exception
            MsgBox(exc.ToString)
        End Try
    End Sub

    Private Sub ButtonActualizar_Click(sender As Object, e As EventArgs) Handles ButtonActualizar.Click
        Call actualizar()
    End Sub

    Private Sub actualizar()
        Try
            Call Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_VIParametrosRecibe_Actualizar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param01 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            param01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param01)
            Dim param02 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            param02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param02)
            Dim param03 As New SqlClient.SqlParameter("@idDesde", SqlDbType.BigInt)
            param03.Value = Val(TxtIdDocumento.Text)
            cmd.Parameters.Add(param03)
            Dim param04 As New SqlClient.SqlParameter("@uso", SqlDbType.VarChar, 50)
            param04.Value = TxtTipoProducto.Text
            cmd.Parameters.Add(param04)
            Dim param05 As New SqlClient.SqlParameter("@IdTipoDesde", SqlDbType.VarChar, 50)
            param05.Value = XIdTipodesde
            cmd.Parameters.Add(param05)
            cmd.ExecuteReader()
            Call Cierra_Coneccion()
            Call BuscarGrillaDatos()

        Catch exc As Exception
            MsgBox(exc.ToString)
        End Try
    End Sub


    Private Sub BuscarGrillaDatos()
        Call Abre_Coneccion(False)
        Dim sql_SelectCommand As String
        sql_SelectCommand = "exec TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDesde,'Producto'"
        sql_SelectCommand = sql_SelectCommand + ",'Si'"
        sql_SelectCommand = sql_SelectCommand + ",@Uso"  ' proviene de Producto Tipo Recurso

        Dim da As New SqlClient.SqlDataAdapter(sql_SelectCommand, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The id goes as text, so AddWithValue types it as a string parameter, not a number.
        da.SelectCommand.Parameters.AddWithValue("@IdDesde", TxtIdDocumento.Text)
        da.SelectCommand.Parameters.AddWithValue("@Uso", IIf(TxtTipoProducto.Text <> "", TxtTipoProducto.Text, ""))
        Dim bs As New BindingSource()
        Dim dts As New DataTable()
        Try
            ' The connection is closed even if Fill throws; the exception then goes to the caller.
            da.Fill(dts)
        Finally
            Call Cierra_Coneccion()
        End Try
        bs.DataSource = dts
        DGVParametros.DataSource = bs.DataSource
        'Para el reposicionamiento
        If KeyBuscar <> 0 Then
            Dim pos As Integer
            pos = bs.Find("Idcontdet", KeyBuscar)
            bs.Position = pos
            DGVParametros.DataSource = bs
            If pos >= 0 Then
                DGVParametros.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        Call Editar_Grilla()
    End Sub

    ''' <summary>
    ''' Passes the selected row's IdContdet, Nombre (twice) and TipoDato through globals. KeyBuscar
    ''' is remembered so the grid refresh after the dialog returns to the same row.
    ''' </summary>
    Private Sub Editar_Grilla()
        Dim Frm As New FormVIParametrosEdit
        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                KeyBuscar = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value ' Codigo 
                VELTEVIK_LlaveActual2 = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value ' variables
                VELTEVIK_LlaveActual3 = DGVParametros.Item("TipoDato", DGVParametros.CurrentCell.RowIndex).Value ' variables
                VELTEVIK_LlaveActual4 = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value ' Nombre 
                Frm.ShowDialog()
                Call BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonElim_Click(sender As Object, e As EventArgs) Handles ButtonElim.Click
        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                ' KeyBuscar is set before the confirmation, so even after a No, the next grid
                ' reload positions on this row.
                KeyBuscar = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Call Abre_Coneccion(False)
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_VIParametrosRecibe_Limpiar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim param01 As New SqlClient.SqlParameter("@idContDet", SqlDbType.BigInt)
                param01.Value = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(param01)
                ' An error from the procedure is shown, but the connection is still closed and the
                ' grid reloaded.
                Try
                    cmd.ExecuteReader()
                Catch exc As Exception
                    MsgBox(exc.ToString)
                End Try
                Call Cierra_Coneccion()
                Call BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonNotas_Click(sender As Object, e As EventArgs) Handles ButtonNotas.Click
        ' Slots 3 and 4 are blanked so values left by earlier dialogs do not reach the audit form.
        Dim Frm As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Frm.ShowDialog()
    End Sub

    Private Sub ButtonEnviar_Click(sender As Object, e As EventArgs) Handles ButtonEnviar.Click
        ' If the record is not approved, approvers are recorded and the state becomes sent, or
        ' approved when Llena_EstadoAprobado already reports approval. A document still in its
        ' initial state moves to aEstadoDoc(1). Grabar then saves both states, and the note is
        ' written only if that save succeeded.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Call Graba_Aprobadores("", XIdTipodesde, Val(TxtIdDocumento.Text), 0)
            TxtEstadoAprobado.Text = aEstadoAprobado(1) ' enviado
            If Llena_EstadoAprobado("", XIdTipodesde) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2) ' Aprobado
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1) ' enviado 
            End If
            ' This enables the approval button, which ButtonAprobado_Click uses to change the
            ' approval state later.
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1) ' Activa el estado
            Call Graba_Estados(XIdTipodesde, Val(TxtIdDocumento.Text), "Estado", TxtEstado.Text)
        End If
        Call Grabar()
        If Not GrabarOk Then Exit Sub
        Call Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Enviar", "Envia Mail Aprobadores Productos Nº" & TxtCodigo.Text)
        MsgBox("Proceso terminado.")
    End Sub


    Private Sub ButtonAprobado_Click(sender As Object, e As EventArgs) Handles ButtonAprobado.Click
        Dim Frm As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtCodigo.Text)
        ' The dialog receives "No" when the state is "Terminado", matched case-insensitively, and
        ' "Si" in every other case.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_varstr1 = ""
        Frm.ShowDialog()
        ' An empty VELTEVIK_varstr1 means the dialog returned no choice. Grabar and the note run only
        ' when the approval state really changed.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Call Grabar()
                If GrabarOk Then Call Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ".   " & XIdTipodesde & " Nº" & TxtCodigo.Text)
            End If
        End If
    End Sub

    Private Sub ButtonEstado_Click(sender As Object, e As EventArgs) Handles ButtonEstado.Click
        ' The header is not reloaded after this dialog closes, so a state changed there shows only
        ' after the next reload.
        Dim Frm As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtCodigo.Text)
        Frm.ShowDialog()
    End Sub

    Private Sub ButtonAyudaUnidad_Click(sender As Object, e As EventArgs) Handles ButtonAyudaUnidad.Click
        ' VELTEVIK_varstr1 is cleared first, so closing the dialog without a choice leaves the unit
        ' empty instead of reusing an old value.
        VELTEVIK_varstr1 = ""
        Dim FRM As New FormBGlosas
        VELTEVIK_LlaveActual = 51 ' unidad de producto
        VELTEVIK_AccionActual = "Seleccionar"
        FRM.ShowDialog()
        TxtUnidad.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The class code and name are cleared first, so closing the picker without a choice leaves
    ''' both empty.
    ''' </summary>
    Private Sub ButtonAyudaClase_Click_1(sender As Object, e As EventArgs) Handles ButtonAyudaClase.Click
        Dim Frm As New FormVIRecclasesEn
        TxtClase.Text = ""
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Frm.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAydaGlosa_Click(sender As Object, e As EventArgs) Handles ButtonAydaGlosa.Click
        Dim Frm As New FormVIGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 0
        ' The glosa list is chosen by origin type. A type not listed here keeps 0.
        If XIdTipodesde = "Producto" Then
            VELTEVIK_LlaveActual = 46 ' glosas productos tipo recurso
        ElseIf XIdTipodesde = "Proyecto" Then
            VELTEVIK_LlaveActual = 47 ' recurso en proyecto
        ElseIf XIdTipodesde = "Reserva" Then
            VELTEVIK_LlaveActual = 48 ' recurso en Reserva
        ElseIf XIdTipodesde = "Promesa" Then
            VELTEVIK_LlaveActual = 49 ' recurso en Promesa
        ElseIf XIdTipodesde = "Escritura" Then
            VELTEVIK_LlaveActual = 50 ' recurso en escritura
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        Frm.ShowDialog()
        ' Closing without a choice sets the type to empty. The grid is queried again either way,
        ' because @Uso filters it by this text.
        TxtTipoProducto.Text = VELTEVIK_varstr1
        Call BuscarGrillaDatos()
    End Sub

    Private Sub ButtonDuplicar_Click(sender As Object, e As EventArgs) Handles ButtonDuplicar.Click
    End Sub

    ''' <summary>
    ''' A double-click opens the same edit dialog as ButtonEdit, using the current row.
    ''' </summary>
    Private Sub DGVParametros_DoubleClick(sender As Object, e As EventArgs) Handles DGVParametros.DoubleClick
        Call Editar_Grilla()
    End Sub
End Class
