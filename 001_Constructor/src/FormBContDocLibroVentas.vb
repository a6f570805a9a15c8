' Searches document headers for the current client, company and year through a stored procedure,
' shows them in two grids and opens an edit form for new or existing entries. Load copies the
' shared VELTEVIK_ globals into fields, fills the filter combos, runs Buscar and then gates Nuevo,
' Importar and Exportar on the period state. Buscar fills DGVBuscar and then calls buscar2, which
' reruns the same query into Grilla; ExportarExcel exports Grilla, while the file builders read
' DGVBuscar or their own query. Other forms are driven by writing VELTEVIK_AccionActual,
' VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 before ShowDialog. Option Compare Text makes the
' = and Select Case string comparisons in this file case-insensitive, including the book-type and
' action checks.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormBContDocLibroVentas

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load. DGVBuscar_DoubleClick compares it with
    ''' "Seleccionar" to choose between selecting and editing, and any other value means edit.
    ''' </summary>
    Public MOD_AccionActual As String

    ''' <summary>
    ''' Book type taken from VELTEVIK_LlaveActual at load. It is passed to the edit form and to the
    ''' book procedures, and the values "Compras", "Ventas", "Honorarios" or "Otras compras" pick
    ''' the auxiliary file names.
    ''' </summary>
    Public wtipolibro As String
    ''' <summary>
    ''' IdLibroCabeza of the row to re-select after a search, where 0 means no row is re-selected.
    ''' Editar sets it, and it stays set across later searches.
    ''' </summary>
    Public KeyBuscar As Int64
    Public widper As Long
    Public booPeriodoLAuxiliar As Boolean


    Private Sub FormBContDocLibroVentas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBContDocLibroVentas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContDocLibroVentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These globals are copied at load because Nuevo, Editar and ButtonAyuda_Click overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual before opening other forms.
        MOD_AccionActual = VELTEVIK_AccionActual
        wtipolibro = VELTEVIK_LlaveActual
        ' Starting at 0 keeps the first Buscar from trying to re-select a row.
        KeyBuscar = 0


        ' Inicia_campos must run before Buscar, because Buscar reads the filter combos it fills.
        ' The month combo starts at VELTEVIK_Fecha's month, so the first search sends that month.
        Inicia_campos()
        Inicia_Usuario()

        Dim Fecha_Desde As String = Fechas_Retornar_Desde()
        dtpFechaDesde.Text = Fecha_Desde.ToString

        Dim Fecha_Hasta As String = Fechas_Retornar_Hasta()
        dtpFechaHasta.Text = Fecha_Hasta.ToString

        Buscar()

        ' This runs after Inicia_Usuario, so an open period still follows the permission check for
        ' ButtonNuevo.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            'No permitir  Nuevo si el Periodo esta Cerrado
            ButtonNuevo.Enabled = False
        Else
            ButtonNuevo.Enabled = Valida_Usuario("H26", 2)
        End If

        ' booPeriodoLAuxiliar blocks Nuevo, Importar and Exportar with a "Periodo Cerrado"
        ' message. It is evaluated once, for VELTEVIK_Fecha's month and year.
        Dim xMes As String = Month(VELTEVIK_Fecha)
        Dim xAno As String = Year(VELTEVIK_Fecha)
        ' PeriodoLAuxiliar receives the month and year as strings, converted from the integer
        ' results of Month and Year.
        If PeriodoLAuxiliar(xMes, xAno) Then
            booPeriodoLAuxiliar = True
        Else
            booPeriodoLAuxiliar = False

        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If booPeriodoLAuxiliar Then
            MsgBox("Periodo  Cerrado")
        Else
            Nuevo()
        End If

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' In select mode a double-click calls Editar("Seleccionar"), which opens no form but still
    ''' passes the selection guard and reruns Buscar. In every other mode the row opens in the edit
    ''' dialog.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub

    ''' <summary>
    ''' Opens the edit form modally for a new entry. Unlike Editar, no Buscar follows the dialog, so
    ''' a new document appears in the grid only on the next search, and KeyBuscar is left as it was.
    ''' </summary>
    Private Sub Nuevo()

        Dim f As New FormEContDocLibroVentas

        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 tells the edit form to create a new entry. VELTEVIK_LlaveActual2 passes the book type.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = wtipolibro

        f.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens the current DGVBuscar row in the edit form when Param is "Editar", while other values
    ''' open nothing. In both cases, when a selected cell exists, Buscar then reloads both grids and
    ''' uses KeyBuscar to return to the edited row.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim f As New FormEContDocLibroVentas

        ' Without a current, selected cell there is no row to read, so the method returns before
        ' both the dialog and the refresh. The FormEContDocLibroVentas instance created above is
        ' then never shown.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If DGVBuscar.CurrentCell.Selected = False Then Exit Sub

        If Param = "Editar" Then
            VELTEVIK_AccionActual = "Editar"
            ' VELTEVIK_LlaveActual hands the row id to the edit form. KeyBuscar keeps the same id so
            ' the Buscar call after the dialog can select and scroll back to this row.
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            KeyBuscar = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual2 = wtipolibro
            f.ShowDialog()
        End If

        Buscar()
    End Sub


    ''' <summary>
    ''' Fills DGVBuscar from TORVEREX_contBolVenta_cabeza_buscar using the client, the company,
    ''' VELTEVIK_Fecha's year and the four filter combos. It then re-selects KeyBuscar's row and
    ''' calls buscar2 to fill Grilla with the same query.
    ''' </summary>
    Private Sub Buscar()


        ' The shared connection is opened here and closed in the Finally, so a failed Fill still
        ' closes it before the exception leaves Buscar.
        Abre_Coneccion(False)

        Dim strSQL As String = "exec TORVEREX_contBolVenta_cabeza_buscar @Cliente,@Empresa,@Ano,@Mes,@TipoDoc,@EstadoCont,@EstadoAprobado"

        Dim MyDataAdapter As New SqlClient.SqlDataAdapter(strSQL, Conn)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        ' Val turns the month text into a number, and a blank or non-numeric month gives 0, which
        ' is sent as "0". For example, "3" sends 3 and "" sends "0".
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), "0"))
        ' Blank combos are sent as empty strings rather than DBNull, so the procedure receives ""
        ' for any filter that was not chosen.
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@TipoDoc", IIf(ComboTipoDoc.Text <> "", ComboTipoDoc.Text, ""))
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@EstadoCont", IIf(ComboEstadoCont.Text <> "", ComboEstadoCont.Text, ""))
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        Dim MyBindingSource As New BindingSource
        Dim MyTable As New DataTable

        Try
            MyDataAdapter.Fill(MyTable)
            MyBindingSource.DataSource = MyTable
        Finally
            Cierra_Coneccion()
        End Try

        ' The grid first binds to the table itself. When KeyBuscar is set it is rebound to the
        ' BindingSource, so that moving Position also moves the grid's current row.
        DGVBuscar.DataSource = MyBindingSource.DataSource
        DGVBuscar.Refresh()

        If Not KeyBuscar = 0 Then
            ' Find returns -1 when the id is not in the new result, for example after the filter
            ' month changes, and the scroll is then skipped.
            Dim SelIndex As Integer = MyBindingSource.Find("IdLibroCabeza", KeyBuscar)
            MyBindingSource.Position = SelIndex
            DGVBuscar.DataSource = MyBindingSource

            If SelIndex >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = SelIndex
        End If

        ' Editing is enabled only once a search has bound rows; Inicia_campos keeps it disabled
        ' until then.
        ButtonEditar.Enabled = True

        'busco datos cabecera
        buscar2()

    End Sub

    ''' <summary>
    ''' Sets the starting filters and lists. Each filter combo except the document type has a blank
    ''' first item, which Buscar sends as an empty value. The document-type combos have no blank
    ''' item, so a type is always selected at start.
    ''' </summary>
    Private Sub Inicia_campos()

        ' LblAno shows VELTEVIK_Fecha's year, and btnCreaLibElec later sends this label text as
        ' @Ano.
        LblAno.Text = Year(VELTEVIK_Fecha)

        ComboEstadoCont.Text = ""

        ComboMes.Items.Clear()
        ComboMes.Items.Add("")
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
        ' The month starts at VELTEVIK_Fecha's month. The blank item lets the user search the whole
        ' year.
        ComboMes.Text = Month(VELTEVIK_Fecha)

        ComboEstadoCont.Items.Clear()
        ComboEstadoCont.Items.Add("")
        ComboEstadoCont.Items.Add(aEstadoCont(0))
        ComboEstadoCont.Items.Add(aEstadoCont(1))
        ' Index 0 is the blank item, so no accounting-state filter is applied at start.
        ComboEstadoCont.SelectedIndex = 0

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0

        ' ComboTipoDoc filters the grid. cboTipoDoc below holds the same three types for the
        ' import panel, and btnImportar copies its choice back into ComboTipoDoc.
        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.Items.Add(aTipoDoc(28))  '"Boleta Venta"
        ComboTipoDoc.Items.Add(aTipoDoc(38))  '"Boleta Exenta Electronica"
        ComboTipoDoc.Items.Add(aTipoDoc(43))  '"Boleta Electronica"
        ComboTipoDoc.SelectedIndex = 0


        ButtonEditar.Enabled = False

        ' Full-row, single selection makes CurrentCell.Selected true for the clicked row, which
        ' Editar and the file viewers require before they act.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        PanelImportar.Visible = False

        cboTipoDoc.Items.Clear()
        cboTipoDoc.Items.Add(aTipoDoc(28))  '"Boleta Venta"
        cboTipoDoc.Items.Add(aTipoDoc(38))  '"Boleta Exenta Electronica"
        cboTipoDoc.Items.Add(aTipoDoc(43))  '"Boleta Electronica"
        cboTipoDoc.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Disables Nuevo when the permission check fails. Load may still change the button afterwards
    ''' according to the period state.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If Valida_Usuario("H26", 2) = False Then
            ButtonNuevo.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' Runs TORVEREX_contlibrocabeza_buscar twice on one command for VELTEVIK_Fecha's period, once
    ''' with 'Descuadrado' and once with 'Pendiente' in fixed positions of its argument list. If
    ''' either run returns any row, one combined warning is shown.
    ''' </summary>
    Private Sub Chequea_Descuadrados()

        Dim strMsg As String = ""

        Abre_Coneccion(False)

        Dim Comm As New SqlCommand
        Comm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Comm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Comm.Parameters.AddWithValue("@TipoLibro", wtipolibro & "")
        Comm.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        ' The period checked is VELTEVIK_Fecha's month, not the month selected in ComboMes.
        Comm.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
        Comm.CommandText = String.Format("exec TORVEREX_contlibrocabeza_buscar @Cliente,@Empresa,@TipoLibro,@Ano,@Mes,'','',0,'','Descuadrado','a.IdLibroCabeza desc'")
        Comm.Connection = Conn
        Dim Registro As SqlDataReader = Comm.ExecuteReader()

        ' Only the first Read matters: one row is enough to add the warning, and no rows leave
        ' strMsg unchanged.
        If Registro.Read Then
            strMsg = strMsg & ("Existen documentos descuadrados en este periodo." & Chr(13) & " Debe filtrar por Cuadratura = 'Descuadrado' y corregir los documentos." & Chr(13))
        End If
        ' The reader must be closed before the second ExecuteReader runs on the same connection.
        Registro.Close()

        Comm.CommandText = String.Format("exec TORVEREX_contlibrocabeza_buscar @Cliente,@Empresa,@TipoLibro,@Ano,@Mes,'','',0,'Pendiente','','a.IdLibroCabeza desc'")
        Comm.Connection = Conn
        Registro = Comm.ExecuteReader()

        If Registro.Read Then
            strMsg = strMsg & ("Existen documentos sin centralizar en este periodo." & Chr(13) & " Debe filtrar por Estado = 'Pendiente' y centralizar los documentos.")
        End If
        Registro.Close()

        Cierra_Coneccion()

        ' When both checks find nothing, no message appears.
        If Not strMsg = "" Then
            MsgBox("ATENCION" & Chr(13) & strMsg)
        End If

    End Sub


    ''' <summary>
    ''' Shows the whole text of the book's .Txt file for the chosen month and year in a message box.
    ''' The file check comes before the grid check, so a missing file is reported even when no row
    ''' is selected.
    ''' </summary>
    Private Sub ButtonVerArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strRuta As String
        Dim strArchi As String = ""
        ' A wtipolibro outside these four leaves strArchi empty. The path then starts with "-"
        ' right after VELTEVIK_RutaAuxiliares.
        If wtipolibro = "Compras" Then
            strArchi = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            strArchi = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            strArchi = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            strArchi = "\LibroOtrasCompras"
        End If

        ' This undated name is replaced in every case by one of the two dated names below.
        strRuta = VELTEVIK_RutaAuxiliares & strArchi & ".Txt"

        ' A blank month falls back to VELTEVIK_Fecha's month, as in btnCreaLibElec_Click, so both look
        ' for the same file name.
        If ComboMes.Text = "" Then
            strRuta = VELTEVIK_RutaAuxiliares & strArchi & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".Txt"
        Else
            strRuta = VELTEVIK_RutaAuxiliares & strArchi & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".Txt"
        End If

        If Not IO.File.Exists(strRuta) Then
            MsgBox("Archivo No existe.")
            Exit Sub
        End If

        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If DGVBuscar.CurrentCell.Selected = False Then Exit Sub

        ' ReadAllText loads the entire file into memory before it is displayed.
        Dim contents As String = My.Computer.FileSystem.ReadAllText(strRuta)
        MsgBox(contents)

    End Sub


    ''' <summary>
    ''' Writes a semicolon-separated text file with a header line and one line for each DGVBuscar
    ''' row whose TipoDoc is one of fifteen aTipoDoc entries. The file name always uses the
    ''' LibroCompras prefix, with the same year and month rule as the other file handlers, and an
    ''' existing file is overwritten.
    ''' </summary>
    Private Sub ButtonCrearArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim strRuta As String
        Dim strLinea As String

        Dim strTipoDoc As String
        Dim strArchi As String


        ' The folder is created first because CreateText cannot write into a missing folder; dinfo
        ' itself is not used.
        If Not IO.Directory.Exists(VELTEVIK_RutaAuxiliares) Then
            Dim dinfo As IO.DirectoryInfo = IO.Directory.CreateDirectory(VELTEVIK_RutaAuxiliares)
        End If

        strArchi = "\LibroCompras.txt"
        strRuta = VELTEVIK_RutaAuxiliares & strArchi
        If ComboMes.Text = "" Then
            strRuta = VELTEVIK_RutaAuxiliares & "\LibroCompras-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".Txt"
        Else
            strRuta = VELTEVIK_RutaAuxiliares & "\LibroCompras-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".Txt"
        End If

        Using sw As IO.StreamWriter = IO.File.CreateText(strRuta)

            ' There are sixteen header fields. Each row line below writes its fields in this
            ' order, taking NUMREG from IdLibroCabeza and CIUDAD from Provincia.
            strLinea = "NUMREG" & ";" &
                        "RUT" & ";" &
                        "RAZSOC" & ";" &
                        "GIRO" & ";" &
                        "COMUNA" & ";" &
                        "CIUDAD" & ";" &
                        "DIR" & ";" &
                        "TIPODOC" & ";" &
                        "NUMFACT" & ";" &
                        "FECHA" & ";" &
                        "VENCIMIE" & ";" &
                        "SUBTOTAL" & ";" &
                        "AFECTO" & ";" &
                        "EXENTO" & ";" &
                        "IVA" & ";" &
                        "TOTAL"


            sw.WriteLine(strLinea)

            If DGVBuscar.Rows.Count > 0 Then

                ' Rows are read from DGVBuscar, so the file follows the filters of the last
                ' search.
                For i As Integer = 0 To DGVBuscar.Rows.Count - 1

                    strTipoDoc = DGVBuscar.Item("TipoDoc", i).Value

                    If strTipoDoc = aTipoDoc(0) Or strTipoDoc = aTipoDoc(1) Or strTipoDoc = aTipoDoc(2) Or
                            strTipoDoc = aTipoDoc(3) Or strTipoDoc = aTipoDoc(4) Or strTipoDoc = aTipoDoc(5) Or
                        strTipoDoc = aTipoDoc(6) Or strTipoDoc = aTipoDoc(7) Or strTipoDoc = aTipoDoc(8) Or
                        strTipoDoc = aTipoDoc(9) Or strTipoDoc = aTipoDoc(10) Or strTipoDoc = aTipoDoc(11) Or
                        strTipoDoc = aTipoDoc(39) Or strTipoDoc = aTipoDoc(40) Or strTipoDoc = aTipoDoc(41) Then


                        strLinea = ""

                        strLinea = strLinea & (DGVBuscar.Item("IdLibroCabeza", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Rut", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("RazonSocial", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Giro", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Comuna", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Provincia", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Direccion", i).Value) & ";" ' direccion


                        ' The TIPODOC code depends on the type and, for aTipoDoc(0), (9) and (3),
                        ' on whether Neto is zero. For example, an aTipoDoc(0) row with Neto 0
                        ' gets "10", and the same type with Neto 1500 gets "45".
                        If (strTipoDoc = aTipoDoc(0) And DGVBuscar.Item("Neto", i).Value <> 0) Then
                            strLinea = strLinea & "45" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(0) And DGVBuscar.Item("Neto", i).Value = 0) Then
                            strLinea = strLinea & "10" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(9) And DGVBuscar.Item("Neto", i).Value <> 0) Then
                            strLinea = strLinea & "46" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(9) And DGVBuscar.Item("Neto", i).Value = 0) Then
                            strLinea = strLinea & "20" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(3) And DGVBuscar.Item("Neto", i).Value <> 0) Then
                            strLinea = strLinea & "13" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(3) And DGVBuscar.Item("Neto", i).Value = 0) Then
                            strLinea = strLinea & "14" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(1)) Then
                            strLinea = strLinea & "21" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(10)) Then
                            strLinea = strLinea & "11" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(2)) Then
                            strLinea = strLinea & "22" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(11)) Then
                            strLinea = strLinea & "12" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(39)) Then
                            strLinea = strLinea & "56" & ";"
                        ElseIf (strTipoDoc = aTipoDoc(40)) Then
                            strLinea = strLinea & "914" & ";"
                        End If

                        strLinea = strLinea & (DGVBuscar.Item("NroDoc", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("FechaDoc", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("FechaVence", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Suma", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Neto", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("exento", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Iva", i).Value) & ";"
                        strLinea = strLinea & (DGVBuscar.Item("Total", i).Value)


                        sw.WriteLine(strLinea)

                    End If


                Next

                sw.Close()

            End If

        End Using

        MsgBox("Proceso Terminado")

    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim fa As New FormAAyuda
        ' The help form receives this form's name through VELTEVIK_LlaveActual, which stays set
        ' afterwards.
        VELTEVIK_LlaveActual = "FormBContDocLibroVentas"
        fa.Show()

    End Sub

    ''' <summary>
    ''' Fills a table from Rpt_Informe_contlibroscontablesEnvio for the shown year and chosen month
    ''' and writes it to a semicolon-separated .csv in VELTEVIK_RutaAuxiliares. The file is named
    ''' like the .Txt files but with the .csv extension, and btnVerLibElec opens the same name.
    ''' </summary>
    Private Sub btnCreaLibElec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strLinea As String

        Dim ArchiNom As String
        Dim NombreGuardar As String


        ' An empty grid stops the method before any query runs, even though the file content comes
        ' from the procedure and not from the grid.
        If DGVBuscar.Rows.Count <= 0 Then
            Exit Sub
        End If


        Abre_Coneccion(False)

        Dim strSQL As String = "exec Rpt_Informe_contlibroscontablesEnvio @Cliente,@Empresa,@Ano,@Mes,@TipoLibro"

        Dim MyDataAdapter As New SqlClient.SqlDataAdapter(strSQL, Conn)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", LblAno.Text)
        ' Unlike Buscar, the month goes as raw combo text and may be empty. The year comes from
        ' LblAno, which Inicia_campos sets from VELTEVIK_Fecha.
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", ComboMes.Text)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@TipoLibro", wtipolibro & "")
        Dim MyTable As New DataTable

        Try
            MyDataAdapter.Fill(MyTable)
            ' The first two result columns are dropped by removing column 0 twice, because each
            ' removal shifts the remaining columns left. If Fill or a removal fails, the error is
            ' shown and the file is still written from whatever the table holds.
            MyTable.Columns.Remove(MyTable.Columns(0).ColumnName)
            MyTable.Columns.Remove(MyTable.Columns(0).ColumnName)

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        Cierra_Coneccion()


        strLinea = ""

        If Not IO.Directory.Exists(VELTEVIK_RutaAuxiliares) Then
            Dim dinfo As IO.DirectoryInfo = IO.Directory.CreateDirectory(VELTEVIK_RutaAuxiliares)
        End If

        ArchiNom = ""
        If wtipolibro = "Compras" Then
            ArchiNom = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            ArchiNom = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            ArchiNom = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            ArchiNom = "\LibroOtrasCompras"
        End If
        NombreGuardar = VELTEVIK_RutaAuxiliares & ArchiNom & ".csv"
        ' With no month selected, the name uses VELTEVIK_Fecha's month. Month is not zero-padded, so
        ' month 3 gives "\LibroVentas-<año>-3.csv".
        If ComboMes.Text = "" Then
            NombreGuardar = VELTEVIK_RutaAuxiliares & ArchiNom & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".csv"
        Else
            NombreGuardar = VELTEVIK_RutaAuxiliares & ArchiNom & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".csv"
        End If

        Using sw As IO.StreamWriter = IO.File.CreateText(NombreGuardar)

            ' The header joins the column names with ";" and then cuts the trailing separator. For
            ' columns A and B, the loop builds "A;B;" and Remove leaves "A;B".
            For Each column As DataColumn In MyTable.Columns
                strLinea = strLinea & column.ColumnName & ";"
            Next

            strLinea = strLinea.ToString.Remove(Len(strLinea) - 1, 1)
            sw.WriteLine(strLinea)

            strLinea = ""

            For Each row As DataRow In MyTable.Rows
                For Each column As DataColumn In MyTable.Columns
                    ' ToString turns DBNull into an empty field.
                    strLinea = strLinea & row(column.ColumnName).ToString & ";"
                Next

                strLinea = strLinea.ToString.Remove(Len(strLinea) - 1, 1)
                sw.WriteLine(strLinea)
                strLinea = ""
            Next

            sw.Close()
        End Using

        MsgBox("Proceso Terminado")

    End Sub

    ''' <summary>
    ''' Opens the book's .csv for the chosen month with the program the shell associates with that
    ''' extension. As in ButtonVerArchivo, the file must exist and a grid row must be selected.
    ''' </summary>
    Private Sub btnVerLibElec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strRuta As String
        Dim strArchi As String = ""
        If wtipolibro = "Compras" Then
            strArchi = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            strArchi = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            strArchi = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            strArchi = "\LibroOtrasCompras"
        End If
        strRuta = VELTEVIK_RutaAuxiliares & strArchi & ".csv"

        If ComboMes.Text = "" Then
            strRuta = VELTEVIK_RutaAuxiliares & strArchi & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".csv"
        Else
            strRuta = VELTEVIK_RutaAuxiliares & strArchi & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".csv"
        End If

        If Not IO.File.Exists(strRuta) Then
            MsgBox("Archivo No existe.")
            Exit Sub
        End If

        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If DGVBuscar.CurrentCell.Selected = False Then Exit Sub

        Dim pinfo As New ProcessStartInfo
        pinfo.UseShellExecute = True
        pinfo.FileName = strRuta
        Process.Start(pinfo)

    End Sub

    ''' <summary>
    ''' Shows the import panel unless the period is closed, starting both number fields at 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Cerrado.")
        Else
            PanelImportar.Visible = True
            txtNroDesde.Text = 0
            txtNroHasta.Text = 0
        End If


    End Sub

    Private Sub ButtonSalirImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirImportar.Click
        PanelImportar.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the import panel and runs TORVEREX_contBolVenta_Importacion for cboTipoDoc's type.
    ''' The checks run in order and stop at the first failure: both numbers must be numeric, the
    ''' dates must not be reversed, number mode needs a nonzero range, and Desde must not be above
    ''' Hasta.
    ''' </summary>
    Private Sub btnImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportar.Click
        Dim Err_Conv As Boolean
        Err_Conv = True
        If IsNumeric(txtNroDesde.Text) = False Then
            MessageBox.Show("ingrese numero valido para Nro. Desde, primer rango")
            Err_Conv = False
        Else
            If IsNumeric(txtNroHasta.Text) = False Then
                MessageBox.Show("ingrese numero valido para Nro. Hasta, primer rango")
                Err_Conv = False
            Else
                'es numero
                If dtpFechaDesde.Value > dtpFechaHasta.Value Then
                    MessageBox.Show("rango de fechas no es valido")
                    Err_Conv = False
                Else
                    ' In number mode a range of 0 to 0 is rejected. In date mode the number fields
                    ' are read-only at 0, so this check and the next one pass.
                    If RdBNro.Checked = True And txtNroDesde.Text = 0 And txtNroHasta.Text = 0 Then
                        MessageBox.Show("ingrese rango de números válido")
                        Err_Conv = False
                    Else
                        ' The values are compared as numbers through Val, so "10" to "5" is
                        ' rejected while "5" to "10" passes.
                        If Val(txtNroDesde.Text) > Val(txtNroHasta.Text) Then
                            MessageBox.Show("ingrese rango de números válido")
                            Err_Conv = False
                        Else

                            If Err_Conv = True Then
                                Dim Cmd As String = ""
                                Cmd = "exec TORVEREX_contBolVenta_Importacion @Cliente,@Empresa,@TipoDoc,@FechaDesde,@FechaHasta,@NroDesde,@NroHasta"
                                Abre_Coneccion(False)
                                Try
                                    Dim Comando As New SqlCommand(Cmd, Conn)
                                    Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                                    Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                                    Comando.Parameters.AddWithValue("@TipoDoc", cboTipoDoc.Text)
                                    ' The dates are sent as "yyyy-MM-dd" text, and the numbers are
                                    ' sent as the raw text of the boxes.
                                    Comando.Parameters.AddWithValue("@FechaDesde", dtpFechaDesde.Value.ToString("yyyy-MM-dd"))
                                    Comando.Parameters.AddWithValue("@FechaHasta", dtpFechaHasta.Value.ToString("yyyy-MM-dd"))
                                    Comando.Parameters.AddWithValue("@NroDesde", txtNroDesde.Text)
                                    Comando.Parameters.AddWithValue("@NroHasta", txtNroHasta.Text)
                                    Comando.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' A failed import only shows the message. The connection is
                                    ' still closed, the panel hidden and the grid reloaded below.
                                    MessageBox.Show(ex.Message)
                                End Try
                                Cierra_Coneccion()

                                PanelImportar.Visible = False
                                ' Setting ComboTipoDoc to the imported type makes the following
                                ' Buscar list that type.
                                ComboTipoDoc.Text = cboTipoDoc.Text
                                Buscar()
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Switching mode enables only the chosen inputs and calls Valores, so values typed in the
    ''' other mode are lost.
    ''' </summary>
    Private Sub RdBFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBFecha.CheckedChanged
        If RdBFecha.Checked = True Then
            HabilitaFechas()
        End If
    End Sub

    Private Sub RdBNro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBNro.CheckedChanged
        If RdBNro.Checked = True Then
            HabilitaNros()
        End If
    End Sub

    Private Sub HabilitaFechas()
        dtpFechaDesde.Enabled = True
        dtpFechaHasta.Enabled = True
        txtNroDesde.ReadOnly = True
        txtNroHasta.ReadOnly = True
        Valores()
    End Sub
    Private Sub HabilitaNros()
        dtpFechaDesde.Enabled = False
        dtpFechaHasta.Enabled = False
        txtNroDesde.ReadOnly = False
        txtNroHasta.ReadOnly = False
        Valores()
    End Sub
    ''' <summary>
    ''' Resets both dates to the current time and both numbers to 0.
    ''' </summary>
    Private Sub Valores()
        dtpFechaDesde.Value = Now
        dtpFechaHasta.Value = Now
        txtNroDesde.Text = 0
        txtNroHasta.Text = 0
    End Sub


    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' Loads the Crystal report chosen by VELTEVIK_Pais and points each report table at the
    ''' configured server and database. It passes the same filters Buscar uses and shows the report
    ''' modally in FormInformes, then closes and disposes the report once the viewer closes.
    ''' </summary>
    Private Sub Imprimir()

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes
        Dim nomRpt As String
        Select Case VELTEVIK_Pais
            Case "Peru", "Perú"
                nomRpt = "\Inf_ContBolVenta_PE.rpt"
            Case "Mexico"
                nomRpt = "\Inf_ContBolVenta_MX.rpt"
            Case Else
                nomRpt = "\Inf_ContBolVenta.rpt"
        End Select
        rpt.Load(VELTEVIK_RutaInformes & nomRpt)

        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim myconnectioninfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim reportTable As CrystalDecisions.CrystalReports.Engine.Table
        ' Each table's Location is rewritten to the configured database's dbo schema under the
        ' table's own name, so the report reads from that database.
        For Each reportTable In rpt.Database.Tables
            Dim tableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo = reportTable.LogOnInfo
            myconnectioninfo.ServerName = VELTEVIK_Conn_ftp
            myconnectioninfo.DatabaseName = VELTEVIK_Conn_bdatos
            myconnectioninfo.UserID = VELTEVIK_Conn_usuario
            myconnectioninfo.Password = VELTEVIK_Conn_clave
            tableLogOnInfo.ConnectionInfo = myconnectioninfo
            reportTable.ApplyLogOnInfo(tableLogOnInfo)
            reportTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            reportTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & reportTable.Name
        Next

        rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)

        ' Str puts a leading space before a positive number, so @Ano is sent as text that includes
        ' that space.
        rpt.SetParameterValue("@Ano", Str(Year(VELTEVIK_Fecha)))
        ' These use the same month and filter rules as Buscar, so the printout matches the grid's
        ' filters.
        rpt.SetParameterValue("@Mes", IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), "0"))
        rpt.SetParameterValue("@TipoDoc", IIf(ComboTipoDoc.Text <> "", ComboTipoDoc.Text, ""))
        rpt.SetParameterValue("@EstadoCont", IIf(ComboEstadoCont.Text <> "", ComboEstadoCont.Text, ""))
        rpt.SetParameterValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))

        f.CrystalReportViewer1.ReportSource = rpt
        f.ShowDialog()
        rpt.Close()
        rpt.Dispose()

    End Sub


    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        If booPeriodoLAuxiliar Then
            MsgBox("Periodo  Cerrado")
        Else
            ExportarExcel()
        End If

    End Sub
    ''' <summary>
    ''' FileName is cleared first so that a cancelled dialog leaves it empty and nothing is
    ''' exported. Exportador writes Grilla, which buscar2 filled, not DGVBuscar.
    ''' </summary>
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Me.Exportador.Export(Me.Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub


    ''' <summary>
    ''' Reruns Buscar's query into Grilla with a 5000-second command timeout and the wait cursor,
    ''' then tries to make KeyBuscar's row current.
    ''' </summary>
    Private Sub buscar2()

        Me.Cursor = Cursors.WaitCursor

        Abre_Coneccion(False)

        Dim strSQL As String = "exec TORVEREX_contBolVenta_cabeza_buscar @Cliente,@Empresa,@Ano,@Mes,@TipoDoc,@EstadoCont,@EstadoAprobado"

        Dim MyDataAdapter As New SqlClient.SqlDataAdapter(strSQL, Conn)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), "0"))
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@TipoDoc", IIf(ComboTipoDoc.Text <> "", ComboTipoDoc.Text, ""))
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@EstadoCont", IIf(ComboEstadoCont.Text <> "", ComboEstadoCont.Text, ""))
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        Dim MyBindingSource As New BindingSource
        Dim MyTable As New DataTable
        MyDataAdapter.SelectCommand.CommandTimeout = 5000
        Me.Cursor = Cursors.WaitCursor
        Try

            MyDataAdapter.Fill(MyTable)
            MyBindingSource.DataSource = MyTable

        Catch ex As Exception
            ' A failed Fill shows the error and the method continues, so MyBindingSource has no
            ' data source and Grilla ends up unbound.
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try


        Cierra_Coneccion()


        Grilla.DataSource = MyBindingSource.DataSource

        If Not KeyBuscar = 0 Then
            ' When the id is missing, Find gives -1 and Rows(-1) throws. The empty Catch ignores
            ' this, so no row is activated.
            Dim SelIndex As Integer = MyBindingSource.Find("IdLibroCabeza", KeyBuscar)
            Try

                MyBindingSource.Position = SelIndex
                Me.Grilla.Rows(SelIndex).Cells("IdLibroCabeza").Activate()

            Catch ex As Exception

            End Try
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike ButtonSalirImportar, cancelling also reruns Buscar.
    ''' </summary>
    Private Sub ButtonCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelar.Click
        PanelImportar.Visible = False
        Buscar()

    End Sub

End Class
