' Edits one line of a resource request. Load copies the shared VELTEVIK_ keys into fields, then
' Llena_Campos reads the line by its id into the detail fields and records the loaded quantity in
' xcantmax. The catalogue grid is filled by Buscar, and Editar copies a chosen row into the same
' detail fields. ButtonGrabar_Click validates the fields, may run Chequea_Cantidad against the
' budget, and calls Grabar before updating states. Lookup dialogs return their choice through
' VELTEVIK_varstr1 and VELTEVIK_varnum1. Option Compare Text makes every string comparison here
' case-insensitive, so "no" and "No" compare equal.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Edits one resource request line. The catalogue search on the left fills the resource fields on
''' the right, and settings arrive through the shared VELTEVIK_ variables.
''' </summary>
Public Class FormECompraSREditMult

    ''' <summary>
    ''' Action captured at load. "Seleccionar" enables and shows the select button and makes a grid
    ''' double-click select a row instead of opening it for editing.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object

    ''' <summary>
    ''' Quantity as loaded from the database, rounded to two decimals. It is 0 when no line was
    ''' loaded. Chequea_Cantidad adds it back so the line's earlier quantity is not counted twice
    ''' against the budget.
    ''' </summary>
    Public xcantmax As Double
    ''' <summary>
    ''' Value of the "ComprasFP" option. The budget check runs only when it equals "No", compared
    ''' without regard to case.
    ''' </summary>
    Public xcomprafp As String
    ''' <summary>
    ''' Mode from VELTEVIK_LlaveActual3. A value starting with "FP" skips the budget check.
    ''' </summary>
    Public xmodoSR As String

    ''' <summary>
    ''' IdRec that Buscar positions the grid on after it refills it. An empty value means the grid
    ''' is not positioned.
    ''' </summary>
    Public KeyBuscar As String
    Public XDesdeRecVenta As String
    ''' <summary>
    ''' Set by Grabar. It is True only when the save ran without an exception, and
    ''' ButtonGrabar_Click reads it to decide whether to update the states.
    ''' </summary>
    Private xGrabado As Boolean

    Private Sub FormECompraSREditMult_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub FormECompraSREditMult_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs ClearMemory each time the form closes.
        ClearMemory()
    End Sub

    Private Sub FormECompraSREditMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The shared keys are copied here because the dialogs opened from this form overwrite
        ' VELTEVIK_LlaveActual and VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        xmodoSR = VELTEVIK_LlaveActual3

        ' Inicia_camposB adds combo items without clearing them first, so it must run only once
        ' for each form instance.
        Inicia_campos()
        Inicia_camposB()
        Inicia_Usuario()
        KeyBuscar = ""

        ' The detail fields are reset a second time before the catalogue filters and the line id
        ' are taken from the shared keys. This also rereads the ComprasFP option and rebuilds the
        ' state combo.
        Inicia_campos()
        ' Presets the catalogue filters. ComboTipoUsoB.Text replaces the default item that
        ' Inicia_camposB selected.
        TxtIdRecB.Text = VELTEVIK_LlaveActual6
        ComboTipoUsoB.Text = VELTEVIK_LlaveActual8
        Inicia_Usuario()
        ' The line id is read from VELTEVIK_LlaveActual here, before any lookup dialog overwrites
        ' that key. Llena_Campos then loads the line with this id.
        TxtIdSDetalle.Text = VELTEVIK_LlaveActual ''nuevo agregado
        Llena_Campos()
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionarB.Enabled = True
        Else
            ButtonSeleccionarB.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Resets the detail fields and xcantmax, rereads ComprasFP, and rebuilds the state combo from
    ''' the first two aEstadoLinea entries.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = ""
        ' Assigning 0 stores the text "0", so CDbl can read the quantity before any line is
        ' loaded.
        TxtCantidad.Text = 0
        TxtNotas.Text = ""
        TxtUrgencia.Text = ""
        ComboEstadoLinea.Text = aEstadoLinea(0)

        xcantmax = 0
        xcomprafp = Lee_Opciones("ComprasFP")

        'llena combo estadolinea
        ComboEstadoLinea.Items.Clear()
        ComboEstadoLinea.Items.Add(aEstadoLinea(0))
        ComboEstadoLinea.Items.Add(aEstadoLinea(1))
        ComboEstadoLinea.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Fills the detail fields from the stored line whose id is in TxtIdSDetalle. Only the first
    ''' row returned is used.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim CMD As SqlCommand
        Dim READER As SqlDataReader
        Dim DS As New DataSet

        ' Val returns 0 for empty or non-numeric text. In that case nothing is read, and the
        ' fields and xcantmax keep the values Inicia_campos gave them.
        If Val(TxtIdSDetalle.Text) = 0 Then
            Exit Sub
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Buscar Datos de repuesto a modificar
        '''''''''''''''''''''''''''''''''''''''''''''''''''''

        Abre_Coneccion(False)
        CMD = New SqlCommand
        CMD.CommandText = String.Format("exec TORVEREX_compsrdetalle_editar @IdSDetalle")
        CMD.Parameters.AddWithValue("@IdSDetalle", Val(TxtIdSDetalle.Text))
        CMD.Connection = Conn
        READER = CMD.ExecuteReader()

        If READER.Read Then
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Transporta desde la tabla a la pantalla los datos
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            TxtIdRec.Text = IIf(DBNull.Value.Equals(READER("IdRec")), "", READER("IdRec"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(READER("Nombre")), "", READER("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(READER("Unidad")), "", READER("Unidad"))
            TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(READER("UniEmbalaje")), "", READER("UniEmbalaje"))
            TxtFactor.Text = IIf(DBNull.Value.Equals(READER("Factor")), "", READER("Factor"))
            TxtCantidad.Text = IIf(DBNull.Value.Equals(READER("Cantidad")), "", READER("Cantidad"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(READER("Notas")), "", READER("Notas"))
            TxtUrgencia.Text = IIf(DBNull.Value.Equals(READER("Urgencia")), "", READER("Urgencia"))
            ComboEstadoLinea.Text = IIf(DBNull.Value.Equals(READER("EstadoLinea")), "", READER("EstadoLinea"))

            ' "N2" rounds to two decimals and adds group separators for the current culture. For
            ' example, 1234.5 becomes "1,234.50", which CDbl parses back under the same culture.
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            ' xcantmax receives the rounded quantity, 1234.5 in the example above.
            xcantmax = CDbl(CDbl(TxtCantidad.Text).ToString("N2"))

        End If

        READER.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Checks are made in a fixed order: code, packaging unit, numeric and non-zero quantity,
    ''' budget, and state. The first one that fails shows a message and stops before anything is
    ''' saved.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If
        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If
        ' IsNumeric guards the CDbl calls that follow, including the ones inside Chequea_Cantidad.
        If IsNumeric(TxtCantidad.Text) Then
            If CDbl(TxtCantidad.Text) = 0 Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
            ' The budget check is skipped when ComprasFP is not "No" or when the mode's first two
            ' characters are "FP".
            If xcomprafp = "No" And Mid(xmodoSR, 1, 2) <> "FP" Then
                If Not Chequea_Cantidad() Then
                    MsgBox("Cantidad sobrepasa lo Presupuestado.")
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Debe agregar Cantidad valida.")
            Exit Sub
        End If

        If ComboEstadoLinea.Text = "" Then
            MsgBox("Debe agregar Estado Valido.")
            Exit Sub
        End If

        ' Grabar leaves TxtIdSDetalle unchanged, so the state update uses the same line id that
        ' was saved.
        Grabar()
        If xGrabado Then
            Actualiza_Estados("S.Recursos", Val(TxtIdSDetalle.Text))
        End If

    End Sub

    ''' <summary>
    ''' Saves the detail fields through TORVEREX_compsrdetalle_Grabar. On success it clears the
    ''' resource fields and resets several shared keys. On failure it leaves the fields as they are.
    ''' </summary>
    Private Sub Grabar()
        ' Reset first, so that a success from an earlier click does not count for this save.
        xGrabado = False
        Try
            ''''''''''''''''''''''''''''''''''''''''''''''''
            'Rutina que Graba los datos según la Accion
            ''''''''''''''''''''''''''''''''''''''''''''''''

            Abre_Coneccion(False)
            ' Factor and quantity are sent as Money, and the text fields are sized to match the
            ' procedure's parameters. An empty factor makes CDbl throw, and the Catch below
            ' handles it.
            Dim SQLCmd As New SqlCommand("TORVEREX_compsrdetalle_Grabar", Conn)
            SQLCmd.CommandType = CommandType.StoredProcedure
            Dim iIdSDetalle As New SqlParameter("@IdSDetalle", SqlDbType.BigInt)
            iIdSDetalle.Value = Val(TxtIdSDetalle.Text)
            SQLCmd.Parameters.Add(iIdSDetalle)
            Dim iIdSCabeza As New SqlParameter("@idscabeza", SqlDbType.BigInt)
            iIdSCabeza.Value = MOD_LlaveActual2
            SQLCmd.Parameters.Add(iIdSCabeza)
            Dim iIdRec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            iIdRec.Value = TxtIdRec.Text
            SQLCmd.Parameters.Add(iIdRec)
            Dim iUniEmbalaje As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            iUniEmbalaje.Value = TxtUniEmbalaje.Text
            SQLCmd.Parameters.Add(iUniEmbalaje)
            Dim iFactor As New SqlParameter("@factor", SqlDbType.Money)
            iFactor.Value = CDbl(TxtFactor.Text)
            SQLCmd.Parameters.Add(iFactor)
            Dim iCantidad As New SqlParameter("@cantidad", SqlDbType.Money)
            iCantidad.Value = CDbl(TxtCantidad.Text)
            SQLCmd.Parameters.Add(iCantidad)
            Dim iNotas As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            iNotas.Value = TxtNotas.Text
            SQLCmd.Parameters.Add(iNotas)
            Dim iUrgencia As New SqlParameter("@urgencia", SqlDbType.VarChar, 20)
            iUrgencia.Value = TxtUrgencia.Text
            SQLCmd.Parameters.Add(iUrgencia)
            Dim iEstadoLinea As New SqlParameter("@EstadoLinea", SqlDbType.VarChar, 20)
            iEstadoLinea.Value = ComboEstadoLinea.Text
            SQLCmd.Parameters.Add(iEstadoLinea)

            Dim iIdSDetalleAct As New SqlParameter("@IdSDetalleAct", SqlDbType.BigInt)
            iIdSDetalleAct.Direction = ParameterDirection.Output
            SQLCmd.Parameters.Add(iIdSDetalleAct)

            ' Runs the procedure. The output parameter is declared, but it is not read afterwards.
            SQLCmd.ExecuteReader()
            Cierra_Coneccion()
            MsgBox("Recurso grabado exitósamente")
            xGrabado = True

        Catch ex As Exception
            ' Any failure shows the full exception text, closes the connection, and leaves
            ' xGrabado False.
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub
        End Try

        ' These resets run after the Try, and only when the save succeeded.
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtCantidad.Text = 0
        TxtNotas.Text = ""
        TxtUrgencia.Text = ""

        ' These are shared variables, so whatever reads them next sees an empty resource filter,
        ' the first tipo uso, and the "Seleccionar" action.
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        TxtFactor.Text = 1

    End Sub

    ''' <summary>
    ''' Returns True when the budget still covers the new quantity. It first finds the budget id of
    ''' the current client, company and work site. It then runs a procedure for that budget and
    ''' resource, and finally reads the resource's Ppto and Pedido from AUX_RecursosPresupuesto.
    ''' </summary>
    Private Function Chequea_Cantidad() As Boolean

        Dim CMD As SqlCommand
        Dim READER As SqlDataReader
        Dim xIdPpto As Long = 0
        Dim xPptoTrab As Double = 0
        Dim xPedido As Double = 0

        Abre_Coneccion(False)
        CMD = New SqlCommand
        CMD.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        CMD.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CMD.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CMD.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        CMD.Connection = Conn
        READER = CMD.ExecuteReader()
        ' If no work site is found, a message is shown and the function exits with its default
        ' value, False.
        If READER.Read Then
            ' A NULL budget id becomes 0, and that 0 is still used in the queries below.
            xIdPpto = IIf(DBNull.Value.Equals(READER("IdPptoTrabajo")), 0, READER("IdPptoTrabajo"))
            READER.Close()
            Cierra_Coneccion()
        Else
            READER.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Function
        End If
        READER.Close()
        Cierra_Coneccion()

        Abre_Coneccion(False)
        CMD = New SqlCommand
        CMD.CommandText = String.Format("exec TORVEREX_Rehace_RecursoPresupuestoUno @Cliente,@Empresa,@IdPpto,@IdRec")
        CMD.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CMD.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CMD.Parameters.AddWithValue("@IdPpto", xIdPpto)
        CMD.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        CMD.Connection = Conn
        ' The procedure runs for this budget and resource before the AUX_RecursosPresupuesto row
        ' is read, on the same open connection.
        CMD.ExecuteNonQuery()

        CMD = New SqlCommand
        CMD.CommandText = String.Format("select * from AUX_RecursosPresupuesto where Cliente=@Cliente and Empresa=@Empresa and IdPpto=@IdPpto and IdRec=@IdRec")
        CMD.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CMD.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CMD.Parameters.AddWithValue("@IdPpto", xIdPpto)
        CMD.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        CMD.Connection = Conn
        READER = CMD.ExecuteReader()
        If READER.Read Then
            xPptoTrab = IIf(DBNull.Value.Equals(READER("Ppto")), 0, READER("Ppto"))
            xPedido = IIf(DBNull.Value.Equals(READER("Pedido")), 0, READER("Pedido"))

            ' Remaining = Ppto - Pedido + (xcantmax - new quantity) * factor. For example, Ppto
            ' 100, Pedido 90, xcantmax 5, new quantity 12 and factor 1 give 10 - 7 = 3, which
            ' passes. A new quantity of 20 gives 10 - 15 = -5, which fails.
            If xPptoTrab - xPedido + (xcantmax - CDbl(TxtCantidad.Text)) * CDbl(TxtFactor.Text) >= 0 Then
                Chequea_Cantidad = True
            Else
                Chequea_Cantidad = False
            End If

        Else
            ' A resource with no row for this budget fails the check.
            Chequea_Cantidad = False
        End If
        READER.Close()
        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Opens the packaging-unit lookup for the current resource. It expects the chosen unit in
    ''' VELTEVIK_varstr1 and its factor in VELTEVIK_varnum1.
    ''' </summary>
    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click

        Dim DefForm As New FormBUniEmbalaje

        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"

        DefForm.ShowDialog()

        ' The old factor is captured before the new one overwrites it. An empty, non-numeric or
        ' zero old factor is treated as 1.
        Dim xFactorAnt As Double = If(IsNumeric(TxtFactor.Text) AndAlso CDbl(TxtFactor.Text) <> 0, CDbl(TxtFactor.Text), 1)
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        ' If the dialog leaves the reset values, the unit becomes empty and the factor becomes 0,
        ' and the conversion below is skipped.
        TxtFactor.Text = VELTEVIK_varnum1

        If CDbl(TxtCantidad.Text) <> 0 AndAlso CDbl(TxtFactor.Text) <> 0 Then

            ' The quantity is converted to the new packaging unit. For example, 24 with an old
            ' factor of 1 and a new factor of 12 becomes 2.00.
            TxtCantidad.Text = CDbl(TxtCantidad.Text) * xFactorAnt / CDbl(TxtFactor.Text)
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            MsgBox("ATENCION. Cantidad ha sido reemplazada segun nueva unidad.")

        End If

    End Sub

    ''' <summary>
    ''' Opens the text lookup with 9 in VELTEVIK_LlaveActual. The urgency becomes whatever text
    ''' comes back in VELTEVIK_varstr1, which is empty if nothing is set.
    ''' </summary>
    Private Sub ButtonAyudaUrgencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUrgencia.Click

        Dim DefForm As New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 9
        VELTEVIK_AccionActual = "Seleccionar"

        DefForm.ShowDialog()

        TxtUrgencia.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim DefForm As New FormAAyuda

        VELTEVIK_LlaveActual = "FormECompraSREditMult"

        ' The help form opens without blocking and receives this form's name as its key.
        DefForm.Show()

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''
    'Parte Buscar/Seleccionar
    '''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarB.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarB.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoB.Click
        Nuevo()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionarB.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimirB.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' The same double-click selects or edits, depending on the action captured at load.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()

        Dim DefForm As New FormERecursos

        ' Opens the resource editor in "Nuevo" mode with an empty key. Inicia_Usuario may have
        ' disabled this button.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""

        DefForm.ShowDialog()

        ' FormERecursos returns the new code in VELTEVIK_varstr1, and Buscar positions on it. If it is
        ' empty, no row is positioned.
        KeyBuscar = VELTEVIK_varstr1
        Buscar()

    End Sub

    ''' <summary>
    ''' Acts only when the grid has a selected current cell. With full-row selection, that cell is
    ''' on the row the user chose. Both modes copy the row's code, name and unit into the detail
    ''' fields, use the base unit as the packaging unit, and set the factor to 1 without converting
    ''' the quantity.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim DefForm As New FormERecursos

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' Editar also opens the resource editor on this IdRec. The search then runs
                    ' again and positions back on the same code through KeyBuscar.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                    TxtIdRec.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    TxtNombre.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    TxtUnidad.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                    TxtUniEmbalaje.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                    TxtFactor.Text = 1

                    DefForm.ShowDialog()
                    Buscar()
                Else
                    If Param = "Seleccionar" Then
                        TxtIdRec.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                        TxtNombre.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                        TxtUnidad.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                        TxtUniEmbalaje.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                        TxtFactor.Text = 1

                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the catalogue search with the client, the company and the eight filter controls, then
    ''' binds the result to DGVBuscar.
    ''' </summary>
    Private Sub Buscar()

        Dim ssql As String

        Me.Cursor = Cursors.WaitCursor

        Abre_Coneccion(False)

        ssql = "exec TORVEREX_mrecursos_buscar @Cliente,@Empresa"
        ssql = ssql & ",@IdRec"
        ssql = ssql & ",@Nombre"
        ssql = ssql & ",@Clase"
        ssql = ssql & ",@NombreClase"
        ssql = ssql & ",@TipoCosto"
        ssql = ssql & ",@ConStock"
        ssql = ssql & ",@Vigente"
        ssql = ssql & ",@TipoUso"

        Dim aSQLDat As New SqlDataAdapter(ssql, Conn)
        aSQLDat.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRecB.Text <> "", TxtIdRecB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombreB.Text <> "", TxtNombreB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClaseB.Text <> "", TxtClaseB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClaseB.Text <> "", TxtNombreClaseB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@TipoCosto", IIf(ComboTipoCostoB.Text <> "", ComboTipoCostoB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@ConStock", IIf(ComboConStockB.Text <> "", ComboConStockB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(ComboVigenteB.Text <> "", ComboVigenteB.Text, ""))
        aSQLDat.SelectCommand.Parameters.AddWithValue("@TipoUso", IIf(ComboTipoUsoB.Text <> "", ComboTipoUsoB.Text, ""))
        Dim aBinSou As New BindingSource
        Dim aData As New DataTable

        ' Errors from the query and an empty result are both reported only as a message. The grid
        ' is still rebound afterwards, possibly to an empty table.
        Try
            aSQLDat.Fill(aData)
            aBinSou.DataSource = aData
            If aData.Rows.Count = 0 Then
                Throw New Exception("No se encontro Ningun Registro")
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        End Try

        Cierra_Coneccion()

        Me.Cursor = Cursors.Default

        DGVBuscar.DataSource = aBinSou.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then
            ' Find returns -1 when the code is not in the result. The grid is rebound to the
            ' BindingSource so that its current row follows Position, and it scrolls only when the
            ' code was found.
            Dim i As Integer = aBinSou.Find("IdRec", KeyBuscar)
            aBinSou.Position = i
            DGVBuscar.DataSource = aBinSou
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        ' The edit button is enabled after every search, even one that returned no rows.
        ButtonEditarB.Enabled = True

    End Sub

    ''' <summary>
    ''' Prints the resource list with the current catalogue filters. The tipo uso filter is not
    ''' passed to the report.
    ''' </summary>
    Private Sub Imprimir()

        Dim xReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim DefI As New FormInformes

        xReport.Load(VELTEVIK_RutaInformes & "\Lis_Recursos.rpt")
        xReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        ' Each table of the report gets the configured server, database and credentials. Its
        ' location is set to database.dbo.table, so the report reads from the configured database.
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In xReport.Database.Tables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave
            Dim crTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            myTable.ApplyLogOnInfo(crTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next

        xReport.SetParameterValue("@cliente", VELTEVIK_Cliente)
        xReport.SetParameterValue("@empresa", VELTEVIK_Empresa)

        xReport.SetParameterValue("@idrec", TxtIdRecB.Text)
        xReport.SetParameterValue("@nombre", TxtNombreB.Text)
        xReport.SetParameterValue("@clase", TxtClaseB.Text)
        xReport.SetParameterValue("@Nombreclase", TxtNombreClaseB.Text)
        xReport.SetParameterValue("@vigente", ComboVigenteB.Text)
        xReport.SetParameterValue("@constock", ComboConStockB.Text)
        xReport.SetParameterValue("@tipocosto", ComboTipoCostoB.Text)

        DefI.CrystalReportViewer1.ReportSource = xReport
        DefI.ShowDialog()
        ' The report is closed and disposed only after the modal viewer is closed.
        xReport.Close()
        xReport.Dispose()

    End Sub

    ''' <summary>
    ''' Sets the catalogue filter defaults: empty text filters, the default class name from the
    ''' options, blank stock and cost filters, and "Si" for Vigente. It also disables editing until
    ''' the first search and sets up single full-row selection.
    ''' </summary>
    Private Sub Inicia_camposB()

        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""

        TxtClaseB.Text = ""
        TxtNombreClaseB.Text = Lee_Opciones("DefNombreClase")

        ' Items are added without clearing first, so a second call would list every option twice.
        ComboConStockB.Items.Add("")
        ComboConStockB.Items.Add("Si")
        ComboConStockB.Items.Add("No")
        ComboConStockB.SelectedIndex = 0

        ComboTipoUsoB.Items.Add("")
        ComboTipoUsoB.Items.Add(aComboTipoUsoRec(0))
        ComboTipoUsoB.Items.Add(aComboTipoUsoRec(1))
        ' The first tipo uso is the default. Load then replaces it with VELTEVIK_LlaveActual8.
        ComboTipoUsoB.SelectedIndex = 1

        ComboTipoCostoB.Items.Add("")
        ComboTipoCostoB.Items.Add(aTipoCosto(0))
        ComboTipoCostoB.Items.Add(aTipoCosto(1))
        ComboTipoCostoB.Items.Add(aTipoCosto(2))
        ComboTipoCostoB.Items.Add(aTipoCosto(3))
        ComboTipoCostoB.Items.Add(aTipoCosto(4))
        ComboTipoCostoB.Items.Add(aTipoCosto(5))
        ComboTipoCostoB.SelectedIndex = 0

        ComboVigenteB.Items.Add("")
        ComboVigenteB.Items.Add("Si")
        ComboVigenteB.Items.Add("No")
        ComboVigenteB.SelectedIndex = 1

        ' Stays disabled until Buscar has bound a result to the grid.
        ButtonEditarB.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionarB.Visible = True
        Else
            ButtonSeleccionarB.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Disables creating resources when Valida_Usuario refuses "B9" with level 2.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If Not Valida_Usuario("B9", 2) Then
            ButtonNuevoB.Enabled = False
        End If

    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClaseB.Click

        Dim DefForm As New FormERecursosClase

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        DefForm.ShowDialog()

        TxtClaseB.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' These handlers are wired to control events but have no body.
    ''' </summary>
    Private Sub TxtUnidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnidad.TextChanged

    End Sub

    Private Sub TxtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNombre.TextChanged

    End Sub

    Private Sub TxtIdRec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIdRec.TextChanged

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
