' Lists accounting voucher headers from the stored procedure TORVEREX_contmovtocabeza_buscar. The
' results are filtered by the client, company and year of VELTEVIK_Fecha and by the month, gloss,
' type, number, status and balance filters on screen. Load copies the VELTEVIK_ globals, fills the
' filter lists, searches, applies the user's rights and warns about unbalanced vouchers. The new,
' edit, bulk and reverse actions hand their key and mode to other forms through VELTEVIK_ globals
' set before the form is shown, and KeyBuscar keeps the chosen IdMovto so the search re-run on
' each Activated can put the grid back on it. In Seleccionar mode the form puts the chosen IdMovto
' in MOD_varnum1 and closes. Option Compare Text makes every string "=" and Select Case in the
' file case-insensitive, including the mode, country and column name checks.
Option Compare Text
Imports Microsoft.VisualBasic.FileIO
Imports Infragistics.Win
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormBContMov
    Public MOD_AccionActual As String
    ''' <summary>
    ''' In Seleccionar mode this holds the IdMovto of the chosen row, as text, once the form closes;
    ''' ButtonImportar sets it to 0, stored as "0".
    ''' </summary>
    Public MOD_varnum1 As String
    Public MOD_varnum2 As String
    Public MOD_EstadoPeriodo As String
    ''' <summary>
    ''' IdMovto of the last voucher sent to an editor; 0 means Buscar does not reposition the grid.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    ''' <summary>
    ''' Set by a failed Fill in Buscar and cleared by the next Activated.
    ''' </summary>
    Private errorBuscar As Boolean
    ''' <summary>
    ''' Shared, so one value is seen by every instance of this form; Inicia_campos clears it when a
    ''' form loads.
    ''' </summary>
    Public Shared sIdMovto As String
    ''' <summary>
    ''' Shared backing field of s_IdMovto, cleared both when a form loads and when one closes so no
    ''' key outlives the form.
    ''' </summary>
    Private Shared tIdMovto As String
    Public Shared Property s_IdMovto() As String
        Get
            Return tIdMovto
        End Get
        Set(ByVal value As String)
            tIdMovto = value
        End Set
    End Property
    ''' <summary>
    ''' True when PeriodoLVoucher reports the chosen month and year as closed; it blocks
    ''' ButtonNuevo.
    ''' </summary>
    Public booPeriodoVoucher As Boolean
    ''' <summary>
    ''' Month and year text taken from the filters by ButtonNuevo, with "0" for an empty field.
    ''' </summary>
    Public Mes As String
    Public Anyo As String
    '----------------------------------------------------------------------------------
    '--- Activate
    '----------------------------------------------------------------------------------
    Private Sub FormBContMov_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation except the one that follows a failed search's message, so the
        ' grid reloads when the user comes back from the editor
        ' windows. KeyBuscar then restores the voucher that was being edited.
        If errorBuscar Then
            errorBuscar = False
            Exit Sub
        End If
        Buscar()
    End Sub
    '----------------------------------------------------------------------------------
    '--- Closing
    '----------------------------------------------------------------------------------
    Private Sub FormBContMov_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The field is Shared, so it would otherwise carry a key over to the next form opened.
        tIdMovto = ""
        ClearMemory()
    End Sub
    '----------------------------------------------------------------------------------
    '--- Load
    '----------------------------------------------------------------------------------
    Private Sub FormBContMov_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copies the VELTEVIK_ globals at open time, because Nuevo, Editar and the bulk edit buttons
        ' overwrite VELTEVIK_AccionActual later. MOD_AccionActual keeps the mode this form was opened
        ' in.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_EstadoPeriodo = VELTEVIK_EstadoPeriodo
        MOD_varnum1 = VELTEVIK_varnum1
        MOD_varnum2 = VELTEVIK_varnum2
        ' Order matters: Inicia_campos fills the filters that Buscar reads, Buscar re-enables
        ' ButtonEditar after Inicia_campos disables it, Inicia_Usuario may turn ButtonNuevo back
        ' off, and descuadre needs the rows Buscar loaded.
        KeyBuscar = 0
        Inicia_campos()
        Buscar()
        ButtonNuevo.Enabled = True
        Inicia_Usuario()
        descuadre()
    End Sub
    '----------------------------------------------------------------------------------
    '--- GestorLLamadoFormularios
    '----------------------------------------------------------------------------------
    Public Function OpenSubForm(ByVal form As Form) As Boolean
        For Each frm As Form In Application.OpenForms
            If frm.Name = form.Name Then
                frm.Activate()
                Return False
            End If
        Next
        form.Show()
        Return True
    End Function
    '----------------------------------------------------------------------------------
    '--- PROCEDIMIENTOS DEL PROGRAMA ACTUAL
    '----------------------------------------------------------------------------------
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' IIf evaluates both branches, so ToUpper runs either way; an empty month or year becomes
        ' "0" before the period check.
        Mes = IIf(ComboMes.Text.ToUpper.ToString = "", "0", ComboMes.Text.ToUpper.ToString)
        Anyo = IIf(LblAno.Text.ToUpper.ToString = "", "0", LblAno.Text.ToUpper.ToString)
        ' The message shown below treats a True result from PeriodoLVoucher as a closed period, so
        ' no new voucher editor is opened then.
        If PeriodoLVoucher(Mes, Anyo) Then
            booPeriodoVoucher = True
        Else
            booPeriodoVoucher = False
        End If
        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
        Else
            Call Nuevo()
        End If

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' A double-click follows the mode the form was opened in, so a selection list returns a
        ' row instead of opening the editor.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Compares the text of each row's debe and haber totals, so any difference in the loaded rows
    ''' counts. It runs only at load, over the rows matching the default filters. The message names
    ''' the year of VELTEVIK_Fecha.
    ''' </summary>
    Private Sub descuadre()
        Dim bandera As Boolean = False
        If DGVBuscar.Rows.Count > 0 Then
            For Each row As DataGridViewRow In DGVBuscar.Rows
                ' DBNull turns into "" here, so a row with only one total empty also counts as
                ' unbalanced.
                If row.Cells("totaldebe").Value.ToString <> row.Cells("totalhaber").Value.ToString Then
                    bandera = True
                End If
            Next
            If bandera = True Then
                MsgBox("Existen comprobantes descuadrados en el Periodo " & Year(VELTEVIK_Fecha).ToString & ". Utilize Filtro de busqueda para determinar Vouchers descuadrados")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Key 0 tells the editor it starts a new voucher; KeyBuscar is left as it was, so the grid
    ''' repositions on the previous voucher, if any, when this form is reactivated.
    ''' </summary>
    Private Sub Nuevo()
        Dim Begin As New FormEContMov
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Editable"
        Begin.Show()
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' The editor form is created on every call but shown only for Editar with a selected
        ' current cell.
        Dim Edit As New FormEContMov
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' With full-row, single selection a clicked row makes its current cell selected, so
            ' this check demands an actual row choice.
            If (DGVBuscar.CurrentCell.Selected = True) Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The VELTEVIK_ globals are the handoff to the editor, so they are set before Show.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = "Editable"
                    ' Kept so that the Buscar run by Activated when the user returns can find this
                    ' voucher again.
                    KeyBuscar = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value '  RESCATA EL KEY ANTES DE PASAR AL INDICADOR VELTEVIK_LLAVEACTUAL
                    Edit.Show()
                ElseIf Param = "Seleccionar" Then
                    ' The opener can read this public field after Close; nothing else carries the
                    ' choice back.
                    MOD_varnum1 = CType(DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value, String)
                    Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the search procedure with nine named parameters bound through AddWithValue, then binds
    ''' the grid and, when KeyBuscar is set, moves to that voucher.
    ''' </summary>
    Private Sub Buscar()
        Dim Busqueda As String
        Abre_Coneccion(False)
        Busqueda = "exec TORVEREX_contmovtocabeza_buscar @Cliente,@Empresa,@Ano,@Mes"
        Busqueda &= ",@Glosa"
        Busqueda &= ",@TipoMovto"
        Busqueda &= ",@NroMovto"
        Busqueda &= ",@EstadoCont"
        Busqueda &= ",@Cuadratura"

        Dim dad As New SqlClient.SqlDataAdapter(Busqueda, Conn)
        dad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The year always comes from VELTEVIK_Fecha, not from LblAno.
        dad.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        ' Val gives 0 for the empty month item and 3 for "3", so the procedure receives a number.
        dad.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        dad.SelectCommand.Parameters.AddWithValue("@Glosa", IIf(TxtGlosa.Text <> "", TxtGlosa.Text, ""))
        dad.SelectCommand.Parameters.AddWithValue("@TipoMovto", IIf(ComboTipoMovto.Text <> "", ComboTipoMovto.Text, ""))
        ' An empty voucher number is sent as "0", while the other empty filters are sent as empty
        ' text.
        dad.SelectCommand.Parameters.AddWithValue("@NroMovto", IIf(TxtNroMovto.Text <> "", TxtNroMovto.Text, "0"))
        dad.SelectCommand.Parameters.AddWithValue("@EstadoCont", IIf(ComboEstadoCont.Text <> "", ComboEstadoCont.Text, ""))
        dad.SelectCommand.Parameters.AddWithValue("@Cuadratura", IIf(ComboCuadratura.Text <> "", ComboCuadratura.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            dad.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            ' The flag makes the Activated that follows this message box skip Buscar, which would
            ' otherwise fail and show the same error again; the grid is then bound to an empty
            ' table.
            errorBuscar = True
            MsgBox(ex.ToString)
        End Try
        ' Reached on both success and failure because the Catch absorbs the exception.
        Cierra_Coneccion()
        ' The grid first binds to the table directly; it is rebound to the BindingSource only when
        ' a key must be restored, so that Position can move the current row.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the key is not in the new result, for example after a filter
            ' change; with KeyBuscar 150 found at row 7, row 7 becomes current and is scrolled to
            ' the top.
            Dim index As Integer = bs.Find("IdMovto", KeyBuscar) ' BUSCA EL KEY, SI LO ENCUENTRA DEJA ESE ITEM COMO ACTUAL
            bs.Position = index
            DGVBuscar.DataSource = bs
            ' Scrolling is done only for a found row, since -1 is not a valid row index.
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If
        End If
        ' Enabled after every search, even when no rows came back; Editar still checks for a
        ' selected cell.
        ButtonEditar.Enabled = True
    End Sub
    '-----------------------------------------------------------------------------
    '--- Imprimir
    '-----------------------------------------------------------------------------
    Private Sub Imprimir()
        Dim cryRpt As New ReportDocument
        Dim frm As New FormInformes
        ' Picks the country's report layout; because of Option Compare Text, "PERU" or "mexico"
        ' also match, and any other country gets the generic report.
        Select Case VELTEVIK_Pais
            Case "Peru", "Perú"
                cryRpt.Load(VELTEVIK_RutaInformes + "\Lis_ContMovtos_PE.rpt")
            Case "Mexico"
                cryRpt.Load(VELTEVIK_RutaInformes + "\Lis_ContMovtos_MX.rpt")
            Case Else
                cryRpt.Load(VELTEVIK_RutaInformes + "\Lis_ContMovtos.rpt")
        End Select
        cryRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim objConnInfo As New ConnectionInfo
        Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
        ' Each table gets the current server, database and credentials, and its Location is
        ' pointed at database.dbo.table, so the report reads the database the program is connected
        ' to.
        For Each crTable In cryRpt.Database.Tables
            objConnInfo.ServerName = VELTEVIK_Conn_ftp
            objConnInfo.DatabaseName = VELTEVIK_Conn_bdatos
            objConnInfo.UserID = VELTEVIK_Conn_usuario
            objConnInfo.Password = VELTEVIK_Conn_clave
            Dim objLogonInfo As TableLogOnInfo
            objLogonInfo = crTable.LogOnInfo
            objLogonInfo.ConnectionInfo = objConnInfo
            crTable.ApplyLogOnInfo(objLogonInfo)
            crTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            crTable.Location = VELTEVIK_Conn_bdatos + ".dbo." + crTable.Name
        Next

        cryRpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        cryRpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        ' The report takes its year from LblAno and its numbers through Val, so an empty month or
        ' number becomes 0; LblAno holds the year of VELTEVIK_Fecha set in Inicia_campos.
        cryRpt.SetParameterValue("@Ano", Val(LblAno.Text))
        cryRpt.SetParameterValue("@Mes", Val(ComboMes.Text))
        cryRpt.SetParameterValue("@Glosa", TxtGlosa.Text)
        cryRpt.SetParameterValue("@TipoMovto", ComboTipoMovto.Text)
        cryRpt.SetParameterValue("@NroMovto", Val(TxtNroMovto.Text))
        cryRpt.SetParameterValue("@EstadoCont", ComboEstadoCont.Text)
        cryRpt.SetParameterValue("@Cuadratura", ComboCuadratura.Text)

        frm.CrystalReportViewer1.ReportSource = cryRpt
        ' The viewer is modal; the viewer form and the report are disposed only after it closes.
        frm.ShowDialog()
        frm.Dispose()
        cryRpt.Close()
        cryRpt.Dispose()
    End Sub
    '-----------------------------------------------------------------------------
    '--- CARGA VALORES INICIALES
    '-----------------------------------------------------------------------------
    Private Sub Inicia_campos()
        sIdMovto = ""
        tIdMovto = ""
        ' This month name is overwritten below, after the month list is rebuilt, so the month
        ' number is the text that stays.
        ComboMes.Text = MonthName(Month(VELTEVIK_Fecha), False)
        LblAno.Text = Year(VELTEVIK_Fecha)
        TxtGlosa.Text = ""
        ComboTipoMovto.Text = ""
        TxtNroMovto.Text = ""
        ComboEstadoCont.Text = ""

        ComboEstadoCont.Items.Clear()
        ' Every list starts with an empty item meaning no filter, which Buscar sends as empty text
        ' or 0.
        ComboEstadoCont.Items.Add("")
        ComboEstadoCont.Items.Add(aEstadoCont(0))
        ComboEstadoCont.Items.Add(aEstadoCont(1))
        ComboEstadoCont.SelectedIndex = 0

        ComboTipoMovto.Items.Clear()
        ComboTipoMovto.Items.Add("")
        ComboTipoMovto.Items.Add(aTipoMovto(0))
        ComboTipoMovto.Items.Add(aTipoMovto(1))
        ComboTipoMovto.Items.Add(aTipoMovto(2))
        ComboTipoMovto.Items.Add(aTipoMovto(3))
        ComboTipoMovto.SelectedIndex = 0

        ComboCuadratura.Items.Clear()
        ComboCuadratura.Items.Add("")
        ComboCuadratura.Items.Add("Cuadrado")
        ComboCuadratura.Items.Add("Descuadrado")
        ComboCuadratura.SelectedIndex = 0

        ComboMes.Items.Clear()
        ComboMes.Items.Add("")
        ' Months are listed as numbers so Val in Buscar and Imprimir turns the choice into 1 to
        ' 12.
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ' A VELTEVIK_Fecha in March, for example, sets the filter to "3".
        ComboMes.Text = CStr(Month(VELTEVIK_Fecha))

        ' Stays off until Buscar has loaded rows.
        ButtonEditar.Enabled = False
        ' One full row at a time, so Editar and the bulk buttons always read one IdMovto from the
        ' current row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub Inicia_Usuario()
        ' Without this right the user cannot start a new voucher; the other buttons are not
        ' affected.
        If Valida_Usuario("H1", 2) = False Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the bulk voucher form modally for the current row's IdMovto; when it closes, this
        ' form is reactivated and Buscar restores the row through KeyBuscar.
        Dim Accion As New FormEContPagoM

        Try
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
            KeyBuscar = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value '  RESCATA EL KEY ANTES DE PASAR AL INDICADOR VELTEVIK_LLAVEACTUAL
            Accion.ShowDialog()

        Catch exc As System.Exception
            ' Any failure, such as no current cell or an empty IdMovto, ends here without opening
            ' the form.
            MessageBox.Show("Voucher Masivo", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim iRow As Integer
        Dim rTemp As Integer
        Dim msg As String
        Dim Voucher As String
        Dim TipoMovimiento As String
        Dim IdMovimiento As Integer

        'CONFIRMACION DEL USUARIO.
        If MsgBox("Atención. Esta opción duplicará el voucher actual con los valores invertidos. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            msg = ""
            ' From here every Exit Sub still passes through the Finally below, so the connection
            ' is closed on each early return.
            Abre_Coneccion(False)

            Try
                If IsNothing(DGVBuscar.CurrentRow.Index) Then
                    MessageBox.Show("Error. Debe seleccionar una fila de la grilla", "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch exc As Exception
                MessageBox.Show("Error. Valor seleccionado de la grilla erroneo", "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            iRow = DGVBuscar.CurrentRow.Index
            ' Reads the voucher id and the movement type by column position 0 and 1, so it depends
            ' on the column order the search procedure returns.
            Voucher = DGVBuscar.Item(0, iRow).Value.ToString()
            TipoMovimiento = DGVBuscar.Item(1, iRow).Value.ToString()

            Try
                ' A non-numeric id stops here, before any command is built.
                IdMovimiento = Convert.ToInt32(Voucher)
            Catch exc As Exception
                MessageBox.Show("Error. Numero de movimiento no valido", "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            'Genera el objeto Command asociado a la conexión y al SP a ejecutar.
            Dim myCommand As New SqlCommand("TORVEREX_contmovtocabeza_reversa", Conn)
            myCommand.CommandType = CommandType.StoredProcedure

            Dim Parameter1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Parameter1.Direction = ParameterDirection.Input
            Parameter1.Value = VELTEVIK_Cliente
            myCommand.Parameters.Add(Parameter1)

            Dim Parameter2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            Parameter2.Direction = ParameterDirection.Input
            Parameter2.Value = VELTEVIK_Empresa
            myCommand.Parameters.Add(Parameter2)

            ' Year and month come from VELTEVIK_Fecha, not from the month filter or LblAno.
            Dim Parameter3 As New SqlParameter("@Ano", SqlDbType.BigInt)
            Parameter3.Direction = ParameterDirection.Input
            Parameter3.Value = Convert.ToInt32(VELTEVIK_Fecha.Year.ToString)
            myCommand.Parameters.Add(Parameter3)

            Dim Parameter4 As New SqlParameter("@Mes", SqlDbType.BigInt)
            Parameter4.Direction = ParameterDirection.Input
            Parameter4.Value = Convert.ToInt32(VELTEVIK_Fecha.Month.ToString)
            myCommand.Parameters.Add(Parameter4)

            Dim Parameter5 As New SqlParameter("@TipoMovto", SqlDbType.VarChar, 20)
            Parameter5.Direction = ParameterDirection.Input
            Parameter5.Value = TipoMovimiento.Trim()
            myCommand.Parameters.Add(Parameter5)

            Dim Parameter6 As New SqlParameter("@IdMovto", SqlDbType.BigInt)
            Parameter6.Direction = ParameterDirection.Input
            Parameter6.Value = Convert.ToInt32(Voucher.Trim())
            myCommand.Parameters.Add(Parameter6)

            Dim Parameter10 As New SqlParameter("@Fecha", SqlDbType.VarChar)
            Parameter10.Direction = ParameterDirection.Input
            ' VELTEVIK_Fecha.ToString is culture-dependent; the first 10 characters with "/" turned
            ' into "-" make a dd-MM-yyyy style text only when the short date format is 10
            ' characters long.
            Parameter10.Value = VELTEVIK_Fecha.ToString().Substring(0, 10).Replace("/", "-")
            myCommand.Parameters.Add(Parameter10)

            Dim Parameter7 As New SqlParameter("@Result", SqlDbType.Int)
            Parameter7.Direction = ParameterDirection.Output
            myCommand.Parameters.Add(Parameter7)

            ' The reversal runs inside the procedure; its outcome comes back only through the
            ' @Result output parameter.
            myCommand.ExecuteNonQuery()

            rTemp = Int32.Parse(CStr(myCommand.Parameters("@Result").Value))

            ' Only 0 counts as success; any other result is reported as a failed reversal. The
            ' grid is not refreshed here.
            If rTemp = 0 Then
                MessageBox.Show("La reversa del movimiento ha finalizado exitosamente", "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MessageBox.Show("Error. La reversa del movimiento ha fallado", "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch exi As InvalidOperationException
            msg = "Error. Operacion no valida"
            MessageBox.Show(msg, "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch exc As System.Exception
            msg = exc.Message
            MessageBox.Show(msg, "Reversa Voucher", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim AyudaForm As New FormAAyuda
        ' The help form reads VELTEVIK_LlaveActual as the key of the screen to document.
        VELTEVIK_LlaveActual = "FormBContMov"
        AyudaForm.Show()
    End Sub


    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' Both fields are strings, so the 0 is stored as "0".
        MOD_varnum1 = 0
        MOD_varnum2 = 0
        Dim Ventana As New FormEVoucherImporta
        ' Modal, so this form only reactivates, and searches again, after the importer closes.
        Ventana.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Works like Button1 but opens FormEContPagoM4 and shows the exception's own message on
        ' failure.
        Dim Accion As New FormEContPagoM4
        Try
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
            KeyBuscar = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value '  RESCATA EL KEY ANTES DE PASAR AL INDICADOR VELTEVIK_LLAVEACTUAL
            Accion.ShowDialog()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting
        Dim NombreColumna As String = DGVBuscar.Columns(e.ColumnIndex).Name
        Try
            ' Only the two total columns are formatted, and Option Compare Text lets the column
            ' name match in any case.
            If NombreColumna = "TotalDebe" Or NombreColumna = "TotalHaber" Then ' FORMATEO DINAMICO SEGUN MONEDA DEL PAIS
                ' Or evaluates both sides; if either throws, the empty Catch below leaves the cell
                ' with its default formatting.
                If Not IsDBNull(e.Value) Or e.Value.ToString <> "" Then
                    ' Chile shows whole amounts. Other countries use VELTEVIK_DecimalesMoneda digits,
                    ' for example "2" gives "N2" and 1234.5 shows as 1,234.50, with separators
                    ' depending on culture.
                    e.Value = IIf(VELTEVIK_Pais.ToString = "Chile", CDbl(e.Value).ToString("N0"), CDbl(e.Value).ToString("N" + VELTEVIK_DecimalesMoneda))
                    e.FormattingApplied = True
                End If
            End If
        Catch exc As Exception
        End Try
    End Sub


End Class
