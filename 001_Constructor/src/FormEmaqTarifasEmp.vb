' A Windows Forms screen that lists, edits, saves and deletes machine tariff rows from
' CompOCMaqTarifaEmp for the current company and client, grouped by a payroll name picked in
' ComboBoxNomina. On load the combo is filled from a stored procedure, and each change of its
' value reloads the grid through cargar_Recursos. Clicking the Editar cell copies a row into
' PanelEditarNro, while btnNuevoDetalle clears that panel; btnGrabar then sends every field to
' TORVEREX_maqRecursos_Grabar and reloads. The form-level flag and the shared VELTEVIK_ globals
' carry state between these handlers and the lookup forms. Option Compare Text makes every string
' comparison below, such as flag = "nuevo", case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormEmaqTarifasEmp
    ''' <summary>
    ''' Set to "nuevo" by btnNuevoDetalle_Click and to "edita" by the grid's Editar click; empty
    ''' until one of them runs. Only btnRecurso_Click reads it, to decide whether to reset txtid.
    ''' </summary>
    Dim flag As String = ""

    ''' <summary>
    ''' Llena_Nóminas binds the combo, and binding can fire SelectedValueChanged and so
    ''' cargar_Recursos. Panel1 is disabled afterwards either way, so the grid buttons stay locked
    ''' until a payroll is chosen.
    ''' </summary>
    Private Sub FormEmaqTarifasEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        inicia_campos()
        Llena_Nóminas()

        Panel1.Enabled = False

        With DGVRecursos
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FloralWhite
            .DefaultCellStyle.BackColor = Color.Beige
            .MultiSelect = False
        End With

    End Sub
    ''' <summary>
    ''' Assigning the integer 0 to Text stores "0". btnGrabar_Click relies on this: txtidrec "0"
    ''' means no resource was picked. ComboTipoMinimo and ComboPeriodoFac are not reset, so a new
    ''' row keeps whatever they last showed.
    ''' </summary>
    Private Sub inicia_campos()
        txtid.Text = 0
        txtidrec.Text = 0
        tblRecurso.Text = "Sin Recurso"
        TxtDiasParaMin.Text = 0
        TxtPUSinOperador.Text = 0
        txtHExtra.Text = 0
        txtdiasmes.Text = 0
        TxtCantMinimo.Text = 0
        TxtCantMin2T.Text = 0
        TxtCantMin3T.Text = 0
        txtsinop1.Text = 0
        txtdesde1.Text = 0
        txthasta1.Text = 0
        txtPu1.Text = 0
        txtdesde2.Text = 0
        txthasta2.Text = 0
        txtpu2.Text = 0
        txtdesde3.Text = 0
        txthasta3.Text = 0
        txtpu3.Text = 0
        txtdesde4.Text = 0
        txthasta4.Text = 0
        txtpu4.Text = 0
        txtObs.Text = ""

    End Sub
    ''' <summary>
    ''' Rebinds DGVRecursos to the rows for the selected payroll, company and client. It enables
    ''' Panel1 only when a payroll name is present.
    ''' </summary>
    Private Sub cargar_Recursos()

        Try
            Call Abre_Coneccion(False)

            Dim strSql As String
            ' Column order matters elsewhere: cell 0 is Id, read by btnEliminaDetalle_Click, and
            ' cell 1 is the literal 'Editar' column that DGVRecursos_CellContentClick treats as
            ' the edit link. The join also requires the resource to belong to the same client and
            ' company.
            strSql = "select co.Id,'Editar' as Editar ,mr.IdRec, mr.nombre + ' - ' + mr.unidad as 'Descripcion Recurso',co.TipoMinimo,co.DiasParaMin,co.PeriodoFac,co.PUSinOperador1,co.HoraExtra,co.CantMinimo,co.CantMin2T,co.CantMin3T,co.PUSinOperador,co.Desde1,co.Hasta1,co.Pu1,co.Desde2,co.Hasta2,co.Pu2,co.Desde3,co.Hasta3,co.Pu3,co.Desde4,co.Hasta4,co.Pu4,co.Diasmes,co.Observaciones from CompOCMaqTarifaEmp co " & _
                     " inner join mrecursos mr on co.IdRec = mr.IdRec where co.Nomina = @Nomina and co.Cliente = mr.cliente and co.empresa = mr.empresa and co.empresa = @Empresa and co.cliente = @Cliente"

            Dim oDataAdapter As New SqlClient.SqlDataAdapter(strSql, Conn)
            ' Appending "" turns a Nothing value into an empty string, so the parameter always
            ' gets a string value.
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@Nomina", ComboBoxNomina.Text & "")
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Dim dt As New DataTable
            ' If the fill fails, the error is shown and the empty DataTable is still bound, which
            ' clears the grid rather than leaving stale rows.
            Try
                oDataAdapter.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Call Cierra_Coneccion()
            DGVRecursos.DataSource = dt
            DGVRecursos.Refresh()
            Call Cierra_Coneccion()

            Panel1.Enabled = True

            ' The blank first combo row inserted by Llena_Nóminas gives Text "", which keeps the
            ' panel locked.
            If ComboBoxNomina.Text = "" Then
                Panel1.Enabled = False
            End If

        Catch ex As SqlException
            MsgBox(ex.Message.ToString)
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Panel1 is disabled while the edit panel is open; only ButtonSalirNro_Click or
    ''' btnGrabar_Click re-enable it.
    ''' </summary>
    Private Sub btnNuevoDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoDetalle.Click
        flag = "nuevo"
        inicia_campos()
        PanelEditarNro.Visible = True
        Panel1.Enabled = False
    End Sub
    Private Sub frmRecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub DGVRecursos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellContentClick

        ' Column 1 is the 'Editar' text column from the select, so only clicks on that cell load
        ' the row into the edit panel.
        If e.ColumnIndex = 1 Then

            flag = "edita"
            PanelEditarNro.Visible = True
            Dim IndRowCod As Integer = e.RowIndex
            Dim rowRecurso As DataGridViewRow = DGVRecursos.Rows(IndRowCod)

            txtid.Text = DGVRecursos.Rows(IndRowCod).Cells("id").Value
            txtidrec.Text = DGVRecursos.Rows(IndRowCod).Cells("idRec").Value
            tblRecurso.Text = rowRecurso.Cells("DescripcionRecurso").Value
            ' For a NULL TipoMinimo, the element at index 2 of aTipoMinimo is shown instead. IIf
            ' evaluates both branches, so both array access and cell read always run.
            ComboTipoMinimo.Text = IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("TipoMinimo").Value) = True, aTipoMinimo(2), DGVRecursos.Rows(IndRowCod).Cells("TipoMinimo").Value)
            ' NULL numbers become 0. Values are shown with two decimals, for example 1500 becomes
            ' "1,500.00" under a culture that groups with commas and uses a point for decimals.
            ' The same text is later sent back as a Float parameter.
            TxtDiasParaMin.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("DiasParaMin").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("DiasParaMin").Value)).ToString("N2")
            ComboPeriodoFac.Text = IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("PeriodoFac").Value) = True, aPeriodoFac(2), DGVRecursos.Rows(IndRowCod).Cells("PeriodoFac").Value)
            TxtPUSinOperador.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("PUSinOperador1").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("PUSinOperador1").Value)).ToString("N2")
            txtHExtra.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("HoraExtra").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("HoraExtra").Value)).ToString("N2")
            txtdiasmes.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Diasmes").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Diasmes").Value)).ToString("N2")
            TxtCantMinimo.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("CantMinimo").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("CantMinimo").Value)).ToString("N2")
            TxtCantMin2T.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("CantMin2T").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("CantMin2T").Value)).ToString("N2")
            TxtCantMin3T.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("CantMin3T").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("CantMin3T").Value)).ToString("N2")
            txtsinop1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("PUSinOperador").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("PUSinOperador").Value)).ToString("N2")

            txtdesde1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Desde1").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Desde1").Value)).ToString("N2")
            txthasta1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Hasta1").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Hasta1").Value)).ToString("N2")
            txtPu1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Pu1").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Pu1").Value)).ToString("N2")

            txtdesde2.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Desde2").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Desde2").Value)).ToString("N2")
            txthasta2.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Hasta2").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Hasta2").Value)).ToString("N2")
            txtpu2.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Pu2").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Pu2").Value)).ToString("N2")

            txtdesde3.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Desde3").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Desde3").Value)).ToString("N2")
            txthasta3.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Hasta3").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Hasta3").Value)).ToString("N2")
            txtpu3.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Pu3").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Pu3").Value)).ToString("N2")

            txtdesde4.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Desde4").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Desde4").Value)).ToString("N2")
            txthasta4.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Hasta4").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Hasta4").Value)).ToString("N2")
            txtpu4.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Pu4").Value) = True, 0, DGVRecursos.Rows(IndRowCod).Cells("Pu4").Value)).ToString("N2")

            ' A NULL observation becomes an empty string so that Text is never set from DBNull.
            txtObs.Text = IIf(IsDBNull(DGVRecursos.Rows(IndRowCod).Cells("Observaciones").Value) = True, "", DGVRecursos.Rows(IndRowCod).Cells("Observaciones").Value)

            Panel1.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' This method has no Try, so a failure in the procedure call or the fill propagates to the
    ''' caller, either Load or ButtonAyudaLabor_Click.
    ''' </summary>
    Private Sub Llena_Nóminas()
        Call Abre_Coneccion(False)

        Dim mydataset As DataSet = New DataSet
        Dim strSql As String
        Dim oDataA As SqlClient.SqlDataAdapter
        ' Only @Cliente and @Empresa are parameters; the third argument, 51, is concatenated into
        ' the command text as a literal.
        strSql = "exec TORVEREX_MGlosas_buscar @Cliente, @Empresa, " & 51

        Call Abre_Coneccion(False)
        oDataA = New SqlClient.SqlDataAdapter(strSql, Conn)
        oDataA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        oDataA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The result is stored as table "nombre", and it must contain a column named "nombre",
        ' because the loop below copies that column into the added "valor" column.
        oDataA.Fill(mydataset, "nombre")
        mydataset.Tables("nombre").Columns.Add("valor", GetType(String))
        For Each dtrow As DataRow In mydataset.Tables("nombre").Rows
            dtrow("valor") = dtrow("nombre")
        Next

        Dim drNew As DataRow
        drNew = mydataset.Tables("nombre").NewRow
        drNew("nombre") = ""
        drNew("valor") = ""
        ' The blank row at index 0 lets the combo show "no payroll". cargar_Recursos and
        ' btnGrabar_Click both test for that empty Text.
        mydataset.Tables("nombre").Rows.InsertAt(drNew, 0)

        ComboBoxNomina.DisplayMember = "nombre"
        ComboBoxNomina.ValueMember = "valor"
        ' DisplayMember and ValueMember are set before DataSource, so the combo binds with them at
        ' once. The binding itself can raise SelectedValueChanged.
        ComboBoxNomina.DataSource = mydataset.Tables("nombre")

        Call Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' The lookup form is driven through shared globals: varstr1 is cleared, the key is set to 52
    ''' and the action to "Seleccionar" before the modal dialog opens. After the dialog closes, the
    ''' combo is refilled so any entries added there appear.
    ''' </summary>
    Private Sub ButtonAyudaLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaLabor.Click
        Dim ayudax As New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 52
        VELTEVIK_AccionActual = "Seleccionar"
        ayudax.ShowDialog()

        Llena_Nóminas()

    End Sub
    ''' <summary>
    ''' Fires on every value change, including during rebinding in Llena_Nóminas, so the grid
    ''' reloads each time.
    ''' </summary>
    Private Sub ComboBoxNomina_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNomina.SelectedValueChanged
        cargar_Recursos()
    End Sub

    ''' <summary>
    ''' Closes the edit panel without saving; the fields keep their values until the next edit or
    ''' new.
    ''' </summary>
    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
        Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' The three checks stop the save before any database call. The txtidrec test depends on the
    ''' "0" written by inicia_campos.
    ''' </summary>
    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click

        If ComboBoxNomina.Text = "" Then
            MessageBox.Show("Debe Seleccionar Nomina")
            Exit Sub
        End If

        If ComboPeriodoFac.Text = "" Then
            MessageBox.Show("Debe Seleccionar Periodo de Facturacion")
            Exit Sub
        End If

        If txtidrec.Text = "0" Then
            MessageBox.Show("Debe Seleccionar Recurso")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim oComm As New SqlClient.SqlCommand("TORVEREX_maqRecursos_Grabar", Conn)
            oComm.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 15000 allows a little over four hours.
            oComm.CommandTimeout = 15000
            Dim p0 As New SqlParameter("@id", SqlDbType.VarChar, 10)
            ' Val reads leading digits, so "12abc" gives 12, and an empty id gives 0.
            p0.Value = IIf(txtid.Text.Length = 0, 0, Val(txtid.Text))
            oComm.Parameters.Add(p0)
            Dim p1 As New SqlParameter("@nomina", SqlDbType.VarChar, 50)
            p1.Value = ComboBoxNomina.Text
            oComm.Parameters.Add(p1)
            Dim p2 As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            p2.Value = txtidrec.Text
            oComm.Parameters.Add(p2)
            Dim p3 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            p3.Value = VELTEVIK_Cliente
            oComm.Parameters.Add(p3)
            Dim p4 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            p4.Value = VELTEVIK_Empresa
            oComm.Parameters.Add(p4)
            Dim p5 As New SqlParameter("@TipoMinimo", SqlDbType.VarChar, 20)
            p5.Value = ComboTipoMinimo.Text
            oComm.Parameters.Add(p5)
            Dim p6 As New SqlParameter("@DiasParaMin", SqlDbType.Float)
            ' Each Float parameter receives the text box string, and the conversion to a number
            ' happens when the command executes. A non-numeric entry therefore fails there and
            ' lands in the Catch.
            p6.Value = TxtDiasParaMin.Text
            oComm.Parameters.Add(p6)
            Dim p7 As New SqlParameter("@PeriodoFac", SqlDbType.VarChar, 20)
            p7.Value = ComboPeriodoFac.Text
            oComm.Parameters.Add(p7)
            Dim p8 As New SqlParameter("@PUSinOperador1", SqlDbType.Float)
            p8.Value = TxtPUSinOperador.Text
            oComm.Parameters.Add(p8)
            Dim p9 As New SqlParameter("@HoraExtra", SqlDbType.Float)
            p9.Value = txtHExtra.Text
            oComm.Parameters.Add(p9)
            Dim p10 As New SqlParameter("@CantMinimo", SqlDbType.Float)
            p10.Value = TxtCantMinimo.Text
            oComm.Parameters.Add(p10)
            Dim p11 As New SqlParameter("@CantMin2T", SqlDbType.Float)
            p11.Value = TxtCantMin2T.Text
            oComm.Parameters.Add(p11)
            Dim p12 As New SqlParameter("@CantMin3T", SqlDbType.Float)
            p12.Value = TxtCantMin3T.Text
            oComm.Parameters.Add(p12)
            Dim p13 As New SqlParameter("@PUSinOperador", SqlDbType.Float)
            p13.Value = txtsinop1.Text
            oComm.Parameters.Add(p13)
            Dim p14 As New SqlParameter("@Desde1", SqlDbType.Float)
            p14.Value = txtdesde1.Text
            oComm.Parameters.Add(p14)
            Dim p15 As New SqlParameter("@Hasta1", SqlDbType.Float)
            p15.Value = txthasta1.Text
            oComm.Parameters.Add(p15)
            Dim p16 As New SqlParameter("@Pu1", SqlDbType.Float)
            p16.Value = txtPu1.Text
            oComm.Parameters.Add(p16)
            Dim p17 As New SqlParameter("@Desde2", SqlDbType.Float)
            p17.Value = txtdesde2.Text
            oComm.Parameters.Add(p17)
            Dim p18 As New SqlParameter("@Hasta2", SqlDbType.Float)
            p18.Value = txthasta2.Text
            oComm.Parameters.Add(p18)
            Dim p19 As New SqlParameter("@Pu2", SqlDbType.Float)
            p19.Value = txtpu2.Text
            oComm.Parameters.Add(p19)
            Dim p20 As New SqlParameter("@Desde3", SqlDbType.Float)
            p20.Value = txtdesde3.Text
            oComm.Parameters.Add(p20)
            Dim p21 As New SqlParameter("@Hasta3", SqlDbType.Float)
            p21.Value = txthasta3.Text
            oComm.Parameters.Add(p21)
            Dim p22 As New SqlParameter("@Pu3", SqlDbType.Float)
            p22.Value = txtpu3.Text
            oComm.Parameters.Add(p22)
            Dim p23 As New SqlParameter("@Desde4", SqlDbType.Float)
            p23.Value = txtdesde4.Text
            oComm.Parameters.Add(p23)
            Dim p24 As New SqlParameter("@Hasta4", SqlDbType.Float)
            p24.Value = txthasta4.Text
            oComm.Parameters.Add(p24)
            Dim p25 As New SqlParameter("@Pu4", SqlDbType.Float)
            p25.Value = txtpu4.Text
            oComm.Parameters.Add(p25)
            Dim p26 As New SqlParameter("@Diasmes", SqlDbType.Float)
            p26.Value = txtdiasmes.Text
            oComm.Parameters.Add(p26)
            Dim p27 As New SqlParameter("@obs", SqlDbType.VarChar, 200)
            p27.Value = txtObs.Text
            oComm.Parameters.Add(p27)
            Dim p28 As New SqlParameter("@idact", SqlDbType.BigInt)
            p28.Direction = ParameterDirection.Output
            oComm.Parameters.Add(p28)

            Call oComm.ExecuteReader()
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' These steps run whether or not the save succeeded, so a failed save still closes the
        ' panel and reloads the grid.
        PanelEditarNro.Visible = False
        cargar_Recursos()
        Panel1.Enabled = True

    End Sub

    ''' <summary>
    ''' FormBRecursos returns its choice through the VELTEVIK_varstr1 to VELTEVIK_varstr3 globals.
    ''' The action and the first element of aComboTipoUsoRec are set before the modal dialog opens.
    ''' </summary>
    Private Sub btnRecurso_Click(sender As System.Object, e As System.EventArgs) Handles btnRecurso.Click
        Dim formx As New FormBRecursos
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        formx.ShowDialog()
        Dim tmp As Integer
        ' A cancelled or empty selection leaves varstr1 non-numeric, so the panel keeps its
        ' current resource.
        If Integer.TryParse(VELTEVIK_varstr1, tmp) = False Then
            formx.Close()
            Exit Sub
        End If

        tblRecurso.Text = VELTEVIK_varstr1 & " - " & VELTEVIK_varstr2 & " - " & VELTEVIK_varstr3
        txtidrec.Text = VELTEVIK_varstr1
        ' In new mode the id is forced to 0. In edit mode the loaded id is kept, so changing the
        ' resource saves against the same row id.
        If flag = "nuevo" Then
            txtid.Text = 0
        End If

        formx.Close()
    End Sub
    ''' <summary>
    ''' Deletes the row of the grid's current cell by its Id and then reloads the grid.
    ''' </summary>
    Private Sub btnEliminaDetalle_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminaDetalle.Click
        Dim comax As Integer = 0
        Dim i As Integer = 0
        If DGVRecursos.CurrentCell Is Nothing Then
            MsgBox("Seleccione registro a eliminar")
            Exit Sub
        End If
        i = DGVRecursos.CurrentCell.RowIndex
        ' Cell 0 is co.Id from the select in cargar_Recursos. An Id of 0 is treated as no
        ' selection.
        comax = DGVRecursos.Rows(i).Cells(0).Value
        If comax = 0 Then
            MsgBox("Seleccione registro a eliminar")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)
            Dim oComm As New SqlClient.SqlCommand("TORVEREX_MaqEliminaRecurso", Conn)
            oComm.CommandType = CommandType.StoredProcedure
            Dim p1 As New SqlParameter("@id", SqlDbType.BigInt)
            p1.Value = comax
            oComm.Parameters.Add(p1)
            ' Any failure is shown and the connection is closed in the Catch, and the reload below
            ' still runs in both cases.
            oComm.ExecuteReader()
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Call Cierra_Coneccion()
        End Try
        cargar_Recursos()
    End Sub

End Class
