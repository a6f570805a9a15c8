' Edits one line of a quotation detail (resource code, packing unit, factor, quantity and notes),
' loading it through one stored procedure and saving it through another. The same form holds a
' resource search grid whose chosen row fills the line, plus pickers for packing units and
' resource classes, a report of the search and a help window. Load copies the shared VELTEVIK_
' values into the MOD_ fields and into TxtIdSCotDetalle before the fields are filled, because
' Llena_Campos reads the key from that box. A save sends header key MOD_LlaveActual2 and the line
' key, takes back the key the procedure returns, updates the line's state and then zeroes the keys
' so the next entry is a new line. Option Compare Text makes string tests such as the
' "Seleccionar" checks ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormECompraSCEditMult
    'VARIABLES GLOBALES del FORMULARIO
    Public MOD_AccionActual As String

    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object

    ''' <summary>
    ''' Resource code that Buscar tries to bring into view after a reload; an empty value means no
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As String

    Public XDesdeRecVenta As String

    ''' <summary>
    ''' Resets the line to an empty entry; quantity gets "0" so the CDbl call in the packing-unit
    ''' picker can read it, and the detail key gets "0" so Val sends 0.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = ""
        TxtCantidad.Text = 0
        TxtNotas.Text = ""
        TxtIdSDetalle.Text = 0
    End Sub

    Private Sub Llena_Campos()

        'vuelve a cargar datos
        Dim rs As SqlDataReader
        Dim cm0 As SqlCommand
        Dim ds As New DataSet

        ' A zero or non-numeric key (Val gives 0) means a new line, so nothing is read and the
        ' cleared fields stay as they are.
        If Val(TxtIdSCotDetalle.Text) <> 0 Then

            Call Abre_Coneccion(False)

            cm0 = New SqlCommand
            cm0.CommandText = String.Format("exec TORVEREX_compscdetalle_editar @IdSCotDetalle")
            cm0.Parameters.Add("@IdSCotDetalle", SqlDbType.BigInt).Value = Val(TxtIdSCotDetalle.Text)
            cm0.Connection = Conn
            rs = cm0.ExecuteReader
            ' Only the first returned row is used; each null column becomes "" or 0 so the boxes
            ' never receive DBNull.
            If rs.Read() Then
                TxtIdRec.Text = IIf(DBNull.Value.Equals(rs("IdRec")) = True, "", rs("IdRec"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(rs("Nombre")) = True, "", rs("Nombre"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(rs("Unidad")) = True, "", rs("Unidad"))
                TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(rs("UniEmbalaje")) = True, "", rs("UniEmbalaje"))
                TxtFactor.Text = IIf(DBNull.Value.Equals(rs("Factor")) = True, 0, rs("Factor"))
                TxtCantidad.Text = IIf(DBNull.Value.Equals(rs("Cantidad")) = True, 0, rs("Cantidad"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(rs("Notas")) = True, "", rs("Notas"))
                TxtIdSDetalle.Text = IIf(DBNull.Value.Equals(rs("IdSDetalle")) = True, 0, rs("IdSDetalle"))
                ' Quantity is shown with two decimals under the current culture, so 24 appears as
                ' 24.00.
                TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            End If
            rs.Close()
            Call Cierra_Coneccion()
        End If
    End Sub


    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If

        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If

        ' Val reads only leading digits with a period as decimal mark, so text such as "abc" gives
        ' 0 and is rejected.
        If Val(TxtCantidad.Text) = 0 Then
            MsgBox("Debe agregar Cantidad valida distinta de 0.")
            Exit Sub
        End If

        Grabar()
        Call Actualiza_Estados("S.Cotizacion", Val(TxtIdSCotDetalle.Text))

    End Sub

    ''' <summary>
    ''' Saves the line through the stored procedure; a line key of 0 is sent for a new line, and the
    ''' key of the saved row comes back in the output parameter.
    ''' </summary>
    Private Sub Grabar()

        Try
            'Grabar

            Call Abre_Coneccion(False)

            Dim cm2 As New SqlCommand("TORVEREX_compscdetalle_Grabar", Conn)
            cm2.CommandType = CommandType.StoredProcedure

            Dim xIdSCotDetalle As New SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            xIdSCotDetalle.Value = Val(TxtIdSCotDetalle.Text)
            cm2.Parameters.Add(xIdSCotDetalle)

            Dim xIdScotcabeza As New SqlParameter("@idscotcabeza", SqlDbType.BigInt)
            ' This is the header key taken from VELTEVIK_LlaveActual2 when the form loads.
            xIdScotcabeza.Value = MOD_LlaveActual2 'segunda llave
            cm2.Parameters.Add(xIdScotcabeza)

            Dim xIdRec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            xIdRec.Value = TxtIdRec.Text
            cm2.Parameters.Add(xIdRec)

            Dim xUniEmbalaje As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            xUniEmbalaje.Value = TxtUniEmbalaje.Text
            cm2.Parameters.Add(xUniEmbalaje)

            Dim xFactor As New SqlParameter("@factor", SqlDbType.Money)
            ' The factor text is passed as is and converted to money only when the command runs.
            xFactor.Value = TxtFactor.Text
            cm2.Parameters.Add(xFactor)

            Dim xCantidad As New SqlParameter("@cantidad", SqlDbType.Money)
            xCantidad.Value = CDbl(TxtCantidad.Text)
            cm2.Parameters.Add(xCantidad)

            Dim xNotas As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            xNotas.Value = TxtNotas.Text
            cm2.Parameters.Add(xNotas)

            Dim xIdSDetalle As New SqlParameter("@idsdetalle", SqlDbType.BigInt)
            ' Carries the IdSDetalle value loaded by Llena_Campos, or 0 for a line that was never
            ' loaded.
            xIdSDetalle.Value = Val(TxtIdSDetalle.Text)
            cm2.Parameters.Add(xIdSDetalle)

            Dim xIdSCotDetalleAct As New SqlParameter("@IdSCotDetalleAct", SqlDbType.BigInt)
            xIdSCotDetalleAct.Direction = ParameterDirection.Output
            cm2.Parameters.Add(xIdSCotDetalleAct)

            cm2.ExecuteNonQuery()
            Call Cierra_Coneccion()
            ' The returned key replaces the line key, so ButtonGrabar_Click_1 passes the saved
            ' row's key to Actualiza_Estados.
            TxtIdSCotDetalle.Text = xIdSCotDetalleAct.Value
            MsgBox("Recurso grabado exitósamente")

        Catch ex As Exception
            ' On failure the full exception text is shown, and the clearing below still runs, so
            ' the entry is emptied either way.
            MsgBox(ex.ToString)
        End Try

        ' The resource fields are cleared for the next entry. The hidden detail keys are cleared
        ' by ButtonGrabar_Click_1 once the saved line's state is updated.
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtCantidad.Text = 0
        TxtNotas.Text = ""

        ' These shared values are what the next Load of this form uses for its code filter and
        ' use-type filter.
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        VELTEVIK_AccionActual = "Seleccionar"

        ' Factor goes back to 1 so the next packing-unit change converts from the base unit.
        TxtFactor.Text = 1

    End Sub

    Private Sub Inicia_Usuario()
        ' Without the permission that Valida_Usuario checks for these arguments, saving is
        ' disabled while searching and selecting still work.
        If Valida_Usuario("D2", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub


    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click

        Dim F As New FormBUniEmbalaje

        ' The shared return values are cleared first, so anything the dialog does not set comes
        ' back as an empty unit and a factor of 0.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0

        ' The resource code reaches the packing-unit dialog through VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = TxtIdRec.Text

        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        ' The old factor is captured before the box is overwritten; text that is not a number, or
        ' is 0, counts as 1.
        Dim xFactorAnt As Double = If(IsNumeric(TxtFactor.Text) AndAlso CDbl(TxtFactor.Text) <> 0, CDbl(TxtFactor.Text), 1)
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1

        ' A new factor of 0 skips the conversion, which avoids dividing by zero; the quantity box
        ' must hold a number here because CDbl is applied to it directly.
        If CDbl(TxtCantidad.Text) <> 0 AndAlso CDbl(TxtFactor.Text) <> 0 Then
            ' Quantity is re-expressed in the new packing unit. For example, 24 with an old factor
            ' of 1 and a new factor of 12 becomes 2.00.
            TxtCantidad.Text = CDbl(TxtCantidad.Text) * xFactorAnt / CDbl(TxtFactor.Text)
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            MsgBox("ATENCION. Cantidad ha sido reemplazada segun nueva unidad.")
        End If

    End Sub

    ''' <summary>
    ''' ButtonAyuda_Click also handles ButtonAyuda.Click, so one click runs both handlers, each
    ''' opening FormAAyuda with its own key in VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyudaB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        VELTEVIK_LlaveActual = "FormECompraSCEditMult"
        F.Show()
    End Sub

    'Buscador
    Private Sub Inicia_camposB()
        ' Combo items are appended, not replaced, so this runs once, from Load.
        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""
        TxtClaseB.Text = ""
        ' The class-name filter starts from a stored option read through Lee_Opciones.
        TxtNombreClaseB.Text = Lee_Opciones("DefNombreClase")
        ComboConStockB.Items.Add("")
        ComboConStockB.Items.Add("Si")
        ComboConStockB.Items.Add("No")
        ComboConStockB.SelectedIndex = 0

        ' Use-type choices are an empty entry and the first two entries of aComboTipoUsoRec; Load
        ' later sets the text from VELTEVIK_LlaveActual8.
        ComboTipoUsoB.Items.Add("")
        ComboTipoUsoB.Items.Add(aComboTipoUsoRec(0))
        ComboTipoUsoB.Items.Add(aComboTipoUsoRec(1))
        ComboTipoUsoB.SelectedIndex = 0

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
        ' Index 1 selects "Si", so searches start filtered on that vigente value.
        ComboVigenteB.SelectedIndex = 1

        ' Editing stays disabled until the first Buscar has bound the grid.
        ButtonEditarB.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Single full-row selection lets Editar read one row through CurrentCell.
        DGVBuscar.MultiSelect = False

    End Sub

    'BUSQUEDA - BOTON
    Private Sub ButtonEditarB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarB.Click
        Call Editar("Editar")
    End Sub

    Private Sub ButtonBuscarB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarB.Click
        Call Buscar()
    End Sub


    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Call Nuevo()
    End Sub

    Private Sub ButtonSeleccionarB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionarB.Click
        Call Editar("Seleccionar")
    End Sub


    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Call Imprimir()

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        ' The opening mode decides whether a double-click only fills the line or also opens the
        ' resource for editing.
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar("Seleccionar")
        Else
            Call Editar("Editar")
        End If

    End Sub

    'BUSQUEDA - SUBS 
    Private Sub Nuevo()
        ' Opens the resource form in new mode; if it returns no code, KeyBuscar is empty and
        ' Buscar does not reposition.
        Dim F As New FormERecursos
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""
        F.ShowDialog()
        ' FormERecursos returns the new code in VELTEVIK_varstr1, and that code is then located in the
        ' refreshed grid.
        KeyBuscar = VELTEVIK_varstr1
        Call Buscar()
    End Sub


    Private Sub Editar(ByVal Param As String)

        Dim F As New FormERecursos

        ' Nothing happens unless a cell is current and selected, so an empty or deselected grid is
        ' ignored.
        If IsNothing(DGVBuscar.CurrentCell) Then
            Exit Sub
        Else
            If DGVBuscar.CurrentCell.Selected = False Then
                Exit Sub
            End If
        End If

        If Param = "Editar" Then

            VELTEVIK_AccionActual = "Editar"
            ' FormERecursos reads the code to edit from VELTEVIK_LlaveActual.
            VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

            KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

            TxtIdRec.Text = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
            TxtNombre.Text = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
            TxtUnidad.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
            ' The packing unit starts as the base unit with factor 1; quantity and notes keep
            ' their current values.
            TxtUniEmbalaje.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
            TxtFactor.Text = 1

            ' The dialog is modal, so the grid reload runs only after the resource has been
            ' edited.
            F.ShowDialog()
            Call Buscar()

        ElseIf Param = "Seleccionar" Then
            TxtIdRec.Text = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
            TxtNombre.Text = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
            TxtUnidad.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
            ' Selecting fills the line exactly as editing does, without opening the resource form
            ' or reloading the grid.
            TxtUniEmbalaje.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
            TxtFactor.Text = 1
        End If

    End Sub


    ''' <summary>
    ''' Runs the resource search with the filter boxes as named parameters and binds the result to
    ''' the grid; empty filters are sent as empty strings.
    ''' </summary>
    Private Sub Buscar()

        Me.Cursor = Cursors.WaitCursor

        Call Abre_Coneccion(False)

        Dim sqlstr As String

        sqlstr = "exec TORVEREX_mrecursos_buscar @cliente,@empresa"

        sqlstr = sqlstr & ",@idrec"
        sqlstr = sqlstr & ",@nombre"
        sqlstr = sqlstr & ",@clase"
        sqlstr = sqlstr & ",@nombreclase"
        sqlstr = sqlstr & ",@tipocosto"
        sqlstr = sqlstr & ",@constock"
        sqlstr = sqlstr & ",@vigente"
        sqlstr = sqlstr & ",@tipouso"

        Dim da As New SqlDataAdapter(sqlstr, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@idrec", IIf(TxtIdRecB.Text <> "", TxtIdRecB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombreB.Text <> "", TxtNombreB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@clase", IIf(TxtClaseB.Text <> "", TxtClaseB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombreclase", IIf(TxtNombreClaseB.Text <> "", TxtNombreClaseB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@tipocosto", IIf(ComboTipoCostoB.Text <> "", ComboTipoCostoB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@constock", IIf(ComboConStockB.Text <> "", ComboConStockB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@vigente", IIf(ComboVigenteB.Text <> "", ComboVigenteB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@tipouso", IIf(ComboTipoUsoB.Text <> "", ComboTipoUsoB.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable

        Try

            da.Fill(dt)
            bs.DataSource = dt

            ' An empty result is raised only to show the message; the empty table is already in
            ' the binding source and is still bound below.
            If dt.Rows.Count = 0 Then
                Throw New Exception("No se encontro Ningun Registro")
            End If

        Catch ex As Exception
            ' If Fill itself fails, the binding source has no data source and the grid is cleared.
            MsgBox(ex.Message.ToString)
        End Try

        ' These lines are outside the Try, so the connection is closed and the cursor restored
        ' whether or not the search succeeded.
        Call Cierra_Coneccion()

        Me.Cursor = Cursors.Default

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then
            ' Find returns -1 when the code is not among the rows, and scrolling is then skipped.
            Dim index As Integer = bs.Find("IdRec", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If
        End If

        ' Enabled after any search, including one that returned no rows.
        ButtonEditarB.Enabled = True

    End Sub


    ''' <summary>
    ''' Loads the Lis_Recursos report from VELTEVIK_RutaInformes and shows it modally with the
    ''' current search filters as parameters.
    ''' </summary>
    Private Sub Imprimir()

        Dim objRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim F2 As New FormInformes
        objRpt.Load(VELTEVIK_RutaInformes & "\" & "Lis_Recursos.rpt")
        objRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        ' Each table gets the configured server, database and login and is pointed at
        ' database.dbo.table, so the report reads the configured database rather than the one
        ' stored in the file.
        For Each myTable In objRpt.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            myTableLogonInfo = myTable.LogOnInfo()
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name()
        Next

        ' Report parameters are taken straight from the filter boxes, so the listing follows
        ' whatever search the user last set up.
        objRpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        objRpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        objRpt.SetParameterValue("@idrec", TxtIdRecB.Text)
        objRpt.SetParameterValue("@nombre", TxtNombreB.Text)
        objRpt.SetParameterValue("@clase", TxtClaseB.Text)
        objRpt.SetParameterValue("@Nombreclase", TxtNombreClaseB.Text)
        objRpt.SetParameterValue("@vigente", ComboVigenteB.Text)
        objRpt.SetParameterValue("@constock", ComboConStockB.Text)
        objRpt.SetParameterValue("@tipocosto", ComboTipoCostoB.Text)

        F2.CrystalReportViewer1.ReportSource = objRpt
        F2.ShowDialog()

    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClaseB.Click

        Dim F As New FormERecursosClase

        ' Both shared values are cleared first, so a dialog that sets nothing leaves the class
        ' filter empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"

        F.ShowDialog()

        TxtClaseB.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBRecursos"
        F.Show()
    End Sub

    ''' <summary>
    ''' A save needs a code, a name, a packing unit and a quantity that is not zero. Text that is
    ''' not a number under the current culture is rejected.
    ''' </summary>
    Private Sub ButtonGrabar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If

        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If

        If Not IsNumeric(TxtCantidad.Text) OrElse CDbl(TxtCantidad.Text) = 0 Then
            MsgBox("Debe agregar Cantidad valida distinta de 0.")
            Exit Sub
        End If

        ' Grabar writes the saved row's key into TxtIdSCotDetalle, and that key is what
        ' Actualiza_Estados receives.
        Grabar()
        Call Actualiza_Estados("S.Cotizacion", Val(TxtIdSCotDetalle.Text))
        ' The next resource entered is a new line.
        TxtIdSCotDetalle.Text = 0
        TxtIdSDetalle.Text = 0

    End Sub

    Private Sub FormECompraSCEditMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ClearMemory is called each time this form closes.
        Call ClearMemory()
    End Sub

    Private Sub FormECompraSCEditMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The shared VELTEVIK_ values are copied here because this form's own dialogs and Grabar
        ' overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual later.
        MOD_AccionActual = VELTEVIK_AccionActual

        MOD_LlaveActual = VELTEVIK_LlaveActual 'Primera llave del detalle a editar
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2

        ' Llena_Campos reads the line key from this box, so it must be set before that call.
        TxtIdSCotDetalle.Text = CType(VELTEVIK_LlaveActual, Object) 'Esta sera la llave a buscar


        ' Fields are cleared first and then overwritten by Llena_Campos when the key is not zero;
        ' Inicia_camposB must run before ComboTipoUsoB is set below so that the combo already has
        ' its items.
        Call Inicia_campos()
        Call Inicia_camposB()
        Call Inicia_Usuario()
        Call Llena_Campos()


        'buscar
        KeyBuscar = ""
        ' Search filters resume from the shared values that Grabar also resets after each save.
        TxtIdRecB.Text = VELTEVIK_LlaveActual6
        ComboTipoUsoB.Text = VELTEVIK_LlaveActual8

        ' Selecting a resource into the line is offered only when the form was opened in select
        ' mode.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionarB.Enabled = True
        Else
            ButtonSeleccionarB.Enabled = False
        End If

    End Sub

End Class
