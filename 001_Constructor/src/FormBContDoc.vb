' Lets a user filter, open, print and export the documents of one auxiliary ledger for the current
' client and company, move a document to another period, centralize a month and save
' acknowledgement XML files for selected electronic purchase documents. Load copies the action and
' book from the global VELTEVIK_ variables, fills the filters, warns about unbalanced or
' uncentralized documents and then runs Buscar. Buscar is the one query that fills the grid, and
' it runs again after each dialog or update this form launches. Other forms exchange data with
' this one only through globals: VELTEVIK_AccionActual, VELTEVIK_LlaveActual and
' VELTEVIK_LlaveActual2 go out to the edit form, and VELTEVIK_varnum1 carries a selection back.
' Queries written here open the shared Conn with Abre_Coneccion and close it with Cierra_Coneccion
' around their commands.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

''' <summary>
''' Search screen for one ledger (purchases, sales, fees or other purchases), chosen by the book
''' name in VELTEVIK_LlaveActual when the form loads. Option Compare Text makes every "=" on strings here
''' case-insensitive, so "Compras", "compras" and "no"/"No" all match.
''' </summary>
Public Class FormBContDoc

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load and not changed afterwards in this form. The value
    ''' "Seleccionar" shows ButtonSeleccionar and makes a double-click return the row instead of
    ''' opening it.
    ''' </summary>
    Public MOD_AccionActual As String
    Public wtipolibro As String
    ''' <summary>
    ''' Id of the last row opened through Editar. Buscar finds this id again after reloading so the
    ''' grid returns to it. Load sets it to 0, and 0 skips that step.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    ''' <summary>
    ''' Reused for every ticked row in btndescargaacuse, where SetATipoDoc fills it from dtParDoc
    ''' for that row's document type.
    ''' </summary>
    Dim objTipoDoc As New TipoDoc
    ''' <summary>
    ''' btnCreaLibElec declares its own local dt, which hides this field inside that method.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Document parameters loaded once in Load. They are read only by the SetATipoDoc lookups in
    ''' btndescargaacuse.
    ''' </summary>
    Dim dtParDoc As New DataTable
    ''' <summary>
    ''' Holds the last result of PeriodoLAuxiliar in ButtonGrabarNro. True means the target period
    ''' is closed, and the month change is refused.
    ''' </summary>
    Dim booPeriodoLAuxiliar As Boolean
    Private Sub FormBContDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBContDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub


    ''' <summary>
    ''' The order matters: the filters are filled before Chequea_Descuadrados and Buscar read them,
    ''' and the period check at the end can disable ButtonNuevo after Inicia_Usuario has run.
    ''' </summary>
    Private Sub FormBContDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If VELTEVIK_Pais <> "Chile" Then
            btndescargaacuse.Visible = False
        End If
        dtParDoc = ParamObtenerDocumentos()
        MOD_AccionActual = VELTEVIK_AccionActual
        wtipolibro = VELTEVIK_LlaveActual
        KeyBuscar = 0

        Inicia_campos()
        Inicia_Usuario()

        ' Both of these lines override the country checks above and in Inicia_campos. The Sel
        ' column and the acknowledgement button start hidden for every book, and they are shown
        ' again only for purchases when option EsFelect is "Si".
        DGVBuscar.Columns("Sel").Visible = False
        btndescargaacuse.Visible = False

        If wtipolibro = "Compras" Then
            LblTitulo.Text = "Documentos de Compra Busqueda"

            If Lee_Opciones("EsFelect") = "Si" Then
                DGVBuscar.Columns("Sel").Visible = True
                btndescargaacuse.Visible = True
            End If


        ElseIf wtipolibro = "Ventas" Then
            Me.Text = "Libros Auxiliares, Busqueda de Documentos de Ventas"
            LblTitulo.Text = "Documentos de Venta Busqueda"
        ElseIf wtipolibro = "Honorarios" Then
            Me.Text = "Libros Auxiliares, Busqueda de Documentos de Honorarios"
            LblTitulo.Text = "Boletas de Honorario Busqueda"
        ElseIf wtipolibro = "Otras compras" Then
            Me.Text = "Libros Auxiliares, Busqueda de Documentos de Otras Compras"
            LblTitulo.Text = "Otras Compras Busqueda"
        End If


        ' Checks the month of VELTEVIK_Fecha, not the month chosen in ComboMes. It runs before Buscar
        ' so the warning appears before the grid fills.
        Chequea_Descuadrados()

        Buscar()
        ' Runs after Inicia_Usuario, so the permission check is applied again when the period allows new documents.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            ButtonNuevo.Enabled = False
        Else
            ButtonNuevo.Enabled = True
            Inicia_Usuario()
        End If
    End Sub

    ''' <summary>
    ''' Binds CbAno to the distinct years that still have an open period for this client and
    ''' company, newest first. The year column serves as both the shown text and the value.
    ''' Inicia_campos then sets CbAno.Text to the current year.
    ''' </summary>
    Private Sub Llena_PeriodoAño()
        Dim dataDS As New DataSet
        Dim sql As String
        sql = "select Distinct(Ano) from mperiodos where cliente=@cliente and empresa=@empresa and EstadoPeriodo='Abierto' order by ano Desc"
        Abre_Coneccion(False)

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.Fill(dataDS, "Ano")

        For Each row As DataRow In dataDS.Tables("Ano").Rows
            row("Ano") = row("Ano")

        Next
        Dim TBuscar As DataRow = dataDS.Tables("Ano").NewRow()

        CbAno.DataSource = dataDS.Tables("Ano")
        CbAno.DisplayMember = "Ano"
        CbAno.ValueMember = "Ano"

        Cierra_Coneccion()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' A double-click follows the mode the form was opened in. In selection mode it returns the row
    ''' and closes the form, and otherwise it opens the row for editing.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    ''' <summary>
    ''' The edit form is chosen by country. ToUpper makes "Chile" and "CHILE" both select
    ''' FormEContDoc2, and every other country gets FormEContDoc2M. KeyBuscar is left unchanged, so
    ''' the reload after the dialog returns to the row last opened with Editar.
    ''' </summary>
    Private Sub Nuevo()
        Dim Formed As Form
        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            Formed = New FormEContDoc2
        Else
            Formed = New FormEContDoc2M
        End If

        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 with action "Nuevo" marks a new document. The book type goes in VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = wtipolibro
        Formed.ShowDialog()
        Buscar()


    End Sub

    ''' <summary>
    ''' The form object is created before the row checks. With no current cell, or with a current
    ''' cell that is not selected, the method exits without showing the form or touching any global.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Formed As Form
        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            Formed = New FormEContDoc2
        Else
            Formed = New FormEContDoc2M
        End If

        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub

        If Param = "Editar" Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            ' Saved so that the Buscar call after the dialog can select and scroll back to the
            ' edited document, even if the edit moved it in the NroCorr order.
            KeyBuscar = CLng(DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
            VELTEVIK_LlaveActual2 = wtipolibro
            Formed.ShowDialog()
            Buscar()
        ElseIf Param = "Seleccionar" Then
            ' In selection mode the chosen id goes back to the caller through VELTEVIK_varnum1, and the
            ' form closes.
            VELTEVIK_varnum1 = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            Me.Close()
        End If


    End Sub

    ''' <summary>
    ''' Sends every filter on screen to TORVEREX_contlibrocabeza_buscar1 and shows the result. Blank
    ''' text boxes and combos go as empty strings. The grid is bound first to the bare DataTable,
    ''' and it is bound to the BindingSource only when a row must be restored, so Position then
    ''' controls the current row.
    ''' </summary>
    Private Sub Buscar()

        Dim st As String

        Abre_Coneccion(False)
        st = "exec TORVEREX_contlibrocabeza_buscar1 @cliente,@empresa,@tipolibro,@ano"
        st += ",@mes"
        st += ",@nombre"
        st += ",@tipodoc"
        st += ",@nrodoc"
        st += ",@estadocont"
        st += ",@estadoaprobado"

        st += ",@cuadratura"

        ' The arguments reach the procedure by position, and this last one is a fixed sort
        ' expression passed as text. The grid therefore lists the highest NroCorr first.
        st += ",'a.NroCorr desc'"

        Dim da As New SqlDataAdapter(st, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@tipolibro", wtipolibro)
        ' The year always comes from VELTEVIK_Fecha, since there is no year filter. A blank month or
        ' document number reaches the procedure as 0 through Val("").
        da.SelectCommand.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        da.SelectCommand.Parameters.AddWithValue("@mes", Val(ComboMes.Text))
        da.SelectCommand.Parameters.AddWithValue("@nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
        da.SelectCommand.Parameters.AddWithValue("@nrodoc", Val(TxtNroDoc.Text))
        da.SelectCommand.Parameters.AddWithValue("@estadocont", ComboEstadoCont.Text)
        da.SelectCommand.Parameters.AddWithValue("@estadoaprobado", ComboEstadoAprobado.Text)
        da.SelectCommand.Parameters.AddWithValue("@cuadratura", ComboCuadratura.Text)
        Dim bsData As New BindingSource
        Dim ds As New DataTable
        da.Fill(ds)
        bsData.DataSource = ds

        Cierra_Coneccion()

        DGVBuscar.DataSource = bsData.DataSource
        DGVBuscar.Refresh()

        ' BindingSource.Find returns the row index of the matching IdLibroCabeza, or -1 when that
        ' row is not in the filtered result. The grid scrolls only for an index of 0 or higher.
        If KeyBuscar <> 0 Then
            Dim iRow As Integer = bsData.Find("IdLibroCabeza", KeyBuscar)

            bsData.Position = iRow
            DGVBuscar.DataSource = bsData

            If iRow >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = iRow
            End If
        End If

        ' ButtonEditar stays disabled from Inicia_campos until the first search has filled the
        ' grid.
        ButtonEditar.Enabled = True


    End Sub

    ''' <summary>
    ''' Prints the same filters that Buscar uses through a Crystal report chosen by country. The
    ''' report's sort is IdLibroCabeza descending, so the printed order can differ from the grid,
    ''' which sorts by NroCorr.
    ''' </summary>
    Private Sub Imprimir()

        Dim rptDocument As New ReportDocument
        Dim FormImp As New FormInformes
        Dim RutaInforme As String


        ' Option Compare Text also applies to Select Case, so "peru" or "PERÚ" pick the Peru
        ' report as well.
        Select Case VELTEVIK_Pais
            Case "Peru", "Perú"
                RutaInforme = "\Lis_ContLibros_PE.rpt"
            Case "Mexico"
                RutaInforme = "\Lis_ContLibros_MX.rpt"
            Case Else
                RutaInforme = "\Lis_ContLibros.rpt"

        End Select

        rptDocument.Load(VELTEVIK_RutaInformes & RutaInforme)
        rptDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim crtableLogoninfo As TableLogOnInfo
        Dim crConnectionInfo As New ConnectionInfo()
        Dim CrTables As Tables
        Dim CrTable As Table

        CrTables = rptDocument.Database.Tables

        ' Each table in the report gets the application's server, database and login, and its
        ' location becomes <database>.dbo.<table>. Without this step the report would use the
        ' connection saved inside the .rpt file.
        For Each CrTable In CrTables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave

            crtableLogoninfo = CrTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crtableLogoninfo)


            CrTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            CrTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & CrTable.Name

        Next

        rptDocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rptDocument.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rptDocument.SetParameterValue("@TipoLibro", wtipolibro)
        ' LblAno holds Year(VELTEVIK_Fecha), the same year Buscar uses.
        rptDocument.SetParameterValue("@Ano", Val(LblAno.Text))
        rptDocument.SetParameterValue("@Mes", Val(ComboMes.Text))
        rptDocument.SetParameterValue("@Proveedor", TxtNombre.Text)
        rptDocument.SetParameterValue("@TipoDoc", ComboTipoDoc.Text)
        rptDocument.SetParameterValue("@NroDoc", Val(TxtNroDoc.Text))
        rptDocument.SetParameterValue("@EstadoCont", ComboEstadoCont.Text)
        rptDocument.SetParameterValue("@Estadoaprobado", ComboEstadoAprobado.Text)
        rptDocument.SetParameterValue("@Cuadratura", ComboCuadratura.Text)
        rptDocument.SetParameterValue("@Orden", "a.IdLibroCabeza desc")

        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after the user has finished with it.
        FormImp.CrystalReportViewer1.ReportSource = rptDocument
        FormImp.ShowDialog()
        rptDocument.Close()
        rptDocument.Dispose()


    End Sub

    ''' <summary>
    ''' Resets every filter to its default: year and month from VELTEVIK_Fecha, text filters blank
    ''' and each state combo on its blank first entry. It also fills the lists of document types,
    ''' states and months.
    ''' </summary>
    Private Sub Inicia_campos()
        Dim obj As New TipoDoc
        Dim dat As New DataTable

        LblAno.Text = Year(VELTEVIK_Fecha)

        Llena_PeriodoAño()

        TxtNombre.Text = ""
        ComboTipoDoc.Text = ""
        TxtNroDoc.Text = ""
        ComboEstadoCont.Text = ""
        ComboCuadratura.Text = ""
        btndescargaacuse.Visible = False
        If VELTEVIK_Pais = "Chile" Then
            btndescargaacuse.Visible = True
        End If
        ' Both month lists hold a blank entry and then 1 to 12 as text. A blank ComboMes reaches
        ' Buscar and Imprimir as 0 through Val, and it makes the file buttons fall back to the
        ' month of VELTEVIK_Fecha.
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
        CbAno.Text = Year(VELTEVIK_Fecha)


        ' Only entries 0 and 1 of aEstadoCont and entries 1 and 2 of aEstadoAprobado are offered.
        ' The chosen text goes straight to the procedures as @estadocont and @estadoaprobado.
        ComboEstadoCont.Items.Clear()
        ComboEstadoCont.Items.Add("")
        ComboEstadoCont.Items.Add(aEstadoCont(0))
        ComboEstadoCont.Items.Add(aEstadoCont(1))
        ComboEstadoCont.SelectedIndex = 0

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0

        ComboCuadratura.Items.Clear()
        ComboCuadratura.Items.Add("")
        ComboCuadratura.Items.Add("Cuadrado")
        ComboCuadratura.Items.Add("Descuadrado")
        ComboCuadratura.SelectedIndex = 0

        ' The document types depend on both the country and the book. For a book name that matches
        ' none of the four cases, dat stays the empty table from its declaration, and the list
        ' holds only the blank entry.
        Select Case wtipolibro
            Case "Compras"
                dat = TipoDoc_Buscar(VELTEVIK_Pais, "LibroCompras")
            Case "Ventas"
                dat = TipoDoc_Buscar(VELTEVIK_Pais, "LibroVentas")
            Case "Honorarios"
                dat = TipoDoc_Buscar(VELTEVIK_Pais, "LibroHonorarios")
            Case "Otras compras"
                dat = TipoDoc_Buscar(VELTEVIK_Pais, "LibroOtrasCompras")
        End Select

        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.Items.Add("")
        For Each row As DataRow In dat.Rows
            ComboTipoDoc.Items.Add(row("TipoDoc"))
        Next

        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Maps the book to a permission code: Compras to H2, Ventas to H3, Honorarios to H4 and Otras
    ''' compras to H5. The code and level 2 go to Valida_Usuario. An unknown book sends "0", because
    ''' the integer 0 becomes a string. This method can only disable ButtonNuevo and never enables
    ''' it.
    ''' </summary>
    Private Sub Inicia_Usuario()
        Dim aPart As String
        aPart = 0
        If wtipolibro = "Compras" Then
            aPart = "H2"
        ElseIf wtipolibro = "Ventas" Then
            aPart = "H3"
        ElseIf wtipolibro = "Honorarios" Then
            aPart = "H4"
        ElseIf wtipolibro = "Otras compras" Then
            aPart = "H5"
        End If
        If Not Valida_Usuario(aPart, 2) Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs two searches on the month of VELTEVIK_Fecha: one for unbalanced documents and one for
    ''' documents still pending centralization. Each search only tests whether a first row exists.
    ''' Both warnings, when present, are joined into one message box.
    ''' </summary>
    Private Sub Chequea_Descuadrados()
        Dim Res As String = ""

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand ' variable que permitira ejecutar una consulta de SQL 
        Dim dr As SqlDataReader
        'Descuadrado
        cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_buscar @cliente,@empresa,@tipolibro,@ano,@mes,'','',0,'','Descuadrado','a.IdLibroCabeza desc'")
        cmd.Connection = Conn
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@tipolibro", wtipolibro)
        cmd.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        cmd.Parameters.AddWithValue("@mes", Month(VELTEVIK_Fecha))
        dr = cmd.ExecuteReader 'la variable dr atrapara la informacion leida por el cmd que es un SELECT 
        If dr.Read() Then ' si dr puede leer algun dato es que el numdocumento existe.
            Res += "Existen documentos descuadrados en este periodo." & Chr(13) & " Debe filtrar por Cuadratura = 'Descuadrado' y corregir los documentos." & Chr(13)
        End If
        ' The reader has to be closed before the same connection runs the second command, because
        ' an open SqlDataReader blocks further commands on that connection.
        dr.Close()

        'Centrala
        cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_buscar @cliente,@empresa,@tipolibro,@ano,@mes,'','',0,'Pendiente','','a.IdLibroCabeza desc'")
        cmd.Connection = Conn
        dr = cmd.ExecuteReader 'la variable dr atrapara la informacion leida por el cmd que es un SELECT 
        If dr.Read() Then ' si dr puede leer algun dato es que el numdocumento existe.
            Res += "Existen documentos sin centralizar en este periodo." & Chr(13) & " Debe filtrar por Estado = 'Pendiente' y centralizar los documentos."
        End If
        dr.Close()

        Cierra_Coneccion()
        If Res <> "" Then
            MsgBox("ATENCION" & Chr(13) & Res)
        End If

    End Sub

    Private Sub ButtonVerArchivo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonVerArchivo.Click
        Dim Archivo As String
        Dim nombreArchivo As String = ""

        If wtipolibro = "Compras" Then
            nombreArchivo = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            nombreArchivo = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            nombreArchivo = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            nombreArchivo = "\LibroOtrasCompras"
        End If
        Archivo = VELTEVIK_RutaAuxiliares & nombreArchivo & ".Txt"
        If ComboMes.Text = "" Then
            ' The name follows <folder>\LibroVentas-<year>-3.Txt. The year always comes from
            ' VELTEVIK_Fecha, and the month comes from ComboMes, or from VELTEVIK_Fecha when ComboMes is
            ' blank.
            Archivo = VELTEVIK_RutaAuxiliares & nombreArchivo & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".Txt"
        Else
            Archivo = VELTEVIK_RutaAuxiliares & nombreArchivo & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".Txt"
        End If
        If Not File.Exists(Archivo) Then
            MsgBox("Archivo No existe.")
            Exit Sub
        Else
            If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
            If Not DGVBuscar.CurrentCell.Selected Then Exit Sub
            Dim sMsg As String
            sMsg = My.Computer.FileSystem.ReadAllText(Archivo)
            MsgBox(sMsg)


        End If

    End Sub

    Private Sub ButtonCrearArchivo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCrearArchivo.Click

    End Sub

    ''' <summary>
    ''' For each grid row whose Sel box is ticked, finds the accepted reception of that electronic
    ''' purchase document and saves its acknowledgement XML to VELTEVIK_RutaTemporales. If no
    ''' acknowledgement exists yet, it generates one first. It then reports how many were saved and
    ''' opens that folder in Explorer.
    ''' </summary>
    Private Sub btndescargaacuse_Click(sender As System.Object, e As System.EventArgs) Handles btndescargaacuse.Click
        Dim sResult As String = String.Empty
        Dim AcuseGenerado As String = ""

        Dim Nre As Integer = 0
        Dim ge As String = ""

        For Each rowData As DataGridViewRow In DGVBuscar.Rows

            ' An unticked new checkbox cell holds Nothing, and Convert.ToBoolean turns that into
            ' False, so the row is skipped.
            Dim wsel = Convert.ToBoolean(rowData.Cells("Sel").Value)
            If wsel = True Then

                Dim tipoDocumento As String = rowData.Cells("Tipodoc").Value.ToString
                Dim nroDocumento As String = rowData.Cells("Nrodoc").Value.ToString
                Dim rutEmisor As String = rowData.Cells("RUT").Value.ToString

                SetATipoDoc(dtParDoc, tipoDocumento, objTipoDoc)
                ' Only document types flagged as electronic (ZCDTE "Si") in the purchase book
                ' (ZLibro "LC") go on. The checks below turn the VAT and withholding flags into
                ' the document code sent to the invoicing service. Option Compare Text makes "no"
                ' also match "No".
                If objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZLibro = "LC" Then  'Si es DTE y es Documento Electronico, tiene archivo XML
                    ge = ""
                    ' With the reference flag "no" and the settlement flag "No", the code is 33
                    ' for VAT "Si" without withholding, 34 for VAT "No" without withholding, and
                    ' 46 for VAT "Si" with withholding. Any other combination leaves ge empty, and
                    ' the row is skipped.
                    If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZCReferencia = "no" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZConRetencion = "No" And objTipoDoc.ZEsLiquidacion = "No" Then
                        ge = "33"
                    End If
                    If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZCReferencia = "no" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZIva = "No" And objTipoDoc.ZConRetencion = "No" And objTipoDoc.ZEsLiquidacion = "No" Then
                        ge = "34"
                    End If
                    If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZCReferencia = "no" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZEsLiquidacion = "No" Then
                        ge = "46"
                    End If
                    If ge = "" Then Continue For
                    Dim dte As DataTable

                    ' Asks for receptions in state "Aceptado" for this code, document number and
                    ' issuer RUT. Only the id of the first returned row is used.
                    dte = ClaseFacturador.DTE_DAOObtenerRecepciones("Aceptado", ge, nroDocumento, rutEmisor, "", "")
                    If dte.Rows.Count > 0 Then
                        Dim IdRecepcion As String = dte.Rows(0).Item("id").ToString
                        Dim acuse As New Xml.XmlDocument
                        Dim AcuseArchivo As String
                        Try
                            ' When the acknowledgement cannot be read, the handler builds one from
                            ' the received document. It extracts the DTE from the reception XML,
                            ' reads the total, the issue date and the receiver RUT, and also reads
                            ' the issuer phone and email when those nodes exist. It then generates
                            ' the acknowledgement and reads it again.
                            acuse = ClaseFacturador.DTE_ObtenerXmlAcuse(CInt(IdRecepcion))
                        Catch ex As Exception
                            Dim strTel As String = ""
                            Dim strEmail As String = ""
                            Dim tmpRecepcion As Xml.XmlDocument = ClaseFacturador.DTE_ObtenerXmlRecepcion(CInt(IdRecepcion))
                            Dim Documento As Xml.XmlDocument = ClaseFacturador.DTE_LeerDTERecepcion(tmpRecepcion, CInt(ge), nroDocumento, rutEmisor)
                            Dim xmlNameSpace As New Xml.XmlNamespaceManager(Documento.NameTable)
                            xmlNameSpace.AddNamespace("r", "http://www.sii.cl/SiiDte")
                            ' Unlike phone and email, the total, issue date and receiver RUT are
                            ' read without a Nothing check, so the received document must contain
                            ' these nodes.
                            Dim MntTotal As String = Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Totales/r:MntTotal", xmlNameSpace).InnerText
                            Dim FchEmis As String = Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FchEmis", xmlNameSpace).InnerText
                            Dim RutRecep As String = Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Receptor/r:RUTRecep", xmlNameSpace).InnerText
                            If Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:Telefono", xmlNameSpace) IsNot Nothing Then
                                strTel = Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:Telefono", xmlNameSpace).InnerText
                            End If
                            If Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:CorreoEmisor", xmlNameSpace) IsNot Nothing Then
                                strEmail = Documento.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Emisor/r:CorreoEmisor", xmlNameSpace).InnerText
                            End If

                            ClaseFacturador.DTE_generarAcuseMerc(rutEmisor, RutRecep, "Contacto", strTel, strEmail, ge, nroDocumento, FchEmis, rutEmisor, RutRecep, MntTotal, "Central")
                            acuse = ClaseFacturador.DTE_ObtenerXmlAcuse(CInt(IdRecepcion))
                        End Try
                        ' For example, issuer "11111111-1", code 34 and number 150 give
                        ' AcuseRecibo_11111111-1_T34F150.XML. Saving the same document again
                        ' replaces the earlier file.
                        AcuseArchivo = VELTEVIK_RutaTemporales & "\AcuseRecibo_" & rutEmisor & "_T" & ge & "F" & nroDocumento & ".XML"
                        acuse.Save(AcuseArchivo)

                        AcuseGenerado = AcuseArchivo
                        ' Nre counts saved files, and AcuseGenerado keeps only the last path. That
                        ' path is shown when exactly one file was saved, and only the folder is
                        ' named otherwise.
                        Nre += 1
                    End If
                End If
            End If
        Next
        If Nre > 0 Then
            If Nre = 1 Then
                MsgBox("Acuses Descargado Correctamente : " & AcuseGenerado)
            Else
                MsgBox("Acuses Descargados en " & VELTEVIK_RutaTemporales)
            End If
            Process.Start("explorer.exe", VELTEVIK_RutaTemporales)
        Else
            MsgBox("No existen acuse para los documentos seleccionados")
        End If

    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormA As New FormAAyuda
        ' This overwrites VELTEVIK_LlaveActual, which Nuevo and Editar also set.
        VELTEVIK_LlaveActual = "FormBContDoc"
        FormA.Show()
    End Sub

    ''' <summary>
    ''' Exports the electronic book for the filtered year and month as a semicolon-separated CSV in
    ''' VELTEVIK_RutaAuxiliares. If the grid has no rows, it does nothing.
    ''' </summary>
    Private Sub btnCreaLibElec_Click(sender As System.Object, e As System.EventArgs) Handles btnCreaLibElec.Click
        If DGVBuscar.Rows.Count <= 0 Then Exit Sub

        Abre_Coneccion(False)
        Dim sql As String = "exec Rpt_Informe_contlibroscontablesEnvio @cliente,@empresa,@ano,@mes,@tipolibro"
        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' The year and month go as text. A blank ComboMes sends an empty string here, while the
        ' file name below falls back to the month of VELTEVIK_Fecha.
        da.SelectCommand.Parameters.AddWithValue("@ano", LblAno.Text)
        da.SelectCommand.Parameters.AddWithValue("@mes", ComboMes.Text)
        da.SelectCommand.Parameters.AddWithValue("@tipolibro", wtipolibro)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            ' The first column is removed twice, which drops the first two columns of the result
            ' before export. A failure in the query or in the removal shows the error and ends the
            ' method.
            dt.Columns.Remove(dt.Columns(0).ColumnName)
            dt.Columns.Remove(dt.Columns(0).ColumnName)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()

        Dim fila As String = ""
        Dim sFilePath As String
        Dim nombreArchivo As String

        If Not Directory.Exists(VELTEVIK_RutaAuxiliares) Then
            Directory.CreateDirectory(VELTEVIK_RutaAuxiliares)
        End If

        nombreArchivo = ""

        If wtipolibro = "Compras" Then
            nombreArchivo = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            nombreArchivo = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            nombreArchivo = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            nombreArchivo = "\LibroOtrasCompras"
        End If
        ' Named like the text file of ButtonVerArchivo but with a .csv extension, for example
        ' <folder>\LibroCompras-<year>-3.csv. btnVerLibElec rebuilds the same name to open the
        ' file.
        sFilePath = VELTEVIK_RutaAuxiliares & nombreArchivo & ".csv"
        If ComboMes.Text = "" Then
            sFilePath = VELTEVIK_RutaAuxiliares & nombreArchivo & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".csv"
        Else
            sFilePath = VELTEVIK_RutaAuxiliares & nombreArchivo & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".csv"
        End If

        ' File.CreateText replaces any earlier file of the same name. The first line holds the
        ' column names, and each data row follows. Values are joined with ";" and the trailing
        ' separator is cut, so columns A, B and C with values x, y and 1 give "A;B;C" and then
        ' "x;y;1".
        Using oSW As StreamWriter = File.CreateText(sFilePath)

            For Each column As DataColumn In dt.Columns
                fila += column.ColumnName & ";"
            Next
            fila = fila.ToString.Remove((Len(fila) - 1), 1)
            oSW.WriteLine(fila)
            fila = ""
            For Each row As DataRow In dt.Rows
                For Each column As DataColumn In dt.Columns
                    fila += row(column.ColumnName).ToString & ";"
                Next
                fila = fila.ToString.Remove((Len(fila) - 1), 1)
                oSW.WriteLine(fila)
                fila = ""
            Next
            oSW.Close()
        End Using
        MsgBox("Proceso Terminado")

    End Sub

    ''' <summary>
    ''' Opens the CSV written by btnCreaLibElec for this book and month with the program Windows
    ''' associates with .csv. Like ButtonVerArchivo, it needs both an existing file and a selected
    ''' grid row.
    ''' </summary>
    Private Sub btnVerLibElec_Click(sender As System.Object, e As System.EventArgs) Handles btnVerLibElec.Click

        Dim Archivo As String
        Dim nombreArchivo As String = ""

        If wtipolibro = "Compras" Then
            nombreArchivo = "\LibroCompras"
        ElseIf wtipolibro = "Ventas" Then
            nombreArchivo = "\LibroVentas"
        ElseIf wtipolibro = "Honorarios" Then
            nombreArchivo = "\LibroHonorarios"
        ElseIf wtipolibro = "Otras compras" Then
            nombreArchivo = "\LibroOtrasCompras"
        End If
        Archivo = VELTEVIK_RutaAuxiliares & nombreArchivo & ".csv"
        If ComboMes.Text = "" Then
            Archivo = VELTEVIK_RutaAuxiliares & nombreArchivo & "-" & Year(VELTEVIK_Fecha) & "-" & Month(VELTEVIK_Fecha) & ".csv"
        Else
            Archivo = VELTEVIK_RutaAuxiliares & nombreArchivo & "-" & Year(VELTEVIK_Fecha) & "-" & ComboMes.Text & ".csv"
        End If
        If Not File.Exists(Archivo) Then
            MsgBox("Archivo No existe.")
            Exit Sub
        Else
            If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
            If Not DGVBuscar.CurrentCell.Selected Then Exit Sub

            Dim processStartInfo As New ProcessStartInfo
            processStartInfo.UseShellExecute = True

            processStartInfo.FileName = Archivo
            Diagnostics.Process.Start(processStartInfo)
        End If

    End Sub

    ''' <summary>
    ''' The import form is modal, so the grid reloads only after it closes.
    ''' </summary>
    Private Sub ButtonImportarLibro_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImportarLibro.Click
        Dim Formed As Form

        Formed = New FormEImportaLibroAuxiliar

        Formed.ShowDialog()
        Buscar()

    End Sub

    ''' <summary>
    ''' Opens the month-change panel for the current row unless its EstadoCont is "Centralizado". A
    ''' centralized document has to be uncentralized before it can move.
    ''' </summary>
    Private Sub ButonCombiarMes_Click(sender As System.Object, e As System.EventArgs) Handles ButonCombiarMes.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If DGVBuscar.Item("EstadoCont", DGVBuscar.CurrentCell.RowIndex).Value <> "Centralizado" Then
            PanelCambioMes.Visible = True
        Else
            MsgBox("Documento Centralizado. Debe eliminar centralización para modificar.")
        End If


    End Sub

    Private Sub ButtonSalirNro_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelCambioMes.Visible = False
    End Sub

    ''' <summary>
    ''' Needs a target year and month. The move is saved only when PeriodoLAuxiliar reports the
    ''' target auxiliary period as not closed.
    ''' </summary>
    Private Sub ButtonGrabarNro_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabarNro.Click

        If CbAno.Text = "" Then
            MsgBox("Debe seleccionar Año")
            Exit Sub
        End If
        If CbMes.Text = "" Then
            MsgBox("Debe seleccionar mes")
            Exit Sub
        End If
        If PeriodoLAuxiliar(CbMes.Text, CbAno.Text) Then
            booPeriodoLAuxiliar = True
        Else
            booPeriodoLAuxiliar = False
        End If
        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Libro Auxiliar. Se encuentra Cerrado")
        Else
            grabarcambiomes()
        End If

    End Sub

    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click

    End Sub

    ''' <summary>
    ''' Runs TORVEREX_contlibrocabeza_centralizarMes for this book after a Yes/No confirmation. On
    ''' success it reloads the grid. On failure it shows the exception text instead.
    ''' </summary>
    Private Sub ButtonCentralizar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCentralizar.Click

        If MsgBox("Este proceso centralizará todos los documentos cuadrados pendientes de centralizar del mes. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim com As New SqlCommand("TORVEREX_contlibrocabeza_centralizarMes", Conn)
            com.CommandType = CommandType.StoredProcedure

            Dim scliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            scliente.Value = VELTEVIK_Cliente
            com.Parameters.Add(scliente)
            Dim sempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            sempresa.Value = VELTEVIK_Empresa
            com.Parameters.Add(sempresa)
            Dim sTIPOLIBRO As New SqlParameter("@TIPOLIBRO", SqlDbType.VarChar)
            sTIPOLIBRO.Value = wtipolibro
            com.Parameters.Add(sTIPOLIBRO)

            Dim sano As New SqlParameter("@ano", SqlDbType.Int)
            ' Centralizes the month of VELTEVIK_Fecha, whatever month is selected in ComboMes.
            sano.Value = Year(VELTEVIK_Fecha)
            com.Parameters.Add(sano)

            Dim smes0 As New SqlParameter("@mes", SqlDbType.Int)
            smes0.Value = Month(VELTEVIK_Fecha)
            com.Parameters.Add(smes0)

            com.ExecuteNonQuery()
            Cierra_Coneccion()
            MsgBox("Mes Centralizado.")
            Buscar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Moves the current grid row from the period in LblAno and ComboMes to the one in CbAno and
    ''' CbMes. The row is read when saving, so it is whichever row is current at that moment, not
    ''' necessarily the row that was current when the panel opened.
    ''' </summary>
    Private Sub grabarcambiomes()
        Try
            Abre_Coneccion(False)
            Dim com As New SqlCommand("TORVEREX_contlibrocabeza_CambiarMesAno", Conn)
            com.CommandType = CommandType.StoredProcedure

            Dim sIdLibroCabeza As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            sIdLibroCabeza.Value = Val(DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
            com.Parameters.Add(sIdLibroCabeza)

            Dim sano As New SqlParameter("@ano", SqlDbType.Int)
            sano.Value = Val(LblAno.Text)
            com.Parameters.Add(sano)

            Dim smes As New SqlParameter("@mes", SqlDbType.Int)
            ' A blank ComboMes gives 0 here as the source month.
            smes.Value = Val(ComboMes.Text)
            com.Parameters.Add(smes)


            Dim sanonew As New SqlParameter("@anonew", SqlDbType.Int)
            sanonew.Value = Val(CbAno.Text)
            com.Parameters.Add(sanonew)

            Dim smesnew As New SqlParameter("@mesnew", SqlDbType.Int)
            smesnew.Value = Val(CbMes.Text)
            com.Parameters.Add(smesnew)

            Dim scliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            scliente.Value = VELTEVIK_Cliente
            com.Parameters.Add(scliente)

            Dim sempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            sempresa.Value = VELTEVIK_Empresa
            com.Parameters.Add(sempresa)

            Dim stipolibro As New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            ' The book type comes from the row's own tipolibro column, not from wtipolibro.
            stipolibro.Value = DGVBuscar.Item("tipolibro", DGVBuscar.CurrentCell.RowIndex).Value
            com.Parameters.Add(stipolibro)

            com.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The panel closes and the grid reloads whether the procedure succeeded or failed.
        PanelCambioMes.Visible = False
        Buscar()

    End Sub

    ''' <summary>
    ''' Formats the cells of column 22 by index, so the formatting depends on that column's position
    ''' in the procedure's result set. Null and empty values keep their default display.
    ''' </summary>
    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting
        If e.ColumnIndex = 22 Then
            If e.Value IsNot Nothing AndAlso Not IsDBNull(e.Value) AndAlso e.Value.ToString <> "" Then
                ' Chile shows whole numbers. Other countries use VELTEVIK_DecimalesMoneda decimals,
                ' e.g. 1234.5 with "N2" gives 1,234.50. The separators follow the current culture.
                e.Value = IIf(VELTEVIK_Pais.ToString = "Chile", CDbl(e.Value).ToString("N0"), CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda))
                ' Setting FormattingApplied tells the grid the value is already final text, so no
                ' further formatting is applied to it.
                e.FormattingApplied = True
            End If
        End If
    End Sub


End Class
