' Maintains the tariff rows of table CompOCMaqTarifaEmp for one payroll group ("nomina") at a
' time, limited to the client and company held in VELTEVIK_Cliente and VELTEVIK_Empresa. On load,
' the payroll combo is filled from a stored procedure. Each change of its selected value reloads
' the grid through cargar_Recursos. Clicking the Editar column copies a row into the edit panel,
' the new button clears that panel, and btnGrabar or btnEliminaDetalle call stored procedures and
' then reload the grid. Panel1 and PanelEditarNro are toggled against each other so that grid
' actions are blocked while a row is being edited. Option Compare Text makes the string tests on
' flag and the text boxes case-insensitive.
Option Compare Text
Option Explicit On

Imports System.Data.SqlClient

Public Class FormECompMaqTarifEmp

    ''' <summary>
    ''' Edit mode shared between handlers: "nuevo" after btnNuevoDetalle, "edita" after clicking
    ''' Editar. It is read only in btnRecurso_Click.
    ''' </summary>
    Dim flag As String = ""

    ''' <summary>
    ''' inicia_campos runs before Llena_Nóminas. Binding the combo's DataSource may raise
    ''' SelectedValueChanged and so call cargar_Recursos, which can enable Panel1. Panel1 is
    ''' therefore disabled after the combo has been bound.
    ''' </summary>
    Private Sub frmRecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' Puts the edit panel into its "new record" state. A txtid of 0 means no existing row, and a
    ''' txtidrec of 0 means no resource chosen, which btnGrabar rejects. The two combos
    ''' ComboTipoMinimo and ComboPeriodoFac are not reset, so they keep their last values.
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

    Private Sub cargar_Recursos()
        Try
            Abre_Coneccion(False)

            ' The order of the selected columns matters to other handlers. Column 0 is Id, which
            ' btnEliminaDetalle reads by index. Column 1 is the literal 'Editar', whose clicks
            ' DGVRecursos_CellContentClick detects by index 1. Client and company must match on
            ' both joined tables, as well as the parameters.
            Dim strstring As String = "select co.Id,'Editar' as Editar ,mr.IdRec, " & _
                "mr.nombre + ' - ' + mr.unidad as 'Descripcion Recurso',co.TipoMinimo,co.DiasParaMin,co.PeriodoFac,co.PUSinOperador1,co.HoraExtra,co.CantMinimo,co.CantMin2T,co.CantMin3T,co.PUSinOperador,co.Desde1,co.Hasta1,co.Pu1," & _
                "co.Desde2,co.Hasta2,co.Pu2,co.Desde3,co.Hasta3,co.Pu3,co.Desde4,co.Hasta4,co.Pu4,co.Diasmes,co.Observaciones " & _
                "from CompOCMaqTarifaEmp co  inner join mrecursos mr on co.IdRec = mr.IdRec where co.Nomina = @nomina" & _
                                    " and co.Cliente = mr.cliente and co.empresa = mr.empresa " & _
                                    "and co.empresa = @empresa and co.cliente = @cliente"
            Dim da As New SqlDataAdapter(strstring, Conn)
            da.SelectCommand.Parameters.AddWithValue("@nomina", ComboBoxNomina.Text)
            da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Dim ds As DataTable
            ds = New DataTable

            ' A failed Fill only shows the error. The grid is still bound to the empty table, so
            ' it shows no rows instead of keeping stale ones.
            Try
                da.Fill(ds)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            DGVRecursos.DataSource = ds
            DGVRecursos.Refresh()
            Cierra_Coneccion()
            Panel1.Enabled = True
            ' Grid actions stay disabled while the blank first entry of the payroll combo is
            ' selected.
            If ComboBoxNomina.Text = "" Then
                Panel1.Enabled = False
            End If
        Catch ex As SqlException
            MsgBox(ex.Message.ToString)
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Starts a new row. Panel1 is disabled so the grid cannot change the fields until
    ''' ButtonSalirNro or btnGrabar enables it again.
    ''' </summary>
    Private Sub btnNuevoDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoDetalle.Click
        flag = "nuevo"
        inicia_campos()
        PanelEditarNro.Visible = True
        Panel1.Enabled = False
    End Sub

    Private Sub frmRecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Column index 1 is the 'Editar' link column produced by the query in cargar_Recursos. Clicks
    ''' on any other column do nothing.
    ''' </summary>
    Private Sub DGVRecursos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellContentClick
        If e.ColumnIndex = 1 Then
            flag = "edita"
            'ESTO ES CLAVE PARA RECUPERAR LA LINEA EN QUE ESTAS ACLICK
            PanelEditarNro.Visible = True
            Dim currentRow As Integer = e.RowIndex
            Dim mrow As DataGridViewRow
            mrow = DGVRecursos.Rows(currentRow)
            txtid.Text = DGVRecursos.Rows(currentRow).Cells("id").Value
            txtidrec.Text = DGVRecursos.Rows(currentRow).Cells("idRec").Value
            tblRecurso.Text = mrow.Cells("DescripcionRecurso").Value
            ' A NULL TipoMinimo or PeriodoFac falls back to element 2 of aTipoMinimo or
            ' aPeriodoFac. Each NULL numeric becomes 0. Every number is shown with ToString("N2"),
            ' giving two decimals and group separators for the current culture; for example,
            ' 1234.5 becomes "1,234.50" under en-US.
            ComboTipoMinimo.Text = IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("TipoMinimo").Value), aTipoMinimo(2), _
                                       DGVRecursos.Rows(currentRow).Cells("TipoMinimo").Value)
            TxtDiasParaMin.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("DiasParaMin").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("DiasParaMin").Value)).ToString("N2")
            ComboPeriodoFac.Text = IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("PeriodoFac").Value), aPeriodoFac(2), _
                                       DGVRecursos.Rows(currentRow).Cells("PeriodoFac").Value)
            TxtPUSinOperador.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("PUSinOperador1").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("PUSinOperador1").Value)).ToString("N2")
            txtHExtra.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("HoraExtra").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("HoraExtra").Value)).ToString("N2")
            txtdiasmes.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Diasmes").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Diasmes").Value)).ToString("N2")
            TxtCantMinimo.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("CantMinimo").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("CantMinimo").Value)).ToString("N2")
            TxtCantMin2T.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("CantMin2T").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("CantMin2T").Value)).ToString("N2")
            TxtCantMin3T.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("CantMin3T").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("CantMin3T").Value)).ToString("N2")
            txtsinop1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("PUSinOperador").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("PUSinOperador").Value)).ToString("N2")
            txtdesde1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Desde1").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Desde1").Value)).ToString("N2")
            txthasta1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Hasta1").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Hasta1").Value)).ToString("N2")
            txtPu1.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Pu1").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Pu1").Value)).ToString("N2")
            txtdesde2.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Desde2").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Desde2").Value)).ToString("N2")
            txthasta2.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Hasta2").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Hasta2").Value)).ToString("N2")
            txtpu2.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Pu2").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Pu2").Value)).ToString("N2")
            txtdesde3.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Desde3").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Desde3").Value)).ToString("N2")
            txthasta3.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Hasta3").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Hasta3").Value)).ToString("N2")
            txtpu3.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Pu3").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Pu3").Value)).ToString("N2")
            txtdesde4.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Desde4").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Desde4").Value)).ToString("N2")
            txthasta4.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Hasta4").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Hasta4").Value)).ToString("N2")
            txtpu4.Text = CDbl(IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Pu4").Value), 0, _
                                       DGVRecursos.Rows(currentRow).Cells("Pu4").Value)).ToString("N2")
            txtObs.Text = IIf(IsDBNull(DGVRecursos.Rows(currentRow).Cells("Observaciones").Value), "", _
                              DGVRecursos.Rows(currentRow).Cells("Observaciones").Value)

            ' Panel1 stays disabled while the edit panel is open, matching the new-row path.
            Panel1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxNomina from the stored procedure. The result set must contain a "nombre"
    ''' column. That column is copied into a new "valor" column, so the displayed text and
    ''' SelectedValue are the same string. A blank row is inserted at index 0 so the combo can show
    ''' no payroll group, which keeps Panel1 disabled.
    ''' </summary>
    Private Sub Llena_Nóminas()
        Abre_Coneccion(False)
        Dim da1 As SqlDataAdapter
        Dim ds1 As DataSet = New DataSet
        Dim SQLstring1 As String
        'DE ESTA FORMA LLENO UN COMBO EN DONDE EL VALOR DEL ITEM ESCOGIDO LO PUEDO VER EN EL CAMPO VALUE
        SQLstring1 = "exec TORVEREX_MGlosas_buscar @cliente,@empresa," & 52
        Abre_Coneccion(False)
        da1 = New SqlDataAdapter(SQLstring1, Conn)
        da1.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da1.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da1.Fill(ds1, "nombre")
        ds1.Tables("nombre").Columns.Add("valor", GetType(System.String))
        For Each row1 As DataRow In ds1.Tables("nombre").Rows
            row1("valor") = row1("nombre")
        Next
        Dim dr1 As DataRow = ds1.Tables("nombre").NewRow()
        dr1("nombre") = ""
        dr1("valor") = ""
        ' Add DataRow at position 0
        ds1.Tables("nombre").Rows.InsertAt(dr1, 0)
        ComboBoxNomina.DisplayMember = "nombre" 'muestro texto
        ComboBoxNomina.ValueMember = "valor" 'retorno valor elegido
        ComboBoxNomina.DataSource = ds1.Tables("nombre")
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaLabor.Click
        Dim frmA As New FormBGlosas
        ' VELTEVIK_varstr1 is cleared first so that a closed dialog does not pass on a value left by an
        ' earlier one. The 52 here must match the value used in Llena_Nóminas.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 52
        VELTEVIK_AccionActual = "Seleccionar"
        frmA.ShowDialog()
        ' Llena_Nóminas rebinds the combo right before this assignment, which may include a payroll
        ' group added in the dialog.
        Llena_Nóminas()
        ' When the returned name matches a different entry, the selection changes, and
        ' SelectedValueChanged then reloads the grid for that payroll group.
        ComboBoxNomina.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Every selected-value change reloads the grid, including changes raised while Llena_Nóminas
    ''' rebinds the combo.
    ''' </summary>
    Private Sub ComboBoxNomina_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNomina.SelectedValueChanged
        cargar_Recursos()
    End Sub

    ''' <summary>
    ''' Closes the edit panel without clearing it. The fields and flag keep their values until the
    ''' next new or edit action overwrites them.
    ''' </summary>
    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
        Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' The checks run in order: payroll group, billing period, then resource, and the first failure
    ''' stops the save. A txtidrec of "0" means that neither btnRecurso nor an edited row has set a
    ''' resource.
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
            Dim cm As New SqlCommand("TORVEREX_maqRecursos_Grabar", Conn) 'llamare al procedimiento guardar
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandTimeout = 15000
            'parametros
            Dim p0 As New SqlParameter("@id", SqlDbType.VarChar, 10)
            ' @id is 0 for a row started with the new button and the grid's Id for an edited row.
            ' Empty text also becomes 0.
            p0.Value = IIf(txtid.Text.Length = 0, 0, Val(txtid.Text))
            cm.Parameters.Add(p0)

            Dim p1 As New SqlParameter("@nomina", SqlDbType.VarChar, 50)
            p1.Value = ComboBoxNomina.Text
            cm.Parameters.Add(p1)

            Dim p2 As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            p2.Value = txtidrec.Text
            cm.Parameters.Add(p2)

            Dim p3 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            p3.Value = VELTEVIK_Cliente
            cm.Parameters.Add(p3)

            Dim p4 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            p4.Value = VELTEVIK_Empresa
            cm.Parameters.Add(p4)

            Dim p5 As New SqlParameter("@TipoMinimo", SqlDbType.VarChar, 20)
            p5.Value = ComboTipoMinimo.Text
            cm.Parameters.Add(p5)

            Dim p6 As New SqlParameter("@DiasParaMin", SqlDbType.Float)
            ' The numeric text boxes are passed as strings into Float parameters, so their text is
            ' converted when the command executes. A value that cannot be converted raises an
            ' error, which the Catch below shows.
            p6.Value = TxtDiasParaMin.Text
            cm.Parameters.Add(p6)

            Dim p7 As New SqlParameter("@PeriodoFac", SqlDbType.VarChar, 20)
            p7.Value = ComboPeriodoFac.Text
            cm.Parameters.Add(p7)

            Dim p8 As New SqlParameter("@PUSinOperador1", SqlDbType.Float)
            p8.Value = TxtPUSinOperador.Text
            cm.Parameters.Add(p8)

            Dim p9 As New SqlParameter("@HoraExtra", SqlDbType.Float)
            p9.Value = txtHExtra.Text
            cm.Parameters.Add(p9)

            Dim p10 As New SqlParameter("@CantMinimo", SqlDbType.Float)
            p10.Value = TxtCantMinimo.Text
            cm.Parameters.Add(p10)

            Dim p11 As New SqlParameter("@CantMin2T", SqlDbType.Float)
            p11.Value = TxtCantMin2T.Text
            cm.Parameters.Add(p11)

            Dim p12 As New SqlParameter("@CantMin3T", SqlDbType.Float)
            p12.Value = TxtCantMin3T.Text
            cm.Parameters.Add(p12)

            Dim p13 As New SqlParameter("@PUSinOperador", SqlDbType.Float)
            p13.Value = txtsinop1.Text
            cm.Parameters.Add(p13)

            Dim p14 As New SqlParameter("@Desde1", SqlDbType.Float)
            p14.Value = txtdesde1.Text
            cm.Parameters.Add(p14)

            Dim p15 As New SqlParameter("@Hasta1", SqlDbType.Float)
            p15.Value = txthasta1.Text
            cm.Parameters.Add(p15)

            Dim p16 As New SqlParameter("@Pu1", SqlDbType.Float)
            p16.Value = txtPu1.Text
            cm.Parameters.Add(p16)

            Dim p17 As New SqlParameter("@Desde2", SqlDbType.Float)
            p17.Value = txtdesde2.Text
            cm.Parameters.Add(p17)

            Dim p18 As New SqlParameter("@Hasta2", SqlDbType.Float)
            p18.Value = txthasta2.Text
            cm.Parameters.Add(p18)

            Dim p19 As New SqlParameter("@Pu2", SqlDbType.Float)
            p19.Value = txtpu2.Text
            cm.Parameters.Add(p19)

            Dim p20 As New SqlParameter("@Desde3", SqlDbType.Float)
            p20.Value = txtdesde3.Text
            cm.Parameters.Add(p20)

            Dim p21 As New SqlParameter("@Hasta3", SqlDbType.Float)
            p21.Value = txthasta3.Text
            cm.Parameters.Add(p21)

            Dim p22 As New SqlParameter("@Pu3", SqlDbType.Float)
            p22.Value = txtpu3.Text
            cm.Parameters.Add(p22)

            Dim p23 As New SqlParameter("@Desde4", SqlDbType.Float)
            p23.Value = txtdesde4.Text
            cm.Parameters.Add(p23)

            Dim p24 As New SqlParameter("@Hasta4", SqlDbType.Float)
            p24.Value = txthasta4.Text
            cm.Parameters.Add(p24)

            Dim p25 As New SqlParameter("@Pu4", SqlDbType.Float)
            p25.Value = txtpu4.Text
            cm.Parameters.Add(p25)

            Dim p26 As New SqlParameter("@Diasmes", SqlDbType.Float)
            p26.Value = txtdiasmes.Text
            cm.Parameters.Add(p26)

            Dim p27 As New SqlParameter("@obs", SqlDbType.VarChar, 200)
            p27.Value = txtObs.Text
            cm.Parameters.Add(p27)

            ' Declared as output as the procedure's signature requires. Its value is not read
            ' after execution.
            Dim p28 As New SqlParameter("@idact", SqlDbType.BigInt)
            p28.Direction = ParameterDirection.Output
            cm.Parameters.Add(p28)

            cm.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' These steps run whether or not the save succeeded. The panel closes and the grid is
        ' reloaded from the database, so a failed save leaves the previous rows visible.
        PanelEditarNro.Visible = False
        cargar_Recursos()
        Panel1.Enabled = True
    End Sub

    Private Sub btnRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecurso.Click
        Dim frmA As New FormBRecursos
        Dim ívar As Integer
        ' FormBRecursos takes its inputs from these shared variables and writes the chosen
        ' resource back into VELTEVIK_varstr1, VELTEVIK_varstr2 and VELTEVIK_varstr3.
        VELTEVIK_AccionActual = "Seleccionar"
        ' The first element of aComboTipoUsoRec is passed to the dialog as its filter key.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        frmA.ShowDialog()
        ' An empty or non-integer VELTEVIK_varstr1 means the dialog returned no resource. In that case
        ' the current selection is left as it was.
        If Integer.TryParse(VELTEVIK_varstr1, ívar) = False Then
            frmA.Close()

        Else
            tblRecurso.Text = VELTEVIK_varstr1 & " - " & VELTEVIK_varstr2 & " - " & VELTEVIK_varstr3
            txtidrec.Text = VELTEVIK_varstr1
            ' In new mode this keeps @id at 0 for the save. In edit mode the row's Id is kept, so
            ' choosing another resource sends the existing Id with the new IdRec.
            If flag = "nuevo" Then
                txtid.Text = 0
            End If
            frmA.Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row under the grid's current cell, with no confirmation. The guards below cover
    ''' an empty grid, where CurrentCell is Nothing, and a row whose Id is 0.
    ''' </summary>
    Private Sub btnEliminaDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaDetalle.Click
        Dim id0 As Integer = 0
        Dim currentRow As Integer = 0
        If DGVRecursos.CurrentCell Is Nothing Then
            MsgBox("Seleccione registro a eliminar")
            Exit Sub
        End If
        currentRow = DGVRecursos.CurrentCell.RowIndex
        ' Cells(0) is the co.Id column, because Id is the first column selected in
        ' cargar_Recursos.
        id0 = DGVRecursos.Rows(currentRow).Cells(0).Value
        If id0 = 0 Then
            MsgBox("Seleccione registro a eliminar")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim cm As New SqlCommand("TORVEREX_MaqEliminaRecurso", Conn) 'llamare al procedimiento guardar
            cm.CommandType = CommandType.StoredProcedure
            'parametros
            Dim p0 As New SqlParameter("@id", SqlDbType.BigInt)
            p0.Value = id0
            cm.Parameters.Add(p0)
            cm.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
        ' The grid is reloaded after every delete attempt, so a failed delete leaves the row
        ' listed.
        cargar_Recursos()
    End Sub

End Class
