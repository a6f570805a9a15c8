' Shows, for one month and year, the per-person values of a grid's payroll variables, lets the
' user edit them, and fills them in bulk from Excel, the trato module, salary tables, licence
' records and server-side calculations. Buscar is the hub: it loads the grid from a stored
' procedure, and most actions write to the database and then call it again so the grid shows what
' was stored. Columns 0 to 9 hold fixed person data and columns from 10 on hold the variables, a
' split that editing, summing, export and import all rely on. The period, grid id, client and
' company come from VELTEVIK_ globals, and the shared s_ properties carry trato-import options to
' and from the import dialog. Option Compare Text makes string comparisons here, such as against
' "Si" or "Finiquitado", case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.Odbc
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Public Class FormEVariablesValor
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the RemGrillas row whose variables are shown, copied from VELTEVIK_LlaveActual on
    ''' load; it filters Buscar, names the grid combo and tags every Graba_Notas entry.
    ''' </summary>
    Public XIdComboGrilla As Long
    Public flagsave As Boolean = True
    Public KeyBuscar As String
    ''' <summary>
    ''' Backing field for s_sobreesc; being Shared, it holds one value for the whole application
    ''' rather than one per form, which is how the import dialog and this form exchange it.
    ''' </summary>
    Private Shared ssobreesc As String
    Public Shared Property s_sobreesc() As String
        Get
            Return ssobreesc
        End Get
        Set(ByVal value As String)
            ssobreesc = value
        End Set
    End Property
    ''' <summary>
    ''' Row and column of the last clicked cell, set in DGVBuscar_CellClick; a header click gives -1
    ''' for the row.
    ''' </summary>
    Public xFila As Integer
    Public xColum As Integer
    Public xAliasLicencia As String
    Private Shared sConFiniq As String
    ''' <summary>
    ''' Trato-import option: "Si" makes the import include people whose Estado is Finiquitado, while
    ''' any other value skips them.
    ''' </summary>
    Public Shared Property s_ConFiniq() As String
        Get
            Return sConFiniq
        End Get
        Set(ByVal value As String)
            sConFiniq = value
        End Set
    End Property
    Private Shared sDesdeFec As String
    ''' <summary>
    ''' Start and end of the trato period as text; they are sent trimmed as VarChar(25) parameters
    ''' and shown in the confirmation message.
    ''' </summary>
    Public Shared Property s_DesdeFec() As String
        Get
            Return sDesdeFec
        End Get
        Set(ByVal value As String)
            sDesdeFec = value
        End Set
    End Property
    Private Shared sHastaFec As String
    Public Shared Property s_HastaFec() As String
        Get
            Return sHastaFec
        End Get
        Set(ByVal value As String)
            sHastaFec = value
        End Set
    End Property
    Private Shared sTratoCosto As String
    ''' <summary>
    ''' Name and code of the target variable picked in the trato import dialog; an empty code after
    ''' the dialog closes means nothing was chosen.
    ''' </summary>
    Public Shared Property s_TratoCosto() As String
        Get
            Return sTratoCosto
        End Get
        Set(ByVal value As String)
            sTratoCosto = value
        End Set
    End Property
    Private Shared sTratoCostoCod As String
    Public Shared Property s_TratoCostoCod() As String
        Get
            Return sTratoCostoCod
        End Get
        Set(ByVal value As String)
            sTratoCostoCod = value
        End Set
    End Property
    Private Shared igCount As String
    ''' <summary>
    ''' Last row index of the trato loop, for example 4 when the grid has 5 rows; the Integer value
    ''' is stored in a String field and converted back on read.
    ''' </summary>
    Public Shared Property i_gCount() As Integer
        Get
            Return igCount
        End Get
        Set(ByVal value As Integer)
            igCount = value
        End Set
    End Property
    ''' <summary>
    ''' Saves the backup before anything is cleared, because CREA_RESPALDO_REM reads TxtAno,
    ''' ComboMes and TxtObra for the period to copy.
    ''' </summary>
    Private Sub FormEVariablesValor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CREA_RESPALDO_REM()
        ' Clears the shared trato options so the next opening of this form or of the import dialog
        ' does not inherit values from this session.
        s_TratoCosto = "" : s_DesdeFec = "" : s_HastaFec = "" : s_ConFiniq = ""
        s_sobreesc = ""
        ClearMemory()
    End Sub
    ''' <summary>
    ''' The period and grid id come from the VELTEVIK_ globals set before the form opens. Inicia_campos
    ''' must run before Buscar, because it sets TxtObra, which Buscar filters on.
    ''' </summary>
    Private Sub FormEVariablesValor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ComboMes.Text = VELTEVIK_LlaveActual3
        TxtAno.Text = VELTEVIK_LlaveActual2
        XIdComboGrilla = VELTEVIK_LlaveActual
        ' Defaults for the trato import: include finiquitados and overwrite. "Si" fits the
        ' two-character @sobreesc parameter in Busca_Valores_Trato_Costo.
        s_DesdeFec = "" : s_HastaFec = "" : s_ConFiniq = "Si"
        s_sobreesc = "Si"
        ComboBoxOrden.Items.Clear()
        ComboBoxOrden.Items.Add("apellido1")
        ComboBoxOrden.Items.Add("NFicha")
        ' Index 0 makes apellido1 the initial sort order that Buscar sends as @Orden.
        ComboBoxOrden.SelectedIndex = 0

        ToolTip1.SetToolTip(ButtonImportarTratos, "Llena desde el módulo de Tratos, para un período definido, a una variable de cálculo definida, el valor de los tratos de cada persona.")
        ToolTip1.SetToolTip(ButtonCargarSueldoB, "Llena sueldo base pactado mes, según la definisión de cargos ubicada en menú Tablas/Remuneraciones/Cargos.")
        ToolTip1.SetToolTip(BtnDiasNoContra, "Llena días no contratados desde datos de Ficha /Aleta Contrato/Campo Fecha Inicio 1er Contrato, o en caso de está finiquitado determina desde Fecha de Finiquito,")
        ToolTip1.SetToolTip(BtnBaseLicen, "Llena Variable: Base Imponible mes Anterior c/licencia(BaseLicenc) para las personas con Días de Licencia >0 a partir del valor de Base Imponible para pago de AFC (H360) del mes inmediatamente anterior,en caso de existir.")
        Inicia_campos()
        Llena_CombosConID()
        Buscar()
        Llena_Nóminas()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' Logs the filter values before searching, so the audit trail shows which grid, payroll
        ' list, period, cost centre and surnames were asked for.
        Graba_Notas("Variables", XIdComboGrilla, "Buscar", "Grilla: " & ComboBoxNombreGrilla.Text & " Nomina: " & ComboBoxNomina.Text & " Año:" & TxtAno.Text & " Mes:" & ComboMes.Text _
        & "Centro Resultado:" & TxtObra.Text & " Apellido Paterno:" & TxtApellido1.Text & " Apellido Materno:" & TxtApellido2.Text)
        Buscar()
        ' Reloads the payroll list combo as well, so it reflects the current data after each
        ' search.
        Llena_Nóminas()
    End Sub
    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        If DGVBuscar.RowCount <> 0 Then Graba_Notas("Variables", XIdComboGrilla, "Exportar a Excel", "Obra: " & VELTEVIK_Obra & " Centro Resultado: " & VELTEVIK_CResultado)
        Call ExportarExcel()
    End Sub
    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        Me.Cursor = Cursors.WaitCursor
        If DGVBuscar.RowCount <> 0 Then Graba_Notas("Variables", XIdComboGrilla, "Importar desde Excel", "Obra: " & VELTEVIK_Obra & " Centro Resultado: " & VELTEVIK_CResultado)
        Call ImportarExcel()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the grid from TORVEREX_RemVariablesValor_Buscar, formats it, and tries to keep the
    ''' user on the same row across reloads, since most actions call this after writing.
    ''' </summary>
    Private Sub Buscar()

        Dim ifilaactual As Integer = 0
        ' Remembers the selected row so it can be shown again after the data source is replaced,
        ' which drops the selection.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then ifilaactual = DGVBuscar.CurrentCell.RowIndex
        End If
        Abre_Coneccion(False)
        Dim sSql As String = "TORVEREX_RemVariablesValor_Buscar @Cliente,@Empresa,@Apellido1,@Apellido2,@Obra,@Mes,@Ano,@IdGrilla,@Nomina,@Orden"

        Dim ddSQL As New SqlDataAdapter(sSql, Conn) : Dim dtsSQL As New DataTable
        ddSQL.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        ddSQL.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ddSQL.SelectCommand.Parameters.AddWithValue("@Apellido1", IIf(TxtApellido1.Text <> "", TxtApellido1.Text, ""))
        ddSQL.SelectCommand.Parameters.AddWithValue("@Apellido2", IIf(TxtApellido2.Text <> "", TxtApellido2.Text, ""))
        ddSQL.SelectCommand.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, ""))
        ' Val turns an empty or non-numeric month or year into 0, so the procedure gets 0 rather
        ' than a conversion error; the IIf around it returns the same value in both branches.
        ddSQL.SelectCommand.Parameters.AddWithValue("@Mes", IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), 0))
        ddSQL.SelectCommand.Parameters.AddWithValue("@Ano", IIf(Val(TxtAno.Text) <> 0, Val(TxtAno.Text), 0))
        ddSQL.SelectCommand.Parameters.AddWithValue("@IdGrilla", IIf(Val(XIdComboGrilla) <> 0, Val(XIdComboGrilla), 0))
        ddSQL.SelectCommand.Parameters.AddWithValue("@Nomina", IIf(ComboBoxNomina.Text <> "", ComboBoxNomina.Text, ""))
        ddSQL.SelectCommand.Parameters.AddWithValue("@Orden", IIf(ComboBoxOrden.Text <> "", ComboBoxOrden.Text, ""))
        ' Allows the search up to 500 seconds, well above the 30-second default, for large
        ' companies.
        ddSQL.SelectCommand.CommandTimeout = 500
        Try
            Me.Cursor = Cursors.WaitCursor
            ' If Fill fails, the error is shown and dtsSQL stays empty, so the grid binds to zero
            ' rows and all the formatting below is skipped.
            ddSQL.Fill(dtsSQL)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dtsSQL
        DGVBuscar.Refresh()
        If DGVBuscar.RowCount > 0 Then
            ' Assumes the result has at least ten fixed columns; freezing 0 to 9 keeps the person
            ' data on screen while the variable columns scroll horizontally.
            DGVBuscar.Columns(0).Frozen = True : DGVBuscar.Columns(1).Frozen = True
            DGVBuscar.Columns(2).Frozen = True : DGVBuscar.Columns(3).Frozen = True
            DGVBuscar.Columns(4).Frozen = True : DGVBuscar.Columns(5).Frozen = True
            DGVBuscar.Columns(6).Frozen = True : DGVBuscar.Columns(7).Frozen = True
            DGVBuscar.Columns(8).Frozen = True : DGVBuscar.Columns(9).Frozen = True


            DGVBuscar.Columns(0).Visible = False : DGVBuscar.Columns(0).Width = 45
            DGVBuscar.Columns(1).Width = 50 : DGVBuscar.Columns(2).Width = 65
            DGVBuscar.Columns(3).Width = 90 : DGVBuscar.Columns(4).Width = 90
            DGVBuscar.Columns(5).Width = 90 : DGVBuscar.Columns(6).Width = 70
            DGVBuscar.Columns(7).Width = 70 : DGVBuscar.Columns(8).Width = 60
            DGVBuscar.Columns(9).Width = 60
            Dim xColumn As Integer
            ' One width query per variable column, each opening and closing its own connection, so
            ' a grid with 30 variables makes 30 round trips.
            For xColumn = 10 To DGVBuscar.ColumnCount - 1
                DGVBuscar.Columns(xColumn).Width = Calcula_Ancho(xColumn)
            Next

            For xColumn = 10 To DGVBuscar.ColumnCount - 1
                DGVBuscar.Columns(xColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            ' The fixed columns are read-only so only variable columns from index 10 can be edited
            ' and saved through DGVBuscar_CellValueChanged.
            DGVBuscar.Columns(0).ReadOnly = True : DGVBuscar.Columns(1).ReadOnly = True
            DGVBuscar.Columns(2).ReadOnly = True : DGVBuscar.Columns(3).ReadOnly = True
            DGVBuscar.Columns(4).ReadOnly = True : DGVBuscar.Columns(5).ReadOnly = True
            DGVBuscar.Columns(6).ReadOnly = True : DGVBuscar.Columns(7).ReadOnly = True
            DGVBuscar.Columns(8).ReadOnly = True : DGVBuscar.Columns(9).ReadOnly = True
            ' Hides the last two result columns; they stay readable by code, and ExportarExcel and
            ' ImportarExcel skip them by counting from the end.
            DGVBuscar.Columns(DGVBuscar.ColumnCount - 1).Visible = False
            DGVBuscar.Columns(DGVBuscar.ColumnCount - 2).Visible = False
            DGVBuscar.Refresh()

            ' Reads IndLicencia only from the first row, so that row alone decides whether the
            ' licence button is enabled for the whole grid.
            BtnCalLicencia.Enabled = DGVBuscar.Item("IndLicencia", 0).Value = "Si"

            ' Row 0 is not restored because it is already the first row shown, and the upper bound
            ' guards against a reload that returned fewer rows.
            If ifilaactual > 0 AndAlso ifilaactual < DGVBuscar.RowCount Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = ifilaactual
                DGVBuscar.Rows(ifilaactual).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the display width for variable column n from the largo value of the remvaraibles row
    ''' whose NAlias matches the column name for this period; no matching row, or a largo of 0,
    ''' gives the default of 60.
    ''' </summary>
    Private Function Calcula_Ancho(ByVal n As Integer) As Integer
        Abre_Coneccion(False)
        Dim svalor As Integer
        Dim scmd As New SqlCommand
        scmd.CommandText = String.Format("select largo from remvaraibles where cliente=@cliente and empresa=@empresa and ano=@ano and mes=@mes and NAlias=@nalias")
        scmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        scmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
        scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
        scmd.Parameters.AddWithValue("@nalias", DGVBuscar.Columns(n).Name)
        scmd.Connection = Conn
        Dim siValor As SqlClient.SqlDataReader
        siValor = scmd.ExecuteReader
        If siValor.Read Then
            If IIf(DBNull.Value.Equals(siValor("largo")) = True, "", siValor("largo")) <> 0 Then
                svalor = IIf(DBNull.Value.Equals(siValor("largo")) = True, "", siValor("largo"))
            Else
                svalor = 60
            End If
        Else
            svalor = 60
        End If
        siValor.Close()
        Cierra_Coneccion()
        Return svalor
    End Function

    ''' <summary>
    ''' Writes the visible grid to a new Excel workbook and leaves Excel open for the user. Sheet
    ''' column k takes grid column k, so hidden column 0 and the last two hidden columns are left
    ''' out.
    ''' </summary>
    Private Sub ExportarExcel()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim oApp As Excel._Application
            Dim oBook As Excel._Workbook
            Dim oSheet As Excel._Worksheet
            oApp = New Excel.ApplicationClass
            oBook = oApp.Workbooks.Add
            oSheet = Nothing
            oSheet = oBook.Sheets("Hoja1")
            oSheet = oBook.ActiveSheet
            ' Column A receives grid column 1; formatting it as text stops Excel from turning
            ' codes with leading zeros into numbers.
            oSheet.Range("A:A").NumberFormat = "@"
            Dim xColumn As Int32
            Dim intRow As Int32
            ' Headers go in row 1: with 14 grid columns, xColumn runs 2 to 12 and writes grid
            ' headers 1 to 11 into sheet columns 1 to 11, matching the data loop below.
            For xColumn = 2 To DGVBuscar.Columns.Count - 2
                oSheet.Cells(1, xColumn - 1) = DGVBuscar.Columns(xColumn - 1).HeaderText
            Next xColumn
            For intRow = 0 To DGVBuscar.Rows.Count - 1
                For xColumn = 1 To DGVBuscar.Columns.Count - 3
                    ' Data starts on sheet row 2 below the headers; ToString on a DBNull cell
                    ' writes an empty string.
                    oSheet.Cells(intRow + 2, xColumn) = DGVBuscar.Item(xColumn, intRow).Value.ToString
                Next xColumn
            Next
            MsgBox("Proceso Terminado.")
            oApp.Visible = True
            oApp = Nothing : oBook = Nothing : oSheet = Nothing
            FileClose(1)
            GC.Collect()
        Catch ex As Exception
            MsgBox("Error durante la exportacion :" & ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reads a workbook laid out as ExportarExcel produces it and sends each variable cell to
    ''' TORVEREX_RemVariablesValor_Importar, then reloads the grid. Row 1 must hold the variable
    ''' aliases as headers and column A the person's ficha.
    ''' </summary>
    Private Sub ImportarExcel()
        ' Compares the period status with aEstadoPeriodo(1), the value treated as closed here, and
        ' refuses to import into it.
        If Estado_PeriodoR(TxtAno.Text, ComboMes.Text) = aEstadoPeriodo(1) Then MsgBox("Periodo Cerrado. No se puede Importar") : Exit Sub
        If DGVBuscar.RowCount = 0 Then MsgBox("No existen Fichas para Realizar Importación") : Exit Sub
        Dim icolugrilla As Integer = 0
        ' Counts visible columns; with Buscar's layout, where three columns are hidden, this
        ' equals the index of the last exported column, which is the last sheet column read.
        For Each colugrilla As DataGridViewColumn In DGVBuscar.Columns
            If colugrilla.Visible Then icolugrilla += +1
        Next

        If MsgBox("¿Los Valores actuales seran remplazados" & "  Seguro que desea Importar Excel?" & vbCrLf & _
        "El Formato del Archivo Excel debe Ser Igual al Presentado en el Formulario.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim strFileName As String
        If ofdArchivo.ShowDialog = DialogResult.OK Then      'seleccionar archivo
            strFileName = ofdArchivo.FileName
        Else
            Exit Sub
        End If

        If System.IO.File.Exists(strFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim oExcel As Object
                Dim oBook As Object
                Dim oSheet As Excel.Worksheet
                Dim xCodAlias As String
                Dim xNficha As String
                Dim irow As Long
                Dim iColumn As Long
                Dim xValor As Double = 0
                oExcel = CreateObject("Excel.Application")
                oBook = oExcel.workbooks.open(strFileName)
                oSheet = oBook.Worksheets(1)
                irow = 2
                ' Reads rows from 2 until the first row whose column A is empty, so a blank line
                ' in the middle of the sheet ends the import there.
                Do While oExcel.Sheets(1).Range("A" & irow).value <> "" And Not oExcel.Sheets(1).Range("A" & irow).value Is Nothing
                    ' Sheet column 10 onward maps to grid variable columns 10 onward; with 14 grid
                    ' columns, 11 are visible and columns 10 and 11 are read.
                    For iColumn = 10 To icolugrilla
                        Try
                            Dim oxValor As Boolean = (oExcel.Sheets(1).cells(irow, iColumn).value = "")
                            ' A blank cell imports as 0, which replaces any stored value for that
                            ' person and variable.
                            If oxValor Or (oExcel.Sheets(1).cells(irow, iColumn).value Is Nothing) Then
                                xValor = 0
                            Else
                                xValor = (oExcel.Sheets(1).cells(irow, iColumn).value)
                            End If
                            ' The alias comes from the header cell of this column and the ficha
                            ' from column A; they are passed as @alias and @nficha respectively.
                            xNficha = (oExcel.Sheets(1).cells(1, iColumn).value)
                            xCodAlias = (oExcel.Sheets(1).cells(irow, 1).value)
                            If IsNumeric(xValor) Then Remplazavalor_importaxls(xCodAlias, xNficha, Val(XIdComboGrilla), xValor)
                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            MsgBox("Linea " & ex.Message & "NO valida. Será excluida.")
                        End Try
                    Next
                    irow = irow + 1
                Loop

                ' Closing with SaveChanges True writes the opened workbook back to its file.
                oBook.Close(SaveChanges:=True)
                oExcel.Quit()
                oBook = Nothing
                oExcel = Nothing
                MsgBox("Proceso Terminado.")
            Catch ex As Exception
                MsgBox("Error al Importar Revise su formato :" & Chr(13).ToString & ex.Message.ToString)
            Finally
                Me.Cursor = Cursors.Default
                ' Runs whether the import finished or failed, so the grid always shows what
                ' reached the database.
                Buscar()
            End Try
        Else
            MsgBox("Archivo no se encuentra.")
            Exit Sub
        End If

    End Sub

    Private Sub Inicia_campos()

        ' The sueldo base button only becomes visible for one client code; for all others it keeps
        ' its designer visibility.
        If VELTEVIK_Cliente = "TELLAVEX" Then ButtonCargarSueldoB.Visible = True
        s_TratoCosto = ""
        ComboMes.Items.Clear()
        ComboMes.Items.Add("1") : ComboMes.Items.Add("2")
        ComboMes.Items.Add("3") : ComboMes.Items.Add("4")
        ComboMes.Items.Add("5") : ComboMes.Items.Add("6")
        ComboMes.Items.Add("7") : ComboMes.Items.Add("8")
        ComboMes.Items.Add("9") : ComboMes.Items.Add("10")
        ComboMes.Items.Add("11") : ComboMes.Items.Add("12")
        TxtApellido1.Text = ""
        TxtApellido2.Text = ""
        TxtObra.Text = VELTEVIK_CResultado
        ' Single full-row selection is what lets the other handlers treat CurrentCell.RowIndex as
        ' the one chosen person.
        DGVBuscar.MultiSelect = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        KeyBuscar = ""
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        xFila = e.RowIndex
        xColum = e.ColumnIndex
        ' Stores the name of the row's licence variable column, which is taken from the
        ' NomAliasLicencia cell.
        If Not IsNothing(DGVBuscar.CurrentCell) Then xAliasLicencia = DGVBuscar.Item("NomAliasLicencia", DGVBuscar.CurrentCell.RowIndex).Value
        ' Only variable columns are totalled; a click on a fixed column leaves the previous total
        ' shown.
        If e.ColumnIndex >= 10 Then
            If Not IsNothing(DGVBuscar.CurrentCell) Then SUMA_COLUMNA_GRILLA(e.ColumnIndex)
        End If

    End Sub
    ''' <summary>
    ''' Saves each edited variable cell right away. In a closed period the edit is refused and
    ''' Buscar reloads the grid, dropping the typed value.
    ''' </summary>
    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        If Estado_PeriodoR(TxtAno.Text, ComboMes.Text) = aEstadoPeriodo(1) Then MsgBox("Periodo Cerrado. No se puede Grabar") : Buscar() : Exit Sub
        If e.ColumnIndex >= 10 Then
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                ' Saving only when the current cell is selected stops writes while no cell is
                ' active.
                If DGVBuscar.CurrentCell.Selected Then
                    Try
                        Abre_Coneccion(False)
                        Dim scmd As New SqlCommand
                        scmd.CommandText = String.Format("TORVEREX_remVariablesValor_Grabar @alias,@idficha,@mes,@ano,@valor")
                        ' The alias is the edited column's DataPropertyName, the person is the
                        ' current row's IdFicha, and Str gives an invariant-culture number with a
                        ' leading space for non-negative values, for example " 1500.5".
                        scmd.Parameters.AddWithValue("@alias", DGVBuscar.Columns(e.ColumnIndex).DataPropertyName)
                        scmd.Parameters.AddWithValue("@idficha", DGVBuscar.Item("IdFicha", DGVBuscar.CurrentCell.RowIndex).Value & "")
                        scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
                        scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
                        scmd.Parameters.AddWithValue("@valor", Str(DGVBuscar.Item(e.ColumnIndex, DGVBuscar.CurrentCell.RowIndex).Value))
                        scmd.Connection = Conn : scmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString, "Ingreso de Datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        Cierra_Coneccion()
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the grid name combo with the one RemGrillas row for XIdComboGrilla; Fill opens and
    ''' closes Conn itself when it is closed.
    ''' </summary>
    Private Sub Llena_CombosConID()
        Dim sSql As String
        Dim dSet As New DataSet
        sSql = "Select Nombre from RemGrillas where id=" & XIdComboGrilla
        Dim ddSQL As New SqlDataAdapter(sSql, Conn)
        ddSQL.Fill(dSet, "Nombre")
        ComboBoxNombreGrilla.DataSource = dSet.Tables("Nombre")
        ComboBoxNombreGrilla.DisplayMember = "Nombre"
        ComboBoxNombreGrilla.ValueMember = "Nombre"
    End Sub

    'ComboNomina
    Private Sub Llena_Nóminas()
        Abre_Coneccion(False)
        Dim dSet As New DataSet : Dim sSql As String
        sSql = "exec TORVEREX_MGlosas_buscar @Cliente,@Empresa," & 43
        Dim ddSQl As New SqlDataAdapter(sSql, Conn)
        ddSQl.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        ddSQl.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ddSQl.Fill(dSet, "nombre")
        ' Adds a valor column copied from nombre so the combo's value and display text are the
        ' same.
        dSet.Tables("nombre").Columns.Add("valor", GetType(String))
        For Each rRow As DataRow In dSet.Tables("nombre").Rows
            rRow("valor") = rRow("nombre")
        Next
        Dim row As DataRow
        row = dSet.Tables("nombre").NewRow()
        row("nombre") = "" : row("valor") = ""
        dSet.Tables("nombre").Rows.InsertAt(row, 0)
        ComboBoxNomina.DisplayMember = "nombre"
        ComboBoxNomina.ValueMember = "valor"
        ComboBoxNomina.DataSource = dSet.Tables("nombre")
    End Sub

    ''' <summary>
    ''' Each change of the payroll list text, whether typed, picked or caused by rebinding, runs a
    ''' full search.
    ''' </summary>
    Private Sub ComboBoxNomina_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNomina.TextChanged
        Buscar()
    End Sub
    ''' <summary>
    ''' Imports trato totals into one variable for each listed person. The dialog reports its
    ''' choices through the shared s_ properties, which are cleared before it opens so that an empty
    ''' code afterwards means it was cancelled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportarTratos.Click
        If Estado_PeriodoR(TxtAno.Text, ComboMes.Text) = aEstadoPeriodo(1) Then MsgBox("Periodo Cerrado. No se puede Importar") : Exit Sub
        Dim formimpTrato As New FormERemTratoImportar
        s_TratoCostoCod = "" : s_TratoCosto = "" : s_DesdeFec = "" : s_HastaFec = "" : s_ConFiniq = ""
        s_sobreesc = ""


        FormERemTratoImportar.ShowDialog()

        If s_TratoCostoCod <> "" Then
            If MsgBox("¿ Seguro que desea Importar Tratos ?" _
                & vbCrLf & " Variable : " & sTratoCostoCod _
                & vbCrLf & " Nombre : " & sTratoCosto _
                & vbCrLf _
                & " Periodo : " + IIf(VELTEVIK_Cliente = "OBVALIA", Month(VELTEVIK_Fecha).ToString() + "-" + Year(VELTEVIK_Fecha).ToString, sDesdeFec + " - " & sHastaFec), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' Declining clears the choices so a later import cannot reuse them without going
                ' through the dialog again.
                s_TratoCostoCod = "" : s_TratoCosto = "" : s_DesdeFec = "" : s_HastaFec = "" : s_ConFiniq = ""
                s_sobreesc = ""
                Exit Sub
            End If
            Dim r As Integer
            Dim sRut As String
            Dim iFicha As Integer
            Dim sSobreEscAux As String
            Dim sSueldoOriginal As String
            Try
                ' Column 10 is opened for writing during the import and locked again in Finally.
                DGVBuscar.Columns(10).ReadOnly = False
                i_gCount = Val(DGVBuscar.Rows.Count.ToString) - 1
                For r = 0 To i_gCount
                    DGVBuscar.Rows(r).Selected = True
                    ' Cell 2 is read as the person's rut; like the IdFicha column, it is passed to
                    ' the totals procedure for each row.
                    sRut = DGVBuscar.Rows(r).Cells(2).Value.ToString.Trim
                    iFicha = DGVBuscar.Item("IdFicha", r).Value
                    sSueldoOriginal = "0" : sSobreEscAux = "0"
                    ' With s_ConFiniq "Si" every row is processed; otherwise rows whose Estado is
                    ' Finiquitado are skipped.
                    If s_ConFiniq = "Si" Or DGVBuscar.Item("Estado", r).Value <> "Finiquitado" Then
                        Busca_Valores_Trato_Costo(sSueldoOriginal, VELTEVIK_Obra, s_DesdeFec.Trim, s_HastaFec.Trim, TxtObra.Text.Trim, sRut, iFicha, s_sobreesc)
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString, "Ingreso de Datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' The Finally block runs even if a row fails, so the column is locked again, the
                ' grid reloaded and the import logged in every case.
                DGVBuscar.Columns(10).ReadOnly = True
                Buscar()
                Graba_Notas("Variables", XIdComboGrilla, "Importar Tratos", "Centro Resultado: " & VELTEVIK_Obra & " Año:" & TxtAno.Text & " Mes:" & ComboMes.Text)
            End Try


        End If
    End Sub
    ''' <summary>
    ''' Runs TORVEREX_TratoTotales_buscar for one person, which does the trato lookup and write on
    ''' the server side. Errors are shown and the row is skipped, and the loop in the caller carries
    ''' on.
    ''' </summary>
    Private Sub Busca_Valores_Trato_Costo(ByRef sResult As String, ByRef sObras As String, ByRef sDesde As String, ByRef sHasta As String, _
                                               ByRef sCResultado As String, ByRef sRut As String, ByRef sficha As String, ByRef ssobreesc As String)
        Dim cmd As New SqlCommand("TORVEREX_TratoTotales_buscar", Conn)
        Try
            Abre_Coneccion(False)
            cmd.Connection = Conn
            cmd.CommandType = Data.CommandType.StoredProcedure
            ' The declared sizes cap the strings sent: a value longer than the size, such as a
            ' cost centre over 20 characters, is cut to that length by SqlParameter.
            Dim parCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parCliente.Value = VELTEVIK_Cliente : cmd.Parameters.Add(parCliente)
            Dim parEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parEmpresa.Value = VELTEVIK_Empresa : cmd.Parameters.Add(parEmpresa)
            Dim parObra As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            parObra.Value = sObras.Trim : cmd.Parameters.Add(parObra)
            Dim parDesde As New SqlParameter("@Desde", SqlDbType.VarChar, 25)
            parDesde.Value = sDesde.Trim : cmd.Parameters.Add(parDesde)
            Dim parHasta As New SqlParameter("@Hasta", SqlDbType.VarChar, 25)
            parHasta.Value = sHasta.Trim : cmd.Parameters.Add(parHasta)
            Dim parCResultado As New SqlParameter("@CResultado", SqlDbType.VarChar, 20)
            parCResultado.Value = sCResultado.Trim : cmd.Parameters.Add(parCResultado)
            Dim parRut As New SqlParameter("@Rut", SqlDbType.VarChar, 30)
            parRut.Value = sRut.Trim : cmd.Parameters.Add(parRut)
            Dim paridficha As New SqlParameter("@idFicha", SqlDbType.BigInt)
            paridficha.Value = Val(sficha) : cmd.Parameters.Add(paridficha)
            Dim parmes As New SqlParameter("@mes", SqlDbType.BigInt)
            parmes.Value = Val(ComboMes.Text) : cmd.Parameters.Add(parmes)
            Dim parano As New SqlParameter("@ano", SqlDbType.BigInt)
            parano.Value = Val(TxtAno.Text.Trim) : cmd.Parameters.Add(parano)
            Dim parcodvar As New SqlParameter("@codvar", SqlDbType.VarChar, 10)
            ' The variable code comes from the shared field set by the import dialog, not from a
            ' parameter.
            parcodvar.Value = sTratoCostoCod.Trim : cmd.Parameters.Add(parcodvar)
            Dim parSobreEsc As New SqlParameter("@sobreesc", SqlDbType.VarChar, 2)
            parSobreEsc.Value = ssobreesc : cmd.Parameters.Add(parSobreEsc)
            'Parametro de Retorno
            Dim parResult As New SqlParameter("@Result", SqlDbType.Int) : parResult.Direction = ParameterDirection.Output : cmd.Parameters.Add(parResult)
            cmd.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Ingreso de Datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Parameters.Clear() : cmd.Dispose() : Cierra_Coneccion()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one imported value through TORVEREX_RemVariablesValor_Importar for the form's client,
    ''' company, cost centre and period. Any error is thrown again as a new Exception with the same
    ''' message, which ends the import in ImportarExcel.
    ''' </summary>
    Private Sub Remplazavalor_importaxls(ByVal nficha As String, ByVal nalias As String, ByVal idgrilla As Double, ByVal valor As Double)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_RemVariablesValor_Importar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 500
            Dim parCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            parCliente.Value = VELTEVIK_Cliente : cmd.Parameters.Add(parCliente)
            Dim parEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
            parEmpresa.Value = VELTEVIK_Empresa : cmd.Parameters.Add(parEmpresa)
            Dim parCResultado As New SqlParameter("@CResultado", SqlDbType.VarChar, 20)
            parCResultado.Value = VELTEVIK_CResultado : cmd.Parameters.Add(parCResultado)
            Dim parNficha As New SqlParameter("@nficha", SqlDbType.VarChar, 15)
            parNficha.Value = nficha : cmd.Parameters.Add(parNficha)
            Dim parmes As New SqlParameter("@mes", SqlDbType.BigInt)
            parmes.Value = Val(ComboMes.Text) : cmd.Parameters.Add(parmes)
            Dim parano As New SqlParameter("@ano", SqlDbType.BigInt)
            parano.Value = Val(TxtAno.Text.Trim) : cmd.Parameters.Add(parano)
            Dim paralias As New SqlParameter("@alias", SqlDbType.VarChar, 30)
            paralias.Value = nalias : cmd.Parameters.Add(paralias)
            Dim paridgrilla As New SqlParameter("@idgrilla", SqlDbType.BigInt)
            paridgrilla.Value = Val(idgrilla) : cmd.Parameters.Add(paridgrilla)
            Dim parvalor As New SqlParameter("@valor", SqlDbType.Money)
            parvalor.Value = valor : cmd.Parameters.Add(parvalor)
            cmd.ExecuteReader() : cmd.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Totals one grid column into TxtTotalColumna. Blank, null and non-numeric cells are skipped,
    ''' so values 1500, blank and 250.5 give 1750.5, shown with two decimals in the current culture.
    ''' </summary>
    Private Sub SUMA_COLUMNA_GRILLA(ByVal columna As Integer)
        Dim r As Integer
        Dim filas As Integer
        Dim dValor As Double
        filas = Val((DGVBuscar.Rows.Count.ToString)) - 1
        dValor = 0
        For r = 0 To filas
            If DGVBuscar.Rows(r).Cells(columna).Value.ToString.Trim <> "" And IsNumeric(DGVBuscar.Rows(r).Cells(columna).Value.ToString) Then
                dValor = dValor + Convert.ToDouble(DGVBuscar.Rows(r).Cells(columna).Value)
            End If
        Next
        TxtTotalColumna.Text = dValor.ToString("N2")
        ' The label shows the column's DataPropertyName, which is the variable alias.
        LabelSuma.Text = DGVBuscar.Columns(columna).DataPropertyName
    End Sub

    ''' <summary>
    ''' Writes each person's agreed base salary into the variable whose alias is stored as
    ''' AliasSBase in the options. One connection is held open for the whole loop because
    ''' BUSCA_SUELDO uses Conn without opening it.
    ''' </summary>
    Private Sub ButtonCargarSueldoB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCargarSueldoB.Click
        Dim i, r As Integer
        Dim alias1 As String = Lee_Opciones("AliasSBase")
        Dim SueldoB As Double
        If alias1 = "" Then MsgBox("Debe definir Alias de Sueldo Base en OPCIONES.") : Exit Sub
        If MessageBox.Show("Desea reemplazar los valores", Me.Text, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Abre_Coneccion(False)
        i = Val((DGVBuscar.Rows.Count.ToString)) - 1
        Dim Idficha As Long
        For r = 0 To i
            Idficha = DGVBuscar.Item("IdFicha", r).Value
            SueldoB = BUSCA_SUELDO(Idficha)
            ' A salary of 0 means no salary was found, and the stored value is then left
            ' unchanged.
            If SueldoB <> 0 Then
                Try
                    Dim scmd As New SqlCommand
                    scmd.CommandText = String.Format("TORVEREX_remVariablesValor_Grabar @alias,@idficha,@mes,@ano,@valor")
                    scmd.Parameters.AddWithValue("@alias", alias1)
                    scmd.Parameters.AddWithValue("@idficha", CStr(Idficha))
                    scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
                    scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
                    scmd.Parameters.AddWithValue("@valor", SueldoB)
                    scmd.Connection = Conn : scmd.ExecuteNonQuery()
                Catch ex As Exception
                    Throw New Exception(ex.Message.ToString)
                End Try
            End If
        Next
        Cierra_Coneccion()
        ' The note records SueldoB as it stands after the loop, which is the value for the last
        ' row.
        If DGVBuscar.CurrentCell.Selected Then Graba_Notas("Variables", XIdComboGrilla, "Calc.Sueldo Base", "Obra: " & VELTEVIK_Obra & " Mes:" & ComboMes.Text & " Año:" & TxtAno.Text & " Valor: " & SueldoB)
        Buscar()
        MsgBox("Proceso terminado")
    End Sub
    ''' <summary>
    ''' Looks up the salary in MGlosas type 31 by matching the person's cargo1 to the glosa name; no
    ''' match gives 0. Conn must already be open.
    ''' </summary>
    Private Function BUSCA_SUELDO(ByVal vidficha As Long) As Double
        Try
            Dim cmd As SqlCommand
            Dim CtaCte As SqlClient.SqlDataReader
            Dim sSql As String = "select b.VALOR from remficha a inner join mglosas b on a.cliente=b.cliente and a.empresa=b.empresa and b.tipo=31 and a.cargo1=b.nombre where a.IdFicha=" & vidficha

            cmd = New SqlCommand
            cmd.CommandText = String.Format(sSql)
            cmd.Connection = Conn
            CtaCte = cmd.ExecuteReader
            If CtaCte.Read Then
                BUSCA_SUELDO = IIf(DBNull.Value.Equals(CtaCte("VALOR")) = True, "", CtaCte("VALOR"))
            Else
                BUSCA_SUELDO = 0
            End If
            CtaCte.Close()
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    Private Sub cboptcalculo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs server calculation option 1, days not contracted, for every row of the grid.
    ''' </summary>
    Private Sub btncalcularopt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiasNoContra.Click
        If DGVBuscar.RowCount = 0 Then MsgBox("No existen Registros para calcular") : Exit Sub
        If DGVBuscar.RowCount <> 0 Then Graba_Notas("Variables", XIdComboGrilla, "Calc. Dias no Contra.", "Centro Resultado:" & VELTEVIK_Obra)
        calculaopcion(1)
    End Sub

    ''' <summary>
    ''' Runs server calculation option 2, the taxable base of the previous month for licences, for
    ''' every row of the grid.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBaseLicen.Click
        If DGVBuscar.RowCount = 0 Then MsgBox("No existen Registros para calcular") : Exit Sub
        If DGVBuscar.RowCount <> 0 Then Graba_Notas("Variables", XIdComboGrilla, "Calc.Base Imp.Licencia", "Centro Resultado:" & VELTEVIK_Obra)
        calculaopcion(2)
    End Sub
    ''' <summary>
    ''' Calls TORVEREX_remcalculoopcion once per row with the option and IdFicha written as numbers
    ''' into the command text. A failed row is reported and the loop goes on to the next one.
    ''' </summary>
    Private Sub calculaopcion(ByVal opcion As Integer)
        Abre_Coneccion(False)
        Dim i As Integer
        Dim r As Integer
        i = Val((DGVBuscar.Rows.Count.ToString)) - 1
        Dim Idficha As Long
        For r = 0 To i
            Idficha = DGVBuscar.Item("IdFicha", r).Value
            Try
                Dim scmd As New SqlCommand
                scmd.CommandText = String.Format("TORVEREX_remcalculoopcion " & opcion & ",@Cliente,@Empresa," & Idficha & ",@mes,@ano")
                scmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                scmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
                scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
                scmd.Connection = Conn : scmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error al Procesar Ficha" & ex.Message.ToString)
            End Try
        Next
        Cierra_Coneccion()
        ' Reloads once at the end so the grid shows every value the procedure wrote.
        Buscar()
        MsgBox("Proceso terminado")
    End Sub
    ''' <summary>
    ''' Passes the selected person and period to FormERemCalculoBase through the VELTEVIK_LlaveActual
    ''' globals, which must be set before the dialog opens. The grid reloads afterwards to show what
    ''' it saved.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdFicha", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                VELTEVIK_LlaveActual3 = DGVBuscar.Item("Nficha", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                VELTEVIK_LlaveActual4 = DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim
                VELTEVIK_LlaveActual5 = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                VELTEVIK_LlaveActual6 = TxtAno.Text
                VELTEVIK_LlaveActual7 = ComboMes.Text
                Dim fote As New FormERemCalculoBase
                ' Shows the default instance of FormERemCalculoBase as a modal dialog, so the note
                ' and reload below run only after it closes.
                FormERemCalculoBase.ShowDialog()
                Graba_Notas("Variables", XIdComboGrilla, "Calc.Imponible Liquido", "Obra : " & VELTEVIK_Obra & " Usuario:" & _
            DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim)
                Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Loads loan instalments for the whole company and period in one procedure call, regardless of
    ''' which rows are shown or selected.
    ''' </summary>
    Private Sub ButtonCargarPrestamos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCargarPrestamos.Click
        Abre_Coneccion(False)
        Try
            Dim scmd As New SqlCommand
            scmd.CommandText = String.Format("TORVEREX_remPrestamos_CargarCuota @Cliente,@Empresa,@mes,@ano")
            scmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            scmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
            scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
            ' An error here is thrown to the caller before the connection is closed and before the
            ' reload.
            scmd.Connection = Conn : scmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
        Cierra_Coneccion()

        If DGVBuscar.RowCount <> 0 Then Graba_Notas("Variables", XIdComboGrilla, "Calc.Dev.Prestamos", "Centro Resultado:" & VELTEVIK_Obra)
        Buscar()
        MsgBox("Proceso terminado")

    End Sub

    ''' <summary>
    ''' Needs a selected row and fills the VELTEVIK_LlaveActual globals from it, but BuscarLicencias
    ''' then refreshes licence days for every row of the grid.
    ''' </summary>
    Private Sub BtnCalLicencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalLicencia.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdFicha", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                VELTEVIK_LlaveActual3 = DGVBuscar.Item("Nficha", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                VELTEVIK_LlaveActual4 = DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim

                VELTEVIK_LlaveActual5 = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                VELTEVIK_LlaveActual6 = TxtAno.Text
                VELTEVIK_LlaveActual7 = ComboMes.Text

                If DGVBuscar.CurrentCell.Selected Then Graba_Notas("Variables", XIdComboGrilla, "Calc. Licencias", "Obra : " & VELTEVIK_Obra & " Usuario:" & _
            DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim & _
                " " & DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value.ToString.Trim)
                BuscarLicencias()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' For each row, gets the grouped licence days for the person's ficha and period, writes them
    ''' into that row's own licence variable column, and saves values above 0 to the database. The
    ''' loop variable, though named columna, is a row index.
    ''' </summary>
    Private Sub BuscarLicencias()
        Dim scmd As SqlCommand
        Dim sResult As SqlClient.SqlDataReader
        Dim columna As Integer
        Dim sficha As String
        For columna = 0 To DGVBuscar.RowCount - 1
            xAliasLicencia = DGVBuscar.Item("NomAliasLicencia", columna).Value
            sficha = DGVBuscar.Item("Nficha", columna).Value.ToString
            Abre_Coneccion(False)
            scmd = New SqlCommand
            scmd.CommandText = String.Format("exec TORVEREX_RemLicencias_BuscarAgrupado @Cliente,@Empresa,@ficha,@ano,@mes,@CResultado")
            scmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            scmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            scmd.Parameters.AddWithValue("@ficha", sficha)
            scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
            scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
            scmd.Parameters.AddWithValue("@CResultado", VELTEVIK_CResultado & "")
            scmd.Connection = Conn
            sResult = scmd.ExecuteReader
            If sResult.Read Then
                ' A null day count becomes 0. Setting a grid cell here also raises
                ' DGVBuscar_CellValueChanged.
                DGVBuscar.Item(xAliasLicencia, columna).Value = IIf(DBNull.Value.Equals(sResult("NDiasLicencia")) = True, 0, sResult("NDiasLicencia"))
                ' Rows with zero days are shown but not saved, so a value already stored for them
                ' stays in the database.
                If Val(DGVBuscar.Item(xAliasLicencia, columna).Value) > 0 Then Actualiza_ValorVarLicencia(xAliasLicencia, DGVBuscar.Item("IdFicha", columna).Value, DGVBuscar.Item(xAliasLicencia, columna).Value)
            End If
            sResult.Close()
            Cierra_Coneccion()
        Next
    End Sub

    ''' <summary>
    ''' Saves a day count for one person and variable. The Integer Valor goes through Str, so 5 is
    ''' sent as " 5".
    ''' </summary>
    Private Sub Actualiza_ValorVarLicencia(ByVal NAlias As String, ByVal IdFicha As Integer, ByVal Valor As Integer)
        If Estado_PeriodoR(TxtAno.Text, ComboMes.Text) = aEstadoPeriodo(1) Then MsgBox("Periodo Cerrado. No se puede Grabar") : Buscar() : Exit Sub
        Try
            Abre_Coneccion(False)
            Dim scmd As New SqlCommand
            scmd.CommandText = String.Format("TORVEREX_remVariablesValor_Grabar @alias,@idficha,@mes,@ano,@valor")
            scmd.Parameters.AddWithValue("@alias", NAlias & "")
            scmd.Parameters.AddWithValue("@idficha", CStr(IdFicha))
            scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
            scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
            scmd.Parameters.AddWithValue("@valor", Str(Valor))
            scmd.Connection = Conn : scmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Ingreso de Datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Forma As New FormEAuditoria
        ' Hands the audit form the context it reads: edit mode, the "Variables" key and this
        ' grid's id.
        VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = "Variables" : VELTEVIK_LlaveActual2 = XIdComboGrilla
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = "" : Forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_remVariablesValor_R_Grabar for the shown period and cost centre when the form
    ''' closes. Its errors are ignored so they do not stop the form from closing.
    ''' </summary>
    Private Sub CREA_RESPALDO_REM()
        Try
            Abre_Coneccion(False)
            Dim scmd As New SqlCommand
            scmd.CommandText = String.Format("TORVEREX_remVariablesValor_R_Grabar @Cliente,@Empresa,@ano,@mes,@obra")
            scmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            scmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            scmd.Parameters.AddWithValue("@ano", TxtAno.Text)
            scmd.Parameters.AddWithValue("@mes", ComboMes.Text)
            scmd.Parameters.AddWithValue("@obra", TxtObra.Text)
            scmd.Connection = Conn : scmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            Cierra_Coneccion()
        End Try
    End Sub
End Class
