' Runs the construction-progress (avance) editor's database work for the form: loading a header
' and its detail grid, saving, deleting, recalculating and totalling. Each routine opens the
' shared Conn with Abre_Coneccion, runs one stored procedure and closes it with Cierra_Coneccion,
' so routines that call one another close their own connection first. Saving feeds the new id back
' into TxtIdAvance. Every later query keys on that id, and for a new record saving also triggers
' Actualizar, which reloads the grid through Llena_Campos(0) and then the totals through Suma.
' Option Compare Text makes string comparisons here case-insensitive, including the "Nuevo" check
' on MOD_AccionActual.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormEAvancePpto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the header fields for the current TxtIdAvance, and when n is 0 also reloads the detail
    ''' grid using the current filter controls, reselecting the row whose IdAvanceDet equals
    ''' KeyBuscar.
    ''' </summary>
    Private Sub Llena_Campos(ByVal n As Integer)

        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader


        Abre_Coneccion(False)

        ' Val yields 0 for empty or non-numeric text, so a new, unsaved record skips the header
        ' query entirely.
        If Val(TxtIdAvance.Text) <> 0 Then

            Cmd = New SqlCommand()
            Cmd.CommandText = String.Format("exec TORVEREX_obraavance_Editar " & Val(TxtIdAvance.Text))
            Cmd.Connection = Conn
            Cmd.CommandTimeout = 15000
            Dr = Cmd.ExecuteReader()
            If Dr.Read Then
                TxtNroAvance.Text = IIf(IsDBNull(Dr("NroAvance")) = True, "", Dr("NroAvance"))
                TxtDescripcion.Text = IIf(IsDBNull(Dr("Descripcion")) = True, "", Dr("Descripcion"))
                ComboTipoAct.Text = IIf(IsDBNull(Dr("TipoAct")) = True, "", Dr("TipoAct"))
                ' A null date loads as 1 January 1900, so the pickers always receive a value
                ' instead of keeping stale ones.
                DTPFecha.Value = IIf(IsDBNull(Dr("Fecha")) = True, "01/01/1900", Dr("Fecha"))
                DTPFDesde.Value = IIf(IsDBNull(Dr("FDesde")) = True, "01/01/1900", Dr("FDesde"))
                DTPFActualiza.Value = IIf(IsDBNull(Dr("FActualiza")) = True, "01/01/1900", Dr("FActualiza"))
            End If
            Dr.Close()
        End If

        If n = 0 Then

            ' Argument order is id, area, partida, resource id, resource name, seven type flags,
            ' @Orden, then the CheckGastoGen flag. CInt(True) is -1 in VB, so a checked box
            ' appends -1 and an unchecked one 0. For id 5 with only CheckMaterial ticked, the
            ' flags read ",-1,0,0,0,0,0,0" before ",@Orden,0".
            Dim QueryBus As String = "exec TORVEREX_obraavancedet_buscar " & Val(TxtIdAvance.Text)

            QueryBus = QueryBus & ",@Area"
            QueryBus = QueryBus & ",@Partida"
            QueryBus = QueryBus & ",@IdRec"
            QueryBus = QueryBus & ",@NombreRec"

            'checks
            QueryBus = QueryBus & "," & IIf(CInt(CheckMaterial.Checked) <> 0, CInt(CheckMaterial.Checked), 0)
            QueryBus = QueryBus & "," & IIf(CInt(CheckMaquinaria.Checked) <> 0, CInt(CheckMaquinaria.Checked), 0)
            QueryBus = QueryBus & "," & IIf(CInt(CheckManoObra.Checked) <> 0, CInt(CheckManoObra.Checked), 0)
            QueryBus = QueryBus & "," & IIf(CInt(CheckSubcontrato.Checked) <> 0, CInt(CheckSubcontrato.Checked), 0)
            QueryBus = QueryBus & "," & IIf(CInt(CheckHerramienta.Checked) <> 0, CInt(CheckHerramienta.Checked), 0)
            QueryBus = QueryBus & "," & IIf(CInt(CheckConsumoMas.Checked) <> 0, CInt(CheckConsumoMas.Checked), 0)
            QueryBus = QueryBus & "," & IIf(CInt(CheckConsumoMenos.Checked) <> 0, CInt(CheckConsumoMenos.Checked), 0)

            QueryBus = QueryBus & ",@Orden"

            QueryBus = QueryBus & "," & IIf(CInt(CheckGastoGen.Checked) <> 0, CInt(CheckGastoGen.Checked), 0)

            Dim Adaptador As SqlDataAdapter = New SqlDataAdapter(QueryBus, Conn)
            ' With no list selection, SelectedValue is Nothing, which VB compares as equal to "",
            ' so the parameter becomes an empty string.
            Adaptador.SelectCommand.Parameters.AddWithValue("@Area", Convert.ToString(IIf(ListBArea.SelectedValue <> "", ListBArea.SelectedValue, "")))
            Adaptador.SelectCommand.Parameters.AddWithValue("@Partida", Convert.ToString(IIf(ListBPartida.SelectedValue <> "", ListBPartida.SelectedValue, "")))
            Adaptador.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtBIdRec.Text <> "", TxtBIdRec.Text, ""))
            Adaptador.SelectCommand.Parameters.AddWithValue("@NombreRec", IIf(TxtBNombreRec.Text <> "", TxtBNombreRec.Text, ""))
            Adaptador.SelectCommand.Parameters.AddWithValue("@Orden", IIf(ComboOrden.Text <> "", ComboOrden.Text, ""))

            Dim Fuente As BindingSource = New BindingSource()

            Dim Datos As DataTable = New DataTable

            Adaptador.Fill(Datos)

            Fuente.DataSource = Datos

            ' The grid is bound straight to the DataTable first. It is rebound to the
            ' BindingSource only when a key is being sought, so that Position can select that row.
            DGVRecursos.DataSource = Fuente.DataSource

            If KeyBuscar <> "0" Then
                Dim Res As Integer = Fuente.Find("IdAvanceDet", KeyBuscar)
                Fuente.Position = Res
                DGVRecursos.DataSource = Fuente
                ' Find returns -1 when no row has that IdAvanceDet, and the grid is scrolled only
                ' for a real match.
                If Res >= 0 Then
                    DGVRecursos.FirstDisplayedScrollingRowIndex = Res
                End If
            End If

            Cmd = Nothing
            Dr = Nothing
            Adaptador = Nothing
            Fuente = Nothing
            Datos = Nothing

        End If

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Saves the header through TORVEREX_obraavance_Grabar using ten input values and two output
    ''' values: the saved id and advance number.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        Try

            Dim Dr As SqlDataReader

            Abre_Coneccion(False)

            Dim Cmd As SqlCommand
            Dim PAR01, PAR02, PAR03, PAR04, PAR05, PAR06, PAR07, PAR08, PAR09, PAR10, PAR11, PAR12 As SqlParameter

            Cmd = New SqlCommand("TORVEREX_obraavance_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 15000

            PAR01 = New SqlParameter("@IdAvance", SqlDbType.BigInt)
            PAR01.Value = Val(TxtIdAvance.Text)
            Cmd.Parameters.Add(PAR01)

            PAR02 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            PAR02.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(PAR02)

            PAR03 = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            PAR03.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(PAR03)

            PAR04 = New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            PAR04.Value = TxtObra.Text
            Cmd.Parameters.Add(PAR04)

            PAR05 = New SqlParameter("@NroAvance", SqlDbType.BigInt)
            PAR05.Value = Val(TxtNroAvance.Text)
            Cmd.Parameters.Add(PAR05)

            PAR06 = New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            PAR06.Value = DTPFecha.Value
            Cmd.Parameters.Add(PAR06)

            PAR07 = New SqlParameter("@FDesde", SqlDbType.VarChar, 10)
            PAR07.Value = DTPFDesde.Value
            Cmd.Parameters.Add(PAR07)

            PAR08 = New SqlParameter("@FActualiza", SqlDbType.VarChar, 10)
            PAR08.Value = DTPFActualiza.Value
            Cmd.Parameters.Add(PAR08)

            PAR09 = New SqlParameter("@Descripcion", SqlDbType.VarChar, 50)
            PAR09.Value = TxtDescripcion.Text
            Cmd.Parameters.Add(PAR09)

            PAR10 = New SqlParameter("@TipoAct", SqlDbType.VarChar, 50)
            PAR10.Value = ComboTipoAct.Text
            Cmd.Parameters.Add(PAR10)

            PAR11 = New SqlParameter("@IdAvanceAct", SqlDbType.BigInt)
            PAR11.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(PAR11)

            PAR12 = New SqlParameter("@NroAvanceAct", SqlDbType.BigInt)
            PAR12.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(PAR12)

            ' A command's output parameters are filled only once its reader is closed, so PAR11
            ' and PAR12 are read after Dr.Close, not before.
            Dr = Cmd.ExecuteReader
            Dr.Close()

            Cierra_Coneccion()

            ' The returned id replaces the form's id, so a record saved as new (id 0) is then
            ' edited under its real id by every later query.
            TxtIdAvance.Text = PAR11.Value
            TxtNroAvance.Text = PAR12.Value


            ' Only a first save flips the mode to "Editar", recalculates and loads the area list.
            ' Later saves just reset the controls through Activa_Campos(3).
            If MOD_AccionActual = "Nuevo" Then

                MOD_AccionActual = "Editar"

                Actualizar()

                If Val(TxtIdAvance.Text) <> 0 Then

                    Llena_Areas()

                End If

            End If


            Activa_Campos(3)

        Catch ex As Exception

            ' Any failure, including a failed open or procedure error, is reported with the full
            ' exception text and leaves the fields as they were.
            MsgBox(ex.ToString)

        End Try


    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        ' Resetting the id to 0 makes Llena_Campos skip the header load, while its grid query runs
        ' for id 0.
        TxtIdAvance.Text = 0
        Inicia_campos()
        Llena_Campos(0)
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click

        ' Answering No leaves without touching the database. Any other answer goes ahead with the
        ' delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        'aquí es sí

        Try

            Abre_Coneccion(False)

            Dim Cmd As SqlCommand
            Dim PAR01 As SqlParameter

            Cmd = New SqlCommand("TORVEREX_obraavance_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 15000

            PAR01 = New SqlParameter("@idavance", SqlDbType.BigInt)
            PAR01.Value = Val(TxtIdAvance.Text)
            Cmd.Parameters.Add(PAR01)
            Cmd.ExecuteReader()

            Cierra_Coneccion()

            ' The form closes only after the delete call returns. An exception goes to the message
            ' box and leaves the form open.
            Me.Close()

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ButtonInformes_Click(sender As Object, e As EventArgs) Handles ButtonInformes.Click

    End Sub

    ''' <summary>
    ''' Binds ListBArea to the areas returned for the current id, with CodigoArea serving as both
    ''' text and value, so ListBArea.SelectedValue is the area code used by the grid and total
    ''' queries.
    ''' </summary>
    Private Sub Llena_Areas()

        Dim ds As New DataSet
        Dim qry As String = "exec TORVEREX_obraavancedet_LlenaAreas " & Val(TxtIdAvance.Text)

        Abre_Coneccion(False)

        Dim da As New SqlDataAdapter(qry, Conn)
        da.Fill(ds, "Areas")
        ListBArea.DataSource = ds.Tables("Areas")
        ListBArea.DisplayMember = "CodigoArea"
        ListBArea.ValueMember = "CodigoArea"

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Needs a selected area: ListBArea.SelectedValue.ToString throws when nothing is selected.
    ''' TxtBPartida narrows the partidas returned.
    ''' </summary>
    Private Sub Llena_Partidas()

        Dim ds As New DataSet
        Dim qry As String = "exec TORVEREX_obraavancedet_LlenaPartidas " & Val(TxtIdAvance.Text) & ",@Area,@Partida"

        Abre_Coneccion(False)

        Dim da As New SqlDataAdapter(qry, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Area", ListBArea.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtBPartida.Text)
        da.Fill(ds, "Partidas")
        ListBPartida.DataSource = ds.Tables("Partidas")
        ListBPartida.DisplayMember = "NombrePartida"
        ' Users see NombrePartida, but the Partida code is what later reaches the @Partida
        ' parameter of the grid and total queries.
        ListBPartida.ValueMember = "Partida"

        Cierra_Coneccion()


    End Sub

    Private Sub ButtonActualizar_Click(sender As Object, e As EventArgs) Handles ButtonActualizar.Click
        Actualizar()
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_obraavance_Actualiza for the current id, client, company and obra, then
    ''' refreshes the grid and the totals in that order.
    ''' </summary>
    Private Sub Actualizar()

        Dim txtquery As String = ""
        Dim cmd As SqlCommand

        Dim Par01, Par02, Par03, Par04 As SqlParameter

        Me.Cursor = Cursors.WaitCursor

        Try

            Abre_Coneccion(False)

            txtquery = "TORVEREX_obraavance_Actualiza"

            cmd = New SqlCommand(txtquery, Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 25000

            'parametros
            Par01 = New SqlParameter("@idavance", SqlDbType.BigInt)
            Par01.Value = Val(TxtIdAvance.Text)
            cmd.Parameters.Add(Par01)

            Par02 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Par02.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(Par02)

            Par03 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Par03.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(Par03)

            Par04 = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            Par04.Value = TxtObra.Text
            cmd.Parameters.Add(Par04)

            cmd.ExecuteReader()

            ' The connection is closed here because Llena_Campos and Suma each open and close it
            ' themselves.
            Cierra_Coneccion()

            Llena_Campos(0)

            Suma()


        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

        ' Sits outside the Try, so the cursor is restored whether the update succeeded or raised
        ' an error.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fetches the totals row for the same filters that the grid uses and writes five totals into
    ''' the summary boxes, leaving a box empty when its total is null.
    ''' </summary>
    Private Sub Suma()

        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader

        Dim QuerySuma As String

        ' Same filter list as TORVEREX_obraavancedet_buscar but with no @Orden, so the CheckGastoGen
        ' flag comes straight after CheckConsumoMenos.
        QuerySuma = "exec TORVEREX_obraavancedet_suma " & Val(TxtIdAvance.Text)

        ' The filter parameters match Llena_Campos, so the totals follow whatever the grid shows.
        QuerySuma = QuerySuma & ",@Area"
        QuerySuma = QuerySuma & ",@Partida"
        QuerySuma = QuerySuma & ",@IdRec"
        QuerySuma = QuerySuma & ",@NombreRec"

        'checks
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckMaterial.Checked) <> 0, CStr(CheckMaterial.Checked), 0)
        ' Here a checked box appends CStr(True), the text "True", and an unchecked one appends 0.
        ' With only CheckMaterial ticked, the tail reads ",True,0,0,0,0,0,0,0".
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckMaquinaria.Checked) <> 0, CStr(CheckMaquinaria.Checked), 0)
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckManoObra.Checked) <> 0, CStr(CheckManoObra.Checked), 0)
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckSubcontrato.Checked) <> 0, CStr(CheckSubcontrato.Checked), 0)
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckHerramienta.Checked) <> 0, CStr(CheckHerramienta.Checked), 0)
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckConsumoMas.Checked) <> 0, CStr(CheckConsumoMas.Checked), 0)
        QuerySuma = QuerySuma & "," & IIf(CInt(CheckConsumoMenos.Checked) <> 0, CStr(CheckConsumoMenos.Checked), 0)

        QuerySuma = QuerySuma & "," & IIf(CInt(CheckGastoGen.Checked) <> 0, CStr(CheckGastoGen.Checked), 0)

        Abre_Coneccion(False)

        Cmd = New SqlCommand
        Cmd.CommandText = QuerySuma
        Cmd.Connection = Conn
        Cmd.CommandTimeout = 15000
        Cmd.Parameters.AddWithValue("@Area", Convert.ToString(IIf(ListBArea.SelectedValue <> "", ListBArea.SelectedValue, "")))
        Cmd.Parameters.AddWithValue("@Partida", Convert.ToString(IIf(ListBPartida.SelectedValue <> "", ListBPartida.SelectedValue, "")))
        Cmd.Parameters.AddWithValue("@IdRec", IIf(TxtBIdRec.Text <> "", TxtBIdRec.Text, ""))
        Cmd.Parameters.AddWithValue("@NombreRec", IIf(TxtBNombreRec.Text <> "", TxtBNombreRec.Text, ""))

        Dr = Cmd.ExecuteReader

        If Dr.Read Then

            TxtSumaPptoW.Text = IIf(IsDBNull(Dr("TotalPptoW")) = True, "", Dr("TotalPptoW"))
            TxtSumaPptoO.Text = IIf(IsDBNull(Dr("TotalPptoO")) = True, "", Dr("TotalPptoO"))

            TxtSumaPptoE.Text = IIf(IsDBNull(Dr("TotalValPpto")) = True, "", Dr("TotalValPpto"))
            TxtSumaGastoE.Text = IIf(IsDBNull(Dr("TotalValGasto")) = True, "", Dr("TotalValGasto"))

            TxtSumaDifE.Text = IIf(IsDBNull(Dr("TotalValDif")) = True, "", Dr("TotalValDif"))

        End If

        ' Numeric totals are reformatted with two decimals and group separators per the current
        ' culture, for example 1234.5 becomes 1,234.50 under en-US. Empty boxes fail IsNumeric and
        ' stay empty.
        If IsNumeric(TxtSumaPptoW.Text) Then TxtSumaPptoW.Text = CDbl(TxtSumaPptoW.Text).ToString("N2")
        If IsNumeric(TxtSumaPptoO.Text) Then TxtSumaPptoO.Text = CDbl(TxtSumaPptoO.Text).ToString("N2")

        If IsNumeric(TxtSumaPptoE.Text) Then TxtSumaPptoE.Text = CDbl(TxtSumaPptoE.Text).ToString("N2")
        If IsNumeric(TxtSumaGastoE.Text) Then TxtSumaGastoE.Text = CDbl(TxtSumaGastoE.Text).ToString("N2")

        If IsNumeric(TxtSumaDifE.Text) Then TxtSumaDifE.Text = CDbl(TxtSumaDifE.Text).ToString("N2")

        Cierra_Coneccion()

    End Sub


End Class
