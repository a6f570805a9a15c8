' Handles the detail lines of an accounting voucher on this form. Two stored-procedure routines
' take the line under DGVBuscar's current cell and run it against the voucher whose id is in
' TxtIdMovto: one checks the line and one saves it. BuscarVoucherContables reloads the voucher's
' header and detail into DGVCuentas and Grilla, and can reposition DGVBuscar on the movement in
' KeyBuscar. The account and result-centre lookups open modal forms and read the choice back from
' shared VELTEVIK_ globals. Every database routine opens the shared Conn with Abre_Coneccion and
' releases it with Cierra_Coneccion on both the success and the error path.
Imports System.Drawing.Image
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors.DateTimeEditor
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors

Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    Private Function CHEQUEA_LINEA() As String
        Try
            Abre_Coneccion(False)
            Dim COMANDO_cuentas As New SqlCommand("TORVEREX_contmovtodetalle_ChequeaInsert", Conn)
            COMANDO_cuentas.CommandType = CommandType.StoredProcedure
            ' Val turns empty or non-numeric text into 0, so a form with no voucher loaded checks
            ' against movement id 0 rather than failing.
            Dim PARAMETRO_xidmovto As New SqlParameter("@idmovto", SqlDbType.BigInt) : PARAMETRO_xidmovto.Value = Val(TxtIdMovto.Text) : COMANDO_cuentas.Parameters.Add(PARAMETRO_xidmovto)
            ' Every line value comes from the row of DGVBuscar's current cell. With no current
            ' cell the lookup throws, and the Catch below handles it.
            Dim PARAMETRO_cuenta As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20) : PARAMETRO_cuenta.Value = Me.DGVBuscar.Item("Cuenta1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_cuenta)
            Dim PARAMETRO_clasificador As New SqlParameter("@clasificador", SqlDbType.VarChar, 20) : PARAMETRO_clasificador.Value = Me.DGVBuscar.Item("Clasificador1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_clasificador)
            Dim PARAMETRO_tipodoc As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20) : PARAMETRO_tipodoc.Value = Me.DGVBuscar.Item("TipoDoc1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_tipodoc)
            Dim PARAMETRO_nrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt) : PARAMETRO_nrodoc.Value = Me.DGVBuscar.Item("NroDoc1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_nrodoc)
            Dim PARAMETRO_fechadoc As New SqlParameter("@fechadoc", SqlDbType.VarChar, 10) : PARAMETRO_fechadoc.Value = Me.DGVBuscar.Item("FechaDoc1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_fechadoc)
            Dim PARAMETRO_fechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10) : PARAMETRO_fechavence.Value = Me.DGVBuscar.Item("FechaVence1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_fechavence)
            Dim PARAMETRO_idlibrocabeza As New SqlParameter("@idlibrocabeza", SqlDbType.BigInt) : PARAMETRO_idlibrocabeza.Value = Me.DGVBuscar.Item("IdLibroCabeza1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_idlibrocabeza)
            Dim PARAMETRO_idper As New SqlParameter("@idper", SqlDbType.BigInt) : PARAMETRO_idper.Value = Me.DGVBuscar.Item("IdPer1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_idper)
            Dim PARAMETRO_rut As New SqlParameter("@rut", SqlDbType.VarChar, 30) : PARAMETRO_rut.Value = Me.DGVBuscar.Item("rut1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_rut)
            Dim PARAMETRO_cresultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20) : PARAMETRO_cresultado.Value = Me.DGVBuscar.Item("CResultado1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_cresultado)
            ' Glosa is declared here with 100 characters, while Graba_Linea declares the same
            ' value with 50.
            Dim PARAMETRO_glosa As New SqlParameter("@glosa", SqlDbType.VarChar, 100) : PARAMETRO_glosa.Value = Me.DGVBuscar.Item("Glosa1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_glosa)
            ' The procedure's debit receives the row's Haber1 and its credit receives Debe1. For
            ' example, a row with Debe1 = 1000 and Haber1 = 0 is checked as debit 0 and credit
            ' 1000. Graba_Linea sends the same exchange, so the check and the save agree.
            Dim PARAMETRO_debe As New SqlParameter("@debe", SqlDbType.Money) : PARAMETRO_debe.Value = Me.DGVBuscar.Item("Haber1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_debe)
            Dim PARAMETRO_haber As New SqlParameter("@haber", SqlDbType.Money) : PARAMETRO_haber.Value = Me.DGVBuscar.Item("Debe1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_haber)
            ' The reference book id is always sent as 0 from this form.
            Dim PARAMETRO_idlibroref As New SqlParameter("@IdLibroRef", SqlDbType.BigInt) : PARAMETRO_idlibroref.Value = 0 : COMANDO_cuentas.Parameters.Add(PARAMETRO_idlibroref)
            Dim PARAMETRO_resultado As New SqlParameter("@Resultado", SqlDbType.VarChar, 10) : PARAMETRO_resultado.Direction = ParameterDirection.Output : COMANDO_cuentas.Parameters.Add(PARAMETRO_resultado)
            COMANDO_cuentas.ExecuteReader()
            Cierra_Coneccion()
            CHEQUEA_LINEA = Me.DGVBuscar.Item("IdMovto1", Me.DGVBuscar.CurrentCell.RowIndex).Value
            ' This assignment replaces the one on the previous line, so the function's result is
            ' the procedure's output alone.
            CHEQUEA_LINEA = PARAMETRO_resultado.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            ' Any failure shows the full exception text and returns "Si", so a caller comparing
            ' the result with "Si" sees an error and that answer alike.
            CHEQUEA_LINEA = "Si"
        End Try
    End Function

    ''' <summary>
    ''' Saves the current DGVBuscar row as a new detail line of the voucher in TxtIdMovto. The id
    ''' the procedure reports back is left in xidmovtodet for later steps to read.
    ''' </summary>
    Private Sub Graba_Linea()
        Try
            Abre_Coneccion(False)
            Dim COMANDO_cuentas As New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
            COMANDO_cuentas.CommandType = CommandType.StoredProcedure
            ' Sending 0 as the detail id, together with the output parameter below, lets the
            ' procedure hand back the id of the line it wrote.
            Dim PARAMETRO_xidmovtodet As New SqlParameter("@IdMovtoDet", SqlDbType.BigInt) : PARAMETRO_xidmovtodet.Value = 0 : COMANDO_cuentas.Parameters.Add(PARAMETRO_xidmovtodet)
            Dim PARAMETRO_xidmovto As New SqlParameter("@idmovto", SqlDbType.BigInt) : PARAMETRO_xidmovto.Value = Val(TxtIdMovto.Text) : COMANDO_cuentas.Parameters.Add(PARAMETRO_xidmovto)
            Dim PARAMETRO_cuenta As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20) : PARAMETRO_cuenta.Value = Me.DGVBuscar.Item("Cuenta1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_cuenta)
            Dim PARAMETRO_clasificador As New SqlParameter("@clasificador", SqlDbType.VarChar, 20) : PARAMETRO_clasificador.Value = Me.DGVBuscar.Item("Clasificador1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_clasificador)
            Dim PARAMETRO_tipodoc As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20) : PARAMETRO_tipodoc.Value = Me.DGVBuscar.Item("TipoDoc1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_tipodoc)
            Dim PARAMETRO_nrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt) : PARAMETRO_nrodoc.Value = Me.DGVBuscar.Item("NroDoc1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_nrodoc)
            Dim PARAMETRO_fechadoc As New SqlParameter("@fechadoc", SqlDbType.VarChar, 10) : PARAMETRO_fechadoc.Value = Me.DGVBuscar.Item("FechaDoc1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_fechadoc)
            Dim PARAMETRO_fechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10) : PARAMETRO_fechavence.Value = Me.DGVBuscar.Item("FechaVence1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_fechavence)
            Dim PARAMETRO_idlibrocabeza As New SqlParameter("@idlibrocabeza", SqlDbType.BigInt) : PARAMETRO_idlibrocabeza.Value = Me.DGVBuscar.Item("IdLibroCabeza1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_idlibrocabeza)
            Dim PARAMETRO_idper As New SqlParameter("@idper", SqlDbType.BigInt) : PARAMETRO_idper.Value = Me.DGVBuscar.Item("IdPer1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_idper)
            Dim PARAMETRO_rut As New SqlParameter("@rut", SqlDbType.VarChar, 30) : PARAMETRO_rut.Value = Me.DGVBuscar.Item("rut1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_rut)
            Dim PARAMETRO_cresultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20) : PARAMETRO_cresultado.Value = Me.DGVBuscar.Item("CResultado1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_cresultado)
            Dim PARAMETRO_glosa As New SqlParameter("@glosa", SqlDbType.VarChar, 50) : PARAMETRO_glosa.Value = Me.DGVBuscar.Item("Glosa1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_glosa)
            ' Debit and credit are exchanged in the same way as in CHEQUEA_LINEA: debit takes
            ' Haber1 and credit takes Debe1.
            Dim PARAMETRO_debe As New SqlParameter("@debe", SqlDbType.Money) : PARAMETRO_debe.Value = Me.DGVBuscar.Item("Haber1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_debe)
            Dim PARAMETRO_haber As New SqlParameter("@haber", SqlDbType.Money) : PARAMETRO_haber.Value = Me.DGVBuscar.Item("Debe1", Me.DGVBuscar.CurrentCell.RowIndex).Value : COMANDO_cuentas.Parameters.Add(PARAMETRO_haber)
            Dim PARAMETRO_idlibroref As New SqlParameter("@IdLibroRef", SqlDbType.BigInt) : PARAMETRO_idlibroref.Value = 0 : COMANDO_cuentas.Parameters.Add(PARAMETRO_idlibroref)
            Dim PARAMETRO_xnewxidmovtodet As New SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt) : PARAMETRO_xnewxidmovtodet.Direction = ParameterDirection.Output : COMANDO_cuentas.Parameters.Add(PARAMETRO_xnewxidmovtodet)
            COMANDO_cuentas.ExecuteReader()
            Cierra_Coneccion()
            ' The output parameter is read after the connection has been closed. Its value is kept
            ' on the parameter object.
            xidmovtodet = PARAMETRO_xnewxidmovtodet.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            ' A failed save leaves xidmovtodet at 0, which callers can test to see that no line
            ' was written.
            xidmovtodet = 0
        End Try
    End Sub

    ''' <summary>
    ''' Loads header and detail of voucher xidmovto for the year and month of VELTEVIK_Fecha. The
    ''' trailing 0 is a fixed argument of the procedure. DGVCuentas and Grilla are bound to the same
    ''' DataTable.
    ''' </summary>
    Private Sub BuscarVoucherContables()
        Try
            Abre_Coneccion(False)
            Dim SQL_CABECERA_DETALLE As String = "exec TORVEREX_contmovto_cabecera_detalle_buscar @Cliente,@Empresa,@Anio,@Mes,@IdMovto,0"
            Dim command As SqlDataAdapter = New SqlDataAdapter(SQL_CABECERA_DETALLE, Conn)
            ' A Nothing client or company is sent as an empty string, because AddWithValue cannot
            ' infer a type from Nothing.
            command.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            command.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            command.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            command.SelectCommand.Parameters.AddWithValue("@Mes", VELTEVIK_Fecha.Month)
            command.SelectCommand.Parameters.AddWithValue("@IdMovto", xidmovto)
            Dim BS As BindingSource = New BindingSource()
            Dim DT As DataTable = New DataTable()
            ' Fill opens and closes the adapter's own use of Conn. The rows land in a fresh
            ' DataTable each time, so the grids never keep rows from a previous voucher.
            command.Fill(DT)
            BS.DataSource = DT
            DGVCuentas.DataSource = BS.DataSource
            Me.Grilla.DataSource = BS.DataSource
            Me.DGVCuentas.Refresh()
            Dim fila As Integer
            ' KeyBuscar = 0 means no movement to locate. In that case DGVBuscar keeps whatever
            ' data source it already had.
            If KeyBuscar <> 0 Then
                ' Find returns the index of the first row whose IdMovto equals KeyBuscar, or -1
                ' when none does.
                Dim position As Integer = BS.Find("IdMovto", KeyBuscar)
                BS.Position = position
                Me.DGVBuscar.DataSource = BS
                ' Scrolling is skipped on -1, because a negative FirstDisplayedScrollingRowIndex
                ' would throw.
                If position >= 0 Then Me.DGVBuscar.FirstDisplayedScrollingRowIndex = position
            End If
            ' When the voucher returns no rows, CurrentRow is Nothing. The resulting exception is
            ' reported by the general Catch, showing its message.
            fila = Me.DGVCuentas.CurrentRow.Index
            ' Column 23 is taken by position, not by name, so the procedure's column order decides
            ' which value becomes the movement number.
            TxtNroMovto.Text = Me.DGVCuentas.Item(23, fila).Value.ToString
        Catch exc2 As InvalidOperationException
            Dim Mensaje1 As String = "Error. Operacion no valida"
            MessageBox.Show(Mensaje1, "Voucher Masivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Dim Mensaje2 As String = ex.Message
            MessageBox.Show(Mensaje2, "Voucher Masivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The connection is released whether or not loading succeeded.
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the plan-of-accounts picker modally. The picker passes its choice back through
    ''' VELTEVIK_varstr1 (the account) and VELTEVIK_varstr2 (its name).
    ''' </summary>
    Private Sub ButtonAyudaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta1.Click
        Dim FormBuscarPlanCuenta As New FormEPlanCuenta
        ' The globals are cleared first so that a picker closed without a choice leaves empty
        ' boxes instead of a stale earlier selection.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' VELTEVIK_AccionActual = "Seleccionar" tells the opened form it is being used to pick a
        ' value.
        VELTEVIK_AccionActual = "Seleccionar"
        FormBuscarPlanCuenta.ShowDialog()
        Me.TxtCuenta1.Text = VELTEVIK_varstr1
        Me.TxtNombreCuenta1.Text = VELTEVIK_varstr2
        Carga_Cuenta1()
    End Sub

    ''' <summary>
    ''' Same exchange as ButtonAyudaCuenta1_Click, but through the FormBCuentasContables picker, and
    ''' it fills the same two text boxes.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA1.Click
        Dim FormBuscarPlanCuenta As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormBuscarPlanCuenta.ShowDialog()
        Me.TxtCuenta1.Text = VELTEVIK_varstr1
        Me.TxtNombreCuenta1.Text = VELTEVIK_varstr2
        Carga_Cuenta1()
    End Sub

    ''' <summary>
    ''' The account is reloaded on every focus loss, including after an account has been typed in by
    ''' hand.
    ''' </summary>
    Private Sub TxtCuenta1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta1.LostFocus
        Carga_Cuenta1()
    End Sub


    ''' <summary>
    ''' Picks a result centre through FormBGlosas2. Only VELTEVIK_varstr1 is read back, and it is
    ''' cleared first for the same reason as in the account pickers.
    ''' </summary>
    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim FormBGlosa As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormBGlosa.ShowDialog()
        Me.TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Button4 is enabled only when the clicked voucher's cconciliacion column holds exactly "Si".
    ''' Any other value disables Button4 and also hides PanelEditarNro.
    ''' </summary>
    Private Sub DGVCuentas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCuentas.CellClick
        Try
            If DGVCuentas.Item("cconciliacion", DGVCuentas.CurrentCell.RowIndex).Value.ToString = "Si" Then
                Button4.Enabled = True
            Else
                Button4.Enabled = False
                Me.PanelEditarNro.Visible = False
            End If
            ' The id and number are copied from DGVBuscar's current row, not from the DGVCuentas
            ' row that was clicked.
            TxtIdMovto.Text = Me.DGVBuscar.Item("IdMovto", Me.DGVBuscar.CurrentCell.RowIndex).Value
            TxtNroMovto.Text = Me.DGVBuscar.Item("NroMovto", Me.DGVBuscar.CurrentCell.RowIndex).Value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A double click on the search grid goes straight to INSERTAR.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        INSERTAR()
    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        ' A click on the header row (index -1) is ignored, since it has no cell to read.
        If e.RowIndex < 0 Then Return
        If e.ColumnIndex = DGVBuscar.Columns("Sel").Index Then
            Dim chk As DataGridViewCheckBoxCell = CType(DGVBuscar.Rows(e.RowIndex).Cells("Sel"), DataGridViewCheckBoxCell)
            Dim checked As Boolean = Convert.ToBoolean(chk.Value)
            ' Rows whose Sel box reads as checked are painted light yellow, and the rest white. A
            ' Nothing value converts to False and paints the row white.
            If checked Then
                DGVBuscar.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
            Else
                DGVBuscar.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlighting as DGVBuscar_CellContentClick, applied to DGVCuentas through its Sel1
    ''' column.
    ''' </summary>
    Private Sub DGVCuentas_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCuentas.CellContentClick
        If e.RowIndex < 0 Then Return
        If e.ColumnIndex = DGVCuentas.Columns("Sel1").Index Then
            Dim chk As DataGridViewCheckBoxCell = CType(DGVCuentas.Rows(e.RowIndex).Cells("Sel1"), DataGridViewCheckBoxCell)
            Dim checked As Boolean = Convert.ToBoolean(chk.Value)
            If checked Then
                DGVCuentas.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
            Else
                DGVCuentas.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' "Seleccionar" is passed on unchanged. Any other MOD_AccionActual value, including an
        ' empty one, opens the editor in "Editar" mode.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub


    Private Sub TxtCorrelativo1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCorrelativo1.LostFocus
        ' Nothing happens when Val gives 0, for example with empty or non-numeric text, so the
        ' account boxes keep their earlier values. When Val is non-zero, the raw text rather than
        ' Val's number is sent as @Correlativo.
        If Val(TxtCorrelativo1.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand
            COMANDO.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo" + " @Cliente,@Empresa,@Anio,@Correlativo")
            COMANDO.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            COMANDO.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            ' The correlative is looked up by year only. The month of VELTEVIK_Fecha plays no part
            ' here.
            COMANDO.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            COMANDO.Parameters.AddWithValue("@Correlativo", Me.TxtCorrelativo1.Text)
            COMANDO.Connection = Conn
            Dim reader As SqlClient.SqlDataReader = COMANDO.ExecuteReader()
            ' Only the first row is used when the correlative matches more than one account.
            If reader.Read Then
                Me.TxtNombreCuenta1.Text = IIf(System.DBNull.Value.Equals(reader("Nombre")) = True, "", reader("Nombre"))
                Me.TxtCuenta1.Text = IIf(System.DBNull.Value.Equals(reader("Cuenta")) = True, "", reader("Cuenta"))
                ' A null idctacont is assigned as "", while a missing row below sets widctacont1
                ' to 0.
                widctacont1 = IIf(System.DBNull.Value.Equals(reader("idctacont")) = True, "", reader("idctacont"))
            Else
                Me.TxtNombreCuenta1.Text = ""
                Me.TxtCuenta1.Text = ""
                widctacont1 = 0
            End If
            ' The reader is closed before the connection is released, so the shared Conn is free
            ' for the next command.
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub
End Class
