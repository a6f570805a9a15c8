' Edits one construction-site record, keyed by the code in TxtObra, together with its grid of
' linked bodegas, using stored procedures for reading, saving and deleting. Load copies the
' action, resets and fills the fields, and then sets the control mode through Activa_Campos. Every
' Activated event reloads the grid, so it is refreshed after each modal child dialog closes.
' Saving runs the validations in ButtonGrabar_Click, then Grabar, then returns to view mode. Every
' query reads the client and company from globals and opens and closes the shared Conn around its
' own command. Option Compare Text makes every = and <> string comparison in this file ignore
' case.
Option Compare Text

Imports System.Data.Sql
Imports System.Data.SqlClient

''' <summary>
''' Editor for one construction site. The mode and key are read from VELTEVIK_ globals at load, and the
''' same globals carry values to and from every child dialog.
''' </summary>
Public Class FormEObras

    Public MOD_AccionActual As String       'Accion actual
    Public MOD_LlaveActual                  'Llave actual
    ''' <summary>
    ''' Holds the Bodega code of the row last picked for editing or deletion. Llena_Detalle uses it
    ''' to reselect and scroll to that row after a reload. An empty string means no repositioning,
    ''' and Load resets it to empty.
    ''' </summary>
    Public KeyBuscar As String

    'Al activar la ventana 
    Private Sub FormEObras_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Actualiza el grid en caso de que se haya modificado un registro del grid
        Llena_Detalle()
    End Sub

    Private Sub FormEObras_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, including the Me.Close that follows deleting the obra.
        ClearMemory()
    End Sub

    '-------------------------------- PROCEDIMIENTOS GENERALES ------------------------------

    'Al cargar el formulario
    Private Sub FormEObras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Copied at load because the child dialogs opened from this form overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual. Activa_Campos(3) reads this copy, not the global.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' TxtObra is the key for every query on the form. An empty key means a new obra, and Load
        ' turns that into entry mode below.
        TxtObra.Text = VELTEVIK_LlaveActual

        ' Cleared so the first grid fill does not try to reposition the selection.
        KeyBuscar = ""

        'Inicia campos
        Inicia_campos()

        'Llena campos
        Llena_Campos()

        ' A non-empty key opens the form in view mode. An empty one opens entry mode with the code
        ' box writable.
        If TxtObra.Text <> "" Then
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If


        'Verifica el estado de los Tratamientos de Costos para habilitar o deshabilitar los botoes de Cta Resultados
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_opciones_editar @cliente, @empresa"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' Every query on this form runs on the shared Conn, between an Abre_Coneccion and a
        ' Cierra_Coneccion call.
        cmd.Connection = Conn
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader()
        If (dr.Read()) Then


            ' If TratamientoCosto equals the first entry of aTratamientoCosto, both account-picker
            ' buttons are disabled, and any other value enables them. If the procedure returns no
            ' row, the buttons keep their designer state.
            If (dr.Item("TratamientoCosto") = aTratamientoCosto(0)) Then         'Activado?

                ButtonAyudaCuenta.Enabled = False
                ButtonAyudaCuentaA.Enabled = False
            Else
                ButtonAyudaCuenta.Enabled = True
                ButtonAyudaCuentaA.Enabled = True
            End If

        End If

        ' The reader is closed before the connection is released, which frees Conn for later
        ' commands.
        dr.Close()
        Cierra_Coneccion()


        ''Actualiza los labels
        Label26.Text = VELTEVIK_NombreNivel1 'Region
        Label16.Text = VELTEVIK_NombreNivel3 'Comuna
        ' The level-2 name may contain a CR+LF pair, which is stripped so the label stays on one
        ' line.
        Label10.Text = VELTEVIK_NombreNivel2.Replace(Chr(13) & Chr(10), "") 'Ciudad
    End Sub

    'Inicia los campos
    Private Sub Inicia_campos()

        'Textbox
        TxtNombreObra.Text = ""
        TxtDireccion.Text = ""
        TxtProvincia.Text = ""
        TxtRegion.Text = ""
        TxtComuna.Text = ""
        TxtFonos.Text = ""
        TxtFax.Text = ""
        TxtEMail.Text = ""
        TxtDespacho.Text = ""
        ComboActivo.Text = ""
        TxtCResultado.Text = ""
        TxtCuenta.Text = ""
        TxtIdPpto.Text = ""
        TxtIdPptoTrabajo.Text = ""
        TxtNroPpto.Text = ""
        TxtNroPptoTrabajo.Text = ""
        TxtNombrePpto.Text = ""
        TxtNombrePptoTrabajo.Text = ""
        ' The counter defaults to 1. ButtonGrabar_Click also falls back to 1 when the text is not
        ' numeric.
        TxtContador.Text = 1
        ComboControlNotaVenta.Text = ""

        'Combo de Activo
        ComboActivo.Items.Clear()
        ComboActivo.Items.Add("Si")
        ComboActivo.Items.Add("No")
        ' Index 0 makes "Si" the default for a new obra. Llena_Campos later overwrites the text
        ' with the stored value.
        ComboActivo.SelectedIndex = 0

        'Combo de Unidad de Trato
        ComboUnidadTrato.Items.Clear()
        ComboUnidadTrato.Items.Add(aUnidadesCosto(0))
        ComboUnidadTrato.Items.Add(aUnidadesCosto(1))
        ' Index 1 picks the second cost unit by default. The EPago combo below uses the same
        ' default.
        ComboUnidadTrato.SelectedIndex = 1

        'Combo de Unidad de EPago
        ComboUnidadEPago.Items.Clear()
        ComboUnidadEPago.Items.Add(aUnidadesCosto(0))
        ComboUnidadEPago.Items.Add(aUnidadesCosto(1))
        ComboUnidadEPago.SelectedIndex = 1

        'Combo de Control de Costos por Notas de Venta
        ComboControlNotaVenta.Items.Clear()
        ComboControlNotaVenta.Items.Add("Si")
        ComboControlNotaVenta.Items.Add("No")
        ' Defaults to "No". Llena_Campos also maps a null ControlCostosNV to "No".
        ComboControlNotaVenta.SelectedIndex = 1

        'Activa toda la fila cuando se selecciona
        DGVBodegas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Full-row, single selection makes the clicked row's current cell count as selected, which
        ' the bodega edit and delete handlers require.
        DGVBodegas.MultiSelect = False

        'Para que diga obra en todos los label
        Me.Text = VELTEVIK_NombreCR.Trim
        ' The window title and the heading both take the configurable name from VELTEVIK_NombreCR,
        ' trimmed.
        Me.Label12.Text = Me.Text & " Edicion"

        Me.LabelObra.Text = VELTEVIK_NombreCR.Trim

        'Para que diga bodega
        Me.Label13.Text = VELTEVIK_AliasBodega
        'Para que diga bodega
        Me.DGVBodegas.Columns.Item(0).HeaderText = VELTEVIK_AliasBodega

    End Sub

    'Activa campos
    'n=1, Ingreso, n=2, Edicion, n=3, Vista
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Mode 1 (entry): only the header and the code box are editable. The bodega panel and
        ' every child-dialog button stay off until a saved code exists to attach them to.
        If n = 1 Then 'Ingreso

            TxtObra.ReadOnly = False
            PanelCabeza.Enabled = True
            PanelBodegas.Enabled = False

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonPieFirmantes.Enabled = False
            ButtonNotificacion.Enabled = False
            BtnNotificacionesOC.Enabled = False
            ButtonAprobadores.Enabled = False
            ButtonUbicaciones.Enabled = False
            ButtonLlss.Enabled = False

            TxtContador.Enabled = True

            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then 'Edicion

            ' Mode 2 (edit): the code is locked so the key cannot change, while the header, the
            ' bodegas and the child-dialog buttons are enabled. New and delete follow the
            ' Valida_Usuario checks.
            TxtObra.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelBodegas.Enabled = True

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = Valida_Usuario("I1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("I1", 4)
            ButtonPieFirmantes.Enabled = True
            ButtonNotificacion.Enabled = True
            BtnNotificacionesOC.Enabled = True
            ButtonAprobadores.Enabled = True
            ButtonUbicaciones.Enabled = True
            ButtonLlss.Enabled = True

            TxtContador.Enabled = True

            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'Vista

            ' Mode 3 (view): the header is locked, save and the child dialogs are off, and only
            ' the new, edit and delete buttons follow Valida_Usuario.
            TxtObra.ReadOnly = True
            PanelCabeza.Enabled = False
            ' The bodega panel stays usable in view mode only if the form was opened with action
            ' "Nuevo". As a result, right after a first save the user can add bodegas. The match
            ' ignores case, so "nuevo" also qualifies.
            PanelBodegas.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False

            ButtonNuevo.Enabled = Valida_Usuario("I1", 2)
            ButtonEditar.Enabled = Valida_Usuario("I1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("I1", 4)
            ButtonPieFirmantes.Enabled = False
            ButtonNotificacion.Enabled = False
            BtnNotificacionesOC.Enabled = False
            ButtonAprobadores.Enabled = False
            ButtonUbicaciones.Enabled = False
            ButtonLlss.Enabled = False

            TxtContador.Enabled = False

            LblAccion.Text = "Vista"
        End If
    End Sub

    'Llena los campos
    Private Sub Llena_Campos()

        ' With an empty code nothing is queried and the fields keep the Inicia_campos defaults.
        ' ButtonNuevo_Click relies on this path.
        If TxtObra.Text <> "" Then
            Dim dr As SqlDataReader
            Abre_Coneccion(False)

            'Muestra detalle cabeza
            Dim cmd As New SqlCommand
            cmd.CommandText = "exec TORVEREX_mobras_Editar @cliente, @empresa, @obra"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@obra", TxtObra.Text)
            cmd.Connection = Conn
            dr = cmd.ExecuteReader()
            ' If no row matches, the fields are left as they were. If an existing code is typed in
            ' entry mode, that obra's data overwrites whatever was entered.
            If (dr.Read()) Then

                ' IIf evaluates both arguments, so dr.Item is read even for a null column. DBNull
                ' results become an empty string.
                TxtNombreObra.Text = IIf(IsDBNull(dr.Item("NombreObra")), "", dr.Item("NombreObra"))
                TxtDireccion.Text = IIf(IsDBNull(dr.Item("Direccion")), "", dr.Item("Direccion"))
                ' The Ciudad column fills TxtProvincia, and Grabar sends TxtProvincia back as
                ' @ciudad, so the value round-trips.
                TxtProvincia.Text = IIf(IsDBNull(dr.Item("Ciudad")), "", dr.Item("Ciudad"))
                TxtComuna.Text = IIf(IsDBNull(dr.Item("Comuna")), "", dr.Item("Comuna"))
                TxtRegion.Text = IIf(IsDBNull(dr.Item("Region")), "", dr.Item("Region"))
                TxtFonos.Text = IIf(IsDBNull(dr.Item("Fonos")), "", dr.Item("Fonos"))
                TxtFax.Text = IIf(IsDBNull(dr.Item("Fax")), "", dr.Item("Fax"))
                TxtEMail.Text = IIf(IsDBNull(dr.Item("EMail")), "", dr.Item("EMail"))
                TxtDespacho.Text = IIf(IsDBNull(dr.Item("Despacho")), "", dr.Item("Despacho"))
                ComboActivo.Text = IIf(IsDBNull(dr.Item("Activo")), "", dr.Item("Activo"))
                TxtCResultado.Text = IIf(IsDBNull(dr.Item("CResultado")), "", dr.Item("CResultado"))
                TxtCuenta.Text = IIf(IsDBNull(dr.Item("Cuenta")), "", dr.Item("Cuenta"))
                'Presupuestos
                TxtIdPpto.Text = IIf(IsDBNull(dr.Item("IdPpto")), "", dr.Item("IdPpto"))
                TxtIdPptoTrabajo.Text = IIf(IsDBNull(dr.Item("IdPptoTrabajo")), "", dr.Item("IdPptoTrabajo"))
                TxtNroPpto.Text = IIf(IsDBNull(dr.Item("NroPpto")), "", dr.Item("NroPpto"))
                TxtNroPptoTrabajo.Text = IIf(IsDBNull(dr.Item("NroPptoTrabajo")), "", dr.Item("NroPptoTrabajo"))
                TxtNombrePpto.Text = IIf(IsDBNull(dr.Item("NombrePpto")), "", dr.Item("NombrePpto"))
                TxtNombrePptoTrabajo.Text = IIf(IsDBNull(dr.Item("NombrePptoTrabajo")), "", dr.Item("NombrePptoTrabajo"))

                'Unidad de Trato
                ComboUnidadTrato.Text = IIf(IsDBNull(dr.Item("UnidadTrato")), "", dr.Item("UnidadTrato"))
                'Unidad de EPago
                ComboUnidadEPago.Text = IIf(IsDBNull(dr.Item("UnidadEPago")), "", dr.Item("UnidadEPago"))
                ' This is the only column whose null default is "No" rather than empty, which
                ' matches the combo's default.
                ComboControlNotaVenta.Text = IIf(IsDBNull(dr.Item("ControlCostosNV")), "No", dr.Item("ControlCostosNV"))
                'Contador
                TxtContador.Text = IIf(IsDBNull(dr.Item("Contador")), "", dr.Item("Contador"))
            End If
            dr.Close()
            Cierra_Coneccion()

            'Muestra detalle de Bodegas
            Llena_Detalle()

        End If

        ' Repaints the grid even when the code was empty and Llena_Detalle did not run.
        DGVBodegas.Refresh()
    End Sub

    'Muestra detalle Bodegas
    Private Sub Llena_Detalle()
        Dim dt As DataTable
        Dim dr As SqlDataReader

        Abre_Coneccion(False)

        Dim da As SqlDataAdapter
        ' Lists the bodegas of the obra in TxtObra. The same code is sent as @obra even when it is
        ' empty.
        da = New SqlDataAdapter("exec TORVEREX_mobrasbodega_buscar @cliente, @empresa, @obra", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@obra", TxtObra.Text)

        Dim bs As New BindingSource()
        dt = New DataTable
        da.Fill(dt)

        bs.DataSource = dt
        ' The grid is first bound to the DataTable itself. Without a pending KeyBuscar, the
        ' selection stays on the grid's default row.
        DGVBodegas.DataSource = bs.DataSource
        Cierra_Coneccion()

        ' When a bodega key is pending, the grid is rebound to the BindingSource so that its
        ' Position, located through the Bodega column, becomes the current row. KeyBuscar is not
        ' cleared here, so every later reload, including each Activated, reselects the same
        ' bodega.
        If KeyBuscar <> "" Then
            'Busca posicion en el bs
            Dim position As Integer = bs.Find("Bodega", KeyBuscar)

            'deja seleccionado en el bs
            bs.Position = position

            'Muestra en el DGV
            DGVBodegas.DataSource = bs

            'hace scroll hasta esa posicion
            If position >= 0 Then
                ' Scrolling happens only for a found row. After a bodega is deleted, Find returns
                ' -1 and the grid is not scrolled.
                DGVBodegas.FirstDisplayedScrollingRowIndex = position
            End If
        End If


    End Sub

    'Grabar
    Private Sub Grabar()
        ' Sends every header field in one TORVEREX_mobras_Grabar call and reads the @Result
        ' output. Only a result of 0 switches to view mode. Any other value, or an exception,
        ' shows a message and leaves the mode unchanged so the user can correct the input and save
        ' again.
        Try

            Abre_Coneccion(False)

            Dim myReturn As Integer

            Dim cmd As New SqlCommand("TORVEREX_mobras_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            ' Strings longer than a declared size are cut to that size when sent. For example, a
            ' 12-character code reaches @obra as its first 10 characters.
            Dim prmcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmcliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prmcliente)

            Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmempresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prmempresa)

            Dim prmobra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            prmobra.Value = TxtObra.Text
            cmd.Parameters.Add(prmobra)

            Dim prmnombreobra As New SqlParameter("@nombreobra", SqlDbType.VarChar, 200)
            prmnombreobra.Value = TxtNombreObra.Text
            cmd.Parameters.Add(prmnombreobra)

            Dim prmidppto As New SqlParameter("@idppto", SqlDbType.Int)
            ' Val turns an empty or non-numeric box into 0. ButtonGrabar_Click rejects a budget id
            ' of 0 before Grabar is called.
            prmidppto.Value = Val(TxtIdPpto.Text)
            cmd.Parameters.Add(prmidppto)

            Dim prmidpptotrabajo As New SqlParameter("@idpptotrabajo", SqlDbType.Int)
            prmidpptotrabajo.Value = Val(TxtIdPptoTrabajo.Text)
            cmd.Parameters.Add(prmidpptotrabajo)

            Dim prmactivo As New SqlParameter("@activo", SqlDbType.Char, 2)
            prmactivo.Value = ComboActivo.Text
            cmd.Parameters.Add(prmactivo)

            Dim prmdespacho As New SqlParameter("@despacho", SqlDbType.VarChar, 50)
            prmdespacho.Value = TxtDespacho.Text
            cmd.Parameters.Add(prmdespacho)

            Dim prmdireccion As New SqlParameter("@direccion", SqlDbType.VarChar, 50)
            prmdireccion.Value = TxtDireccion.Text
            cmd.Parameters.Add(prmdireccion)

            Dim prmciudad As New SqlParameter("@ciudad", SqlDbType.VarChar, 20)
            prmciudad.Value = TxtProvincia.Text
            cmd.Parameters.Add(prmciudad)

            Dim prmcomuna As New SqlParameter("@comuna", SqlDbType.VarChar, 20)
            prmcomuna.Value = TxtComuna.Text
            cmd.Parameters.Add(prmcomuna)

            Dim prmfonos As New SqlParameter("@fonos", SqlDbType.VarChar, 30)
            prmfonos.Value = TxtFonos.Text
            cmd.Parameters.Add(prmfonos)

            Dim prmfax As New SqlParameter("@fax", SqlDbType.VarChar, 20)
            prmfax.Value = TxtFax.Text
            cmd.Parameters.Add(prmfax)

            Dim prmemail As New SqlParameter("@email", SqlDbType.VarChar, 50)
            prmemail.Value = TxtEMail.Text
            cmd.Parameters.Add(prmemail)

            Dim prmcresultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            prmcresultado.Value = TxtCResultado.Text
            cmd.Parameters.Add(prmcresultado)

            Dim prmcuenta As New SqlParameter("@cuenta", SqlDbType.VarChar, 20)
            prmcuenta.Value = TxtCuenta.Text
            cmd.Parameters.Add(prmcuenta)

            Dim prmUnidadTrato As New SqlParameter("@UnidadTrato", SqlDbType.VarChar, 20)
            prmUnidadTrato.Value = ComboUnidadTrato.Text
            cmd.Parameters.Add(prmUnidadTrato)

            Dim prmUnidadEPago As New SqlParameter("@UnidadEPago", SqlDbType.VarChar, 20)
            prmUnidadEPago.Value = ComboUnidadEPago.Text
            cmd.Parameters.Add(prmUnidadEPago)

            'contador
            Dim prmContador As New SqlParameter("@Contador", SqlDbType.Int)
            ' ButtonGrabar_Click sets non-numeric text to 1 first, but text that is numeric and
            ' not a whole Int32, such as 2.5, still makes Convert.ToInt32 throw. That exception
            ' ends up in the general Catch.
            prmContador.Value = Convert.ToInt32(TxtContador.Text.Trim())
            cmd.Parameters.Add(prmContador)

            Dim prmRegion As New SqlParameter("@Region", SqlDbType.VarChar, 20)
            prmRegion.Value = TxtRegion.Text
            cmd.Parameters.Add(prmRegion)

            ' For a stored procedure, parameters are matched by name, so adding @Result before
            ' @ControlCostosNV does not affect the call.
            Dim prmresult As New SqlParameter("@Result", SqlDbType.Int)
            prmresult.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmresult)

            Dim prmControlCostosNV As New SqlParameter("@ControlCostosNV", SqlDbType.Char, 2)
            prmControlCostosNV.Value = ComboControlNotaVenta.Text
            cmd.Parameters.Add(prmControlCostosNV)

            cmd.ExecuteReader()
            myReturn = Integer.Parse(cmd.Parameters("@Result").Value)


            ' Only 0 counts as success. View mode locks the header, and for a form opened as
            ' "Nuevo" it keeps the bodega panel usable.
            If myReturn = 0 Then

                'Activa grilla
                Call Activa_Campos(3)


            Else
                MessageBox.Show("Error. La grabacion de la informacion ha fallado", "Obras Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch InvEx As InvalidOperationException
            Dim outMsgex1 As String
            ' An InvalidOperationException gets a fixed message, while every other exception shows
            ' its own text.
            outMsgex1 = "Error. Operacion no valida"
            MessageBox.Show(outMsgex1, "Obras Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Dim outMsg As String
            outMsg = ex.Message
            MessageBox.Show(outMsg, "Obras Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally releases the connection on every path, whether the save succeeded or failed.
            Cierra_Coneccion()
        End Try

        ' The grid is reloaded after the Try, whether or not the save succeeded.
        Llena_Detalle()
    End Sub

    'Grabar
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Every check runs even after an earlier one fails, so several messages can appear in a
        ' row. Grabar is called only if no check cleared bGrabar.
        Dim bGrabar As Boolean

        bGrabar = True

        'Valida que no se superen el numero de obras contratadas
        If Verif_CantObras(TxtObra.Text) = False Then
            MsgBox("ATENCION. Supera el maximo de obras permitidas.")
            bGrabar = False
        End If

        If TxtObra.Text = "" Then
            MsgBox("Debe agregar Codigo Obra.")
            bGrabar = False
        End If

        ' A True result rejects the code. In edit or view mode the code box is read-only, and
        ' VERIF_CODIGO then always accepts.
        If VERIF_CODIGO() Then
            MsgBox("Obra No valido. No debe ser subcadena de otro codigo.")
            bGrabar = False
        End If

        If TxtNombreObra.Text = "" Then
            MsgBox("Debe agregar Nombre Obra.")
            bGrabar = False
        End If

        If TxtCResultado.Text = "" Then
            MsgBox("Debe agregar C.Resultado.")
            bGrabar = False
        End If

        ' Each non-zero budget id is checked with Chequea_Ppto. An empty box gives 0 and is
        ' reported as missing.
        If Val(TxtIdPpto.Text) <> 0 Then
            If Chequea_Ppto(Val(TxtIdPpto.Text)) Then
                MsgBox("Presupuesto Original ya fue asignado a otra Obra.")
                bGrabar = False
            End If
        Else
            MsgBox("Debe especificar Presupuesto Original.")
            bGrabar = False
        End If

        If Val(TxtIdPptoTrabajo.Text) <> 0 Then
            If Chequea_Ppto(Val(TxtIdPptoTrabajo.Text)) Then
                MsgBox("Presupuesto de Trabajo ya fue asignado a otra Obra.")
                bGrabar = False
            End If
        Else
            MsgBox("Debe especificar Presupuesto de Trabajo.")
            bGrabar = False
        End If

        ' Trimming and the fallback to 1 happen after the checks but before Grabar, so they also
        ' rewrite the box when a validation failed.
        TxtContador.Text = TxtContador.Text.Trim

        If Not IsNumeric(TxtContador.Text) Then
            TxtContador.Text = 1
        End If

        If bGrabar Then Grabar()

    End Sub


    'Verifica que no sea una subcadena
    Private Function VERIF_CODIGO() As Boolean

        Dim dr As SqlDataReader
        Dim dts As New DataSet

        ' Returns True to reject the code. A read-only code is accepted, an empty code is
        ' rejected, and otherwise any row from TORVEREX_mobras_ChequeoCodigo rejects it.
        If TxtObra.ReadOnly = True Then
            VERIF_CODIGO = False
        Else
            If TxtObra.Text <> "" Then
                Abre_Coneccion(False)
                Dim cmd As New SqlCommand
                cmd.CommandText = "exec TORVEREX_mobras_ChequeoCodigo @cliente, @empresa, @obra"
                cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                cmd.Parameters.AddWithValue("@obra", TxtObra.Text)
                cmd.Connection = Conn
                dr = cmd.ExecuteReader()
                ' Only the presence of a row matters, and none of its columns are read.
                If (dr.Read()) Then
                    VERIF_CODIGO = True
                Else
                    VERIF_CODIGO = False
                End If

                dr.Close()
                Cierra_Coneccion()
            Else
                VERIF_CODIGO = True
            End If
        End If

    End Function


    'Verifica que no este asignado a otra obra
    Private Function Chequea_Ppto(ByVal wppto As Long) As Boolean
        Dim dr As SqlDataReader

        ' Sends the current code together with the budget id. Any returned row yields True, which
        ' the caller reports as a budget already assigned to another obra. The caller passes Val's
        ' Double, which is converted to Long, so 12.7 arrives as 13.
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_mobras_BuscarPptoObra @cliente, @empresa, @obra, @ppto"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@obra", TxtObra.Text)
        cmd.Parameters.AddWithValue("@ppto", wppto)
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If (dr.Read()) Then
            Chequea_Ppto = True
        Else
            Chequea_Ppto = False
        End If

        dr.Close()
        Cierra_Coneccion()
    End Function


    'Nuevo
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        ' Clearing the code first makes Llena_Campos skip its query, which leaves the
        ' Inicia_campos defaults in place. The grid keeps its previous rows, but its panel is
        ' disabled in entry mode.
        TxtObra.Text = ""

        ''Inicia campos
        Call Inicia_campos()

        ''Llena campos
        Call Llena_Campos()

        Call Activa_Campos(1)
    End Sub

    'Editar
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Only changes which controls are enabled. No data is reloaded.
        Call Activa_Campos(2)
    End Sub

    'Eliminar
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim Respuesta As MsgBoxResult

        Respuesta = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
        If Respuesta = MsgBoxResult.No Then
        Else

            ' Only the string "No" blocks the deletion, compared ignoring case.
            If Control_Eliminacion("Obra", TxtObra.Text) = "No" Then
                MsgBox("El registro esta en uso. No se puede eliminar.")
            Else

                Try
                    Dim myReturn As Integer
                    Abre_Coneccion(False)

                    Dim cmd As New SqlCommand("TORVEREX_mobras_Eliminar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure

                    Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    prmCliente.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(prmCliente)

                    Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    prmEmpresa.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(prmEmpresa)

                    Dim prmObra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                    prmObra.Value = TxtObra.Text
                    cmd.Parameters.Add(prmObra)

                    ' On success the form closes, so nothing is reloaded. The close raises
                    ' FormClosing.
                    cmd.ExecuteReader()
                    Cierra_Coneccion()
                    Me.Close()

                Catch ex As Exception
                    ' The connection is closed in both branches because this Try has no Finally.
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            End If
        End If
    End Sub

    Private Sub TxtObra_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtObra.LostFocus
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' The child form reads its mode and keys from the VELTEVIK_ globals, so they must be set before
    ''' ShowDialog. The obra code travels in VELTEVIK_LlaveActual2. The grid reloads in Activated when
    ''' the dialog closes.
    ''' </summary>
    Private Sub ButtonbodegaNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBodegaNueva.Click
        Dim FormPase As New FormEObrasBodega

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = TxtObra.Text

        FormPase.ShowDialog()
    End Sub

    Private Sub ButtonBodegaEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBodegaEditar.Click

        Dim FormPase As New FormEObrasBodega

        ' Needs a current cell that is also selected. The row's Bodega value becomes both the
        ' child's key and KeyBuscar, so Activated reselects that row when the dialog returns.
        If Not IsNothing(DGVBodegas.CurrentCell) Then
            If DGVBodegas.CurrentCell.Selected Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBodegas.Item("Bodega", DGVBodegas.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBodegas.Item("Bodega", DGVBodegas.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtObra.Text

                FormPase.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonBodegaBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBodegaBorrar.Click
        If Not IsNothing(DGVBodegas.CurrentCell) Then
            If DGVBodegas.CurrentCell.Selected Then

                ' KeyBuscar is set before the confirmation, so even a cancelled delete makes later
                ' reloads reselect this row.
                KeyBuscar = DGVBodegas.Item("Bodega", DGVBodegas.CurrentCell.RowIndex).Value

                Dim Respuesta As MsgBoxResult

                Respuesta = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
                If Respuesta = MsgBoxResult.No Then
                Else
                    Try
                        Dim myReturn As Integer
                        Abre_Coneccion(False)

                        Dim cmd As New SqlCommand("TORVEREX_mobrasbodega_Eliminar", Conn)
                        cmd.CommandType = CommandType.StoredProcedure

                        Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                        prmCliente.Value = VELTEVIK_Cliente
                        cmd.Parameters.Add(prmCliente)

                        Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                        prmEmpresa.Value = VELTEVIK_Empresa
                        cmd.Parameters.Add(prmEmpresa)

                        Dim prmObra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                        prmObra.Value = TxtObra.Text
                        cmd.Parameters.Add(prmObra)

                        Dim prmBodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
                        ' Reads the Bodega of the same current row that supplied KeyBuscar.
                        prmBodega.Value = DGVBodegas.Item("Bodega", DGVBodegas.CurrentCell.RowIndex).Value
                        cmd.Parameters.Add(prmBodega)

                        cmd.ExecuteReader()
                        Cierra_Coneccion()

                        ' Because the code is non-empty here, Llena_Campos reloads the header and,
                        ' through Llena_Detalle, the grid.
                        Llena_Campos()
                    Catch ex As Exception
                        Cierra_Coneccion()
                        MsgBox(ex.ToString)
                    End Try
                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonAyudaCiudad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCiudad.Click
        Dim FormPase As New FormBLocalidades2

        ' The three outputs are cleared first, so closing the picker without a choice blanks the
        ' city, comuna and region boxes.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""

        ' Here VELTEVIK_LlaveActual carries the number 11, not an obra code.
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        FormPase.ShowDialog()

        'Carga los datos ingresados
        TxtProvincia.Text = VELTEVIK_varstr1
        ' The picker returns the comuna in varstr2 and the region in varstr3.
        TxtComuna.Text = VELTEVIK_varstr2
        TxtRegion.Text = VELTEVIK_varstr3
    End Sub

    Private Sub ButtonAprobadores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobadores.Click
        Dim FormPase As New FormBAprobadores

        ' Same hand-off as the notification dialog: 1 in VELTEVIK_LlaveActual and the obra code in
        ' VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = 1
        VELTEVIK_LlaveActual2 = TxtObra.Text

        FormPase.ShowDialog()
    End Sub

    Private Sub ButtonPieFirmantes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPieFirmantes.Click
        Dim FormPase As New FormEObrasPieFirma

        ' This dialog takes the obra code in VELTEVIK_LlaveActual rather than in
        ' VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = TxtObra.Text

        FormPase.ShowDialog()
    End Sub

    Private Sub ButtonUbicaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicaciones.Click
        Dim FormPase As New FormEGrupoUbicaciones

        ' Opens the location groups with the "Buscar" action, keyed by the obra code.
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = TxtObra.Text

        FormPase.ShowDialog()
    End Sub

    Private Sub ButtonAyudaCResultados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultados.Click
        Dim FormPase As New FormBGlosas2

        ' Clearing varstr1 first means a cancelled pick empties TxtCResultado, which the save
        ' check then reports as missing.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        FormPase.ShowDialog()

        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim FormPase As New FormEPlanCuenta

        ' Both account buttons fill TxtCuenta through varstr1, each from a different picker. Load
        ' enables or disables the two buttons together.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        FormPase.ShowDialog()

        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto.Click
        Dim FormPase As New FormBPresupuesto

        ' The budget picker returns the id in VELTEVIK_varnum1, the number in VELTEVIK_varnum2 and the name
        ' in VELTEVIK_varstr1. An id of 0 makes the save check report a missing budget.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        FormPase.ShowDialog()

        ' The numeric globals reach the text boxes through implicit conversion. A cancelled pick
        ' writes 0 into both the id box and the number box.
        TxtIdPpto.Text = VELTEVIK_varnum1
        TxtNroPpto.Text = VELTEVIK_varnum2
        TxtNombrePpto.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaPptoTrabajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoTrabajo.Click
        Dim FormPase As New FormBPresupuesto

        ' Same reset-then-read sequence as the original budget, written to the working-budget
        ' boxes.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        FormPase.ShowDialog()

        TxtIdPptoTrabajo.Text = VELTEVIK_varnum1
        TxtNroPptoTrabajo.Text = VELTEVIK_varnum2
        TxtNombrePptoTrabajo.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim FormPase As New FormBCuentasContables

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        FormPase.ShowDialog()

        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub


    Private Sub ButtonLlss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlss.Click
        Dim FormPase As New FormEObrasLlss

        ' The Llss dialog receives the obra code in VELTEVIK_LlaveActual with the "Seleccionar"
        ' action.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtObra.Text

        FormPase.ShowDialog()
    End Sub

    Private Sub ButtonNotificacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotificacion.Click
        Dim FormPase As New FormBNotificaciones

        ' The notification dialog gets 1 in VELTEVIK_LlaveActual and the obra code in
        ' VELTEVIK_LlaveActual2, as the approvers dialog does.
        VELTEVIK_LlaveActual = 1
        VELTEVIK_LlaveActual2 = TxtObra.Text

        FormPase.ShowDialog()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim FormPase As New FormAAyuda

        VELTEVIK_LlaveActual = "FormEObras"

        ' The help form is shown modeless, unlike the others. The form name in VELTEVIK_LlaveActual is
        ' its key.
        FormPase.Show()

    End Sub

    Private Sub BtnNotificacionesOC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNotificacionesOC.Click
        ' This handler sets no globals before opening the dialog, so it passes nothing about the
        ' current obra.
        Dim FormPase As New FormEOCVencidas
        FormPase.ShowDialog()

    End Sub
End Class
