' Records one treasury payment against one financing instalment. On load, the shared keys are
' copied into text boxes. The financing header, the instalment detail and any existing payment are
' then read, and the enabled panels and buttons are set to create, edit or view. The amount is
' held both in UF and in pesos, linked by a parity fetched for a date, and focus-loss handlers
' recompute one from the other. Saving, sending and approving all go through Grabar, which sets
' MOD_Grabado so that callers write audit notes only after a successful save. Option Compare Text
' makes every string = and <> comparison case-insensitive, including the state checks against
' aEstadoAprobado, aEstadoDoc and "Terminado".
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Edit screen for one treasury payment against one financing instalment. All keys arrive through
''' the shared VELTEVIK_ values, which must be set before the form is shown.
''' </summary>
Public Class FormVITesoreriaE
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load; the shown code does not read it afterwards.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public XIdTipodesde As String
    ''' <summary>
    ''' Grabar sets this to False first and to True only after the procedure has run and the new id
    ''' has been read back; callers test it to skip audit notes after a failed save.
    ''' </summary>
    Private MOD_Grabado As Boolean

    ''' <summary>
    ''' Order matters here: Inicia_campos sets defaults that Llena_Campos then overwrites from the
    ''' database, and the combo must be bound before Llena_Detalle selects a financing name in it.
    ''' </summary>
    Private Sub FormVIFinanciamientoE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAdmin.Text = VELTEVIK_LlaveActual
        TxtIdFinanciamiento.Text = CStr(VELTEVIK_LlaveActual2)
        txtIdDetFinanciamiento.Text = VELTEVIK_LlaveActual3
        TxtIdPer.Text = VELTEVIK_LlaveActual4
        TxtNombre.Text = VELTEVIK_LlaveActual5
        TxtRut.Text = VELTEVIK_LlaveActual6
        XIdTipodesde = VELTEVIK_LlaveActual7
        TxtIdTesoreria.Text = VELTEVIK_LlaveActual8
        TxtNroAdmin.Text = VELTEVIK_LlaveActual9
        KeyBuscar = 0
        KeyBuscar1 = 0
        Inicia_campos()
        Llena_TipoFinanciamiento()
        Llena_Campos()
        ' Parity for the session date; for an existing payment, Llena_Detalle replaces it with the
        ' stored parity.
        txtparidadcobro.Text = ObtieneValorMoneda(VELTEVIK_Fecha, "UF").ToString("N2")
        Llena_Detalle()
        ' A nonzero treasury id means an existing payment, so it opens read-only. Zero opens in
        ' create mode, with the amounts to pay totalled.
        If Val(TxtIdTesoreria.Text) <> 0 Then
            Activa_Campos(3)
        Else
            ' Needs txtSaldoPagar and the parity, both filled by the lines above.
            TotalizaMontosPagar()
            Activa_Campos(1)
        End If
    End Sub

    ''' <summary>
    ''' Resets project, notes and both state boxes; both states start at element 1 of the shared
    ''' arrays, which is the value ButtonEnviar and ButtonEditar compare against.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombreProy.Text = VELTEVIK_Proyecto
        txtNotas.Text = ""

        TxtEstado.Text = aEstadoDoc(1)

        TxtEstadoAprobado.Text = aEstadoAprobado(1)
    End Sub
    ''' <summary>
    ''' Mode 1 is create, 2 is edit and 3 is view; any other value changes nothing. Mode 2 does not
    ''' touch PanelCobro, so it keeps the state the previous mode left. ButtonEditar is disabled in
    ''' all three modes.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then 'Inicio
            PanelCabeza.Enabled = False
            PanelDetalle.Enabled = False
            PanelCobro.Enabled = True

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonNotas.Enabled = False
            ButtonImprimir.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'EDITAR

            PanelCabeza.Enabled = False
            PanelDetalle.Enabled = False

            ButtonGrabar.Enabled = True

            ' Buttons that depend on permission take the result of Valida_Usuario for the same
            ' module code, with a different number for each action.
            ButtonNuevo.Enabled = Valida_Usuario("M18", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("M18", 4)
            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True

            ButtonImprimir.Enabled = True
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then 'Ver

            PanelCobro.Enabled = False
            PanelCabeza.Enabled = False
            PanelDetalle.Enabled = False

            ButtonGrabar.Enabled = False

            ButtonImprimir.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("M18", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("M18", 4)
            ButtonEnviar.Enabled = Valida_Usuario("M18", 3)
            ButtonNotas.Enabled = Valida_Usuario("M18", 3)

            LblAccion.Text = "Vista"
        End If
    End Sub


    ''' <summary>
    ''' Reads the financing header by IdAdmin and overwrites the header boxes from the first row.
    ''' Null numeric columns become 0 and a null name becomes empty. When no row comes back, the
    ''' values set on load stay.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim rs As New DataSet
        Dim cmd1 As SqlCommand
        Dim dr1 As SqlDataReader

        ' A zero or non-numeric IdAdmin returns without querying, so the header boxes keep their
        ' load values.
        If Val(TxtIdAdmin.Text) = 0 Then
            Exit Sub
        End If

        Call Abre_Coneccion(False)
        cmd1 = New SqlCommand
        cmd1.CommandText = String.Format("exec TORVEREX_VIFinanciamientoCab_Editar @Cliente,@Empresa,@IdAdmin")
        cmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Sent as the text of Val, so "12abc" becomes "12".
        cmd1.Parameters.AddWithValue("@IdAdmin", CStr(Val(TxtIdAdmin.Text)))
        cmd1.Connection = Conn
        dr1 = cmd1.ExecuteReader()
        If dr1.Read() Then
            TxtIdFinanciamiento.Text = IIf(System.DBNull.Value.Equals(dr1.Item("IdFinanciamiento")), 0, dr1.Item("IdFinanciamiento"))
            TxtIdAdmin.Text = IIf(System.DBNull.Value.Equals(dr1.Item("IdAdmin")), 0, dr1.Item("IdAdmin"))
            txtNotas.Text = IIf(System.DBNull.Value.Equals(dr1.Item("Notas")), 0, dr1.Item("Notas"))
            TxtNombreProy.Text = IIf(System.DBNull.Value.Equals(dr1.Item("CodProy")), 0, dr1.Item("CodProy"))
            TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dr1.Item("IdPer")), 0, dr1.Item("IdPer"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr1.Item("Nombre")), "", dr1.Item("Nombre"))
        End If
        dr1.Close()
        Call Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Sends every header, instalment and payment field to the save procedure. The procedure's
    ''' output id is then written back, and the form is reloaded in view mode. On any exception a
    ''' message shows the full text and MOD_Grabado stays False.
    ''' </summary>
    Private Sub Grabar()
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim param1 As SqlParameter
        Dim param2 As SqlParameter
        Dim param3 As SqlParameter
        Dim param4 As SqlParameter
        Dim param6 As SqlParameter
        Dim param7 As SqlParameter
        Dim param8 As SqlParameter
        Dim param9 As SqlParameter
        Dim param10 As SqlParameter

        Dim param11 As SqlParameter
        Dim param12 As SqlParameter
        Dim param13 As SqlParameter
        Dim param14 As SqlParameter
        Dim param15 As SqlParameter
        Dim param16 As SqlParameter
        Dim param17 As SqlParameter
        Dim param18 As SqlParameter
        Dim param19 As SqlParameter
        Dim param20 As SqlParameter
        ' Reset before the attempt, so any exception path leaves it False for the callers.
        MOD_Grabado = False
        Try

            Call Abre_Coneccion(False)
            cmd = New SqlCommand("TORVEREX_VITesoreria_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            param1 = New SqlParameter("@IdTesoreria", SqlDbType.BigInt)
            ' This is 0 in create mode, set either on load or by ButtonNuevo.
            param1.Value = Val(TxtIdTesoreria.Text)
            cmd.Parameters.Add(param1)

            param2 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param2)

            param3 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param3.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param3)

            param4 = New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            param4.Value = DTPFechaCobro.Value
            cmd.Parameters.Add(param4)

            param6 = New SqlParameter("@Origen", SqlDbType.VarChar, 10)
            param6.Value = XIdTipodesde
            cmd.Parameters.Add(param6)

            param7 = New SqlParameter("@IdPer", SqlDbType.BigInt)
            param7.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(param7)

            param9 = New SqlParameter("@Rut", SqlDbType.VarChar, 30)
            param9.Value = TxtRut.Text
            cmd.Parameters.Add(param9)

            param10 = New SqlParameter("@CodProy", SqlDbType.VarChar, 10)
            param10.Value = VELTEVIK_Proyecto
            cmd.Parameters.Add(param10)

            'inicio
            param11 = New SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
            ' The financing, instalment and admin ids tie the payment to the records shown in the
            ' header and detail.
            param11.Value = Val(TxtIdFinanciamiento.Text)
            cmd.Parameters.Add(param11)
            param12 = New SqlParameter("@IdDetFinanciamiento", SqlDbType.BigInt)
            param12.Value = Val(txtIdDetFinanciamiento.Text)
            cmd.Parameters.Add(param12)
            param13 = New SqlParameter("@FPTipoDoc", SqlDbType.VarChar, 20)
            param13.Value = txttipodoc.Text
            cmd.Parameters.Add(param13)
            param14 = New SqlParameter("@FPNumeroDoc", SqlDbType.VarChar, 50)
            param14.Value = TxtNumDoc.Text
            cmd.Parameters.Add(param14)
            param15 = New SqlParameter("@FPMontoDoc", SqlDbType.Money)
            param15.Value = TxtMontodoc.Text
            cmd.Parameters.Add(param15)
            param16 = New SqlParameter("@FPBancoDoc", SqlDbType.VarChar, 20)
            param16.Value = txtbancodoc.Text
            cmd.Parameters.Add(param16)

            param17 = New SqlParameter("@ValorMoneda", SqlDbType.Money)
            ' The Money parameters receive the formatted text boxes as they stand; conversion is
            ' left to the parameter.
            param17.Value = txttotalpesoscobro.Text
            cmd.Parameters.Add(param17)
            param18 = New SqlParameter("@Paridad", SqlDbType.Money)
            param18.Value = txtparidadcobro.Text
            cmd.Parameters.Add(param18)
            param19 = New SqlParameter("@Valor", SqlDbType.Money)
            param19.Value = txttotalcobrouf.Text
            cmd.Parameters.Add(param19)

            param20 = New SqlParameter("@IdAdmin", SqlDbType.BigInt) 'IdAdmin
            param20.Value = Val(TxtIdAdmin.Text)
            cmd.Parameters.Add(param20)

            'fin
            param8 = New SqlParameter("@IdTesoreriaAct", SqlDbType.BigInt)
            ' The output parameter carries back the id of the saved payment.
            param8.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param8)
            dr = cmd.ExecuteReader()

            Call Cierra_Coneccion()
            ' Writing the id back means any later save from this form sends this id instead of 0.
            TxtIdTesoreria.Text = param8.Value
            MOD_Grabado = True
            Call MsgBox("Cuota pagada correctamente")

            ' Reloads the header and detail so that the stored payment values replace what was
            ' typed; view mode then locks the payment panel.
            Call Llena_Campos()
            Call Llena_Detalle()
            Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Runs only while the approval state is not element 2 of aEstadoAprobado; otherwise it just
    ''' reports an incomplete total. Approvers are mailed and recorded, and the approval state is
    ''' recomputed. The document state moves from element 0 to 1, then the form saves. The state
    ''' change is written before Grabar, so a failed save still leaves that change stored, while the
    ''' note is skipped.
    ''' </summary>
    Private Sub ButtonEnviar_Click(sender As Object, e As EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            ' These helpers are keyed by the financing id, not by the treasury id.
            Call Lee_Aprobadores_Mail("", XIdTipodesde, XIdTipodesde, TxtIdFinanciamiento.Text, 0)
            Call Graba_Aprobadores("", XIdTipodesde, Val(TxtIdFinanciamiento.Text), 0)
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            ' The approval box keeps element 1 unless the helper reports element 2.
            If Llena_EstadoAprobado("", XIdTipodesde) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
            If TxtEstado.Text = aEstadoDoc(0) Then '"En Revision"
                TxtEstado.Text = aEstadoDoc(1)
                Call Graba_Estados(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Estado", TxtEstado.Text)
            End If
            Call Grabar()
            If Not MOD_Grabado Then Exit Sub
            Call Graba_Notas(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Enviar", "Envia Mail Aprobadores Reserva Nº" & TxtIdFinanciamiento.Text)
            MsgBox("Proceso terminado.")
        Else
            MsgBox("Total Incompleto.")
        End If
    End Sub

    ''' <summary>
    ''' Fills the financing-type combo for the current project. The project is passed for both
    ''' project parameters.
    ''' </summary>
    Private Sub Llena_TipoFinanciamiento()
        Call Abre_Coneccion(False)
        Dim dtable As New DataTable
        dtable.Columns.Add("NombreFinanciamiento", GetType(String))

        Dim str_consulta As String = "TORVEREX_VIFinanciamiento_Buscar @Cliente,@Empresa,@Proyecto,@Proyecto2"
        Dim adaptador As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(str_consulta, Conn)
        adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        adaptador.SelectCommand.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto & "")
        adaptador.SelectCommand.Parameters.AddWithValue("@Proyecto2", VELTEVIK_Proyecto & "")

        adaptador.Fill(dtable)
        ' An empty result leaves the combo unbound, so the SelectedValue assignment in
        ' Llena_Detalle finds nothing to select.
        If dtable.Rows.Count > 0 Then
            comboTipoFinanciamiento.DataSource = dtable
            comboTipoFinanciamiento.DisplayMember = "NombreFinanciamiento"
            ' The display member and the value member are both the name, so Llena_Detalle can
            ' select an item by its name.
            comboTipoFinanciamiento.ValueMember = "NombreFinanciamiento"
            comboTipoFinanciamiento.SelectedIndex = 0
        End If

        Call Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' The project and client checks both run and can show two messages before the save is refused.
    ''' Each numeric and payment-form check returns at the first failure. Only when every check
    ''' passes is Grabar called, followed by a note keyed by the treasury id.
    ''' </summary>
    Private Sub ButtonGrabar_Click_1(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        Dim condicion As Boolean
        condicion = True
        If TxtNombreProy.Text = "" Then
            condicion = False
            MsgBox("Debe agregar Proyecto.")
        End If
        If Val(TxtIdPer.Text) = 0 Then
            condicion = False
            MsgBox("Debe agregar Cliente.")
        End If
        Dim resultado As Integer
        ' TryParse uses the current culture and accepts group separators, so N2-formatted text
        ' such as that set by Llena_Detalle passes.
        If Not Double.TryParse(txttotalcobrouf.Text, resultado) Then
            MsgBox("Ingrese Total UF valido")
            Exit Sub
        End If

        If Not Double.TryParse(txtparidadcobro.Text, resultado) Then
            MsgBox("Ingrese Valor Paridad valido")
            Exit Sub
        End If

        ' Val stops at the first character it cannot read, so formatted text like "1.500,000"
        ' yields 1.5; this check only needs the sign of the value.
        If Val(txttotalpesoscobro.Text) <= 0 Then
            MsgBox("Ingrese Total Valido")
            Exit Sub
        End If


        If txttipodoc.Text.Trim = "" Then
            MsgBox("Ingrese Forma de Pago")
            Exit Sub
        End If

        If condicion = True Then
            Call Grabar()
            If MOD_Grabado Then Call Graba_Notas(XIdTipodesde, Val(TxtIdTesoreria.Text), "Graba", "Graba Tesorerira Nº" & TxtIdTesoreria.Text)
        End If

    End Sub

    ''' <summary>
    ''' Switches the form to create a new payment for the same instalment. The header is reloaded
    ''' and the payment fields are cleared, including the parity. The parity stays empty until
    ''' DTPFechaCobro loses focus, and the save check rejects an empty parity.
    ''' </summary>
    Private Sub ButtonNuevo_Click_1(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        TxtIdTesoreria.Text = 0
        Inicia_campos()
        Llena_Campos()
        Call iniciarDatosLin()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click_1(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        ' An approved document cannot enter edit mode until its approval is withdrawn.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Activa_Campos(2)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then stops if Control_Eliminacion answers "No". Otherwise it runs the
    ''' delete procedure, writes a note and closes the form. An exception shows its text and keeps
    ''' the form open.
    ''' </summary>
    Private Sub ButtonEliminar_Click_1(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If
        If Control_Eliminacion("Tesoreria", CStr(Val(TxtIdTesoreria.Text))) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
            Exit Sub
        End If

        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim param1 As SqlParameter
        Try
            Call Abre_Coneccion(False)
            cmd = New SqlCommand("TORVEREX_VITesoreria_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            param1 = New SqlParameter("@IdTesoreria", SqlDbType.BigInt)
            param1.Value = Val(TxtIdTesoreria.Text)
            cmd.Parameters.Add(param1)

            dr = cmd.ExecuteReader()
            Call Cierra_Coneccion()

            ' This note uses the fixed type key "Tesoreria" and the treasury id, unlike the other
            ' notes, which use XIdTipodesde.
            Call Graba_Notas("Tesoreria", CLng(TxtIdTesoreria.Text), "Eliminar", "Eliminar Tesoreria Nº" & TxtIdTesoreria.Text)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub ButtonNotas_Click_1(sender As Object, e As EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        ' The dialog reads its keys from the shared VELTEVIK_ values. They must be set immediately
        ' before ShowDialog, because other screens overwrite them.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        ' The audit dialog is keyed by the financing id, so it shows notes for the whole
        ' financing, not only for this payment.
        VELTEVIK_LlaveActual2 = Val(TxtIdFinanciamiento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the payment inputs and the paid total. The instalment values and txtSaldoPagar are
    ''' kept.
    ''' </summary>
    Sub iniciarDatosLin()
        TxtIdTesoreria.Text = 0
        txttotalcobrouf.Clear()
        txtparidadcobro.Clear()
        txttotalpesoscobro.Clear()
        TxtTotalpeso.Clear()

        txttipodoc.Clear()
        txtbancodoc.Clear()
        TxtNumDoc.Clear()
        TxtMontodoc.Clear()

    End Sub
    ''' <summary>
    ''' Makes up to two reads. The instalment detail sets the totals, the saldo and the default UF
    ''' amount. When a payment exists, its stored values then replace those defaults.
    ''' </summary>
    Private Sub Llena_Detalle()

        Dim cmd1 As SqlCommand
        Dim dr1 As SqlDataReader

        cmd1 = New SqlCommand
        ' Only the exact text "0" returns early, and it skips the payment read as well; an empty
        ' box goes on and queries with "0".
        If txtIdDetFinanciamiento.Text = "0" Then
            Exit Sub
        End If
        Call Abre_Coneccion(False)
        cmd1.CommandText = String.Format("exec TORVEREX_VIFinanciamientoDet_Buscar1 @IdDetFinanciamiento")
        cmd1.Parameters.AddWithValue("@IdDetFinanciamiento", CStr(Val(txtIdDetFinanciamiento.Text)))
        cmd1.Connection = Conn
        dr1 = cmd1.ExecuteReader()
        If dr1.Read() Then
            ' Selects by name, which depends on the combo having been bound by
            ' Llena_TipoFinanciamiento.
            comboTipoFinanciamiento.SelectedValue = IIf(System.DBNull.Value.Equals(dr1.Item("NombreFinanciamiento")), "", dr1.Item("NombreFinanciamiento"))
            txtIdDetFinanciamiento.Text = IIf(System.DBNull.Value.Equals(dr1.Item("IddetFinanciamiento")), 0, dr1.Item("IddetFinanciamiento"))
            DTPFecha.Text = IIf(System.DBNull.Value.Equals(dr1.Item("FechaVcto")), 0, dr1.Item("FechaVcto"))
            totalUF.Text = IIf(System.DBNull.Value.Equals(dr1.Item("Valor")), 0, dr1.Item("Valor"))
            TxtTotalpeso.Text = IIf(System.DBNull.Value.Equals(dr1.Item("Valorpagado")), 0, dr1.Item("Valorpagado"))
            txtformapago.Text = IIf(System.DBNull.Value.Equals(dr1.Item("FormaPago")), 0, dr1.Item("FormaPago"))

            TxtTotalpeso.Text = IIf(IsNumeric(TxtTotalpeso.Text), Val(TxtTotalpeso.Text).ToString("N1"), "0")
            totalUF.Text = IIf(IsNumeric(totalUF.Text), CDbl(totalUF.Text).ToString("N2"), "0,00")

            ' Saldo is the instalment value minus what has been paid; for example, 100.5 minus 40
            ' shows 60.50.
            txtSaldoPagar.Text = (CDbl(totalUF.Text) - CDbl(TxtTotalpeso.Text)).ToString("N2")
            ' The amount to pay defaults to the full instalment value, not to the saldo.
            txttotalcobrouf.Text = totalUF.Text

        End If
        dr1.Close()
        Call Cierra_Coneccion()
        ' Reads the stored payment only when a treasury id is set, overriding the parity fetched
        ' on load and the default amounts.
        If TxtIdTesoreria.Text <> "0" Then

            Dim cmd As New SqlCommand

            Call Abre_Coneccion(False)
            cmd.CommandText = String.Format("exec TORVEREX_VITesoreria_Buscar1 @IdTesoreria")
            cmd.Parameters.AddWithValue("@IdTesoreria", CStr(Val(TxtIdTesoreria.Text)))
            cmd.Connection = Conn

            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read() Then

                DTPFechaCobro.Text = IIf(System.DBNull.Value.Equals(dr.Item("Fecha")), "", dr.Item("Fecha"))
                txttotalcobrouf.Text = IIf(System.DBNull.Value.Equals(dr.Item("Valor")), 0, dr.Item("Valor"))
                txttotalpesoscobro.Text = IIf(System.DBNull.Value.Equals(dr.Item("ValorMoneda")), 0, dr.Item("ValorMoneda"))
                txtparidadcobro.Text = IIf(System.DBNull.Value.Equals(dr.Item("Paridad")), 0, dr.Item("Paridad"))
                txttipodoc.Text = IIf(System.DBNull.Value.Equals(dr.Item("FPTipoDoc")), "", dr.Item("FPTipoDoc"))
                txtbancodoc.Text = IIf(System.DBNull.Value.Equals(dr.Item("FPBancoDoc")), "", dr.Item("FPBancoDoc"))
                TxtNumDoc.Text = IIf(System.DBNull.Value.Equals(dr.Item("FPNumeroDoc")), "", dr.Item("FPNumeroDoc"))
                TxtMontodoc.Text = IIf(System.DBNull.Value.Equals(dr.Item("FPMontoDoc")), 0, dr.Item("FPMontoDoc"))
                ' The stored numbers are reformatted to N2 so they match the amounts typed in
                ' create mode.
                If IsNumeric(txttotalpesoscobro.Text) Then txttotalpesoscobro.Text = CDbl(txttotalpesoscobro.Text).ToString("N2")
                If IsNumeric(txtparidadcobro.Text) Then txtparidadcobro.Text = CDbl(txtparidadcobro.Text).ToString("N2")
                If IsNumeric(txttotalcobrouf.Text) Then txttotalcobrouf.Text = CDbl(txttotalcobrouf.Text).ToString("N2")
                If IsNumeric(TxtMontodoc.Text) Then TxtMontodoc.Text = CDbl(TxtMontodoc.Text).ToString("N2")


            End If
            dr.Close()
            Call Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Prints the instalment report for the header and the instalment; the treasury id is not
    ''' passed as a parameter.
    ''' </summary>
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Dim mireportsource As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes


        Dim rutareporte As String
        rutareporte = "\imp_AdmClientesFinanciamientoPagoCuotaCF.rpt"
        Dim aTabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim ConnectionInf As CrystalDecisions.Shared.ConnectionInfo
        Dim Logoninfo As CrystalDecisions.Shared.TableLogOnInfo

        Try
            ' VELTEVIK_RutaInformes must not end with a separator, because the report name already
            ' starts with one.
            mireportsource.Load(VELTEVIK_RutaInformes + rutareporte)
            mireportsource.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            mireportsource.Refresh()
            ConnectionInf = New CrystalDecisions.Shared.ConnectionInfo
            For Each aTabla In mireportsource.Database.Tables
                With ConnectionInf
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                Logoninfo = aTabla.LogOnInfo
                Logoninfo.ConnectionInfo = ConnectionInf
                aTabla.ApplyLogOnInfo(Logoninfo)
                aTabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Each table location is qualified with the configured database and dbo, so the
                ' report reads that database and not the one saved in the report file.
                aTabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & aTabla.Name
            Next
            mireportsource.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            mireportsource.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            mireportsource.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            mireportsource.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            mireportsource.SetParameterValue("@IddetFinanciamiento", txtIdDetFinanciamiento.Text)
            f.CrystalReportViewer1.ReportSource = mireportsource
            f.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The typed UF amount must not exceed the instalment value in totalUF; a larger value is
    ''' cleared without recalculating. A valid amount recomputes pesos through calculalinea.
    ''' </summary>
    Private Sub txttotalcobrouf_LostFocus(sender As Object, e As EventArgs) Handles txttotalcobrouf.LostFocus
        If IsNumeric(txttotalcobrouf.Text) Then
            If CDbl(txttotalcobrouf.Text) > CDbl(totalUF.Text) Then
                MsgBox("El valor ingresado es mayor al Total UF")
                txttotalcobrouf.Clear()
                Exit Sub
            End If
            Call calculalinea()
        End If
    End Sub
    ''' <summary>
    ''' Converts pesos to UF by dividing by the parity; 50000 pesos at a parity of 25000 give 2.00
    ''' UF. The document amount copies the pesos text.
    ''' </summary>
    Private Sub txttotalpesoscobro_LostFocus(sender As Object, e As EventArgs) Handles txttotalpesoscobro.LostFocus
        If IsNumeric(txttotalpesoscobro.Text) Then
            txttotalcobrouf.Text = (CDbl(txttotalpesoscobro.Text) / CDbl(txtparidadcobro.Text)).ToString("N2")
            If IsNumeric(txttotalcobrouf.Text) Then txttotalcobrouf.Text = CDbl(txttotalcobrouf.Text).ToString("N2")
            TxtMontodoc.Text = txttotalpesoscobro.Text

        End If
    End Sub

    ''' <summary>
    ''' Pesos are UF times parity, rounded to a whole number and then shown with three decimals. The
    ''' document amount uses the parity rounded to a whole number first. For example, 2.5 UF at a
    ''' parity of 100.40 gives pesos 251,000 but a document amount of 250.
    ''' </summary>
    Private Sub calculalinea()

        If IsNumeric(txttotalcobrouf.Text) And IsNumeric(txtparidadcobro.Text) Then
            txttotalpesoscobro.Text = Val(CDbl(txttotalcobrouf.Text) * CDbl(txtparidadcobro.Text)).ToString("N0")
            TxtMontodoc.Text = Val(CDbl(txttotalcobrouf.Text) * CDbl(CDbl(txtparidadcobro.Text).ToString("N0")))
            txttotalpesoscobro.Text = CDbl(txttotalpesoscobro.Text).ToString("N3")
        End If
    End Sub

    ''' <summary>
    ''' Opens the bank picker and copies its selection into txtbancodoc.
    ''' </summary>
    Private Sub Buttonayudabancos_Click(sender As Object, e As EventArgs) Handles Buttonayudabancos.Click
        Dim f As New FormBGlosas1
        ' VELTEVIK_varstr1 is cleared first, so an empty result means the dialog returned no choice.
        ' The text box is then cleared as well.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 1
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        txtbancodoc.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Same pattern as the bank picker: a dialog closed with no choice leaves txttipodoc empty, and
    ''' the save check then asks for a payment form.
    ''' </summary>
    Private Sub ButtonAyudaFichas_Click(sender As Object, e As EventArgs) Handles ButtonAyudaFichas.Click
        Dim f As New FormBTipoDocCont
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_varstr1 = ""
        f.ShowDialog()
        txttipodoc.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Opens the state dialog keyed by the type and the financing id, passed in two slots; nothing
    ''' is read back after it closes, so TxtEstado keeps its value.
    ''' </summary>
    Private Sub ButtonEstado_Click(sender As Object, e As EventArgs) Handles ButtonEstado.Click
        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdFinanciamiento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdFinanciamiento.Text)
        f.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(sender As Object, e As EventArgs) Handles ButtonAprobado.Click
        Dim f As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdFinanciamiento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdFinanciamiento.Text)
        ' Passes "No" when the document state is "Terminado", compared case-insensitively, and
        ' "Si" otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""

        ' Cleared so that an empty result after the dialog means no choice; then nothing is saved.
        VELTEVIK_varstr1 = ""
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            ' Saves and writes a note only when the chosen approval state differs from the one
            ' shown.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Call Grabar()
                If MOD_Grabado Then Call Graba_Notas(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ".   " & XIdTipodesde & " Nº" & TxtIdFinanciamiento.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fetches the UF parity for the chosen payment date; the peso and UF amounts are not
    ''' recomputed until one of their boxes loses focus.
    ''' </summary>
    Private Sub DTPFechaCobro_LostFocus(sender As Object, e As EventArgs) Handles DTPFechaCobro.LostFocus
        txtparidadcobro.Text = ObtieneValorMoneda(DTPFechaCobro.Value, "UF").ToString("N2")
        txtparidadcobro.Text = CDbl(txtparidadcobro.Text).ToString("N2")
    End Sub
    ''' <summary>
    ''' Runs only on load in create mode. It prices the outstanding saldo in pesos at the current
    ''' parity and copies the result to the document amount; for example, a saldo of 60.50 at a
    ''' parity of 30000 gives 1,815,000.00.
    ''' </summary>
    Private Sub TotalizaMontosPagar()
        ' When CInt rounds the parity to 0, a fixed value replaces it, so the product below is not
        ' zero.
        If CInt(txtparidadcobro.Text) = 0 Then txtparidadcobro.Text = 26
        txttotalpesoscobro.Text = (CDbl(txtSaldoPagar.Text) * CDbl(txtparidadcobro.Text)).ToString("N2")
        TxtMontodoc.Text = txttotalpesoscobro.Text
    End Sub

End Class
