Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormBContDocM
    ''' <summary>
    ''' Compared with "Seleccionar" in the double-click handler and in Inicia_campos, which choose
    ''' between picker and edit behaviour.
    ''' </summary>
    Public MOD_AccionActual As String            'guarda la accio actual del formulario
    Public wtipolibro As String
    ''' <summary>
    ''' Id of the row last opened for editing. Buscar repositions the grid only when this is not 0,
    ''' and Load resets it to 0.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    ''' <summary>
    ''' The same instance is passed to SetATipoDoc for each ticked row in btndescargaacuse, and its
    ''' Z fields are read right after that call.
    ''' </summary>
    Private objTipoDoc As New TipoDoc
    ''' <summary>
    ''' Buscar and Inicia_campos each declare a local dt, so their tables are not stored in this
    ''' field.
    ''' </summary>
    Private dt As New DataTable
    ''' <summary>
    ''' Loaded once in Load; btndescargaacuse passes it to SetATipoDoc to look up each row's
    ''' document type.
    ''' </summary>
    Private dtParDoc As New DataTable
    Private VELTEVIK_IdLibroPaso As String = ""

    ''' <summary>
    ''' Reloads the grid each time the form becomes active, on top of the explicit Buscar calls. The
    ''' first showing after Load therefore queries twice.
    ''' </summary>
    Private Sub FormBContDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBContDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read before anything else so the document parameters are ready when rows are later
        ' ticked for acuse download.
        dtParDoc = ParamObtenerDocumentos()

        ' Keep a copy of the mode the form was opened with. Editar overwrites VELTEVIK_AccionActual
        ' with "Editar", so later checks read this copy instead.
        MOD_AccionActual = VELTEVIK_AccionActual 'guarda accion actual del sistema
        ' Must be set before Inicia_campos, because the document type list is chosen from it.
        wtipolibro = "Compras"
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        ' Hides the checkbox column that btndescargaacuse reads to find ticked rows.
        DGVBuscar.Columns("Sel").Visible = False
        ' Runs before the first Buscar, so the warning box appears before the grid is filled.
        Chequea_Descuadrados()
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Nuevo()
    End Sub


    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Reads the saved opening mode instead of VELTEVIK_AccionActual, because Editar("Editar")
        ' overwrites that global.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub

    ''' <summary>
    ''' Opens the edit dialog in new-document mode: key 0 and the book type go in through the
    ''' globals. KeyBuscar is left unchanged, so the reload afterwards scrolls back to the last
    ''' edited row, if there was one.
    ''' </summary>
    Private Sub Nuevo()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = wtipolibro
        FormEContDoc2M.ShowDialog()
        Buscar()
    End Sub

    ''' <summary>
    ''' Does nothing unless the grid has a current cell that is also selected. A Param other than
    ''' "Editar" or "Seleccionar" also does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The id reaches the edit dialog through VELTEVIK_LlaveActual. It is also kept in
                    ' KeyBuscar, so the following Buscar scrolls back to the same row.
                    VELTEVIK_LlaveActual = DGVBuscar("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = wtipolibro
                    FormEContDoc2M.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    ' Picker mode hands the id back to the caller through VELTEVIK_varnum1 and closes.
                    VELTEVIK_varnum1 = DGVBuscar("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the search procedure with the filter controls as parameters and the sort order as a
    ''' literal last argument. Each call fills a new DataTable, so earlier results are never merged
    ''' in. Text filters go through as typed, so an empty combo sends ''.
    ''' </summary>
    Private Sub Buscar()

        Dim cadena As String

        Abre_Coneccion(False)

        cadena = "exec TORVEREX_contlibrocabeza_buscar2 @cliente,@empresa,@tipolibro,@ano,@mes,@nombre,@tipodoc,@nrodoc,@estadocont,@estadoaprobado,@cuadratura,'a.NroCorr desc'"

        Dim da As New SqlClient.SqlDataAdapter(cadena, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@tipolibro", wtipolibro)
        ' The year always comes from VELTEVIK_Fecha; only the month can be chosen. An empty month or
        ' document number reaches the procedure as 0 through Val.
        da.SelectCommand.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        da.SelectCommand.Parameters.AddWithValue("@mes", Val(ComboMes.Text))
        da.SelectCommand.Parameters.AddWithValue("@nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
        da.SelectCommand.Parameters.AddWithValue("@nrodoc", Val(TxtNroDoc.Text))
        da.SelectCommand.Parameters.AddWithValue("@estadocont", ComboEstadoCont.Text)
        da.SelectCommand.Parameters.AddWithValue("@estadoaprobado", ComboEstadoAprobado.Text)
        da.SelectCommand.Parameters.AddWithValue("@cuadratura", ComboCuadratura.Text)
        Dim bs As New BindingSource
        Dim dt As New DataTable

        da.Fill(dt)
        bs.DataSource = dt
        Cierra_Coneccion()

        ' The table is bound first. A BindingSource is bound only when a row has to be found,
        ' because its Position is what moves the grid's current row.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        Dim indice As Integer
        If KeyBuscar <> 0 Then
            ' Find returns the row index of the first matching id, or -1. For example, with
            ' KeyBuscar 57 found at index 12, the current row becomes 12 and the grid scrolls so
            ' that row 12 is the first one shown.
            indice = bs.Find("IdLibroCabeza", KeyBuscar)
            bs.Position = indice
            DGVBuscar.DataSource = bs
            If indice >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = indice
            End If
        End If

        ' Inicia_campos disables this button, so editing becomes possible only once a search has
        ' filled the grid.
        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' Prints the same filtered list the grid shows, but sorted by IdLibroCabeza instead of
    ''' NroCorr. The report viewer is modal, and the report and viewer form are closed and disposed
    ''' only after it is dismissed.
    ''' </summary>
    Private Sub Imprimir()

        Dim sourceReporte As StreamReader
        Dim rptdocument As New ReportDocument
        Dim formr As FormInformes
        Dim Pais As String
        Dim archivorpt As String
        formr = New FormInformes
        Dim Table As CrystalDecisions.CrystalReports.Engine.Table
        Dim ConInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim LogonInfo As TableLogOnInfo

        Pais = VELTEVIK_Pais
        ' Because of Option Compare Text, "PERU" or "mexico" also match. Any other country gets
        ' the generic report.
        If Pais = "Peru" OrElse Pais = "Perú" Then
            archivorpt = "\Lis_ContLibros_PE.rpt"
        ElseIf Pais = "Mexico" Then
            archivorpt = "\Lis_ContLibros_MX.rpt"
        Else
            archivorpt = "\Lis_ContLibros.rpt"
        End If


        ' The report names begin with a backslash, so VELTEVIK_RutaInformes is joined without one.
        rptdocument.Load(VELTEVIK_RutaInformes & archivorpt)
        rptdocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ConInfo = New CrystalDecisions.Shared.ConnectionInfo
        ' The one ConnectionInfo is reused for every table. Each table gets the logon applied,
        ' then its Location is rewritten with the database name, so a table Libro in database
        ' Conta is read from "Conta.dbo.Libro".
        For Each Table In rptdocument.Database.Tables

            With ConInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            LogonInfo = Table.LogOnInfo
            LogonInfo.ConnectionInfo = ConInfo
            Table.ApplyLogOnInfo(LogonInfo)
            Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name

        Next


        ' Parameter names must match those defined inside the .rpt file. The values mirror the
        ' filters Buscar sends, including Val turning an empty month or number into 0.
        rptdocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rptdocument.SetParameterValue("@empresa", VELTEVIK_Empresa)

        rptdocument.SetParameterValue("@TipoLibro", wtipolibro)
        ' The year comes from LblAno, which Inicia_campos fills from VELTEVIK_Fecha, so it matches the
        ' year Buscar queries.
        rptdocument.SetParameterValue("@Ano", Val(LblAno.Text))
        rptdocument.SetParameterValue("@Mes", Val(ComboMes.Text))

        rptdocument.SetParameterValue("@Proveedor", TxtNombre.Text)
        rptdocument.SetParameterValue("@TipoDoc", ComboTipoDoc.Text)
        rptdocument.SetParameterValue("@NroDoc", Val(TxtNroDoc.Text))
        rptdocument.SetParameterValue("@EstadoCont", ComboEstadoCont.Text)
        rptdocument.SetParameterValue("@Estadoaprobado", ComboEstadoAprobado.Text)
        rptdocument.SetParameterValue("@Cuadratura", ComboCuadratura.Text)
        rptdocument.SetParameterValue("@Orden", "a.IdLibroCabeza desc")

        formr.CrystalReportViewer1.ReportSource = rptdocument

        formr.ShowDialog()
        rptdocument.Close()
        rptdocument.Dispose()
        formr.Dispose()

    End Sub

    ''' <summary>
    ''' Resets the filter controls and rebuilds every combo list. The blank first item in each
    ''' filter combo is selected and means no filter on that field, except the month, which starts
    ''' on the month of VELTEVIK_Fecha, so the first search covers only that period.
    ''' </summary>
    Private Sub Inicia_campos()

        Dim objTipoDoc As New TipoDoc
        Dim dt As New DataTable

        LblAno.Text = Year(VELTEVIK_Fecha)
        TxtNombre.Text = ""
        ComboTipoDoc.Text = ""
        TxtNroDoc.Text = ""
        ComboEstadoCont.Text = ""
        ComboCuadratura.Text = ""

        'MES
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
        ComboMes.Text = Month(VELTEVIK_Fecha)

        'MESCAMBIO
        CbMes.Items.Clear()
        CbMes.Items.Add("")
        CbMes.Items.Add("1")
        CbMes.Items.Add("2")
        CbMes.Items.Add("3")
        CbMes.Items.Add("4")
        CbMes.Items.Add("5")
        CbMes.Items.Add("6")
        CbMes.Items.Add("7")
        CbMes.Items.Add("8")
        CbMes.Items.Add("9")
        CbMes.Items.Add("10")
        CbMes.Items.Add("11")
        CbMes.Items.Add("12")
        CbMes.Text = Month(VELTEVIK_Fecha)
        PanelCambioMes.Visible = False


        'Ano
        CbAno.Items.Clear()
        ' Holds exactly the five years aAno(0) to aAno(4).
        CbAno.Items.Add(aAno(0))
        CbAno.Items.Add(aAno(1))
        CbAno.Items.Add(aAno(2))
        CbAno.Items.Add(aAno(3))
        CbAno.Items.Add(aAno(4))
        CbAno.Text = Year(VELTEVIK_Fecha)

        'CbEstadoCont
        ComboEstadoCont.Items.Clear()
        ComboEstadoCont.Items.Add("")
        ' This list uses aEstadoCont entries 0 and 1, while the approval list below uses
        ' aEstadoAprobado entries 1 and 2.
        ComboEstadoCont.Items.Add(aEstadoCont(0))
        ComboEstadoCont.Items.Add(aEstadoCont(1))
        ComboEstadoCont.SelectedIndex = 0

        'ComboEstadoAprobado
        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0

        'CbCuadratura
        ComboCuadratura.Items.Clear()
        ComboCuadratura.Items.Add("")
        ComboCuadratura.Items.Add("Cuadrado")
        ComboCuadratura.Items.Add("Descuadrado")
        ComboCuadratura.SelectedIndex = 0

        ' TipoDoct
        Select Case wtipolibro
            ' The match ignores case because of Option Compare Text. A book type outside these
            ' four cases leaves dt as the empty table declared above.
            Case "Compras"
                dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroCompras")
            Case "Ventas"
                dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroVentas")
            Case "Honorarios"
                dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroHonorarios")
            Case "Otras compras"
                dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroOtrasCompras")
        End Select

        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.Items.Add("")
        For Each Row As DataRow In dt.Rows
            ComboTipoDoc.Items.Add(Row("TipoDoc")) 'variable fila, item en la lista
        Next

        ButtonEditar.Enabled = False

        ' Full-row, single selection keeps CurrentCell and CurrentRow on one document, which
        ' Editar, the period change and the Centralizar click all rely on.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        Llena_TipoOperacionDetrae()

    End Sub

    Private Sub Llena_TipoOperacionDetrae()

        Dim scds As SqlDataAdapter
        Dim sql As String
        Dim ds As New DataSet

        sql = "SELECT Codigo,TipoOper FROM dbo.TipoOperacionDetrae"
        Abre_Coneccion(False)
        scds = New SqlDataAdapter(sql, Conn)
        scds.Fill(ds, "personal")
        cboOperacion.DataSource = ds.Tables("personal")
        cboOperacion.DisplayMember = "TipoOper"
        cboOperacion.ValueMember = "Codigo"
        Cierra_Coneccion()

    End Sub

    Private Sub Inicia_Usuario()

        Dim cad As String = 0

        If wtipolibro = "Compras" Then
            cad = "H2"
        ElseIf wtipolibro = "Ventas" Then
            cad = "H3"
        ElseIf wtipolibro = "Honorarios" Then
            cad = "H4"
        ElseIf wtipolibro = "Otras compras" Then
            cad = "H5"
        End If

    End Sub

    ''' <summary>
    ''' Runs the older search procedure twice on one command, reusing the same parameters and
    ''' changing only the literals. The first call passes 'Descuadrado' in the place before the sort
    ''' order, and the second passes 'Pendiente' one place earlier. Each call only checks whether at
    ''' least one row comes back. The two messages are joined, so one box can report both problems,
    ''' and no box appears when neither query returns rows.
    ''' </summary>
    Private Sub Chequea_Descuadrados()

        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        Dim cadena As String = ""

        Abre_Coneccion(False)

        cmd = New SqlCommand()
        cmd.CommandText = "exec TORVEREX_contlibrocabeza_buscar @cliente,@empresa,@tipolibro,@ano,@mes,'','',0,'','Descuadrado','a.IdLibroCabeza desc'"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@tipolibro", wtipolibro)
        ' Checks the period of VELTEVIK_Fecha, not the month picked in ComboMes.
        cmd.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        cmd.Parameters.AddWithValue("@mes", Month(VELTEVIK_Fecha))


        cmd.Connection = Conn  'Associate the command with the connection
        dr = cmd.ExecuteReader()

        If dr.Read() = True Then
            cadena = cadena & "Existen documentos descuadrados en este periodo." & Chr(13) _
                            & " Debe filtrar por Cuadratura = 'Descuadrado' y corregir los documentos." & Chr(13)

        End If

        ' The reader must be closed before the next ExecuteReader on the same connection, because
        ' ADO.NET allows only one open reader per connection unless MARS is enabled.
        dr.Close()

        cmd.CommandText = "exec TORVEREX_contlibrocabeza_buscar @cliente,@empresa,@tipolibro,@ano,@mes,'','',0,'Pendiente','','a.IdLibroCabeza desc'"


        cmd.Connection = Conn  'Associate the command with the connection
        dr = cmd.ExecuteReader()

        If dr.Read() = True Then
            cadena = cadena & "Existen documentos sin centralizar en este periodo." & Chr(13) _
                            & " Debe filtrar por Estado = 'Pendiente' y centralizar los documentos."

        End If

        dr.Close()

        Cierra_Coneccion()

        If cadena <> "" Then MsgBox("ATENCION" & Chr(13) & cadena)

    End Sub

    ''' <summary>
    ''' Builds the period file name the same way btnCreaLibElec does, with a .Txt extension, and
    ''' shows the whole text in a message box.
    ''' </summary>
    Private Sub ButtonVerArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerArchivo.Click

        Dim archivo As String
        Dim sourceReporte As String
        Dim tiporeporte As String = ""

        If wtipolibro = "Compras" Then
            tiporeporte = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            tiporeporte = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            tiporeporte = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            tiporeporte = "\LibroOtrasCompras"
        End If

        sourceReporte = VELTEVIK_RutaAuxiliares & tiporeporte & ".Txt"
        If ComboMes.Text = "" Then
            ' The file name is the book name, the year and the unpadded month. For example, month
            ' 3 gives "\LibroCompras-<year>-3.Txt". With no month picked, the month of VELTEVIK_Fecha
            ' is used.
            sourceReporte = VELTEVIK_RutaAuxiliares & tiporeporte & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".Txt"
        Else
            sourceReporte = VELTEVIK_RutaAuxiliares & tiporeporte & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".Txt"
        End If
        
        archivo = sourceReporte

        If Not File.Exists(archivo) Then
            MsgBox("Archivo No existe.")
        Else
            ' Even when the file exists, nothing is shown unless a grid cell is current and
            ' selected.
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                If DGVBuscar.CurrentCell.Selected = True Then
                    Dim fileReader As String
                    fileReader = My.Computer.FileSystem.ReadAllText(archivo)
                    MsgBox(fileReader)
                End If
            End If

        End If

    End Sub

    Private Sub ButtonCrearArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCrearArchivo.Click

    End Sub

    ''' <summary>
    ''' For each ticked row, maps its document type flags to one of three codes, then finds the
    ''' first reception with status "Aceptado" for that code, number and RUT. It saves that
    ''' reception's acuse XML to the temporary folder. Rows whose flags match none of the three
    ''' conditions, or that have no accepted reception, are skipped without notice.
    ''' </summary>
    Private Sub btndescargaacuse_Click(sender As Object, e As EventArgs)
        Dim dtcomprobante As DataTable
        Dim coddoc As String = String.Empty

        Dim rutagenerada As String = ""
        Dim cantgenerada As Integer = 0
        Dim coddocumento As String = ""
        For Each row As DataGridViewRow In DGVBuscar.Rows
            ' An unbound checkbox cell that was never ticked holds Nothing, which
            ' Convert.ToBoolean turns into False.
            Dim seleccionado As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
            If seleccionado Then
                coddocumento = ""

                Dim tipoDocumento As String = row.Cells("Tipodoc").Value.ToString
                Dim numeroDoc As String = row.Cells("Nrodoc").Value.ToString
                Dim rutDoc As String = row.Cells("RUT").Value.ToString
                SetATipoDoc(dtParDoc, tipoDocumento, objTipoDoc)

                If objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZLibro = "LC" Then


                    ' The three conditions differ only in ZIva and ZConRetencion, so at most one
                    ' of them sets the code. Iva "Si" with ConRetencion "No" gives "33", Iva "No"
                    ' with ConRetencion "No" gives "34", and Iva "Si" with ConRetencion "Si" gives
                    ' "46". Iva "No" with ConRetencion "Si" gives none. Option Compare Text lets
                    ' ZCReferencia "No" match "no".
                    If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZCReferencia = "no" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZConRetencion = "No" And objTipoDoc.ZEsLiquidacion = "No" Then

                        coddocumento = "33"

                    End If

                    If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZCReferencia = "no" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZIva = "No" And objTipoDoc.ZConRetencion = "No" And objTipoDoc.ZEsLiquidacion = "No" Then

                        coddocumento = "34"

                    End If

                    If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZCReferencia = "no" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZEsLiquidacion = "No" Then

                        coddocumento = "46"

                    End If

                    If coddocumento = "" Then Continue For
                    dtcomprobante = ClaseFacturador.DTE_DAOObtenerRecepciones("Aceptado", coddocumento, numeroDoc, rutDoc, "", "")

                    If dtcomprobante.Rows.Count > 0 Then
                        Dim dteid As String
                        Dim xmlacuse As New System.Xml.XmlDocument
                        ' Only the first accepted reception is used when several match.
                        dteid = dtcomprobante.Rows(0)("id").ToString()

                        ' If fetching the acuse fails for any reason, one is generated from the
                        ' received document and fetched again. That second fetch has no Catch of
                        ' its own, so an error there leaves the handler.
                        Try
                            xmlacuse = ClaseFacturador.DTE_ObtenerXmlAcuse(CInt(dteid))
                        Catch ex As Exception

                            Dim telefono As String = ""
                            Dim correo As String = ""
                            Dim xmlrecepcion As System.Xml.XmlDocument
                            Dim xmlrecepciondte As System.Xml.XmlDocument
                            xmlrecepcion = ClaseFacturador.DTE_ObtenerXmlRecepcion(CInt(dteid))
                            xmlrecepciondte = ClaseFacturador.DTE_LeerDTERecepcion(xmlrecepcion, CInt(coddocumento), numeroDoc, rutDoc)
                            Dim nsmri As New System.Xml.XmlNamespaceManager(xmlrecepciondte.NameTable())
                            Dim totalDoc As String
                            Dim fechaEmision As String
                            Dim RUTRecep As String
                            ' XPath 1.0 cannot match elements in a default namespace by bare name,
                            ' so the prefix r is bound to the document's namespace for every query
                            ' below.
                            nsmri.AddNamespace("r", "http://www.sii.cl/SiiDte")

                            ' Total, issue date and receiver RUT are read directly and must be
                            ' present. Phone and email below are optional and stay "" when
                            ' missing.
                            totalDoc = xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Totales/r:MntTotal", nsmri).InnerText
                            fechaEmision = xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FchEmis", nsmri).InnerText
                            RUTRecep = xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Receptor/r:RUTRecep", nsmri).InnerText
                            If Not xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:Telefono", nsmri) Is Nothing Then
                                telefono = xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:Telefono", nsmri).InnerText
                            End If
                            If Not xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:CorreoEmisor", nsmri) Is Nothing Then
                                correo = xmlrecepciondte.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:CorreoEmisor", nsmri).InnerText
                            End If
                            ClaseFacturador.DTE_generarAcuseMerc(rutDoc, RUTRecep, "Contacto", telefono, correo, coddocumento, numeroDoc, fechaEmision, rutDoc, RUTRecep, totalDoc, "Central")

                            xmlacuse = ClaseFacturador.DTE_ObtenerXmlAcuse(CInt(dteid))
                        End Try
                        ' For code "33" and number "120" the file is AcuseRecibo_ followed by
                        ' rutDoc, then "_T33F120.XML". XmlDocument.Save overwrites an earlier
                        ' download of the same document.
                        Dim rutadescarga As String = VELTEVIK_RutaTemporales & "\" & "AcuseRecibo_" & rutDoc & "_T" & coddocumento & "F" & numeroDoc & ".XML"
                        xmlacuse.Save(rutadescarga)
                        rutagenerada = rutadescarga
                        cantgenerada += 1

                    End If

                End If
            End If
        Next

        ' A single file is reported by its full path and several by folder. In both cases Explorer
        ' opens on the temporary folder.
        If cantgenerada > 0 Then
            If cantgenerada = 1 Then
                MsgBox("Acuses Descargado Correctamente : " & rutagenerada)
            Else
                MsgBox("Acuses Descargados en " & VELTEVIK_RutaTemporales)
            End If
            System.Diagnostics.Process.Start("explorer.exe", VELTEVIK_RutaTemporales)
        Else
            MsgBox("No existen acuse para los documentos seleccionados")
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormBuscarAyuda As New FormAAyuda
        ' The form name is passed through VELTEVIK_LlaveActual before the help form opens.
        VELTEVIK_LlaveActual = "FormBContDocM"
        ' Shown modeless, so this form stays usable while help is open.
        FormBuscarAyuda.Show()
    End Sub


    ''' <summary>
    ''' Exports the period's book to a semicolon-separated file named like the .Txt above but ending
    ''' in .csv. File.CreateText replaces any earlier export. Year and month go to the procedure as
    ''' raw text, not through Val, so an empty month is sent as "".
    ''' </summary>
    Private Sub btnCreaLibElec_Click(sender As Object, e As EventArgs)
        Dim Sql As String
        Dim dt1 As New DataTable
        Dim cadena As String
        Dim rutaarchivo As String

        If Not DGVBuscar.Rows.Count > 0 Then Exit Sub

        Abre_Coneccion(False)
        Sql = "exec Rpt_Informe_contlibroscontablesEnvio @cliente,@empresa,@ano,@mes,@tipolibro"

        Dim da1 As New SqlClient.SqlDataAdapter(Sql, Conn)
        da1.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da1.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da1.SelectCommand.Parameters.AddWithValue("@ano", LblAno.Text)
        da1.SelectCommand.Parameters.AddWithValue("@mes", ComboMes.Text)
        da1.SelectCommand.Parameters.AddWithValue("@tipolibro", wtipolibro)

        Try
            da1.Fill(dt1)

            ' Removing index 0 twice drops the first two columns of the result; columns A, B, C
            ' and D are written as C;D. The result therefore needs at least three columns for the
            ' header line below to have text to trim.
            dt1.Columns.Remove(dt1.Columns.Item(0).ColumnName)

            dt1.Columns.Remove(dt1.Columns.Item(0).ColumnName)


        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()

        cadena = ""

        If Directory.Exists(VELTEVIK_RutaAuxiliares) = False Then
            Directory.CreateDirectory(VELTEVIK_RutaAuxiliares)
        End If

        Dim tiporeporte As String = ""
        If wtipolibro = "Compras" Then
            tiporeporte = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            tiporeporte = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            tiporeporte = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            tiporeporte = "\LibroOtrasCompras"
        End If

        rutaarchivo = VELTEVIK_RutaAuxiliares & tiporeporte & ".csv"
        If ComboMes.Text = "" Then
            rutaarchivo = VELTEVIK_RutaAuxiliares & tiporeporte & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".csv"
        Else
            rutaarchivo = VELTEVIK_RutaAuxiliares & tiporeporte & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".csv"
        End If

        Using sw As StreamWriter = File.CreateText(rutaarchivo)

            For Each columna As DataColumn In dt1.Columns
                cadena = cadena & columna.ColumnName & ";"
            Next

            ' Drops the trailing separator the loop leaves, so "A;B;" becomes "A;B". Cell values
            ' are written without quoting.
            cadena = cadena.ToString.Remove(Len(cadena) - 1, 1)
            sw.WriteLine(cadena)
            cadena = ""

            For Each fila As DataRow In dt1.Rows
                For Each Column As DataColumn In dt1.Columns
                    cadena = cadena & fila(Column.ColumnName).ToString & ";"
                Next

                cadena = cadena.ToString.Remove(Len(cadena) - 1, 1)
                sw.WriteLine(cadena)
                cadena = ""
            Next

            sw.Close()
        End Using


        MsgBox("Proceso Terminado")


    End Sub

    ''' <summary>
    ''' Opens the exported .csv with the program the shell associates with that extension. Like the
    ''' .Txt viewer, it needs the file to exist and a selected grid cell.
    ''' </summary>
    Private Sub btnVerLibElec_Click(sender As Object, e As EventArgs)
        Dim archivo As String
        Dim sourceReporte As String
        Dim tiporeporte As String = ""

        If wtipolibro = "Compras" Then
            tiporeporte = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            tiporeporte = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            tiporeporte = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            tiporeporte = "\LibroOtrasCompras"
        End If

        sourceReporte = VELTEVIK_RutaAuxiliares & tiporeporte & ".csv"
        If ComboMes.Text = "" Then
            sourceReporte = VELTEVIK_RutaAuxiliares & tiporeporte & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".csv"
        Else
            sourceReporte = VELTEVIK_RutaAuxiliares & tiporeporte & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".csv"
        End If

        archivo = sourceReporte

        If Not File.Exists(archivo) Then
            MsgBox("Archivo No existe.")
        Else
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                If DGVBuscar.CurrentCell.Selected = True Then

                    Dim openFile As New System.Diagnostics.ProcessStartInfo()
                    openFile.UseShellExecute = True
                    openFile.FileName = archivo
                    System.Diagnostics.Process.Start(openFile)

                End If
            End If

        End If

    End Sub

    Private Sub ButtonImportarLibro_Click(sender As Object, e As EventArgs)
        'Llamar Formulario
        Dim FormE As New FormEImportaLibroAuxiliar

        FormE.ShowDialog()
        Buscar()
    End Sub


    Private Sub ButonCombiarMes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reads the current row's EstadoCont, so a grid cell must be current. Only rows not
        ' "Centralizado", compared ignoring case, open the period-change panel.
        If DGVBuscar("EstadoCont", DGVBuscar.CurrentCell.RowIndex).Value <> "Centralizado" Then
            PanelCambioMes.Visible = True
        Else
            MsgBox("Documento Centralizado. Debe eliminar centralización para modificar.")
        End If
    End Sub

    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelCambioMes.Visible = False

    End Sub

    Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click

        ' The year is checked after trimming, the month as it stands.
        If CbAno.Text.Trim() = "" Then
            MsgBox("Debe seleccionar Año")
            Exit Sub
        End If

        If CbMes.Text = "" Then
            MsgBox("Debe seleccionar mes")
            Exit Sub
        End If

        Grabarcambiomes()

    End Sub


    Private Sub Grabarcambiomes()

        Dim con As SqlConnection
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Try

            Abre_Coneccion(False)

            cmd = New SqlCommand("TORVEREX_contlibrocabeza_CambiarMesAno", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            'Se definen los parámetros

            Dim param As SqlParameter = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            ' Val gives a Double, which the BigInt parameter carries as a whole number.
            param.Value = Val(DGVBuscar("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(param)

            Dim param1 As SqlParameter = New SqlParameter("@ano", SqlDbType.Int)
            param1.Value = Val(LblAno.Text)
            cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@mes", SqlDbType.Int)
            param2.Value = Val(ComboMes.Text)
            cmd.Parameters.Add(param2)


            Dim param3 As SqlParameter = New SqlParameter("@anonew", SqlDbType.Int)
            param3.Value = Val(CbAno.Text)
            cmd.Parameters.Add(param3)

            Dim param4 As SqlParameter = New SqlParameter("@mesnew", SqlDbType.Int)
            param4.Value = Val(CbMes.Text)
            cmd.Parameters.Add(param4)

            ' With an explicit Size, SqlClient cuts a longer input string to that many characters.
            Dim param5 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param5.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param5)

            Dim param6 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param6.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param6)

            Dim param7 As SqlParameter = New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            ' The book type comes from the row's own tipolibro column, not from wtipolibro.
            param7.Value = DGVBuscar("tipolibro", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(param7)

            dr = cmd.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        PanelCambioMes.Visible = False
        Buscar()

    End Sub

    ''' <summary>
    ''' After the picker closes, the amount is rounded ((Total + Detraccion) * percentage / 100).
    ''' Math.Round rounds halves to even: Total 1000, Detraccion 25 and 10 percent give 102.5, which
    ''' shows as 102. Nothing is computed if the chosen row is no longer in the grid.
    ''' </summary>
    Private Sub btnAyudaBS_Click(sender As Object, e As EventArgs) Handles btnAyudaBS.Click
        ' The picker returns its choice through VELTEVIK_BISE_DESC, VELTEVIK_BISE_PORC and VELTEVIK_BISE_COD;
        ' btnCentraliza sends the code later.
        FormBBienServicio.ShowDialog()
        txtBienServ.Text = VELTEVIK_BISE_DESC
        txtDetrae.Text = VELTEVIK_BISE_PORC

        Dim fila As DataGridViewRow = FilaLibroPaso()
        If fila Is Nothing Then Exit Sub
        txtTotal.Text = Math.Round(((fila.Cells("Total").Value + fila.Cells("Detraccion").Value) * VELTEVIK_BISE_PORC) / 100)
    End Sub

    ''' <summary>
    ''' Cancels the service panel, clearing its fields and resetting the operation list.
    ''' VELTEVIK_IdLibroPaso keeps its value until the next Centralizar click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txtDetrae.Text = ""
        txtTotal.Text = ""
        txtBienServ.Text = ""
        txtTipoComp.Text = ""
        cboOperacion.SelectedIndex = 0
        PanelServicios.Visible = False
    End Sub

    ''' <summary>
    ''' Two steps on the document held in VELTEVIK_IdLibroPaso. First the new percentage, good/service
    ''' code and operation type are stored, then the document is re-centralized. Each step has its
    ''' own Try, and the grid is reloaded at the end either way.
    ''' </summary>
    Private Sub btnCentraliza_Click(sender As Object, e As EventArgs) Handles btnCentraliza.Click
        Dim flag As Boolean = False
        Try
            Abre_Coneccion(False)
            Dim cmd As SqlCommand
            cmd = New SqlCommand()
            cmd.CommandText = "EXEC TORVEREX_ContActualizaValores @idlibro,@porcentaje,@codigo,@operacion"
            cmd.Parameters.AddWithValue("@idlibro", VELTEVIK_IdLibroPaso)
            ' An empty or non-numeric percentage makes CDec throw into the Catch below, and the
            ' centralize step still runs.
            cmd.Parameters.AddWithValue("@porcentaje", CDec(txtDetrae.Text))
            ' Concatenating with "" turns a Nothing code into an empty string, so AddWithValue
            ' always receives a string.
            cmd.Parameters.AddWithValue("@codigo", VELTEVIK_BISE_COD & "")
            cmd.Parameters.AddWithValue("@operacion", cboOperacion.SelectedValue.ToString())
            cmd.Connection = Conn        ' Se asocia el comando a la conexion.
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            ' Success of the update is judged only by the procedure returning at least one row.
            If dr.Read() = True Then
                flag = True
            Else
                MsgBox("Error al procesar, intentarlo nuevamente")
            End If
        Catch ex As Exception
            MessageBox.Show("Error al procesar")
        End Try
        Cierra_Coneccion()

        '''''''''''''''''''''''''''''''
        '''CENTRALIZA
        '''''''''''''''''''''''''''''''
        Try
            Abre_Coneccion(False)
            Dim cmd As SqlCommand
            cmd = New SqlCommand()
            cmd.CommandText = "EXEC TORVEREX_contlibrocabeza_centralizarSimplificado @idlibro,@tipodoc,@estadocont,@estadoaprobado"
            cmd.Parameters.AddWithValue("@idlibro", VELTEVIK_IdLibroPaso)
            ' If the row is no longer in the grid, FilaLibroPaso returns Nothing, reading Cells
            ' throws into the Catch, and the centralize call is never sent.
            cmd.Parameters.AddWithValue("@tipodoc", Convert.ToString(FilaLibroPaso().Cells("tipoDoc").Value))
            ' These are the second entries of the lists that also fill the state filters,
            ' aEstadoCont(1) and aEstadoAprobado(2).
            cmd.Parameters.AddWithValue("@estadocont", aEstadoCont(1))
            cmd.Parameters.AddWithValue("@estadoaprobado", aEstadoAprobado(2))
            cmd.Connection = Conn        ' Se asocia el comando a la conexion.
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            ' The message appears once ExecuteReader returns without error, and the panel is
            ' cleared only on that path.
            MessageBox.Show("Proceso Terminado")

            txtDetrae.Text = ""
            txtTotal.Text = ""
            txtBienServ.Text = ""
            txtTipoComp.Text = ""
            cboOperacion.SelectedIndex = 0
            PanelServicios.Visible = False
        Catch ex As Exception
            MessageBox.Show("Error al procesar, intentarlo nuevamente")
        End Try
        Cierra_Coneccion()
        ' KeyBuscar is not changed here, so the reload scrolls to the last edited row, not to the
        ' centralized one.
        Buscar()
    End Sub

    ''' <summary>
    ''' Linear scan over the grid's rows that returns the first row whose IdLibroCabeza, as text,
    ''' equals VELTEVIK_IdLibroPaso, or Nothing when none does.
    ''' </summary>
    Private Function FilaLibroPaso() As DataGridViewRow
        For Each fila As DataGridViewRow In DGVBuscar.Rows
            If Convert.ToString(fila.Cells("IdLibroCabeza").Value) = VELTEVIK_IdLibroPaso Then Return fila
        Next
        Return Nothing
    End Function

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Dim colname As String = DGVBuscar.Columns(e.ColumnIndex).Name
        ' Cleared on a content click in any column, not only Centralizar.
        txtTipoComp.Text = ""
        If colname = "Centralizar" Then
            ' Only "Pendiente" rows are refused. Any other state opens the panel for that document
            ' and remembers its id for btnCentraliza.
            If DGVBuscar.CurrentRow.Cells("EstadoCont").Value = "Pendiente" Then
                MessageBox.Show("Documento sin centralización")
                Exit Sub
            Else
                txtTipoComp.Text = DGVBuscar.CurrentRow.Cells("CodigoDoc").Value
                VELTEVIK_IdLibroPaso = DGVBuscar.CurrentRow.Cells("IdLibroCabeza").Value
                PanelServicios.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the amount and percentage columns as numbers with VELTEVIK_DecimalesMoneda decimals
    ''' and the culture's group separator. With 2 decimals, 1234.5 is shown as "1,234.50" under an
    ''' English culture. Any conversion error is swallowed, leaving the cell's default text.
    ''' </summary>
    Private Sub DGVBuscar_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting

        Dim colname As String = DGVBuscar.Columns(e.ColumnIndex).Name

        Try
            If colname = "Iva" Or colname = "Total" Or colname = "porcDetraccion" Or colname = "Detraccion" Then
                If Not IsDBNull(e.Value) Or e.Value.ToString <> "" Then
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    e.FormattingApplied = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A typed percentage above the one chosen in the picker only triggers a warning; the text is
    ''' kept. An equal or lower value recomputes the amount as in btnAyudaBS, then formats it: 4
    ''' percent of Total 1000 plus Detraccion 0 gives 40, shown as "40.00" with 2 decimals.
    ''' </summary>
    Private Sub txtDetrae_LostFocus(sender As Object, e As EventArgs) Handles txtDetrae.LostFocus

        If IsNumeric(txtDetrae.Text) AndAlso Convert.ToDouble(CDec(txtDetrae.Text)) > CDbl(VELTEVIK_BISE_PORC) Then
            MessageBox.Show("Porcentaje de destraccion no puede ser mayor al establecido por la SUNAT.")
        Else
            ' Non-numeric text reaches this branch too; CDec then throws and the short message box
            ' appears instead of a new amount.
            Try
                Dim fila As DataGridViewRow = FilaLibroPaso()
                txtTotal.Text = Math.Round(((fila.Cells("Total").Value + fila.Cells("Detraccion").Value) * CDec(txtDetrae.Text)) / 100)
                txtTotal.Text = CDbl(txtTotal.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            Catch ex As Exception
                MsgBox("NO")
            End Try
        End If

    End Sub
End Class
