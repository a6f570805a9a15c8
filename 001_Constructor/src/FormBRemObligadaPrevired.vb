Option Compare Text
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions
Public Class FormBRemObligadaPrevired

    Public MOD_AccionActual As String
    Public wid As Long
    ''' <summary>
    ''' Id of the row to reselect after a search, where 0 means no reselection. ButtonEditar_Click
    ''' sets it to the edited row so that Buscar can bring the grid back to that row.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Runs on every activation, including when a modal dialog opened from this form closes, so the
    ''' grid shows what was changed there.
    ''' </summary>
    Private Sub FormRemObligadaPrevired_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    ''' <summary>
    ''' ClearMemory runs whenever the form starts closing, and nothing here cancels the close.
    ''' </summary>
    Private Sub FormRemObligadaPrevired_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormRemObligadaPrevired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared VELTEVIK_ values are copied on load because the edit dialog and the glossary
        ' pickers overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual later.
        MOD_AccionActual = VELTEVIK_AccionActual
        wid = VELTEVIK_LlaveActual
        ' KeyBuscar starts at 0, so the first Buscar only fills the grid and moves no selection.
        KeyBuscar = 0
        ' Inicia_campos must run before Buscar because Buscar reads the year and month combos it
        ' fills. With them empty, the search would send an empty year and month "0".
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click

        Buscar()
    End Sub
    ''' <summary>
    ''' Reloads the grid for the current client, company, year and month and, when KeyBuscar is set,
    ''' moves to that row. It is called from Load, Activated, the search button and after editing.
    ''' </summary>
    Private Sub Buscar()
        Dim Tabla As New DataTable
        Dim SqlString As String
        Dim Adaptador As SqlClient.SqlDataAdapter
        Dim SBind_Descrip As BindingSource
        Dim Pos As Integer
        Abre_Coneccion(False)
        SqlString = "exec TORVEREX_RemEObligadasPrevi_Buscar @Cliente,@Empresa"
        SqlString = SqlString & ",@Ano"
        SqlString = SqlString & ",@Mes"
        Adaptador = New SqlDataAdapter(SqlString, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' An empty year sends an empty string and an empty month sends "0". Both go as text,
        ' because AddWithValue takes the parameter type from the String value.
        Adaptador.SelectCommand.Parameters.AddWithValue("@Ano", IIf(ComboAno.Text <> "", ComboAno.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Mes", IIf(ComboMes.Text <> "", ComboMes.Text, "0"))
        SBind_Descrip = New BindingSource()
        Adaptador.Fill(Tabla)
        SBind_Descrip.DataSource = Tabla
        ' The grid is first bound to the DataTable itself, so when KeyBuscar is 0 no BindingSource
        ' position is applied to it.
        DGVBuscar.DataSource = SBind_Descrip.DataSource
        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            ' Find returns the list index of the row whose Id equals KeyBuscar, or -1 when there
            ' is none. Example: KeyBuscar 42 on the eighth row gives Pos 7. The grid is then
            ' rebound to the BindingSource so its current row follows Position, and row 7 is
            ' scrolled to the top. With -1, no scrolling is done.
            Pos = SBind_Descrip.Find("Id", KeyBuscar)
            SBind_Descrip.Position = Pos
            DGVBuscar.DataSource = SBind_Descrip
            If Pos >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
        End If

    End Sub
    ''' <summary>
    ''' The year list is fixed, but ComboAno.Text is set to the year of VELTEVIK_Fecha even when that
    ''' year is not in the list. Months are plain "1" to "12", with no leading zero.
    ''' </summary>
    Private Sub Inicia_campos()
        ComboAno.Items.Clear()
        ComboAno.Items.Add("2009")
        ComboAno.Items.Add("2010")
        ComboAno.Items.Add("2011")
        ComboAno.Items.Add("2012")
        ComboAno.Items.Add("2013")
        ' Years 2014 to 2016 are offered only once the current year is after 2012. Before that,
        ' the list ends at 2013.
        If Year(Today) > 2012 Then
            ComboAno.Items.Add("2014")
            ComboAno.Items.Add("2015")
            ComboAno.Items.Add("2016")
        End If
        ' The Integer from Year becomes text implicitly, for example 2015 becomes "2015", which
        ' Buscar and the exports then send as the year.
        ComboAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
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
        ComboMes.SelectedIndex = 0
        ' SelectedIndex 0 is set first, so the month of VELTEVIK_Fecha then replaces it as the visible
        ' text.
        ComboMes.Text = Month(VELTEVIK_Fecha)
        DGVBuscar.MultiSelect = False
        ' Each result-center combo gets its own DataTable from a separate query, so a selection in
        ' one does not move the other. Two combos bound to one shared DataSource would share a
        ' single current position.
        Llena_Centroresultado()
        Llena_Centroresultado2()
        ' Numbers assigned to Text become "0" through implicit conversion. The percentages keep
        ' that value until a picker sets them.
        TxtPorcCaja.Text = 0
        TxtPorcMutual.Text = 0

        TxtMutual.Text = ""
        TxtCodMutual.Text = ""
        TxtCodCaja.Text = ""
        TxtCaja.Text = ""
        TxtNumFun.Text = ""
        TxtSucPagoMutual.Text = 0

        ' In Button2_Click only "Remuneraciones" changes the payment code, to "01". The other two
        ' entries leave it at "00".
        ComboTipoPago.Items.Clear()
        ComboTipoPago.Items.Add("Remuneraciones")
        ComboTipoPago.Items.Add("Gratificaciones")
        ComboTipoPago.Items.Add("Bono Ley Modernizacion")
        ComboTipoPago.SelectedIndex = 0

        ' The text chosen here goes as @Tipo to the procedure in Button1_Click and also becomes
        ' part of that export's file name.
        combotipo2.Items.Clear()
        combotipo2.Items.Add("Remuneraciones")
        combotipo2.Items.Add("Gratificaciones")
        combotipo2.Items.Add("Depositos")
        combotipo2.Items.Add("Trabajo Pesado")
        combotipo2.Items.Add("SIL")
        combotipo2.SelectedIndex = 0

    End Sub
    Private Sub Inicia_Usuario()

    End Sub
    ''' <summary>
    ''' Hands the selected row to the edit dialog through shared variables. VELTEVIK_LlaveActual holds
    ''' the Id, 2 the year, 3 the month and 4 the description.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Dim FormAux As FormERemObligasPreviredEdit
        ' AndAlso keeps the RowIndex lookup from running when no cell is current. Under Option
        ' Compare Text, an imputable value of "no" also blocks editing.
        If Not IsNothing(DGVBuscar.CurrentCell) AndAlso DGVBuscar("imputable", DGVBuscar.CurrentCell.RowIndex).Value = "NO" Then
            MsgBox("Fila de Título no es editable")
            Exit Sub
        End If
        FormAux = New FormERemObligasPreviredEdit
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' Having a current cell is not enough, because the user must also have it selected.
            ' Otherwise the same message as for no cell is shown.
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("Id", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = ComboAno.Text
                VELTEVIK_LlaveActual3 = ComboMes.Text
                VELTEVIK_LlaveActual4 = DGVBuscar("Descripción", DGVBuscar.CurrentCell.RowIndex).Value
                ' KeyBuscar is set before the period check, so even when editing is refused, the
                ' next search reselects this row.
                KeyBuscar = DGVBuscar("Id", DGVBuscar.CurrentCell.RowIndex).Value
                ' Estado_PeriodoR receives the year and month text. When it returns the same value
                ' as aEstadoPeriodo(1), the dialog is not opened and no search runs.
                If Estado_PeriodoR(ComboAno.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
                    MsgBox("Periodo Cerrado. No se puede Editar")
                Else
                    FormAux.ShowDialog()
                    ' This search reloads the grid after the dialog and, through KeyBuscar,
                    ' scrolls back to the edited row.
                    Buscar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' VELTEVIK_LlaveActual 3 tells FormBGlosas1 which list to offer. The picker returns the name in
    ''' VELTEVIK_varstr1 and the code in VELTEVIK_varstr2, and both are cleared first so that cancelling
    ''' leaves the fields empty.
    ''' </summary>
    Private Sub ButtonCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCaja.Click
        Dim FormAux As FormBGlosas1
        FormAux = New FormBGlosas1
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 3
        VELTEVIK_AccionActual = "Seleccionar"
        FormAux.ShowDialog()
        TxtCaja.Text = VELTEVIK_varstr1
        TxtCodCaja.Text = VELTEVIK_varstr2
        ' The caja percentage is set to the parsed "0,6" after every picker close, including a
        ' cancel. Convert.ToDecimal follows the current culture, so this reads as 0.6 where the
        ' comma is the decimal separator, and the Decimal is shown back in that culture's format.
        TxtPorcCaja.Text = Convert.ToDecimal("0,6")
    End Sub
    Private Sub Llena_Centroresultado()
        Dim SqlString As String
        Dim Adaptador As SqlClient.SqlDataAdapter
        Dim Tabla As New DataTable
        Dim fila() As DataRow

        Abre_Coneccion(False)
        ' Returns the result centers for the current client, company, work and user. Only the
        ' cresultado column is used, as both the shown text and the value.
        SqlString = "exec TORVEREX_mcresultados_buscarAtrib @Cliente,@Empresa,@Obra,@Usuario"
        Adaptador = New SqlDataAdapter(SqlString, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Adaptador.Fill(Tabla)
        ComboBoxObra.DataSource = Tabla
        ComboBoxObra.DisplayMember = "cresultado"
        ComboBoxObra.ValueMember = "cresultado"
        ' The current VELTEVIK_CResultado is preselected only when it appears in the returned list.
        ' Otherwise the combo keeps its default selection.
        fila = Tabla.Select("cresultado = '" & VELTEVIK_CResultado & "'")
        If fila.Length <> 0 Then
            ComboBoxObra.SelectedValue = VELTEVIK_CResultado
        End If
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Runs the same query as Llena_Centroresultado but fills combocresultado2, which is read only
    ''' in Button1_Click.
    ''' </summary>
    Private Sub Llena_Centroresultado2()
        Dim SqlString As String
        Dim Adaptador As SqlClient.SqlDataAdapter
        Dim Tabla As New DataTable
        Dim fila() As DataRow

        Abre_Coneccion(False)
        SqlString = "exec TORVEREX_mcresultados_buscarAtrib @Cliente,@Empresa,@Obra,@Usuario"
        Adaptador = New SqlDataAdapter(SqlString, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Adaptador.Fill(Tabla)
        combocresultado2.DataSource = Tabla
        combocresultado2.DisplayMember = "cresultado"
        combocresultado2.ValueMember = "cresultado"
        fila = Tabla.Select("cresultado = '" & VELTEVIK_CResultado & "'")
        If fila.Length <> 0 Then
            combocresultado2.SelectedValue = VELTEVIK_CResultado
        End If
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' VELTEVIK_LlaveActual 5 selects the mutual list in the picker.
    ''' </summary>
    Private Sub ButtonAyudaMutua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMutua.Click
        Dim FormAux As FormBGlosas1
        Dim PorMutual As String

        FormAux = New FormBGlosas1
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 5
        VELTEVIK_AccionActual = "Seleccionar"
        FormAux.ShowDialog()
        TxtMutual.Text = VELTEVIK_varstr1
        TxtCodMutual.Text = VELTEVIK_varstr2
        ' And does not short-circuit, so both tests are always evaluated. An empty code or "00"
        ' means no mutual and clears the percentage.
        If TxtCodMutual.Text <> "" And TxtCodMutual.Text <> "00" Then

            ' obtener_pormutual returns a Decimal for the selected year and month, 0 when the
            ' value is missing or null, and it becomes text here. CDbl then drops trailing zeros,
            ' so 0.950 is shown as 0.95 in the current culture's format.
            PorMutual = obtener_pormutual()
            If IsNumeric(PorMutual) Then
                TxtPorcMutual.Text = CDbl(PorMutual).ToString
            Else
                TxtPorcMutual.Text = ""
            End If
        Else
            TxtPorcMutual.Clear()
        End If


    End Sub

    ''' <summary>
    ''' Builds the main export. Lines come from DocusPrev.GeneraLinas_Base_Adicionales_01 for each
    ''' result center, go through Valida_Lineas, and are written to a file named after the month,
    ''' year and center, which is then opened.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Generar.Click
        Dim CodTipoPago, CodMutual, CodCaja As String
        Dim DGrupal As DataTable
        Dim Cadena As String
        Dim OPrevired As DocusPrev
        Dim OInfo As Object()

        ' Each code defaults to "00" and is replaced only by a non-blank entry below.
        CodTipoPago = "00"
        CodMutual = "00"
        CodCaja = "00"

        'Inicio Validaciones Parámetros Mutual/Caja
        If ComboTipoPago.Text = "Remuneraciones" Then CodTipoPago = "01"
        If Trim(TxtCodMutual.Text) = "" Then
            CodMutual = "00"
        Else
            CodMutual = TxtCodMutual.Text
        End If
        If Trim(TxtCodCaja.Text) = "" Then
            CodCaja = "00"
        Else
            CodCaja = TxtCodCaja.Text
        End If
        ' Blank boxes are filled so that Val and the later steps get a number, and the caja
        ' percentage falls back to "0,6".
        If Trim(TxtSucPagoMutual.Text) = "" Then TxtSucPagoMutual.Text = "0"
        If Trim(TxtPorcCaja.Text) = "" Then TxtPorcCaja.Text = "0,6"
        If Trim(TxtPorcMutual.Text) = "" Then TxtPorcCaja.Text = "0"
        'Fin Validaciones Parámetros Mutual/Caja

        If ComboBoxObra.Text = "" Then
            MsgBox("Debe Seleccionar Centro de Resultado a Procesar")
            Exit Sub
        End If

        DGrupal = New DataTable
        OPrevired = New DocusPrev

        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Cursor = Cursors.WaitCursor
            If ComboBoxObra.Text = "Todos" Then
                Abre_Coneccion(False)
                Dim Ad As New SqlDataAdapter("exec TORVEREX_mcresultados_buscar @Cliente,@Empresa,'Si'", Conn)
                Ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                Ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                Ad.Fill(DGrupal)
                Cierra_Coneccion()
            Else
                DGrupal.Columns.Add("CResultado", Type.GetType("System.String"))
                DGrupal.Columns.Add("Activo", Type.GetType("System.String"))
                DGrupal.Rows.Add(ComboBoxObra.Text, "Si")
            End If

            Dim Lineas As New List(Of String)
            For Each fila As DataRow In DGrupal.Rows
                ' Rows whose first column is empty are skipped, so a blank center produces no
                ' call.
                If fila(0).ToString <> "" Then
                    ' CInt(Val(...)) reads the leading number of the branch text, so "12" gives
                    ' 12, "7x" gives 7 and "abc" gives 0, and this argument never throws.
                    Dim OData As DataSet = OPrevired.GeneraLinas_Base_Adicionales_01(CodTipoPago, CodMutual, CInt(Val(TxtSucPagoMutual.Text)), CodCaja, VELTEVIK_Cliente, VELTEVIK_Empresa, ComboAno.Text, ComboMes.Text, fila(0).ToString)
                    If OData.Tables(0).Rows.Count > 0 Then
                        For Each doctable As DataRow In OData.Tables(0).Rows
                            Cadena = ""
                            ' Column 0 of each result row is left out, and columns 1 to 105 are
                            ' each followed by ';', so every line ends with a separator.
                            ' Valida_Lineas removes that last ';' before splitting, which gives
                            ' 105 fields, indexes 0 to 104.
                            For i As Integer = 1 To 105
                                Cadena &= doctable(i).ToString & ";"
                            Next
                            Lineas.Add(Cadena)
                        Next
                    End If
                End If
            Next

            OInfo = Valida_Lineas(Lineas)
            ' OInfo(1) is Nothing only when no center produced a line. Exit Sub inside Try still
            ' runs Finally, so the cursor is restored.
            If OInfo(1) Is Nothing Then
                MsgBox("El proceso no genero ningún resultado, Proceso Finalizado")
                Exit Sub
            End If

            ' Adding "\" before GetDirectoryName makes it return the auxiliaries folder itself
            ' instead of its parent.
            Dim sDir As String = System.IO.Path.GetDirectoryName(VELTEVIK_RutaAuxiliares & "\")
            If (Not System.IO.Directory.Exists(sDir)) Then System.IO.Directory.CreateDirectory(sDir)
            Dim fic As String = VELTEVIK_RutaAuxiliares & "\" & "Previred" & ComboMes.Text & ComboAno.Text & ComboBoxObra.Text & ".txt"
            Using w As StreamWriter = New StreamWriter(fic, False)
                For Each row As String In OInfo(1)
                    ' Lines of 10 characters or fewer are skipped. The rest lose their final ';'
                    ' before they are written.
                    If row.Length > 10 Then
                        w.WriteLine(row.Substring(0, row.Length - 1))
                    End If
                Next
            End Using
            MsgBox("Finalizo Generacion de Archivo")
            ' Process.Start on a .txt path opens the file with the program the system has
            ' associated with that extension.
            Process.Start(fic)
        Catch ex As Exception
            ' Any exception ends the export here with its message, including a failed number
            ' conversion inside Valida_Lineas. Using has already closed a writer that was opened.
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns a two-slot array. Slot 0 is True once any row has logged an error. Slot 1 holds the
    ''' list of reformatted lines, or Nothing when Lineas is empty. Every input line is returned
    ''' whether or not it failed a check, so errors go to the log file but never remove a line from
    ''' the export.
    ''' </summary>
    Public Function Valida_Lineas(ByVal Lineas As List(Of String)) As Object
        Dim cadena As String
        Dim lista As Hashtable
        cadena = ""
        Dim depurado() As String
        Dim Retorno(1) As Object
        Dim ListadoFinal As List(Of String)
        Dim validar21 As String
        Retorno(0) = False
        ListadoFinal = New Collections.Generic.List(Of String)
        Dim Multiplicador As Decimal
        For Each Row As String In Lineas

            ' A new Hashtable for each row collects messages keyed by the 1-based column number,
            ' which is the index plus one: an error in depurado(2) is stored under 3.
            lista = New Hashtable
            cadena = ""
            validar21 = Nothing
            ' Dropping the last character removes the trailing ';' that callers add, so Split
            ' gives exactly one entry per column. The code below reads up to index 104 and needs
            ' at least 105 entries.
            depurado = Row.Substring(0, Row.Length - 1).Split(";")

            ' Checks run only for rows whose field 13 is "00", and other rows go straight to
            ' formatting. Each Convert.ToInt32 inside needs whole-number text: a blank or decimal
            ' value throws FormatException, which leaves this function and ends the whole export.
            If depurado(13) = "00" Then
                If Not DocusPrev.validacion_1(depurado(2)) Then
                    lista.Add(3, "(ap_paterno) Rut " & depurado(0) & " Solo se permiten datos alfanumeircos")
                End If
                If Not DocusPrev.validacion_1(depurado(3)) Then
                    lista.Add(4, "(ap_materno) Rut " & depurado(0) & " Solo se permiten datos alfanumeircos")
                End If
                If Not DocusPrev.validacion_1(depurado(4)) Then
                    lista.Add(5, "(nombres) Rut " & depurado(0) & " Solo se permiten datos alfanumeircos")
                End If
                ' validacion_codigos receives the allowed codes as one space-separated string. Sex
                ' and regime are upper-cased first, while later comparisons of field 10 with "INP"
                ' depend on Option Compare Text for case.
                If Not DocusPrev.validacion_codigos("M F", UCase(depurado(5))) Then
                    lista.Add(6, "(sexo) Rut " & depurado(0) & " Codigo no valido segun tabla 1")
                End If
                If Not DocusPrev.validacion_codigos("0 1", depurado(6)) Then
                    lista.Add(7, "(nacionalidad) Rut " & depurado(0) & " Codigo no valido segun tabla 2")
                End If
                If Not DocusPrev.validacion_codigos("01 02 03", depurado(7)) Then
                    lista.Add(8, "(tipo_pago) Rut " & depurado(0) & " Codigo no valido segun tabla 3")
                End If
                If Not DocusPrev.validacion_9(Convert.ToInt32(depurado(8).Trim())) Then
                    lista.Add(9, "(periodo_remuneracion_desde) Rut " & depurado(0) & " Periodo de remuneracion invalido o no corresponde")
                End If
                If Not DocusPrev.validacion_9(Convert.ToInt32(depurado(9).Trim())) Then
                    lista.Add(10, "(periodo_remuneracion_hasta) Rut " & depurado(0) & " Periodo de remuneracion invalido o no corresponde")
                End If
                If Not DocusPrev.validacion_codigos("AFP INP SIP", UCase(depurado(10))) Then
                    lista.Add(11, "(regimen_perv) Rut " & depurado(0) & " Codigo no valido segun tabla 4")
                End If
                If Convert.ToInt32(depurado(11)) > 4 Then
                    lista.Add(12, "(tipo_trabajador) Rut " & depurado(0) & " Codigo no valido segun tabla 5")
                End If
                If Convert.ToInt32(depurado(12)) = 0 And Convert.ToInt32(depurado(12)) < 30 Then
                    lista.Add(13, "(dias_trabajados) Rut " & depurado(0) & " Cantidad de dias trabajados debe ser > 0 y no puede ser < 30 cuando Movimiento de personal = 0 o invalido")
                End If
                If Convert.ToInt32(depurado(14)) = 10 Or Convert.ToInt32(depurado(14)) > 11 Then
                    lista.Add(15, "(cod_mov_per) Rut " & depurado(0) & " Codigo de movimiento de personal invalido")
                End If
                If depurado(15).Length < 10 And DocusPrev.validacion_codigos("1 3 4 5 6 7 8 11", depurado(14)) Then
                    lista.Add(16, "(Fech_desde) Rut " & depurado(0) & " Si declara mov. personal 1, 3, 4, 5, 6, 7, 8 y 11 Fecha Desde es obligatoria y debe estar dentro del periodo de rem")
                End If
                If depurado(16).Length < 10 And DocusPrev.validacion_codigos("2 3 4 6 11", depurado(14)) Then
                    lista.Add(17, "(fech_hasta) Rut " & depurado(0) & " Si declara mov personal 2, 3, 4, 6 y 11 Fecha Hasta es obligatoria y debe estar dentro del período de remuneraciones o ser posterior")
                End If
                ' Writing "Sin Informacion" as a single word keeps it one token in the
                ' space-separated code list, so it can match.
                If Not DocusPrev.validacion_codigos("A B C D SinInformacion", depurado(17).Replace("Sin Informacion", "SinInformacion")) Then
                    lista.Add(18, "(tram_asig_fam) Rut " & depurado(0) & " Tramo de asignacion familiar invalido")
                End If
                If Convert.ToInt32(depurado(18)) > 13 Then
                    lista.Add(19, "(cargas_simples) Rut " & depurado(0) & " El numero de cargas simples no puede ser superior a 13")
                End If
                If Convert.ToInt32(depurado(19)) > 1 Then
                    lista.Add(20, "(cargas_maternales) Rut " & depurado(0) & " El numero de cargas maternales no puede ser superior a 1")
                End If
                If Convert.ToInt32(depurado(20)) > 1 Then
                    lista.Add(21, "(cargas_invalides) Rut " & depurado(0) & " El numero de cargas de invalides no puede ser superior a 1")
                End If
                ' The validacion_NN helpers return Nothing when the field passes and otherwise a
                ' message text, which is added after the Rut.
                validar21 = DocusPrev.validacion_22(Convert.ToInt32(depurado(21)), depurado(12), depurado(14))
                If Not IsNothing(validar21) Then lista.Add(22, "(Monto Asif Fam) Rut " & depurado(0) & validar21)

                ' An amount above 620000 is also above 0, so this entry is added only for an
                ' amount over 620000 while field 82 is "00". Example: 700000 with "00" is logged,
                ' and 700000 with "01" is not.
                If Convert.ToInt32(depurado(22)) > 0 And depurado(82) = "00" And Convert.ToInt32(depurado(22)) > 620000 Then lista.Add(23, "(monto_asig_retro) Rut " & depurado(0) & " empresa sin CCAF y asignacion retroactiva > 0 o mayor a 620.000")

                If Convert.ToInt32(depurado(23)) > 0 And depurado(82) = "00" And Convert.ToInt32(depurado(23)) > 620000 Then lista.Add(24, "(monto_reitegro) Rut " & depurado(0) & " empresa sin CCAF y reitegro de cargas familiares >0 o mayor a 620.000")

                If Not DocusPrev.validacion_codigos("S N", depurado(24)) Then lista.Add(25, "(trabajador_joven) Rut " & depurado(0) & " Codigo invalido de subsidio trabajador joven")

                If Not DocusPrev.validacion_codigos("00 03 05 08 29 33 34", depurado(25)) Then
                    lista.Add(26, "(cod_afp) Rut " & depurado(0) & " Codigo no valido segun tabla 10")
                End If
                validar21 = DocusPrev.validacion_27(UCase(depurado(10).Trim()), Convert.ToInt32(depurado(11)), Convert.ToInt32(depurado(12)), Convert.ToInt32(depurado(26)), depurado(27), Convert.ToInt32(depurado(38)), Convert.ToInt32(depurado(28)))
                If Not IsNothing(validar21) Then lista.Add(27, "(Renta Imponible AFP) Rut " & depurado(0) & " " & validar21)
                validar21 = DocusPrev.validacion_28(UCase(depurado(10).Trim()), Convert.ToInt32(depurado(11)), Convert.ToInt32(depurado(12)), depurado(27))
                If Not IsNothing(validar21) Then lista.Add(28, "(Cot Obligatoria AFP) Rut " & depurado(0) & " " & validar21)
                validar21 = DocusPrev.validacion_29(Convert.ToInt32(depurado(12)), Convert.ToInt32(depurado(14)), Convert.ToInt32(depurado(28)), UCase(depurado(10).Trim()), Convert.ToInt32(depurado(11)), Convert.ToInt32(depurado(26)))
                If Not IsNothing(validar21) Then lista.Add(29, "(Cot veltevik AFP) Rut " & depurado(0) & " " & validar21)
                If depurado(25).Trim() = "00" And Convert.ToInt32(depurado(29)) > 0 Then lista.Add(30, "(ahorro vol Afp) Rut " & depurado(0) & " Código AFP(26) =0, Ahorro Voluntario(30) > 0")
                ' Slashes are removed so the date text can be converted to an integer. And
                ' evaluates all three parts, so both date fields must hold only digits and slashes
                ' even when field 33 is 0.
                If Convert.ToInt32(depurado(33)) > 0 And Convert.ToInt32(depurado(35).ToString.Replace("/", "")) < Convert.ToInt32(depurado(34).ToString.Replace("/", "")) Then lista.Add(36, "(fechas_afp) Rut " & depurado(0) & " fecha hasta debe ser menor igual a fecha desde")
                If Convert.ToInt32(depurado(38)) > 0 And depurado(36).Trim.Length < 1 Then lista.Add(37, "(puesto trabajo pesado) Rut " & depurado(0) & " Si cotiza por trabajo pesado, debe indcar el nombre")
                ' Field 37 is accepted only as "00.00", "2.00" or "4.00", and these same values
                ' are rewritten with commas at output.
                If depurado(37).Trim <> "00.00" And depurado(37) <> "2.00" And depurado(37) <> "4.00" Then lista.Add(38, "(%_cot trabajo pesado) Rut " & depurado(0) & " Valores distintos de 02,00 ó 04,00")
                If depurado(40).Trim().Length > 20 Then lista.Add(41, "(num_contrato_apvi) Rut " & depurado(0) & " La cantidad de caracteres no pueden ser mas de 20")
                If depurado(10) = "INP" And depurado(41) = "1" Then lista.Add(42, "(forma_pago_apvi) Rut " & depurado(0) & " Regimen Provicional es INP forma de pago = 2")
                If Convert.ToInt32(depurado(42)) > 0 And depurado(39) = "000" Then lista.Add(43, "(ahorro_prov_vol) Rut " & depurado(0) & " Monto sin indicar codigo de institucion APVI")
                If Convert.ToInt32(depurado(43)) > 0 And depurado(39) = "000" Then lista.Add(44, "(coti_depo_conv) Rut " & depurado(0) & " Monto sin indicar codigo de institucion APVI")
                If depurado(45).Trim().Length > 20 Then lista.Add(46, "(num_contrato_apvc) Rut " & depurado(0) & " La cantidad de caracteres no pueden ser mas de 20")
                If depurado(10) = "INP" And depurado(46) = "1" Then lista.Add(47, "(forma_pago_apvc) Rut " & depurado(0) & " codigo validos 1 ó 2 y/o Regimen Provicional es INP forma de pago = 2")
                If Convert.ToInt32(depurado(47)) > 0 And depurado(44) = "000" Then lista.Add(48, "(coti_apvc_trab) Rut " & depurado(0) & " Monto sin indicar codigo de institucion APVC")
                If Convert.ToInt32(depurado(48)) > 0 And depurado(44) = "000" Then lista.Add(49, "(coti_apvc_emple) Rut " & depurado(0) & " Monto sin indicar codigo de institucion APVC")
                If depurado(10) = "INP" And (depurado(61) = "0" Or depurado(61) = "0000") Then lista.Add(62, "(cod_ex_caja) Rut " & depurado(0) & " Regimen Previsional (11) = INP, Código Ex Caja = 0 ó no válido según tabla N 14")
                ' Field 62 is normalized before output: 0 becomes "00,00", and any other value is
                ' rounded to two decimals with halves away from zero and stored back as text in
                ' the current culture. Example: 3.456 becomes 3.46.
                depurado(62) = IIf(Convert.ToDouble(depurado(62)) = 0, "00,00", Math.Round(Convert.ToDouble(depurado(62)), 2, MidpointRounding.AwayFromZero))
                validar21 = DocusPrev.validacion_64(UCase(depurado(10).Trim()), Convert.ToInt32(depurado(11)), Convert.ToInt32(depurado(12)), Convert.ToInt32(depurado(63)), Convert.ToInt32(depurado(70)), Convert.ToInt32(depurado(71)), Convert.ToInt32(depurado(72)))
                If Not IsNothing(validar21) Then lista.Add(64, "(Renta Imponible IPS) Rut " & depurado(0) & " " & validar21)

                validar21 = DocusPrev.validacion_65(UCase(depurado(10).Trim()), Convert.ToInt32(depurado(11)), Convert.ToInt32(depurado(12)), Convert.ToInt32(depurado(64)))
                If Not IsNothing(validar21) Then lista.Add(65, "(Cot Obligatoria IPS) Rut " & depurado(0) & " " & validar21)

                depurado(67) = IIf(Convert.ToDouble(depurado(67)) = 0, "00,00", Math.Round(Convert.ToDouble(depurado(67)), 2, MidpointRounding.AwayFromZero))

                If depurado(66) = "0000" And Convert.ToInt32(depurado(68)) > 0 Then lista.Add(69, "(cot desahucio) Rut " & depurado(0) & " Monto informado sin un código de Ex-Caja Desahucio. 0 Datos no númericos, monto negativo")
                If Convert.ToInt32(depurado(69)) > 0 And depurado(74) <> "07" Then lista.Add(70, "(Cotización Fonasa) Rut " & depurado(0) & " Si la cotización Fonasa > 0 y el Cod. de Institución de Salud <> 07")
                validar21 = DocusPrev.validacion_71(Convert.ToInt32(depurado(70)), depurado(95).Trim(), Convert.ToInt32(depurado(97)))
                If Not IsNothing(validar21) Then lista.Add(71, "(Cot Obligatoria IPS) Rut " & depurado(0) & " " & validar21)
                If depurado(61) = "0000" And Convert.ToInt32(depurado(23)) > 0 And ((Convert.ToInt32(depurado(12)) = 0 And (Convert.ToInt32(depurado(14)) <> 3 And Convert.ToInt32(depurado(14)) <> 6)) Or Convert.ToInt32(depurado(72)) = 0) Then
                    lista.Add(73, "(desc_carga_fam_isl) Rut " & depurado(0) & " dias trabajados = 0, movimiento de personal <> 3 ó 6, descuento de caraga familiar >0")
                End If
                If Not DocusPrev.validacion_codigos("00 01 02 03 04 05 07 09 10 11 12 17 20 21 25", depurado(74)) Then
                    lista.Add(75, "(codigo_inst_salud) Rut " & depurado(0) & " Codigo no valido segun tabla 16")
                End If
                validar21 = DocusPrev.validacion_77(Convert.ToInt32(depurado(76)), Convert.ToInt32(depurado(79)), Convert.ToInt32(depurado(80)), depurado(74))
                If Not IsNothing(validar21) Then lista.Add(77, "(Renta Imponible Isapre) Rut " & depurado(0) & " " & validar21)
                If Not DocusPrev.validacion_codigos("1 2", depurado(77)) Or (depurado(74).Trim = "07" And depurado(78) = "1") Then
                    lista.Add(78, "(moneda_plan_isapre) Rut " & depurado(0) & " tipo moneda 1 o 2 o cuando código Institución de Salud= 07 entonces Moneda plan pactado = 1")
                End If
                validar21 = DocusPrev.validacion_80(Convert.ToInt32(depurado(12)), depurado(74).Trim(), Convert.ToInt32(depurado(79)))
                If Not IsNothing(validar21) Then lista.Add(80, "(Cotización Obligatoria Isapre) Rut " & depurado(0) & " " & validar21)
                If Convert.ToInt32(depurado(79)) = 0 And Convert.ToInt32(depurado(80)) > 0 Then lista.Add(81, "(Cotización Adicional Vol) Rut " & depurado(0) & " Cot. Obligatoria Isapre(80) = 0, Cotización adicional > 0")
                If Not DocusPrev.validacion_codigos("00 01 02 03 05 06", depurado(82)) Then
                    lista.Add(83, "(Cóigo Caja) Rut " & depurado(0) & " Código no válido según tabla Nº 18 o <> a lo configurado en PreviRed. Obligatorio si la empresa tiene CCAF")
                End If
                If Convert.ToInt32(depurado(12)) > 0 And depurado(82).Trim <> "00" And Convert.ToInt32(depurado(83)) = 0 Then lista.Add(84, "(Renta Imponible CCAF) Rut " & depurado(0) & " 'Días trabajados (campo 13) > 0, Código CCAF (campo 83) <> 0, Renta Imponible = 0")
                If Convert.ToDecimal(depurado(84)) < 0 Then lista.Add(85, "(credi_personales_ccaf) Rut " & depurado(0) & " Datos no numericos o valos negativo")
                If Convert.ToDecimal(depurado(85)) < 0 Then lista.Add(86, "(conv_dental_ccaf) Rut " & depurado(0) & " Datos no numericos o valos negativo")
                If Convert.ToDecimal(depurado(86)) < 0 Then lista.Add(87, "(desc_leasing_aacf) Rut " & depurado(0) & " Datos no numericos o valos negativo")
                If Convert.ToDecimal(depurado(87)) < 0 Then lista.Add(88, "(seg_vida_ccaf) Rut " & depurado(0) & " Datos no numericos o valos negativo")
                If Convert.ToDecimal(depurado(88)) < 0 Then lista.Add(89, "(otros_ccaf) Rut " & depurado(0) & " Datos no numericos o valos negativo")
                ' The health percentage is read from the database for every checked row, using the
                ' selected year and month. A result of 0, meaning no row or a null value, logs a
                ' message, and a positive one becomes a fraction, so 7 becomes 0.07.
                Multiplicador = obtener_porsalud()
                If Multiplicador > 0 Then
                    Multiplicador = Multiplicador / 100
                Else
                    lista.Add(89, "(Porcentaje_Salud) Rut " & depurado(0) & " No se encontro parametro porcentaje de salud")
                End If
                ' With field 82 not "00", field 69 above 0 and a percentage found, nothing more is
                ' checked. Otherwise a "00" CCAF code forces field 89 to "0", which is written
                ' later as "00000000".
                If depurado(82) <> "00" And Convert.ToDecimal(depurado(69)) > 0 And Multiplicador > 0 Then
                Else
                    If depurado(82) = "00" Then
                        depurado(89) = "0"
                    Else
                        If Convert.ToInt32(depurado(12)) = 0 And depurado(74).Trim = "07" And Convert.ToInt32(depurado(89)) = 0 Then lista.Add(90, "(coti_no_afil_isapre_ccaf) Rut " & depurado(0) & " Días trabajados (13) > 0, Código Institución Salud (75) = 07 , Cotización no Afiliados a Isapre = 0")
                    End If
                End If
                ' "3 6".Contains does an ordinal substring test on the trimmed code. "3" and "6"
                ' pass, while "5" fails and, with no days worked and field 90 above 0, is logged.
                If Convert.ToInt32(depurado(12)) = 0 And ("3 6".Contains(depurado(14).Trim()) = False) And Convert.ToInt32(depurado(90)) > 0 Then
                    lista.Add(91, "(Desc por Cargas Familiares) Rut " & depurado(0) & " 'Días trabajados (campo 13) = 0, Movimiento de Personal (15) <> 3 ó 6. Descuento Carga Familiar > 0")
                End If
                If Not DocusPrev.validacion_codigos("00 01 02 03", depurado(95)) Then
                    lista.Add(96, "(cod_mutual) Rut " & depurado(0) & " Codigo no valido segun tabla 19")
                End If
                If depurado(95).Trim() <> "00" And Convert.ToInt32(depurado(96)) = 0 And Convert.ToInt32(depurado(97)) > 0 Then
                    lista.Add(97, "(renta impmutual) Rut " & depurado(0) & " Código Mutual(95) <> 0, RI Mutual = 0, Cot Accidente del Trabajo(98) > 0")
                End If
                If depurado(95).Trim() = "00" And Convert.ToInt32(depurado(97)) > 0 Then lista.Add(98, "(Cotiz. Acc. Trabajo Mutual) Rut " & depurado(0) & " Código Mutual (96) = 0 Cot. Acc. Trabajo > 0")
                If (Convert.ToInt32(depurado(99)) = 0 And Convert.ToInt32(depurado(100)) > 0) Or
                    (Convert.ToInt32(depurado(99)) = 0 And Convert.ToInt32(depurado(101)) > 0) Then lista.Add(100, "(Renta Imponible Seguro Cesantía) Rut " & depurado(0) & " Renta Imponible(100) = 0, Cotización Seg. De Cesantía (campo 101 y/o 102) > 0")
                If Convert.ToInt32(depurado(100)) > 0 And Convert.ToInt32(depurado(12)) > 0 And Convert.ToInt32(depurado(100)) = 0 Then lista.Add(101, "(Aporte Trabajador Seguro Cesantía) Rut " & depurado(0) & " Días trabajados (campo 13) > 0, Cotización Seg. De Cesantía(101) = 0")

                ' Only rows with at least one message write to the log. Retorno(0) becomes True
                ' and stays True for the rest of the run.
                If lista.Count > 0 Then
                    Dim sDir As String
                    Dim d As DictionaryEntry
                    Retorno(0) = True
                    sDir = System.IO.Path.GetDirectoryName(VELTEVIK_RutaAuxiliares & "\")
                    If Not System.IO.Directory.Exists(sDir) Then
                        System.IO.Directory.CreateDirectory(sDir)
                    End If
                    ' One log file per day is written under the auxiliaries folder, and the folder
                    ' is created first if it is missing. Each row's errors are added to the file.
                    Using sw As StreamWriter = New StreamWriter(VELTEVIK_RutaAuxiliares & "\ERROR_" & Now.Date.ToString("dd_MM_yyyy") & "_Previred" & ".txt", True)
                        ' Hashtable keeps no insertion order, so a row's column lines can appear
                        ' in any order. Writing Environment.NewLine with WriteLine leaves a blank
                        ' line after each row.
                        For Each d In lista
                            sw.WriteLine("Error en la columna " & d.Key.ToString() & " : " & d.Value.ToString())
                        Next d
                        sw.WriteLine(Environment.NewLine)
                    End Using
                End If
            End If

            ' Formatting runs for every row. Each field is trimmed, padded to its fixed width and
            ' then stripped of ',' and '.'. PadLeft and PadRight never cut a longer value, so an
            ' over-long field keeps its full length. Example: Rut "12345678" becomes
            ' "00012345678".
            cadena &= depurado(0).Trim.PadLeft(11, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(1).PadRight(1, " ").Replace(",", "").Replace(".", "") & ";"
            ' Names first lose accents and symbols in formateartextocaracter and are then padded
            ' with spaces to 30 characters, so "Peña" becomes "Pena" followed by 26 spaces.
            cadena &= formateartextocaracter(depurado(2)).Trim.PadRight(30, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= formateartextocaracter(depurado(3)).Trim.PadRight(30, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= formateartextocaracter(depurado(4)).Trim.PadRight(30, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(5).Trim.PadRight(1, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(6).Trim.PadLeft(1, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(7).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(8).Trim.PadLeft(6, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(9).Trim.PadLeft(6, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(10).Trim.PadRight(3, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(11).Trim.PadLeft(1, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(12).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(13).Trim.PadRight(2, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(14).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(15).Trim.PadRight(10, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(16).Trim.PadRight(10, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(17).Trim.PadRight(1, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(18).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(19).Trim.PadLeft(1, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(20).Trim.PadLeft(1, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(21).Trim.PadLeft(6, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(22).Trim.PadLeft(6, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(23).Trim.PadLeft(6, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(24).Trim.PadRight(1, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(25).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(26).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(27).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(28).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(29).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(30).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(31).Trim.PadLeft(5, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(32).Trim.PadLeft(9, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(33).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"

            cadena &= depurado(34).Trim.PadRight(10, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(35).Trim.PadRight(10, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(36).Trim.PadRight(40, " ").Replace(",", "").Replace(".", "") & ";"

            ' Rows whose field 13 is not "00" get "00,00" here. Otherwise the accepted values are
            ' rewritten with a comma and a two-digit whole part, so "2.00" becomes "02,00", and
            ' the next line turns a blank into "00,00".
            Dim pup3 As String = IIf(depurado(13) <> "00", "00,00", depurado(37).Trim.Replace("2.00", "02,00").Replace("4.00", "04,00").Replace("00.00", "00,00"))
            cadena += IIf(pup3 = "", "00,00", pup3) & ";"
            cadena &= depurado(38).Trim.PadLeft(6, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(39).PadLeft(3, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(40).Trim.PadRight(20, " ").Replace(",", "").Replace(".", "") & ";"
            ' The payment-form digit keeps any separators and is only padded to one character.
            cadena &= depurado(41).Trim.PadLeft(1, "0") & ";"
            cadena &= depurado(42).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(43).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(44).Trim.PadLeft(3, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(45).Trim.PadRight(20, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(46).Trim.PadLeft(1, "0") & ";"
            cadena &= depurado(47).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(48).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(49).Trim.PadLeft(11, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(50).Trim.PadRight(1, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(51).Trim.PadRight(30, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(52).Trim.PadRight(30, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(53).Trim.PadRight(30, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(54).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(55).Trim.PadLeft(10, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(56).Trim.PadRight(10, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(57).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(58).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(59).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(60).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(61).Trim.PadLeft(4, "0").Replace(",", "").Replace(".", "") & ";"

            ' For "00" rows field 62 was already normalized during the checks, so only other rows
            ' are normalized here. A two-character value such as "10" gets ",00" and becomes
            ' "10,00", and PadRight(5,"0") fills short decimals, so "3,4" becomes "3,400".
            If depurado(13) = "00" Then
                If depurado(62).Length = 2 Then depurado(62) += ",00"
                cadena &= depurado(62).Trim.PadRight(5, "0") & ";"
            Else
                depurado(62) = IIf(Convert.ToDouble(depurado(62)) = 0, "00,00", Math.Round(Convert.ToDouble(depurado(62)), 2, MidpointRounding.AwayFromZero))
                If depurado(62).Length = 2 Then depurado(62) += ",00"
                cadena &= depurado(62).Trim.PadRight(5, "0") & ";"
            End If

            ' Field 63 is kept and padded to 8 characters only when field 13 is "00" or "02".
            ' Other rows get "00,00".
            cadena += IIf((depurado(13) = "00" Or depurado(13) = "02"), depurado(63).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", ""), "00,00") & ";"
            cadena &= depurado(64).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(65).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(66).Trim.PadLeft(4, "0").Replace(",", "").Replace(".", "") & ";"
            ' Field 67 gets the same treatment as field 62: it is already normalized for "00"
            ' rows, normalized here for the rest, then completed to five characters.
            If depurado(13) = "00" Then
                If depurado(67).Length = 2 Then depurado(67) += ",00"
                cadena &= depurado(67).Trim.PadRight(5, "0") & ";"
            Else
                depurado(67) = IIf(Convert.ToDouble(depurado(67)) = 0, "00,00", Math.Round(Convert.ToDouble(depurado(67)), 2, MidpointRounding.AwayFromZero))
                If depurado(67).Length = 2 Then depurado(67) += ",00"
                cadena &= depurado(67).Trim.PadRight(5, "0") & ";"
            End If
            cadena &= depurado(68).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(69).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(70).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(71).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(72).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(73).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(74).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(75).Trim.PadRight(16, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(76).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(77).Trim.PadLeft(1, "0").Replace(",", "").Replace(".", "") & ";"
            ' Unlike the other amounts, field 78 keeps its decimals: periods are turned into
            ' commas after padding, so "1.5" becomes "000001,5".
            cadena &= depurado(78).Trim.PadLeft(8, "0").Replace(".", ",") & ";"
            cadena &= depurado(79).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(80).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(81).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"

            cadena &= depurado(82).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"

            cadena &= depurado(83).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(84).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(85).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(86).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(87).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(88).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(89).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(90).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(91).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(92).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(93).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(94).Trim.PadRight(20, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(95).Trim.PadLeft(2, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(96).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(97).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(98).Trim.PadLeft(3, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(99).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(100).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(101).Trim.PadLeft(8, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(102).Trim.PadLeft(11, "0").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(103).Trim.PadRight(1, " ").Replace(",", "").Replace(".", "") & ";"
            cadena &= depurado(104).Trim.PadRight(20, " ").Replace(",", "").Replace(".", "") & ";"
            ' Only lines from ButtonVer_Click have a 106th field, because they join columns 1 to
            ' 106. Lines from Generar end at field 104.
            If depurado.Length = 106 Then
                cadena &= depurado(105).Trim.PadLeft(11, "0").Replace(",", "").Replace(".", "") & ";"
            End If

            ListadoFinal.Add(cadena)
            ' The same list object is stored on every pass, so Retorno(1) is Nothing only when
            ' Lineas is empty.
            Retorno(1) = ListadoFinal

        Next

        Return Retorno
    End Function
    ''' <summary>
    ''' Builds the F30-1 certification file from torverex_remprevired_archivo106. Columns 1 to 106 of
    ''' each row go through the same Valida_Lineas formatting. Fill opens and closes Conn itself
    ''' when the connection is closed, which is why no explicit open appears inside the loop.
    ''' </summary>
    Private Sub ButtonVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVer.Click
        Dim DGrupal As DataTable
        Dim CodMutual As String = "00"
        Dim Cadena As String
        Dim OInfo As Object()

        If ComboBoxObra.Text = "" Then
            MsgBox("Debe Seleccionar Centro de Resultado a Procesar")
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            DGrupal = New DataTable

            If ComboBoxObra.Text = "Todos" Then
                Abre_Coneccion(False)
                Dim Ad As New SqlDataAdapter("exec TORVEREX_mcresultados_buscar @Cliente,@Empresa,'Si'", Conn)
                Ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                Ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                Ad.Fill(DGrupal)
                Cierra_Coneccion()
            Else
                DGrupal.Columns.Add("CResultado", Type.GetType("System.String"))
                DGrupal.Columns.Add("Activo", Type.GetType("System.String"))
                DGrupal.Rows.Add(ComboBoxObra.Text, "Si")
            End If
            Dim Lineas As New List(Of String)
            Dim DoDatos As DataTable
            Dim OAdpDatos As SqlDataAdapter
            For Each fila As DataRow In DGrupal.Rows
                If fila(0).ToString <> "" Then
                    DoDatos = New DataTable
                    ' Each center gets a new DataTable and adapter, so rows from one center are
                    ' never mixed with those of the previous one.
                    OAdpDatos = New SqlDataAdapter("exec torverex_remprevired_archivo106 @Cliente,@Empresa,@CResultado,@Mes,@Ano", Conn)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@CResultado", fila(0).ToString)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Mes", ComboMes.Text)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Ano", ComboAno.Text)
                    OAdpDatos.Fill(DoDatos)
                    If DoDatos.Rows.Count > 0 Then
                        For Each doctable As DataRow In DoDatos.Rows
                            Cadena = ""
                            ' Columns 1 to 106 are joined here, one more than in Generar, so
                            ' Valida_Lineas also writes the final 11-digit field.
                            For i As Integer = 1 To 106
                                Cadena &= doctable(i).ToString & ";"
                            Next
                            Lineas.Add(Cadena)
                        Next
                    End If
                End If

            Next
            OInfo = Valida_Lineas(Lineas)
            Dim sDir As String = System.IO.Path.GetDirectoryName(VELTEVIK_RutaAuxiliares & "\")
            If (Not System.IO.Directory.Exists(sDir)) Then System.IO.Directory.CreateDirectory(sDir)
            ' The name starts with Previred106, so this file does not replace the Generar file for
            ' the same month, year and center.
            Dim fic As String = VELTEVIK_RutaAuxiliares & "\" & "Previred106" & ComboMes.Text & ComboAno.Text & ComboBoxObra.Text & ".txt"
            Using w As StreamWriter = New StreamWriter(fic, False)
                For Each row As String In OInfo(1)
                    If row.Length > 10 Then
                        w.WriteLine(row.Substring(0, row.Length - 1))
                    End If
                Next
            End Using
            ' The cursor is reset before the message box so it is not a wait cursor while the box
            ' is open. Finally resets it again on the error path.
            Me.Cursor = Cursors.Default
            MsgBox("Finalizo Generacion de Archivo")
            Process.Start(fic)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' NFD splits an accented letter into its base letter and a combining mark, and the pattern
    ''' then deletes every character that is not an ASCII letter, digit or space, including those
    ''' marks. Example: "Año 2º" becomes "Ano 2".
    ''' </summary>
    Function formateartextocaracter(ByVal inputString As String) As String

        Dim formD As String = inputString.Normalize(System.Text.NormalizationForm.FormD)
        Dim removeDiacriticsRegex As New Regex("[^a-zA-Z0-9 ]")
        Dim removeDiacritics As String = removeDiacriticsRegex.Replace(formD, "")
        Return removeDiacritics
    End Function

    ''' <summary>
    ''' Joins the two tables on client, company, month, year and variable code and reads VALOR for
    ''' the fixed Id in the filter. A null VALOR gives 0, and so does a missing row, because Nothing
    ''' for a Decimal is zero, so callers cannot tell the two cases apart.
    ''' </summary>
    Function obtener_porsalud() As Decimal
        Dim SqlCmd1 As SqlCommand
        Dim dr1 As SqlDataReader
        Dim resp As Decimal = Nothing
        SqlCmd1 = New SqlCommand
        Abre_Coneccion(False)
        SqlCmd1.CommandText = String.Format("SELECT VALOR FROM REMEXIGIDAS A,REMVARAIBLES B WHERE A.CLIENTE=B.CLIENTE And A.EMPRESA=B.EMPRESA AND A.MES=B.MES AND A.ANO=B.ANO AND A.CODVAR=B.CODVAR AND A.ID=15  AND A.CLIENTE=@Cliente AND A.EMPRESA=@Empresa AND A.MES=@Mes And A.ANO=@Ano")
        SqlCmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        SqlCmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Val turns the combo text into a Double, so month "3" is sent as the number 3 rather than
        ' as text.
        SqlCmd1.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        SqlCmd1.Parameters.AddWithValue("@Ano", Val(ComboAno.Text))
        SqlCmd1.Connection = Conn
        dr1 = SqlCmd1.ExecuteReader()
        If dr1.Read() Then
            resp = IIf(DBNull.Value.Equals(dr1("VALOR")), 0, dr1("VALOR"))
        Else
            resp = Nothing
        End If
        dr1.Close()
        Cierra_Coneccion()
        Return resp
    End Function

    ''' <summary>
    ''' Follows the same pattern as obtener_porsalud for one fixed variable code in REMVARAIBLES. It
    ''' returns 0 both for a null VALOR and for a missing row.
    ''' </summary>
    Function obtener_pormutual() As Decimal
        Dim SqlCmd2 As SqlCommand
        Dim dr2 As SqlDataReader
        Dim res2 As Decimal = Nothing
        SqlCmd2 = New SqlCommand
        Abre_Coneccion(False)
        SqlCmd2.CommandText = String.Format("SELECT VALOR FROM REMVARAIBLES WHERE CODVAR ='C235' AND CLIENTE=@Cliente AND EMPRESA=@Empresa AND MES=@Mes And ANO=@Ano")
        SqlCmd2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        SqlCmd2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        SqlCmd2.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        SqlCmd2.Parameters.AddWithValue("@Ano", Val(ComboAno.Text))
        SqlCmd2.Connection = Conn
        dr2 = SqlCmd2.ExecuteReader()
        If dr2.Read() Then
            res2 = IIf(DBNull.Value.Equals(dr2("VALOR")), 0, dr2("VALOR"))
        Else
            res2 = Nothing
        End If
        dr2.Close()
        Cierra_Coneccion()
        Return res2
    End Function

    ''' <summary>
    ''' Writes the file of the type chosen in combotipo2 for the center in combocresultado2, using
    ''' the year and month combos shared with the other exports. The procedure returns finished
    ''' lines in its first column, so these lines skip Valida_Lineas.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim DGrupal As DataTable
        Dim CodMutual As String = "00"
        Dim Cadena As String

        If combocresultado2.Text = "" Then
            MsgBox("Debe Seleccionar Centro de Resultado a Procesar")
            Exit Sub
        End If
        If combotipo2.Text = "" Then
            MsgBox("Debe Seleccionar Tipo de Archivo a Procesar")
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            DGrupal = New DataTable

            If combocresultado2.Text = "Todos" Then
                Abre_Coneccion(False)
                Dim Ad As New SqlDataAdapter("exec TORVEREX_mcresultados_buscar @Cliente,@Empresa,'Si'", Conn)
                Ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                Ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                Ad.Fill(DGrupal)
                Cierra_Coneccion()
            Else
                DGrupal.Columns.Add("CResultado", Type.GetType("System.String"))
                DGrupal.Columns.Add("Activo", Type.GetType("System.String"))
                DGrupal.Rows.Add(combocresultado2.Text, "Si")
            End If
            Dim Lineas As New List(Of String)
            Dim DoDatos As DataTable
            Dim OAdpDatos As SqlDataAdapter
            For Each fila As DataRow In DGrupal.Rows
                If fila(0).ToString <> "" Then
                    DoDatos = New DataTable
                    OAdpDatos = New SqlDataAdapter("exec TORVEREX_RECAUDACIONELECTRONICA_CANDES @Cliente,@Empresa,@CResultado,@Mes,@Ano,@Tipo", Conn)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@CResultado", fila(0).ToString)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Mes", ComboMes.Text)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Ano", ComboAno.Text)
                    OAdpDatos.SelectCommand.Parameters.AddWithValue("@Tipo", combotipo2.Text)
                    OAdpDatos.Fill(DoDatos)
                    If DoDatos.Rows.Count > 0 Then
                        For Each doctable As DataRow In DoDatos.Rows
                            Cadena = ""
                            Lineas.Add(doctable(0).ToString)
                        Next
                    End If
                End If

            Next
            Dim sDir As String = System.IO.Path.GetDirectoryName(VELTEVIK_RutaAuxiliares & "\")
            If (Not System.IO.Directory.Exists(sDir)) Then System.IO.Directory.CreateDirectory(sDir)
            Dim fic As String = VELTEVIK_RutaAuxiliares & "\" & "RE" & Me.combotipo2.Text.Trim & ComboMes.Text & ComboAno.Text & combocresultado2.Text & ".txt"

            Using w As StreamWriter = New StreamWriter(fic, False)
                For Each row As String In Lineas
                    ' Lines of 10 characters or fewer are dropped, and the rest are written
                    ' unchanged, with no separator removed.
                    If row.Length > 10 Then
                        w.WriteLine(row)
                    End If
                Next
            End Using
            Me.Cursor = Cursors.Default
            MsgBox("Finalizo Generacion de Archivo")
            Process.Start(fic)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormAux As FormAAyuda
        FormAux = New FormAAyuda
        ' This form's name is passed through VELTEVIK_LlaveActual. The help form opens with Show
        ' instead of ShowDialog, so it does not block this form.
        VELTEVIK_LlaveActual = "FormBRemObligadaPrevired"
        FormAux.Show()
    End Sub
End Class
