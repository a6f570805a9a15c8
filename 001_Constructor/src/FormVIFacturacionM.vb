' Shows a project's billable lines in a grid, lets the user check them in the Sel column, and
' saves each group of checked lines that share a key as one electronic sale document header with
' its detail lines. Load runs Inicia_campos, then BuscarProyecto, whose document id in
' TxtIdDocumento drives Buscar. ButtonSeleccionar_Click reads header data for each line into the
' shared Cab_ fields, groups rows in memory, then calls GrabarCabeza and GrabarDetalle.
' EXPORTA_CONTABILIDAD checks the period and accounts, copies a saved document into the accounting
' book and posts it. Each database step opens and closes the shared connection itself.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormVIFacturacionM
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Row id to reselect after a reload: when non-zero, Buscar activates the grid row whose
    ''' IdODetalle equals it. Load resets it to 0, and the edit methods set it before opening their
    ''' dialogs.
    ''' </summary>
    Public KeyBuscar As Long
    Public zTipoDoc As String

    Public zClaseDoc As String
    Public zCResultado As String
    Public ztipo As String
    Public zmoneda As String
    ''' <summary>
    ''' IVA rate option as a whole number. CLng rounds half to even, so an option of 19.5 gives 20
    ''' and 18.5 gives 18.
    ''' </summary>
    Public xiva As Long
    ''' <summary>
    ''' Read only in Inicia_campos during Load, so it has to be set before the form is shown. Under
    ''' Option Compare Text, "PorFacturar" matches "porfacturar". Any value other than the two
    ''' handled ones leaves the buttons and the date picker as designed.
    ''' </summary>
    Public xdesde As String

    ''' <summary>
    ''' Header fields of the document last read by obtieneDatosCabecera, copied right after each
    ''' call in ButtonSeleccionar_Click. They are not cleared between calls, so a lookup that finds
    ''' no row leaves the previous document's values in place. Cab_tipoMoneda is the exception:
    ''' obtieneMoneda fills it once at load.
    ''' </summary>
    Private Cab_idper As String
    Private Cab_femision As String
    Private Cab_fechavence As String
    Private Cab_suma As String
    Private Cab_descripcion As String
    Private Cab_estadoaprobado As String
    Private Cab_obra As String
    Private Cab_rut As String
    Private Cab_tipoMoneda As String

    Private dtAnccho As DataTable
    Private Sub FormBCompraOCRecursosMultDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub
    Private Sub FormBCompraOCRecursosMultDoc_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Order matters here. Inicia_campos sets the combos, dates, IVA and currency first.
    ''' TxtIdDocumento is then cleared, so a project with no document leaves it empty.
    ''' BuscarProyecto fills it, and Buscar filters the grid by it. Calling Buscar before
    ''' BuscarProyecto would load the lines for document 0.
    ''' </summary>
    Private Sub FormBCompraOCRecursosMultDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Copies the shared action global once at load; later edits change VELTEVIK_AccionActual
        ' but not this copy.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        TxtIdDocumento.Text = ""
        TxtIdProyecto.Text = VELTEVIK_Proyecto
        BuscarProyecto()
        Me.Buscar()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Looks up the project in TxtIdProyecto for the current cliente and empresa and copies its
    ''' IdDocumento into TxtIdDocumento. Only the first returned row is used. A NULL IdDocumento
    ''' becomes empty text, and no row at all leaves the box unchanged, which after Load is the
    ''' empty string.
    ''' </summary>
    Private Sub BuscarProyecto()
        Abre_Coneccion(False)
        Dim conmd As SqlCommand
        Dim Reader As SqlDataReader
        Dim Ds As New DataSet

        conmd = New SqlCommand
        conmd.CommandText = String.Format("exec TORVEREX_VIproyecto_Buscar @cliente,@empresa,@codproy")
        conmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        conmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        conmd.Parameters.AddWithValue("@codproy", TxtIdProyecto.Text)
        conmd.Connection = Conn
        Reader = conmd.ExecuteReader
        If Reader.Read Then
            TxtIdDocumento.Text = IIf(IsDBNull(Reader!IdDocumento), "", Reader!IdDocumento)
        End If
        Reader.Close()

        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Reloads the grid with the detail lines of the document in TxtIdDocumento, then reselects the
    ''' KeyBuscar row if one is set and relabels the client column. Load, ButtonBuscar,
    ''' DTPFechaDoc_Leave and a successful billing run all call it, so it runs many times per form.
    ''' </summary>
    Private Sub Buscar()

        Call Abre_Coneccion(False)
        Dim str_comando As String
        ' The document id is inlined through Val, which reads the leading number of the text:
        ' "125" gives 125, "12abc" gives 12 and an empty box gives 0. The other four arguments are
        ' fixed literals.
        str_comando = "TORVEREX_VIFacturacionDet_Buscar '" & Val(TxtIdDocumento.Text) & "','0', '' ,'FacturaDet',''"
        Dim conx As New SqlDataAdapter(str_comando, Conn)
        Dim BS As New BindingSource
        Dim DT As New DataTable
        ' CommandTimeout is in seconds, so the query may run for up to 5000 seconds before it
        ' fails.
        conx.SelectCommand.CommandTimeout = 5000
        Me.Cursor = Cursors.WaitCursor
        Try
            conx.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()

        Grilla2.DataSource = BS.DataSource
        If KeyBuscar <> 0 Then
            Dim recNo As Integer
            Dim gridRow As Infragistics.Win.UltraWinGrid.UltraGridRow

            ' The grid is bound to DT itself, so BS.Find returns an index in DT's row order. That
            ' index is then used as a grid row index, which matches only while the grid shows rows
            ' unsorted in table order. A result of -1 means no match, and nothing is selected.
            recNo = BS.Find("IdODetalle", KeyBuscar)
            If recNo >= 0 Then
                BS.Position = recNo
                gridRow = Grilla2.Rows(recNo)
                gridRow.Cells("IdODetalle").Activate()
            End If
        End If
        Me.Cursor = Cursors.Default

        ' The client column caption follows VELTEVIK_NombreLegal.
        If Me.Grilla2.DisplayLayout.Bands(0).Columns.Exists("RazonSocial") Then
            Me.Grilla2.DisplayLayout.Bands(0).Columns("Razonsocial").Header.Caption = VELTEVIK_NombreLegal
        End If
    End Sub
    ''' <summary>
    ''' Prepares the form before the first query. It sets fixed choices for the two combos, a date
    ''' range from the start of 2000 to 720 days after today, the IVA rate and the exchange-rate
    ''' labels. It also sets the controls for the xdesde mode and the default currency.
    ''' </summary>
    Private Sub Inicia_campos()
        Dim xfecha1 As Date
        Dim xfecha As Date
        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.Items.Add("N.Venta")
        ComboTipoDoc.Items.Add("Doc.Vta.")
        ComboTipoDoc.SelectedIndex = 0

        Combotipo.Items.Clear()
        Combotipo.Items.Add("NV")
        Combotipo.Items.Add("Doc")
        Combotipo.SelectedIndex = 0

        xfecha = System.DateTime.Now
        xfecha1 = xfecha.AddDays(720)

        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""
        ' The text is converted to a Date with the current culture; 1/1 is the same day whether
        ' the culture reads the day or the month first.
        DTPDesde.Value = "1/1/2000"
        DTPHasta.Value = xfecha1
        ' The option text is parsed as a Double before rounding, so a non-numeric IVA option
        ' throws here.
        xiva = CLng(CDbl(Lee_Opciones("Iva")))

        ' Fills the four rate labels for the current DTPFechaDoc value. DTPFechaDoc_ValueChanged
        ' refreshes them whenever the date changes.
        informaValorParidad()

        ' Mode for lines still to be invoiced: both edit buttons, the select button and the
        ' document date with its label are shown.
        If xdesde = "porfacturar" Then
            ButtonEditarNV.Visible = True
            ButtonEditarLineaNv.Visible = True
            ButtonSeleccionar.Enabled = True
            ButtonSeleccionar.Visible = True
            DTPFechaDoc.Visible = True
            Label8.Visible = True
        End If
        ' Mode for lines to be collected: the select button stays but the edit buttons go, and the
        ' document date is hidden. Billing then still uses whatever date the hidden picker holds,
        ' because GrabarCabeza reads DTPFechaDoc regardless.
        If xdesde = "porcobrar" Then
            ButtonEditarNV.Visible = False
            ButtonEditarLineaNv.Visible = False
            ButtonSeleccionar.Enabled = True
            ButtonSeleccionar.Visible = True
            DTPFechaDoc.Visible = False
            Label8.Visible = False
        End If

        ' Sets Cab_tipoMoneda, which every header row built later in ButtonSeleccionar_Click
        ' copies into its moneda column.
        obtieneMoneda()

    End Sub

    Private Sub Llena_Obras()
        Dim ConsultaSQL As String
        Dim ds As New DataSet
        Dim ADS As SqlDataAdapter

        ConsultaSQL = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"

        Abre_Coneccion(False)
        ADS = New SqlDataAdapter(ConsultaSQL, Conn)
        ADS.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        ADS.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ADS.Fill(ds, "obras")

        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Opens the sale note editor for the active row's header. The dialog gets its target only
    ''' through the globals VELTEVIK_AccionActual and VELTEVIK_LlaveActual, so both are set before
    ''' ShowDialog. Any Param other than "Editar" does nothing, and the grid is not reloaded
    ''' afterwards.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Formulario As New FormVNotaVentaE
        ' Without an active row there is nothing to edit; the form object created above is simply
        ' dropped.
        If IsNothing(Grilla2.ActiveRow) Then Exit Sub

        Select Case Param
            Case "Editar"
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Grilla2.ActiveRow.Cells("IdOCabeza").Value
                KeyBuscar = Grilla2.ActiveRow.Cells("IdOCabeza").Value
                Formulario.ShowDialog()
        End Select
    End Sub
    ''' <summary>
    ''' Opens the line editor for the active row. It passes the line id in VELTEVIK_LlaveActual and
    ''' its header id in VELTEVIK_LlaveActual2, then records a change note. The grid is not reloaded
    ''' here.
    ''' </summary>
    Private Sub Editar_linea()
        Dim Formulario As New FormVNotaVentaEE

        If IsNothing(Grilla2.ActiveRow) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Grilla2.ActiveRow.Cells("IdODetalle").Value
        KeyBuscar = Grilla2.ActiveRow.Cells("IdODetalle").Value
        VELTEVIK_LlaveActual2 = Grilla2.ActiveRow.Cells("IdOCabeza").Value
        Formulario.ShowDialog()
        ' Runs once the dialog closes, whatever the user did in it, since the dialog result is not
        ' checked. The note names the header number and the row's Obra value.
        Graba_Notas("Nota de Venta", Val(Grilla2.ActiveRow.Cells("IdOCabeza").Value), "Modif.Rec.", "Modifica Nota de Venta Nº" & Grilla2.ActiveRow.Cells("IdOCabeza").Value & " Sucursal:" & Grilla2.ActiveRow.Cells("Obra").Value)
    End Sub
    Private Sub ButtonEditarNV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarNV.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonEditarLineaNv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarLineaNv.Click
        Editar_linea()
    End Sub

    ''' <summary>
    ''' Clearing FileName first makes a cancelled dialog leave it empty, which is how a cancel is
    ''' told apart from a chosen file.
    ''' </summary>
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla2, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub
    ''' <summary>
    ''' Runs when the grid initializes its layout, so the unbound Sel checkbox column is added only
    ''' if it is missing. Sel is appended to the column collection and only shown first through
    ''' VisiblePosition. The positional Cells(n) reads in ButtonSeleccionar_Click therefore still
    ''' follow the query's column order.
    ''' </summary>
    Private Sub Grilla2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla2.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()
        If Not e.Layout.Bands(0).Columns.Exists("Sel") Then
            Dim columnX As Infragistics.Win.UltraWinGrid.UltraGridColumn
            columnX = e.Layout.Bands(0).Columns.Add("Sel", "Sel")
            columnX.DataType = GetType(System.Boolean)
            columnX.Header.VisiblePosition = 0
            e.Layout.Bands(0).Columns("Sel").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End If
        ' Set again outside the If, so the column stays editable when it already exists from an
        ' earlier layout.
        e.Layout.Bands(0).Columns("Sel").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

        ' Every column sizes to the content of all rows in the band, and the layout stretches the
        ' columns to fill the grid width. Columns 22, 23 and 24 of the collection are hidden by
        ' position, so a change in the query's column order changes which ones disappear.
        For Each Col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
            Col.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
            Col.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            If Col.Index = 22 Then Col.Hidden = True
            If Col.Index = 23 Then Col.Hidden = True
            If Col.Index = 24 Then Col.Hidden = True
        Next
    End Sub
    ''' <summary>
    ''' Runs torverex_cobranzaIndividual with the id text from TxtIdOdetalle2, the letter number and
    ''' the document type text. Val turns the number box into a number, so an empty or non-numeric
    ''' box sends 0. Errors are shown and not passed on.
    ''' </summary>
    Private Sub enviar_carta()
        Dim conmd As SqlCommand
        Dim paramproc3 As SqlParameter
        Dim paramproc4 As SqlParameter
        Dim paramproc5 As SqlParameter

        Try
            Abre_Coneccion(False)
            conmd = New SqlCommand("torverex_cobranzaIndividual", Conn)

            conmd.CommandType = CommandType.StoredProcedure
            paramproc3 = New SqlParameter("@IdOdetalle2", SqlDbType.VarChar, 500)


            paramproc3.Value = TxtIdOdetalle2.Text
            conmd.Parameters.Add(paramproc3)
            conmd.CommandType = CommandType.StoredProcedure
            paramproc4 = New SqlParameter("@Num", SqlDbType.BigInt)
            paramproc4.Value = Val(TxtNumCarta.Text)
            conmd.Parameters.Add(paramproc4)
            paramproc5 = New SqlParameter("@Tipodocto", SqlDbType.VarChar, 20)
            paramproc5.Value = ComboTipoDoc.Text
            conmd.Parameters.Add(paramproc5)
            conmd.ExecuteReader()
            Cierra_Coneccion()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the UF, dollar, euro and UTM values for the document date, with one ObtieneValorMoneda
    ''' call each.
    ''' </summary>
    Public Sub informaValorParidad()
        lblvaloruf.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "UF")
        lblvalordolar.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "Dolar")
        lblvaloreuro.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "Euro")
        lblvalorutm.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "UTM")
    End Sub
    ''' <summary>
    ''' Loads one administration document's header into the Cab_ fields by joining VIAdmin with its
    ''' VIAdminDet lines. Only the first joined row is read, so Cab_suma holds the total of one
    ''' detail line, not a sum over all lines. NULL columns become empty strings.
    ''' </summary>
    Private Sub obtieneDatosCabecera(ByVal idcabezaDoc As String)
        Call Abre_Coneccion(False)
        Dim conmd As New SqlCommand
        Dim Reader As SqlDataReader
        conmd.CommandText = "select idper, femision, femision, vad.total as totales, descripcion,estadoaprobado, codproy ,rut from VIAdmin va inner join VIAdminDet vad on va.IdAdmin = vad.IdAdmin where va.IdAdmin=@IdAdmin"
        conmd.Parameters.AddWithValue("@IdAdmin", idcabezaDoc)
        conmd.Connection = Conn
        Reader = conmd.ExecuteReader
        If Reader.Read Then
            Cab_idper = If(IsDBNull(Reader.Item("idper")), "", Reader.Item("idper"))
            Cab_femision = If(IsDBNull(Reader.Item("femision")), "", Reader.Item("femision"))
            ' Both Cab_femision and Cab_fechavence come from femision, so the due date carried
            ' forward equals the emission date.
            Cab_fechavence = If(IsDBNull(Reader.Item("femision")), "", Reader.Item("femision"))
            Cab_suma = If(IsDBNull(Reader.Item("totales")), "", Reader.Item("totales"))
            Cab_descripcion = If(IsDBNull(Reader.Item("descripcion")), "", Reader.Item("descripcion"))
            Cab_estadoaprobado = If(IsDBNull(Reader.Item("estadoaprobado")), "", Reader.Item("estadoaprobado"))
            Cab_obra = If(IsDBNull(Reader.Item("codproy")), "", Reader.Item("codproy"))
            Cab_rut = If(IsDBNull(Reader.Item("rut")), "", Reader.Item("rut"))

        End If
        Reader.Close()
        Call Cierra_Coneccion()
    End Sub
    Private Function GrabarCabeza(ByVal oRegistro As DataRow) As Integer
        ' Graba FE_doccabeza
        Dim datosper() As String = ObtieneDatosIdPer(oRegistro.Item("idPer").ToString).Split("|")
        ' IVA option as a fraction: 19 gives 0.19. @TasaIVA reads the option again and receives
        ' the percentage itself.
        Dim H_IVA = Lee_Opciones("IVA") / 100
        Try

            Call Abre_Coneccion(False)
            Dim conmd As New SqlCommand("TORVEREX_FE_DocCabeza_Grabar", Conn)
            conmd.CommandType = CommandType.StoredProcedure
            conmd.CommandTimeout = 30000
            ' Both ids go in as 0; the id actually used afterwards is read back from
            ' @IdDTECabezaAct at the end.
            Dim paramproc0 As New SqlParameter("@idDTECabeza", SqlDbType.BigInt)
            paramproc0.Value = 0
            conmd.Parameters.Add(paramproc0)

            Dim paramproc1 As New SqlParameter("@idCabeza", SqlDbType.BigInt)
            paramproc1.Value = 0
            conmd.Parameters.Add(paramproc1)
            Dim paramproc2 As New SqlParameter("@TipoDTE", SqlDbType.Int)
            paramproc2.Value = 33
            conmd.Parameters.Add(paramproc2)
            Dim paramproc3 As New SqlParameter("@FchEmis", SqlDbType.VarChar, 10)
            ' Emission date as the short date text of the current culture, which has to fit in 10
            ' characters.
            paramproc3.Value = DTPFechaDoc.Value.ToShortDateString
            conmd.Parameters.Add(paramproc3)
            Dim paramproc4 As New SqlParameter("@IndNoRebaja", SqlDbType.Int)
            paramproc4.Value = 0
            conmd.Parameters.Add(paramproc4)
            Dim paramproc5 As New SqlParameter("@TipoDespacho", SqlDbType.Int)
            paramproc5.Value = DBNull.Value
            conmd.Parameters.Add(paramproc5)
            Dim paramproc6 As New SqlParameter("@IndTraslado", SqlDbType.Int)
            paramproc6.Value = DBNull.Value
            conmd.Parameters.Add(paramproc6)

            Dim paramproc7 As New SqlParameter("@IndServicio", SqlDbType.Int)
            paramproc7.Value = DBNull.Value
            conmd.Parameters.Add(paramproc7)

            Dim paramproc8 As New SqlParameter("@MntBruto", SqlDbType.Int)
            paramproc8.Value = DBNull.Value
            conmd.Parameters.Add(paramproc8)

            Dim paramproc9 As New SqlParameter("@Fmapago", SqlDbType.Int)
            paramproc9.Value = 2
            conmd.Parameters.Add(paramproc9)
            Dim paramproc10 As New SqlParameter("@MedioPago", SqlDbType.VarChar, 2)
            paramproc10.Value = DBNull.Value
            conmd.Parameters.Add(paramproc10)
            Dim paramproc11 As New SqlParameter("@TermPagoGlosa", SqlDbType.VarChar, 100)
            paramproc11.Value = oRegistro.Item("formaPago").ToString
            conmd.Parameters.Add(paramproc11)
            Dim paramproc12 As New SqlParameter("@FchVenc", SqlDbType.VarChar, 10)
            ' The due date is the document date when the row's fechaVence is earlier, otherwise
            ' fechaVence. IIf evaluates both branches, and the comparison converts the text to a
            ' Date, so fechaVence must parse as a date under the current culture.
            paramproc12.Value = IIf(oRegistro.Item("fechaVence").ToString < DTPFechaDoc.Value, DTPFechaDoc.Value.ToString, oRegistro.Item("fechaVence").ToString)
            conmd.Parameters.Add(paramproc12)
            Dim paramproc13 As New SqlParameter("@sucursal", SqlDbType.VarChar, 20)
            paramproc13.Value = DBNull.Value
            conmd.Parameters.Add(paramproc13)
            Dim paramproc14 As New SqlParameter("@CdgSIISucur", SqlDbType.BigInt, 6)
            paramproc14.Value = DBNull.Value
            conmd.Parameters.Add(paramproc14)
            Dim paramproc15 As New SqlParameter("@DirOrigen", SqlDbType.VarChar, 60)
            paramproc15.Value = DBNull.Value
            conmd.Parameters.Add(paramproc15)
            Dim paramproc16 As New SqlParameter("@CmnaOrigen", SqlDbType.VarChar, 20)
            paramproc16.Value = DBNull.Value
            conmd.Parameters.Add(paramproc16)
            Dim paramproc17 As New SqlParameter("@CiudadOrigen", SqlDbType.VarChar, 20)
            paramproc17.Value = DBNull.Value
            conmd.Parameters.Add(paramproc17)
            Dim paramproc18 As New SqlParameter("@CdgVendedor", SqlDbType.VarChar, 60)
            paramproc18.Value = VELTEVIK_UsuarioNombre
            conmd.Parameters.Add(paramproc18)

            Dim paramproc19 As New SqlParameter("@RUTRecep", SqlDbType.VarChar, 10)
            ' RUTRecep, RznSocRecep and GiroRecep take parts 0 to 2. DirRecep, CmnaRecep and
            ' CiudadRecep take parts 4 to 6, so the city field receives Provincia.
            paramproc19.Value = datosper(0)
            conmd.Parameters.Add(paramproc19)
            Dim paramproc20 As New SqlParameter("@CdgIntRecep", SqlDbType.BigInt)
            ' CInt of the idPer text; a non-numeric value throws, and the header is not saved.
            paramproc20.Value = CInt(oRegistro.Item("idPer").ToString)
            conmd.Parameters.Add(paramproc20)
            Dim paramproc21 As New SqlParameter("@RznSocRecep", SqlDbType.VarChar, 100)
            paramproc21.Value = datosper(1)
            conmd.Parameters.Add(paramproc21)
            Dim paramproc22 As New SqlParameter("@GiroRecep", SqlDbType.VarChar, 40)
            paramproc22.Value = datosper(2)
            conmd.Parameters.Add(paramproc22)
            Dim paramproc23 As New SqlParameter("@Contacto", SqlDbType.VarChar, 40)
            paramproc23.Value = DBNull.Value
            conmd.Parameters.Add(paramproc23)
            Dim paramproc24 As New SqlParameter("@CorreoRecep", SqlDbType.VarChar, 80)
            paramproc24.Value = DBNull.Value
            conmd.Parameters.Add(paramproc24)
            Dim paramproc25 As New SqlParameter("@DirRecep", SqlDbType.VarChar, 70)
            paramproc25.Value = datosper(4)
            conmd.Parameters.Add(paramproc25)
            Dim paramproc26 As New SqlParameter("@CmnaRecep", SqlDbType.VarChar, 20)
            paramproc26.Value = datosper(5)
            conmd.Parameters.Add(paramproc26)
            Dim paramproc27 As New SqlParameter("@CiudadRecep", SqlDbType.VarChar, 20)
            paramproc27.Value = datosper(6)
            conmd.Parameters.Add(paramproc27)
            Dim paramproc28 As New SqlParameter("@RUTSolicita", SqlDbType.VarChar, 10)
            paramproc28.Value = DBNull.Value
            conmd.Parameters.Add(paramproc28)
            Dim paramproc29 As New SqlParameter("@Patente", SqlDbType.VarChar, 8)
            paramproc29.Value = DBNull.Value
            conmd.Parameters.Add(paramproc29)
            Dim paramproc30 As New SqlParameter("@RUTTrans", SqlDbType.VarChar, 10)
            paramproc30.Value = DBNull.Value
            conmd.Parameters.Add(paramproc30)
            Dim paramproc31 As New SqlParameter("@RUTChofer", SqlDbType.VarChar, 10)
            paramproc31.Value = DBNull.Value
            conmd.Parameters.Add(paramproc31)
            Dim paramproc32 As New SqlParameter("@NombreChofer", SqlDbType.VarChar, 30)
            paramproc32.Value = DBNull.Value
            conmd.Parameters.Add(paramproc32)
            Dim paramproc33 As New SqlParameter("@DirDest", SqlDbType.VarChar, 70)
            paramproc33.Value = DBNull.Value
            conmd.Parameters.Add(paramproc33)
            Dim paramproc34 As New SqlParameter("@CmnaDest", SqlDbType.VarChar, 20)
            paramproc34.Value = DBNull.Value
            conmd.Parameters.Add(paramproc34)
            Dim paramproc35 As New SqlParameter("@CiudadDest", SqlDbType.VarChar, 20)
            paramproc35.Value = DBNull.Value
            conmd.Parameters.Add(paramproc35)
            Dim paramproc36 As New SqlParameter("@MntNeto", SqlDbType.BigInt)
            ' The net amount is montoValorizado, which for grouped rows is the sum of the group's
            ' line amounts.
            paramproc36.Value = CDbl(oRegistro.Item("montoValorizado").ToString)
            conmd.Parameters.Add(paramproc36)
            Dim paramproc37 As New SqlParameter("@MntExe", SqlDbType.BigInt)
            paramproc37.Value = 0
            conmd.Parameters.Add(paramproc37)
            Dim paramproc38 As New SqlParameter("@TasaIVA", SqlDbType.Decimal)
            paramproc38.Value = CDbl(Lee_Opciones("IVA"))
            conmd.Parameters.Add(paramproc38)
            Dim paramproc39 As New SqlParameter("@IVA", SqlDbType.BigInt)
            ' Worked example with an IVA option of 19: montoValorizado 1000 gives IVA 190 and
            ' MntTotal 1000 + 190 = 1190.
            paramproc39.Value = CDbl(oRegistro.Item("montoValorizado").ToString) * H_IVA
            conmd.Parameters.Add(paramproc39)
            Dim paramproc40 As New SqlParameter("@IVAProp", SqlDbType.BigInt)
            paramproc40.Value = DBNull.Value
            conmd.Parameters.Add(paramproc40)
            Dim paramproc41 As New SqlParameter("@IVATerc", SqlDbType.BigInt)
            paramproc41.Value = DBNull.Value
            conmd.Parameters.Add(paramproc41)
            Dim paramproc42 As New SqlParameter("@IVANoRet", SqlDbType.BigInt)
            paramproc42.Value = DBNull.Value
            conmd.Parameters.Add(paramproc42)
            Dim paramproc43 As New SqlParameter("@CredEC", SqlDbType.BigInt)
            paramproc43.Value = DBNull.Value
            conmd.Parameters.Add(paramproc43)

            Dim paramproc44 As New SqlParameter("@MntTotal", SqlDbType.BigInt)
            paramproc44.Value = CDbl(oRegistro.Item("montoValorizado").ToString) + (CDbl(oRegistro.Item("montoValorizado").ToString) * H_IVA)
            conmd.Parameters.Add(paramproc44)
            Dim paramproc45 As New SqlParameter("@TpoMoneda2", SqlDbType.VarChar, 15)
            paramproc45.Value = oRegistro.Item("moneda").ToString
            conmd.Parameters.Add(paramproc45)
            Dim paramproc46 As New SqlParameter("@TpoCambio", SqlDbType.Money)
            ' valorCambio is 0 in every header row built by ButtonSeleccionar_Click.
            paramproc46.Value = CDbl(oRegistro.Item("valorCambio").ToString)
            conmd.Parameters.Add(paramproc46)
            Dim paramproc47 As New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            paramproc47.Value = aEstadoDoc(1)
            conmd.Parameters.Add(paramproc47)
            Dim paramproc48 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            paramproc48.Value = oRegistro.Item("estadoAprobado").ToString
            conmd.Parameters.Add(paramproc48)
            Dim paramproc49 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            paramproc49.Value = VELTEVIK_Cliente
            conmd.Parameters.Add(paramproc49)
            Dim paramproc50 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            paramproc50.Value = VELTEVIK_Empresa
            conmd.Parameters.Add(paramproc50)
            Dim paramproc51 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            ' @obra takes the global VELTEVIK_Obra, not the row's obraCab, which reaches only
            ' @Descripcion.
            paramproc51.Value = VELTEVIK_Obra
            conmd.Parameters.Add(paramproc51)
            Dim paramproc52 As New SqlParameter("@suma", SqlDbType.Money)
            paramproc52.Value = CDbl(oRegistro.Item("montoValorizado").ToString)
            conmd.Parameters.Add(paramproc52)

            Dim paramproc53 As New SqlParameter("@especifico", SqlDbType.Money)
            paramproc53.Value = 0
            conmd.Parameters.Add(paramproc53)

            Dim paramproc54 As New SqlParameter("@ivaret", SqlDbType.Money)
            paramproc54.Value = 0
            conmd.Parameters.Add(paramproc54)
            Dim paramproc55 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            ' Joins obraCab and docRef with two spaces. docRef is empty for every row built by
            ' ButtonSeleccionar_Click, leaving obraCab followed by the two spaces.
            paramproc55.Value = oRegistro.Item("obraCab").ToString + "  " + oRegistro.Item("docRef").ToString
            conmd.Parameters.Add(paramproc55)

            Dim paramproc56 As New SqlParameter("@ClaseDoc", SqlDbType.VarChar, 30)
            paramproc56.Value = "Desde Venta Inmobiliaria"
            conmd.Parameters.Add(paramproc56)
            Dim paramproc60 As New SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            paramproc60.Direction = ParameterDirection.Output
            conmd.Parameters.Add(paramproc60)
            conmd.ExecuteReader()
            Call Cierra_Coneccion()
            ' The BigInt output is narrowed with CInt, so ids must stay within the Integer range.
            GrabarCabeza = CInt(paramproc60.Value)
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Rethrown after the message, so the caller's loop stops and counts only the headers
            ' already saved.
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Builds a pipe-separated receiver record from two lookups, each with its own open and close:
    ''' first the person, then the person's main branch. Example:
    ''' "R|Name|Giro|Contado|Street|Comuna|Prov|". A missing branch adds "|||", so with the person
    ''' part the result always has seven pipes.
    ''' </summary>
    Private Function ObtieneDatosIdPer(ByVal sIdper As String) As String
        Call Abre_Coneccion(False)
        Dim conmd As New SqlCommand
        Dim Reader As SqlDataReader
        conmd.CommandText = String.Format("exec TORVEREX_mpersonas_Buscar @cliente,@empresa,'','','','','','','','','','',@idper")
        conmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        conmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        conmd.Parameters.AddWithValue("@idper", sIdper)
        conmd.Connection = Conn
        Reader = conmd.ExecuteReader
        Dim Ss As String = ""
        ' If the person is not found, four empty fields keep the branch fields below in their places.
        If Reader.Read Then

            Ss = If(IsDBNull(Reader.Item("Rut")), "", Reader.Item("Rut")) & "|"
            Ss += If(IsDBNull(Reader.Item("RazonSocial")), "", Reader.Item("RazonSocial")) & "|"
            Ss += If(IsDBNull(Reader.Item("Giro")), "", Reader.Item("Giro")) & "|"
            Ss += If(IsDBNull(Reader.Item("formaPago")), "", Reader.Item("formaPago")) & "|"
            'continua leyendo la direccion de la sucursal
        Else
            Ss = "||||"
        End If
        Reader.Close()
        Call Cierra_Coneccion()

        Call Abre_Coneccion(False)
        conmd = New SqlCommand
        conmd.CommandText = String.Format("exec TORVEREX_mpersucursalesprincipal_Buscar @cliente,@empresa,@idper")
        conmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        conmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        conmd.Parameters.AddWithValue("@idper", sIdper)
        conmd.Connection = Conn
        Reader = conmd.ExecuteReader
        If Reader.Read Then
            Ss += If(IsDBNull(Reader.Item("Direccion")), "", Reader.Item("Direccion")) & "|"
            Ss += If(IsDBNull(Reader.Item("Comuna")), "", Reader.Item("Comuna")) & "|"
            Ss += If(IsDBNull(Reader.Item("Provincia")), "", Reader.Item("Provincia")) & "|"
        Else
            Ss += "|"
            Ss += "|"
            Ss += "|"
        End If
        Reader.Close()
        Call Cierra_Coneccion()

        Return Ss
    End Function
    Private Sub GuardaReferecnias(ByVal oRegistro As DataRow, ByVal idcab As Integer)

        Try
            Abre_Coneccion(False)
            Dim conmd As New SqlCommand("[TORVEREX_FEventadocref_grabar]", Conn)
            conmd.CommandType = CommandType.StoredProcedure
            Dim paramproc0 As New SqlParameter("@IdDTERef", SqlDbType.BigInt)
            paramproc0.Value = 0
            conmd.Parameters.Add(paramproc0)
            Dim paramproc1 As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            paramproc1.Value = idcab
            conmd.Parameters.Add(paramproc1)
            Dim paramproc2 As New SqlParameter("@tpodocref", SqlDbType.VarChar, 3)
            paramproc2.Value = "801"
            conmd.Parameters.Add(paramproc2)
            Dim paramproc3 As New SqlParameter("@indglobal", SqlDbType.Int)
            paramproc3.Value = DBNull.Value
            conmd.Parameters.Add(paramproc3)
            Dim paramproc4 As New SqlParameter("@folioref", SqlDbType.VarChar, 18)
            paramproc4.Value = oRegistro.Item("docRef").ToString.Replace("[", "").Replace("]", "")
            conmd.Parameters.Add(paramproc4)
            Dim paramproc5 As New SqlParameter("@fchref", SqlDbType.VarChar, 10)
            paramproc5.Value = oRegistro.Item("fechaEmision").ToString
            conmd.Parameters.Add(paramproc5)
            Dim paramproc6 As New SqlParameter("@codref", SqlDbType.Int)
            paramproc6.Value = DBNull.Value
            conmd.Parameters.Add(paramproc6)
            Dim paramproc7 As New SqlParameter("@razonref", SqlDbType.VarChar, 90)
            paramproc7.Value = oRegistro.Item("obraCab").ToString
            conmd.Parameters.Add(paramproc7)
            Dim paramproc8 As New SqlParameter("@CLIENTE", SqlDbType.VarChar, 20)
            paramproc8.Value = VELTEVIK_Cliente
            conmd.Parameters.Add(paramproc8)

            Dim paramproc9 As New SqlParameter("@EMPRESA", SqlDbType.VarChar, 20)
            paramproc9.Value = VELTEVIK_Empresa
            conmd.Parameters.Add(paramproc9)
            Dim paramproc10 As New SqlParameter("@TIPODOC", SqlDbType.Int)
            paramproc10.Value = 0
            conmd.Parameters.Add(paramproc10)
            Dim paramproc11 As New SqlParameter("@IdDTERefAct", SqlDbType.BigInt)
            paramproc11.Direction = ParameterDirection.Output
            conmd.Parameters.Add(paramproc11)
            Dim paramproc12 As New SqlParameter("@IdDTECabeza2", SqlDbType.BigInt)
            paramproc12.Direction = ParameterDirection.Output
            conmd.Parameters.Add(paramproc12)
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Saves one invoice line under header idcab. montoitem takes the grid subtotal as is; it is
    ''' not recomputed from quantity times price. Precio and preciomoneda both receive the same
    ''' price. An error is shown and then passed on to the caller.
    ''' </summary>
    Private Sub GrabarDetalle(ByVal oRegistro As DataRow, ByVal idcab As Integer)

        Try
            Abre_Coneccion(False)
            Dim conmd As New SqlCommand("TORVEREX_FEventadocdetalle_Grabar", Conn)
            conmd.CommandType = CommandType.StoredProcedure

            ' The line id goes in as 0, and the header link is the id GrabarCabeza returned for
            ' this line's group.
            Dim paramproc0 As New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
            paramproc0.Value = 0
            conmd.Parameters.Add(paramproc0)

            Dim paramproc1 As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            paramproc1.Value = idcab
            conmd.Parameters.Add(paramproc1)

            Dim paramproc2 As New SqlParameter("@idguia", SqlDbType.BigInt)
            ' In detail rows built by ButtonSeleccionar_Click, idGuia is the grid's second cell,
            ' the same value as idCabeza.
            paramproc2.Value = oRegistro.Item("idGuia").ToString
            conmd.Parameters.Add(paramproc2)

            Dim paramproc3 As New SqlParameter("@vlrcodigo", SqlDbType.VarChar, 20)
            paramproc3.Value = oRegistro.Item("codigopro").ToString
            conmd.Parameters.Add(paramproc3)

            Dim paramproc4 As New SqlParameter("@indexe", SqlDbType.Int)
            paramproc4.Value = 0
            conmd.Parameters.Add(paramproc4)

            Dim paramproc5 As New SqlParameter("@nombre", SqlDbType.VarChar, 80)
            paramproc5.Value = oRegistro.Item("nombrepro").ToString
            conmd.Parameters.Add(paramproc5)

            Dim paramproc6 As New SqlParameter("@notas", SqlDbType.VarChar, 1000)
            paramproc6.Value = oRegistro.Item("nota").ToString
            conmd.Parameters.Add(paramproc6)

            Dim paramproc7 As New SqlParameter("@qtyref", SqlDbType.Money)
            paramproc7.Value = DBNull.Value
            conmd.Parameters.Add(paramproc7)

            Dim paramproc8 As New SqlParameter("@unmdref", SqlDbType.VarChar, 4)
            paramproc8.Value = DBNull.Value
            conmd.Parameters.Add(paramproc8)

            Dim paramproc9 As New SqlParameter("@prcref", SqlDbType.Money)
            paramproc9.Value = DBNull.Value
            conmd.Parameters.Add(paramproc9)

            Dim paramproc10 As New SqlParameter("@qtyitem", SqlDbType.Money)
            ' cantidad is 1 for those rows, and the unit below is fixed to "UN".
            paramproc10.Value = CDbl(oRegistro.Item("cantidad").ToString)
            conmd.Parameters.Add(paramproc10)

            Dim paramproc11 As New SqlParameter("@unmditem", SqlDbType.VarChar, 4)
            paramproc11.Value = "UN"
            conmd.Parameters.Add(paramproc11)

            Dim paramproc12 As New SqlParameter("@Precio", SqlDbType.Money)
            paramproc12.Value = CDbl(oRegistro.Item("precio").ToString)
            conmd.Parameters.Add(paramproc12)

            Dim paramproc13 As New SqlParameter("@preciomoneda", SqlDbType.Money)
            paramproc13.Value = CDbl(oRegistro.Item("precio").ToString)
            conmd.Parameters.Add(paramproc13)

            Dim paramproc14 As New SqlParameter("@fctconv", SqlDbType.Money)
            ' fctconv takes valorCambio, which those rows set to 0.
            paramproc14.Value = CDbl(oRegistro.Item("valorCambio").ToString)
            conmd.Parameters.Add(paramproc14)

            Dim paramproc15 As New SqlParameter("@descuentopct", SqlDbType.Money)
            paramproc15.Value = 0
            conmd.Parameters.Add(paramproc15)

            Dim paramproc16 As New SqlParameter("@descuentomonto", SqlDbType.Money)
            paramproc16.Value = 0
            conmd.Parameters.Add(paramproc16)

            Dim paramproc17 As New SqlParameter("@impuestotipo", SqlDbType.Int)
            paramproc17.Value = 0
            conmd.Parameters.Add(paramproc17)

            Dim paramproc18 As New SqlParameter("@montoitem", SqlDbType.Money)
            paramproc18.Value = CDbl(oRegistro.Item("subtotal").ToString)
            conmd.Parameters.Add(paramproc18)

            Dim paramproc19 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            paramproc19.Value = DBNull.Value
            conmd.Parameters.Add(paramproc19)

            Dim paramproc20 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            ' @cresultado receives the global VELTEVIK_Obra, as the header's @obra does.
            paramproc20.Value = VELTEVIK_Obra
            conmd.Parameters.Add(paramproc20)

            Dim paramproc21 As New SqlParameter("@impuestoporc", SqlDbType.Money)
            paramproc21.Value = 0
            conmd.Parameters.Add(paramproc21)

            Dim paramproc22 As New SqlParameter("@impuestovalor", SqlDbType.Money)
            paramproc22.Value = 0
            conmd.Parameters.Add(paramproc22)

            Dim paramproc23 As New SqlParameter("@subtot", SqlDbType.Money)
            paramproc23.Value = CDbl(oRegistro.Item("subtotal").ToString)
            conmd.Parameters.Add(paramproc23)

            Dim paramproc24 As New SqlParameter("@IdDTEDetalleAct", SqlDbType.BigInt)
            paramproc24.Direction = ParameterDirection.Output
            conmd.Parameters.Add(paramproc24)

            conmd.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception

            MsgBox(ex.ToString)
            Throw
        End Try


    End Sub
    ''' <summary>
    ''' Sends a saved document to accounting. The checks run in order, and each failing one ends the
    ''' method. A combo code of 52 exits silently. Then the book document type is looked up, the
    ''' period must exist, the accounts must be defined, the period must not be closed, and the
    ''' document must not already be in the book. Only then is it copied with Trasladar_Documento
    ''' and posted with Centralizar_Documento.
    ''' </summary>
    Private Sub EXPORTA_CONTABILIDAD(ByVal oRegistro As DataRow, ByVal wicabeza As Long)

        Dim oDataTable As DataTable
        Dim oTipoDoc As New TipoDoc
        Dim tmp As String

        Dim idlibrorecup As Long
        If Val(ComboTipoDoc.SelectedValue) = 52 Then Exit Sub

        tmp = ""
        oDataTable = New DataTable
        ' Maps the combo's code to the book's TipoDoc for libro 'LV' and the current country.
        ' Rows(0) throws if no mapping exists.
        oDataTable = oTipoDoc.AdminTipoDoc("Select TipoDoc from Admin_TipoDoc where CodigoDoc = " & ComboTipoDoc.SelectedValue & "and libro = 'LV' and pais = '" & VELTEVIK_Pais.Trim & "'")
        tmp = oDataTable.Rows(0).Item("TipoDoc").ToString

        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No existe. No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim Resp As String
        ' Any returned text means missing accounts; it is shown, and nothing is exported.
        Resp = Chequea_Cuentas(wicabeza)
        If Resp <> "" Then
            MsgBox(Resp)
            Exit Sub
        End If

        ' aEstadoPeriodo(1) is the state that the message reports as closed.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede enviar a contabilidad.")
            Exit Sub
        End If

        ' A non-zero id means this customer RUT, type and number already have a book entry, so the
        ' method ends silently without copying again.
        idlibrorecup = Chequea_NroDoc(oRegistro.Item("RutClte").ToString, tmp, oRegistro.Item("idGuia").ToString)
        If idlibrorecup <> 0 Then
            Exit Sub
        End If


        Dim IdDTECabeza As Long
        ' Despite its name, this variable receives the IdLibroCabeza returned by
        ' Trasladar_Documento. A value of 0 means the copy was aborted or failed, and then nothing
        ' is posted, though the closing message still appears.
        IdDTECabeza = Trasladar_Documento(tmp, wicabeza, oRegistro)

        If IdDTECabeza <> 0 Then
            Centralizar_Documento(IdDTECabeza, tmp, CLng(oRegistro.Item("idGuia").ToString))
        End If
        MsgBox("Proceso Terminado.")
    End Sub
    ''' <summary>
    ''' Returns an empty string when both checks pass. The first procedure's Respuesta text, with
    ''' NULL read as empty, is taken as is. Any row from the second adds a fixed sentence. Example:
    ''' both failing give the Respuesta text followed by " Cuentas en Contabilidad-&gt;Parametros
    ''' anuales sin definir."
    ''' </summary>
    Private Function Chequea_Cuentas(ByVal vidDTEcabeza As Long) As String
        Chequea_Cuentas = ""

        Call Abre_Coneccion(False)
        Dim conmd As New SqlCommand
        Dim reader As SqlDataReader
        ' The id is inlined as a number. Both commands share one open connection, so the first
        ' reader has to be closed before the second ExecuteReader.
        conmd.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_ChequeaCuentas " & vidDTEcabeza)
        conmd.Connection = Conn
        reader = conmd.ExecuteReader
        If reader.Read Then
            Chequea_Cuentas = IIf(IsDBNull(reader.Item("Respuesta")), "", reader.Item("Respuesta"))
        End If
        reader.Close()

        conmd = New SqlCommand
        ' The yearly parameters are checked for the year of VELTEVIK_Fecha, not of the billing date.
        conmd.CommandText = String.Format("exec TORVEREX_contparametros_ChequeaCuentas @cliente,@empresa," & CStr(Year(VELTEVIK_Fecha)))
        conmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        conmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        conmd.Connection = Conn
        reader = conmd.ExecuteReader
        If reader.Read Then
            Chequea_Cuentas += " Cuentas en Contabilidad->Parametros anuales sin definir."
        End If
        reader.Close()

        Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Returns the IdLibroCabeza of an existing book entry for this RUT, type and number, or 0 when
    ''' there is none or the id is NULL.
    ''' </summary>
    Private Function Chequea_NroDoc(ByVal vrut As String, ByVal vtipodoc As String, ByVal vnrodoc As String) As Long
        Call Abre_Coneccion(False)
        Dim IdLibrocabeza As Long
        Dim conmd As New SqlCommand
        Dim reader As SqlDataReader
        conmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeadocumento @cliente,@empresa,@rut,@tipodoc,@nrodoc")
        conmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        conmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        conmd.Parameters.AddWithValue("@rut", vrut)
        conmd.Parameters.AddWithValue("@tipodoc", vtipodoc)
        conmd.Parameters.AddWithValue("@nrodoc", vnrodoc)
        conmd.Connection = Conn
        reader = conmd.ExecuteReader
        If reader.Read Then
            IdLibrocabeza = IIf(IsDBNull(reader.Item("IdLibroCabeza")), 0, reader.Item("IdLibroCabeza"))
        Else
            IdLibrocabeza = 0
        End If
        reader.Close()

        Call Cierra_Coneccion()
        Return IdLibrocabeza
    End Function
    ''' <summary>
    ''' Copies a DTE document into the accounting book. It computes and rounds the amounts, checks
    ''' that the total equals net plus IVA, and splits IVA into recoverable and non-recoverable. It
    ''' then saves the book header, copies the lines and links the DTE header to the new book entry.
    ''' It returns the book header id, or 0 when the totals do not square or the save fails.
    ''' </summary>
    Private Function Trasladar_Documento(ByVal vtipodoc As String, ByVal vIdDTECabeza As Long, ByVal oRegistro As DataRow) As Long

        Dim f1 As Date
        Dim f2 As Date
        Dim f3 As Date
        Dim w12 As Date
        Dim w01 As String
        Dim w12N As String
        Dim w13 As String
        Dim w14 As String
        Dim w15 As String
        Dim w16 As String
        Dim w17 As Long
        Dim w18 As Long
        Dim w19P As Long
        Dim w19 As Double
        Dim w20 As Double
        Dim w21 As Double
        Dim w22 As Double
        Dim w23 As Double
        Dim w25 As Double
        Dim w26 As Double
        Dim w27 As Double
        Dim w30 As Double
        Dim w31 As Double
        Dim w32 As Double
        Dim w33 As Long
        Dim w34 As Long
        Dim diasPlazo As Long

        ' Fraction of the IVA option: 19 gives 0.19.
        Dim H_IVA As Double = Lee_Opciones("IVA") / 100

        ' The book is "Compras" for three document types from the shared aTipoDoc array and
        ' "Ventas" for any other.
        w12N = IIf(vtipodoc = aTipoDoc(5) Or vtipodoc = aTipoDoc(7) Or vtipodoc = aTipoDoc(39), "Compras", "Ventas")

        w01 = ""
        ' All three dates hold the document date. f2 goes through its text form and back, which
        ' drops fractions of a second.
        f1 = DTPFechaDoc.Value
        f2 = DTPFechaDoc.Value.ToString()
        f3 = DTPFechaDoc.Value

        w15 = oRegistro.Item("formaPago").ToString
        w14 = vtipodoc
        w13 = oRegistro.Item("RutClte").ToString
        w18 = oRegistro.Item("idGuia").ToString
        w17 = oRegistro.Item("idPer").ToString
        w16 = oRegistro.Item("descripcion").ToString
        w33 = 0
        ' Book id of the document this one references, or 0; see Busca_Ref_Cont.
        w19P = Busca_Ref_Cont(vIdDTECabeza)
        w34 = 0

        w20 = 0
        ' w21 is the amount in document currency. w22 converts it with valorCambio, w25 is the IVA
        ' on the converted amount, and w19 is the converted total. Example with valorMonto 1000,
        ' valorCambio 1 and IVA 19: w22 1000, w25 190, w19 1190. w20, w23, w26, w27 and w32 stay 0
        ' in this method.
        w21 = CDbl(oRegistro.Item("valorMonto").ToString)
        w22 = CDbl(oRegistro.Item("valorMonto").ToString) * CDbl(oRegistro.Item("valorCambio").ToString) 'SE AGREGO EL FACTOR DE CAMBIO RESPECTO A LA MONEDA ELEGIDA POR EL SUPERVISOR
        w23 = 0
        w25 = CDbl(oRegistro.Item("valorMonto").ToString) * CDbl(oRegistro.Item("valorCambio").ToString) * H_IVA
        w26 = 0
        w27 = 0
        w32 = 0
        w19 = CDbl(oRegistro.Item("valorMonto").ToString) * CDbl(oRegistro.Item("valorCambio").ToString) + CDbl(oRegistro.Item("valorMonto").ToString) * CDbl(oRegistro.Item("valorCambio").ToString) * H_IVA

        ' The payment date comes from the days of credit that Dias_FVence gives for the payment
        ' form, passed with the three dates to CALCULA_FVENCE.
        diasPlazo = Dias_FVence(w15)
        w12 = CALCULA_FVENCE(f3, f1, f2, diasPlazo)

        ' Each amount is rounded to a whole number by formatting it with N0 and parsing it back,
        ' both under the current culture. Example: 1234.56 becomes "1,235" and then 1235.
        w20 = CDbl(CDec(w20).ToString("N0"))
        w21 = CDbl(CDec(w21).ToString("N0"))
        w22 = CDbl(CDec(w22).ToString("N0"))
        w23 = CDbl(CDec(w23).ToString("N0"))
        w25 = CDbl(CDec(w25).ToString("N0"))
        w26 = CDbl(CDec(w26).ToString("N0"))
        w27 = CDbl(CDec(w27).ToString("N0"))
        w32 = CDbl(CDec(w32).ToString("N0"))
        w19 = CDbl(CDec(w19).ToString("N0"))

        ' After rounding, the total may differ by one from the sum of its parts; that gap is
        ' absorbed into IVA, and a larger one aborts. Example with IVA 19, valorMonto 11.4 and
        ' valorCambio 1: w22 11.4 rounds to 11, w25 2.166 to 2, and w19 13.566 to 14. Since 11 + 2
        ' = 13, the gap is 1, so w25 becomes 14 - 11 = 3.
        If w19 <> w22 + w23 + w25 + w26 - w27 - w32 Then 'CHEQUIA EL DECAUDRE

            If Math.Abs(w19 - w22 - w23 - w25 - w26 + w27 + w32) > 1 Then
                MsgBox("ERROR. Documento descuadrado. Chequee totales . Proceso Abortado.")
                Return 0
            End If
            w25 = (w19 - w22 - w23 - w26 + w27 + w32)
        End If
        Try

            ' IVA becomes non-recoverable when the document date is 3 or more calendar months
            ' before the first day of VELTEVIK_Fecha's month. Example: any January date against an
            ' April VELTEVIK_Fecha gives 3. The first-day string is built day-month-year, so it needs a
            ' day-first current culture.
            If DateDiff(DateInterval.Month, Convert.ToDateTime(f1), Convert.ToDateTime("01-" & Month(VELTEVIK_Fecha) & "-" & Year(VELTEVIK_Fecha))) >= 3 And w25 <> 0 Then
                ' Non-recoverable case: all the IVA goes to w31, with the first motive from
                ' aComboMotivoNorecuperaIVA.
                w30 = 0
                w31 = w25
                w01 = aComboMotivoNorecuperaIVA(1)

            Else
                ' Recoverable case: all the IVA goes to w30, with no motive.
                w30 = w25
                w31 = 0
                w01 = ""
            End If

        Catch ex As Exception
            ' If the date conversion fails, w30, w31 and w01 keep their starting values of 0, 0
            ' and "", so the IVA is saved in neither column.
            MsgBox(ex.Message)
        End Try

        ' The header, lines and link run on one open connection in this order, because the lines
        ' and the link both need the book id returned in @IdLibroCabezaAct.
        Try
            Abre_Coneccion(False)
            Dim cl As New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            cl.CommandType = CommandType.StoredProcedure
            Dim paramproc0 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            paramproc0.Value = 0
            cl.Parameters.Add(paramproc0)
            Dim paramproc1 As New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            paramproc1.Value = w12N
            cl.Parameters.Add(paramproc1)
            Dim paramproc2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            paramproc2.Value = VELTEVIK_Cliente
            cl.Parameters.Add(paramproc2)
            Dim paramproc3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            paramproc3.Value = VELTEVIK_Empresa
            cl.Parameters.Add(paramproc3)
            Dim paramproc4 As New SqlParameter("@NroCorr", SqlDbType.BigInt)
            paramproc4.Value = 0
            cl.Parameters.Add(paramproc4)
            Dim paramproc5 As New SqlParameter("@ano", SqlDbType.Int)
            ' The book's year and month come from VELTEVIK_Fecha, not from the document date.
            paramproc5.Value = Year(VELTEVIK_Fecha)
            cl.Parameters.Add(paramproc5)
            Dim paramproc6 As New SqlParameter("@mes", SqlDbType.Int)
            paramproc6.Value = Month(VELTEVIK_Fecha)
            cl.Parameters.Add(paramproc6)
            Dim paramproc7 As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            paramproc7.Value = f2
            cl.Parameters.Add(paramproc7)
            Dim paramproc8 As New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            paramproc8.Value = f3
            cl.Parameters.Add(paramproc8)
            Dim paramproc9 As New SqlParameter("@FechaPago", SqlDbType.VarChar, 10)
            paramproc9.Value = w12
            cl.Parameters.Add(paramproc9)
            Dim paramproc10 As New SqlParameter("@FormaPago", SqlDbType.VarChar, 40)
            paramproc10.Value = w15
            cl.Parameters.Add(paramproc10)
            Dim paramproc11 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            paramproc11.Value = w14
            cl.Parameters.Add(paramproc11)
            Dim paramproc12 As New SqlParameter("@NroDoc", SqlDbType.BigInt)
            paramproc12.Value = w18
            cl.Parameters.Add(paramproc12)
            Dim paramproc13 As New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            paramproc13.Value = f1
            cl.Parameters.Add(paramproc13)
            Dim paramproc14 As New SqlParameter("@totaldoc", SqlDbType.Money)
            paramproc14.Value = w19
            cl.Parameters.Add(paramproc14)
            Dim paramproc15 As New SqlParameter("@idper", SqlDbType.BigInt)
            paramproc15.Value = w17
            cl.Parameters.Add(paramproc15)
            Dim paramproc16 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            paramproc16.Value = w13
            cl.Parameters.Add(paramproc16)
            Dim paramproc17 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            paramproc17.Value = w16
            cl.Parameters.Add(paramproc17)
            Dim paramproc18 As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            paramproc18.Value = aEstadoCont(1)
            cl.Parameters.Add(paramproc18)
            Dim paramproc19 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            paramproc19.Value = aEstadoAprobado(1)
            cl.Parameters.Add(paramproc19)
            Dim paramproc20 As New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
            paramproc20.Value = aTipoDigitacion(1)
            cl.Parameters.Add(paramproc20)
            Dim paramproc21 As New SqlParameter("@suma", SqlDbType.Money)
            paramproc21.Value = w21
            cl.Parameters.Add(paramproc21)
            Dim paramproc22 As New SqlParameter("@neto", SqlDbType.Money)
            paramproc22.Value = w22
            cl.Parameters.Add(paramproc22)
            Dim paramproc23 As New SqlParameter("@exento", SqlDbType.Money)
            paramproc23.Value = w23
            cl.Parameters.Add(paramproc23)
            Dim paramproc24 As New SqlParameter("@iva", SqlDbType.Money)
            paramproc24.Value = w25
            cl.Parameters.Add(paramproc24)
            Dim paramproc25 As New SqlParameter("@especifico", SqlDbType.Money)
            paramproc25.Value = w26
            cl.Parameters.Add(paramproc25)
            Dim paramproc26 As New SqlParameter("@ivaret", SqlDbType.Money)
            paramproc26.Value = w27
            cl.Parameters.Add(paramproc26)
            Dim paramproc27 As New SqlParameter("@total", SqlDbType.Money)
            paramproc27.Value = w19
            cl.Parameters.Add(paramproc27)
            Dim paramproc28 As New SqlParameter("@ivarecuperable", SqlDbType.Money)
            paramproc28.Value = w30
            cl.Parameters.Add(paramproc28)
            Dim paramproc29 As New SqlParameter("@ivausocomun", SqlDbType.Money)
            paramproc29.Value = 0
            cl.Parameters.Add(paramproc29)
            Dim paramproc30 As New SqlParameter("@ivaactivofijo", SqlDbType.Money)
            paramproc30.Value = 0
            cl.Parameters.Add(paramproc30)
            Dim paramproc31 As New SqlParameter("@MotivoNorecuperaIva", SqlDbType.VarChar, 30)
            paramproc31.Value = w01
            cl.Parameters.Add(paramproc31)
            Dim paramproc32 As New SqlParameter("@codmotivo", SqlDbType.BigInt)
            paramproc32.Value = 0
            cl.Parameters.Add(paramproc32)
            Dim paramproc33 As New SqlParameter("@ivanrmonto", SqlDbType.Money)
            paramproc33.Value = w31
            cl.Parameters.Add(paramproc33)
            Dim paramproc34 As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            paramproc34.Value = w19P
            cl.Parameters.Add(paramproc34)
            Dim paramproc35 As New SqlParameter("@credconstruc", SqlDbType.Money)
            paramproc35.Value = w32
            cl.Parameters.Add(paramproc35)
            Dim paramproc36 As New SqlParameter("@porcivaret", SqlDbType.Money)
            ' The retention percentage is w27 over w25 times 100, or 0 when there is no IVA so
            ' there is no division by zero. With w27 at 0 here, the result is 0 either way.
            If w25 <> 0 Then
                paramproc36.Value = w27 * 100 / w25
            Else
                paramproc36.Value = 0
            End If
            cl.Parameters.Add(paramproc36)
            Dim paramproc37 As New SqlParameter("@conceptoespecifico", SqlDbType.VarChar, 30)
            ' Each concept text is sent only when its amount is non-zero. This method leaves w26
            ' and w27 at 0, so both go empty.
            If w26 <> 0 Then
                paramproc37.Value = "28.Imp.Esp.Diesel"
            Else
                paramproc37.Value = ""
            End If
            cl.Parameters.Add(paramproc37)
            Dim paramproc38 As New SqlParameter("@conceptoivaret", SqlDbType.VarChar, 30)
            If w27 <> 0 Then
                paramproc38.Value = "41.Iva Ret.Construcción"
            Else
                paramproc38.Value = ""
            End If
            cl.Parameters.Add(paramproc38)
            Dim paramproc39 As New SqlParameter("@Supermercado", SqlDbType.VarChar, 2)
            paramproc39.Value = "No"
            cl.Parameters.Add(paramproc39)
            Dim paramproc40 As New SqlParameter("@netocom", SqlDbType.Money)
            paramproc40.Value = 0
            cl.Parameters.Add(paramproc40)
            Dim paramproc41 As New SqlParameter("@exentocom", SqlDbType.Money)
            paramproc41.Value = 0
            cl.Parameters.Add(paramproc41)
            Dim paramproc42 As New SqlParameter("@ivacom", SqlDbType.Money)
            paramproc42.Value = 0
            cl.Parameters.Add(paramproc42)
            Dim paramproc43 As New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            paramproc43.Direction = ParameterDirection.Output
            cl.Parameters.Add(paramproc43)
            Dim paramproc44 As New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            paramproc44.Direction = ParameterDirection.Output
            cl.Parameters.Add(paramproc44)
            cl.ExecuteNonQuery()
            w33 = paramproc43.Value
            w34 = paramproc44.Value

            ' Copies the DTE document's lines under the new book header.
            Dim dl As New SqlCommand("TORVEREX_contlibrodetalle_GrabarTrasladoE", Conn)
            dl.CommandType = CommandType.StoredProcedure
            Dim paramproc45 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            paramproc45.Value = w33
            dl.Parameters.Add(paramproc45)
            Dim paramproc46 As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            paramproc46.Value = vIdDTECabeza
            dl.Parameters.Add(paramproc46)
            dl.ExecuteNonQuery()

            Dim act1 As New SqlCommand
            ' Links the DTE header to its book entry; both ids are inlined as numbers.
            act1.CommandText = String.Format("Update FE_DocCabeza Set IdLibroCabeza=" & w33 & " where IdDTECabeza=" & vIdDTECabeza)
            act1.Connection = Conn
            act1.ExecuteNonQuery()

            Cierra_Coneccion()
            Return w33
        Catch ex As Exception
            ' Any failure in the three writes shows the message and returns 0, so
            ' EXPORTA_CONTABILIDAD skips posting.
            MsgBox(ex.ToString)
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Posts a book entry with the procedure variant chosen by country and client, then notifies
    ''' approvers through Envia_Email_Aprobadores with the type, number and book id.
    ''' </summary>
    Private Sub Centralizar_Documento(ByVal vidlibrocabeza As Long, ByVal vtipodoc As String, ByVal vnrodoc As Long)


        Dim wTipodoc As String = vtipodoc
        Dim wnrodoc As Long = vnrodoc

        Call Abre_Coneccion(False)
        Dim pl As SqlCommand

        ' The "M" variant is used outside Chile, and for client TORVEREX with a company other than
        ' TORVEREX.
        If VELTEVIK_Pais.ToUpper.ToString <> "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then
            pl = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
        Else
            pl = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
        End If
        pl.CommandType = CommandType.StoredProcedure
        Dim paramproc0 As New SqlParameter("@Idlibrocabeza", SqlDbType.BigInt)
        paramproc0.Value = vidlibrocabeza
        pl.Parameters.Add(paramproc0)
        Dim paramproc1 As New SqlParameter("@estadocont", SqlDbType.VarChar, 20)
        paramproc1.Value = aEstadoCont(1)
        pl.Parameters.Add(paramproc1)
        Dim paramproc2 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        paramproc2.Value = wTipodoc
        pl.Parameters.Add(paramproc2)

        Try
            ' Errors are shown but not passed on, so the connection is closed and the approvers
            ' are notified even when posting fails.
            pl.ExecuteReader()
        Catch er As Exception
            MsgBox(er.ToString)
        End Try

        Cierra_Coneccion()

        Call Envia_Email_Aprobadores("", "Libros Contables", wTipodoc, wnrodoc, vidlibrocabeza)

    End Sub
    ''' <summary>
    ''' Finds the book entry of the document that a DTE header references. It reads the first
    ''' FE_DocReferencia row, then the IdLibroCabeza of the FE_DocCabeza with that TipoDTE and Folio
    ''' for the current cliente and empresa. It returns 0 when there is no reference, no matching
    ''' document or a NULL id. Errors are shown, not passed on.
    ''' </summary>
    Private Function Busca_Ref_Cont(ByVal vIdDTECabeza As Long) As Long

        Call Abre_Coneccion(False)
        Dim IdlibroCab As Long
        Try
            Dim act1 As New SqlCommand
            act1.CommandText = String.Format("Select TpoDocRef,FolioRef from FE_DocReferencia where IdDTECabeza=" & vIdDTECabeza)
            act1.Connection = Conn
            Dim reader1 As SqlDataReader
            reader1 = act1.ExecuteReader
            Dim TpoDoc As String
            Dim FolioDoc As String
            If reader1.Read Then
                ' A NULL type or folio becomes "0", which is not empty, so the second lookup still
                ' runs with "0".
                TpoDoc = IIf(IsDBNull(reader1.Item("TpoDocRef")) = True, 0, reader1.Item("TpoDocRef"))
                FolioDoc = IIf(IsDBNull(reader1.Item("FolioRef")) = True, 0, reader1.Item("FolioRef"))
            Else
                TpoDoc = ""
                FolioDoc = ""
            End If
            reader1.Close()
            If TpoDoc <> "" And FolioDoc <> "" Then
                ' The same command object is reused; it had no parameters yet, so the four added
                ' here are its only ones.
                act1.CommandText = String.Format("Select IdLibroCabeza from FE_DocCabeza where Cliente=@cliente and Empresa=@empresa and TipoDTE=@tipodte and Folio=@folio")
                act1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                act1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                act1.Parameters.AddWithValue("@tipodte", TpoDoc)
                act1.Parameters.AddWithValue("@folio", FolioDoc)
                act1.Connection = Conn
                reader1 = act1.ExecuteReader
                If reader1.Read Then
                    IdlibroCab = IIf(IsDBNull(reader1.Item("IdLibroCabeza")) = True, 0, reader1.Item("IdLibroCabeza"))
                Else
                    IdlibroCab = 0
                End If
                reader1.Close()
            Else
                IdlibroCab = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Call Cierra_Coneccion()
        Return IdlibroCab

    End Function

    Private Sub DTPFechaDoc_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.ValueChanged
        informaValorParidad()
    End Sub
    ''' <summary>
    ''' Leaving the date picker reloads the grid through Buscar.
    ''' </summary>
    Private Sub DTPFechaDoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.Leave
        Buscar()
    End Sub
    ''' <summary>
    ''' Bills the checked grid lines in two passes. In the first pass, each checked row adds one
    ''' line to DtDetalle and either adds a new header to DTCabeza or adds its amount to the
    ''' existing header with the same key. In the second pass, each header is saved with
    ''' GrabarCabeza and its lines with GrabarDetalle. An error in the first pass ends the method
    ''' before anything is saved.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click

        Dim parentBand As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim selectedrow As Infragistics.Win.UltraWinGrid.UltraGridRow
        parentBand = Grilla2.DisplayLayout.Bands(0)
        Dim DTCabeza As New DataTable
        Dim DtDetalle As New DataTable
        Dim Llave As String = ""
        ' Column order matters, because the Rows.Add calls below fill both tables by position.
        DTCabeza.Columns.Add("llave", GetType(String))
        DTCabeza.Columns.Add("idGuia", GetType(Integer))
        DTCabeza.Columns.Add("idPer", GetType(Integer))
        DTCabeza.Columns.Add("idCabeza", GetType(Integer))
        DTCabeza.Columns.Add("fechaEmision", GetType(String))
        DTCabeza.Columns.Add("fechaVence", GetType(String))
        DTCabeza.Columns.Add("valorMonto", GetType(Double))
        DTCabeza.Columns.Add("descripcion", GetType(String))
        DTCabeza.Columns.Add("estadoAprobado", GetType(String))
        DTCabeza.Columns.Add("nombre", GetType(String))
        DTCabeza.Columns.Add("obraCab", GetType(String))
        DTCabeza.Columns.Add("docRef", GetType(String))
        DTCabeza.Columns.Add("RutClte", GetType(String))
        DTCabeza.Columns.Add("formaPago", GetType(String))
        DTCabeza.Columns.Add("moneda", GetType(String))
        DTCabeza.Columns.Add("montoValorizado", GetType(Double))
        DTCabeza.Columns.Add("valorCambio", GetType(Double))

        DtDetalle.Columns.Add("llave", GetType(String))
        DtDetalle.Columns.Add("idPer", GetType(Integer))
        DtDetalle.Columns.Add("idGuia", GetType(Integer))
        DtDetalle.Columns.Add("idCabeza", GetType(Integer))
        DtDetalle.Columns.Add("Nro", GetType(String))
        DtDetalle.Columns.Add("codigopro", GetType(String))
        DtDetalle.Columns.Add("nombrepro", GetType(String))
        DtDetalle.Columns.Add("cantidad", GetType(Double))
        DtDetalle.Columns.Add("precio", GetType(Double))
        DtDetalle.Columns.Add("subtotal", GetType(Double))

        DtDetalle.Columns.Add("nota", GetType(String))
        DtDetalle.Columns.Add("valorCambio", GetType(Double))
        Dim descripcion As String = ""
        Dim valorMonto As Double = 0
        Dim documento As Integer = 0

        Dim obraCab As String = ""
        Dim docRef As String = ""
        Dim nombre As String = ""

        Dim formaPago As String = ""
        ' Only data rows of band 0 are visited. Cells are then read by position, so they follow
        ' the column order of the grid's query.
        For Each selectedrow In parentBand.GetRowEnumerator(Infragistics.Win.UltraWinGrid.GridRowType.DataRow)
            Llave = ""
            Try

                If selectedrow.Cells("Sel").Value = True Then
                    'datos de la cabecera del documento
                    obtieneDatosCabecera(selectedrow.Cells(1).Value)
                    ' The grouping key is the third cell, so lines with equal keys become one
                    ' invoice. obtieneDatosCabecera, called just above with the second cell, has
                    ' refreshed the Cab_ fields this row copies.
                    Llave = selectedrow.Cells(2).Value
                    ' DefaultView.Find searches the sort column, so the view must be sorted by
                    ' llave before the lookup.
                    DTCabeza.DefaultView.Sort = "llave"
                    'variables de la cabeza
                    obraCab = ""
                    docRef = ""
                    nombre = ""
                    ' The header's payment form is fixed to "Contado", and docRef stays empty for
                    ' every header.
                    formaPago = "Contado"
                    If CInt(DTCabeza.DefaultView.Find(Llave)) = -1 Then
                        ' For a new key, valorMonto starts from Cab_suma while montoValorizado
                        ' starts from the line's twelfth cell, so the two totals come from
                        ' different sources. idGuia and idCabeza both take the second cell, and
                        ' valorCambio is 0. CInt(Cab_idper) throws on an empty id, which ends the
                        ' method.
                        DTCabeza.Rows.Add(Llave, CInt(selectedrow.Cells(1).Value), CInt(Cab_idper), CInt(selectedrow.Cells(1).Value), Cab_femision, Cab_fechavence, CDbl(Cab_suma), "Guia Nro :" & selectedrow.Cells(1).Value, Cab_estadoaprobado, selectedrow.Cells(5).Value, Cab_obra, docRef, Cab_rut, formaPago, Cab_tipoMoneda, CDbl(selectedrow.Cells(11).Value), 0)
                        ' documento counts distinct keys, which is the number of invoices to be
                        ' saved.
                        documento = documento + 1
                    Else
                        'si el documento ya esta en la tabla , aumenta el valor
                        Dim Sumatmp
                        ' For a repeated key, the line amount is added to valorMonto and
                        ' montoValorizado of the header row with that key. Example: lines of
                        ' 100 and 50 give montoValorizado 150. GrabarCabeza
                        ' bills montoValorizado.
                        Dim filaCab As DataRow = DTCabeza.DefaultView(DTCabeza.DefaultView.Find(Llave)).Row
                        ' llave is unique in DTCabeza, so this SUM is just the matched row's
                        ' valorMonto, and adding the line's twelfth cell to it accumulates the
                        ' total. Example: Cab_suma 300 for the first line, then a line of 50,
                        ' gives 350.
                        Sumatmp = DTCabeza.Compute("SUM(valorMonto)", "llave='" & Llave & "'")
                        filaCab.Item("valorMonto") = CDbl(selectedrow.Cells(11).Value) + CDbl(Sumatmp)
                        filaCab.Item("montoValorizado") = CDbl(filaCab.Item("montoValorizado")) + CDbl(selectedrow.Cells(11).Value)
                    End If
                    Dim wobra As String = ""

                    Try
                        ' If reading the tenth cell throws, the note is left empty.
                        wobra = "Desde: " & selectedrow.Cells(9).Value.ToString & "'"
                    Catch ex As Exception
                        wobra = ""
                    End Try


                    ' Detail line: Nro is the key converted to a number and back to text, the
                    ' quantity is 1, the price comes from the thirtieth cell and the subtotal from
                    ' the thirty-first, and valorCambio is 0. A non-numeric key throws here.
                    DtDetalle.Rows.Add(Llave, CInt(Cab_idper), CInt(selectedrow.Cells(1).Value), CInt(selectedrow.Cells(1).Value), CInt(selectedrow.Cells(2).Value), CStr(selectedrow.Cells(6).Value), CStr(selectedrow.Cells(3).Value), 1, CDbl(selectedrow.Cells(29).Value), CDbl(selectedrow.Cells(30).Value), wobra, 0)



                End If
            Catch ex As Exception
                ' Any error while gathering ends the method with this message before any header is
                ' saved, so nothing from this run is billed.
                MessageBox.Show("Error  Generando datos " + ex.Message)
                Exit Sub
            End Try


        Next
        Dim nGrabados As Integer = 0
        Try
            For Each oRegistro As DataRow In DTCabeza.Rows
                Dim nRegistro As Integer = 0
                Dim oRegistros As DataRow()
                ' Selects this header's lines by key; the key is quoted into the filter text.
                oRegistros = DtDetalle.Select("llave = '" & oRegistro.Item("llave").ToString & "'")

                ' GrabarCabeza shows its own error and passes it on when the save fails, so no
                ' detail lines are sent for that header.
                nRegistro = GrabarCabeza(oRegistro)

                For Each oReg As DataRow In oRegistros
                    ' Every line goes under the header id just returned. An error here ends the
                    ' loop, with the earlier headers and this header already saved.
                    GrabarDetalle(oReg, nRegistro)
                Next
                nGrabados = nGrabados + 1
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' documento becomes the count of invoices already saved, so the failure message only
            ' shows when none were saved.
            documento = nGrabados
        End Try

        ' Without an error, documento is the number of distinct keys; after an error, it is the
        ' number of headers saved in full. Example: three keys with the second one failing give 1.
        ' Any non-zero count reloads the grid.
        If documento > 0 Then
            MessageBox.Show("Se han facturado " & documento.ToString & " Documentos con exito")
            Buscar()
        Else
            MessageBox.Show("No se realizo la facturacion")
        End If

    End Sub
    ''' <summary>
    ''' Reads the default currency from the opciones row of the current cliente and empresa into
    ''' Cab_tipoMoneda. NULL gives an empty string, and no row leaves the field unchanged.
    ''' </summary>
    Private Sub obtieneMoneda()
        Call Abre_Coneccion(False)
        Dim conmd As New SqlCommand
        Dim Reader As SqlDataReader
        conmd.CommandText = "select tipomonedapredet from opciones where Cliente=@cliente and Empresa=@empresa"
        conmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        conmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        conmd.Connection = Conn
        Reader = conmd.ExecuteReader
        If Reader.Read Then
            Cab_tipoMoneda = If(IsDBNull(Reader.Item("tipomonedapredet")), "", Reader.Item("tipomonedapredet"))

        End If
        Reader.Close()
        Call Cierra_Coneccion()
    End Sub
End Class
