' Sets up and resets the entry form for a sales electronic tax document, and looks up its document
' series. On load, the document-type table is fetched and shared globals are copied into form
' state. Load then runs Inicia_campos, then Llena_Campos, then Activa_Campos. Inicia_campos2
' repeats most of that reset and then enables or disables controls according to the selected type
' code. Each database helper opens the shared Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion, so these calls must stay paired. Option Compare Text makes every string "="
' below case-insensitive, including the type codes and the client name.
Option Compare Text

Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient
Imports System.Web.HttpUtility
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Infragistics.Documents.Report
Imports Infragistics.Documents.Report.Section
Imports Infragistics.Documents.Report.Text
Imports Infragistics.Documents.Report.Table
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinTree
Imports System.Net.Mail
Imports System.Windows.Forms.ListView
Imports Newtonsoft.Json
Imports System.ComponentModel


Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

    Private Sub FormECompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, whether the close comes from code or from the user.
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Asks TORVEREX_FE_Buscar_Serie in 'SECUENCIAL' mode for the series row that matches the
    ''' selected type and the typed series. It copies the series, the current folio and the row ID
    ''' into the form. A document type must already be selected, because SelectedValue.ToString
    ''' fails when nothing is bound.
    ''' </summary>
    Public Sub BuscarSerie()
        Dim CmdBuscar As SqlCommand
        Dim DtsBuscar As SqlDataReader
        Dim wSwParte As String
        wSwParte = ""
        Abre_Coneccion()

        CmdBuscar = New SqlCommand
        CmdBuscar.CommandText = String.Format("exec TORVEREX_FE_Buscar_Serie 'SECUENCIAL', @Cliente, @Empresa, @TipoDoc, @Serie")
        CmdBuscar.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdBuscar.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdBuscar.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.SelectedValue.ToString)
        CmdBuscar.Parameters.AddWithValue("@Serie", txtSerie.Text)
        CmdBuscar.Connection = Conn
        DtsBuscar = CmdBuscar.ExecuteReader
        ' Only the first row returned is used, and if no row comes back the three fields keep
        ' their previous text.
        If DtsBuscar.Read Then
            ' IIf evaluates both branches, which is harmless here because reading a DBNull column
            ' returns DBNull instead of throwing; a null column becomes an empty string.
            txtSerie.Text = IIf(DBNull.Value.Equals(DtsBuscar("SERIE")), "", DtsBuscar("SERIE"))
            TxtNroDoc.Text = IIf(DBNull.Value.Equals(DtsBuscar("FOLIO_ACTUAL")), "", DtsBuscar("FOLIO_ACTUAL"))
            lblIdSerie.Text = IIf(DBNull.Value.Equals(DtsBuscar("ID")), "", DtsBuscar("ID"))
        End If
        ' The reader is closed before the connection because an open reader keeps the connection
        ' busy.
        DtsBuscar.Close()
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Calls the same procedure in 'VALIDAR_SERIE' mode, sending an empty literal instead of a
    ''' series. Only the returned SERIE goes into lblValidarSerie, and the label is left unchanged
    ''' when no row is found.
    ''' </summary>
    Public Sub ValidarSerie()
        Dim CmdBuscar As SqlCommand
        Dim DtsBuscar As SqlDataReader
        Dim wSwParte As String
        wSwParte = ""
        Abre_Coneccion()

        CmdBuscar = New SqlCommand
        CmdBuscar.CommandText = String.Format("exec TORVEREX_FE_Buscar_Serie 'VALIDAR_SERIE', @Cliente, @Empresa, @TipoDoc, " & "''")
        CmdBuscar.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdBuscar.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdBuscar.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.SelectedValue.ToString)
        CmdBuscar.Connection = Conn
        DtsBuscar = CmdBuscar.ExecuteReader
        If DtsBuscar.Read Then

            lblValidarSerie.Text = IIf(DBNull.Value.Equals(DtsBuscar("SERIE")), "", DtsBuscar("SERIE"))

        End If
        DtsBuscar.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' DTparDoc must be loaded before Inicia_campos, because llena_tipos binds ComboTipoDoc to it.
    ''' </summary>
    Private Sub FormECompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Llena Doc DTE
        DTparDoc = ParamObtenerDocumentosDTE()

        ' The action and the record key come from globals set by whoever opened the form.
        ' TxtIdDTECabeza shows that key.
        MOD_AccionActual = VELTEVIK_AccionActual
        VELTEVIK_IdLibroCabeza = VELTEVIK_LlaveActual
        VELTEVIK_IdLibroCabeza = VELTEVIK_LlaveActual
        Me.TxtIdDTECabeza.Text = VELTEVIK_LlaveActual

        KeyBuscar = 0
        WModif_Detalle = True
        WModif_ref = True
        Inicia_campos()
        xRangoTolerancia = 2
        Llena_Campos()
        ' Val turns a blank or non-numeric key into 0, so for example "" opens the form with
        ' Activa_Campos(1) and "125" opens it with Activa_Campos(3).
        If Val(VELTEVIK_IdLibroCabeza) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

        ' These button states are set after Activa_Campos, so for these buttons they win over
        ' whatever that call set.
        btn_dtetimbrar.Enabled = True
        btn_dtevalidaver.Enabled = False
        ButtonEnviar.Enabled = False
        btncesion.Enabled = False
        ButtonVerContab.Enabled = False
        Panel1.Visible = False

        ToolTip1.SetToolTip(Me.btnenviardtemail, "Envía PDF del DTE al e-mail del Contacto y a usted.")
        ToolTip1.SetToolTip(Me.btn_verificasii, "Verifica estado de Aceptación por SII del DTE, en caso de rechazo o con reparos ver Observaciones en Botón Notas. Con Reparos: significa que el DTE fue aceptado pero con Observaciones menores, puedes utilizado ")
        btn_dtetimbrar.Enabled = True
        btn_dtevalidaver.Enabled = False
        btncesion.Enabled = False
        imprimirdte.Enabled = True

        btnpagos.Visible = True

        ' The caption labels take level names from globals, so the screen shows whatever names the
        ' session has configured.
        Label6.Text = VELTEVIK_NombreID
        Label43.Text = VELTEVIK_NombreNivel3
        Label18.Text = VELTEVIK_NombreNivel2
        Label14.Text = VELTEVIK_NombreNivel1

    End Sub


    ''' <summary>
    ''' Brings every header, transport, branch and total field back to its default. It also rebinds
    ''' the type, transfer and payment-form combos and reads the VAT rate from the options store.
    ''' </summary>
    Private Sub Inicia_campos()
        llena_tipos()
        ' Val returns 0 when the option is missing or not numeric, so xiva is then zero.
        xiva = Val(Lee_Opciones("Iva"))

        TxtNroDoc.Enabled = True
        TxtNroDoc.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtIdPer.Text = 0
        TxtDescripcion.Text = ""
        TxtRut.Text = ""
        TxtNombre.Text = ""
        txtgiro.Text = ""
        txtdireccion.Text = ""
        txtcomuna.Text = ""
        txtciudad.Text = ""

        txtcontacto.Text = ""
        correocontacto.Text = ""
        txtrutsolicita.Clear()
        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        TxtMoneda.Text = "Peso"
        TxtCambio.Text = 1
        ' New documents start in the third approval state and the first DTE state of the shared
        ' arrays.
        TxtEstadoAprobado.Text = aEstadoAprobado(2)
        TxtEstadoDTE.Text = aEstadoDTE(0)
        chk_cedible.Checked = False
        chkmailcedible.Checked = False

        llena_tipotraslado()
        llena_formapago()
        PanelTraslado.Visible = False

        txtpatente.Text = ""
        txtruttransportista.Text = ""
        txtrutchofer.Text = ""
        txtnombrechofer.Text = ""
        txtdirecciondestino.Text = ""
        txtciudaddestino.Text = ""
        txtcomunadestino.Text = ""

        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        txtdirsucursal.Text = ""
        txtcomunasuc.Text = ""
        txtciudadsuc.Text = ""

        TxtSuma.Text = 0
        txt_descuento.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        txtIVAnoRET.Text = 0
        txtcredconst.Text = 0
        TxtTotal.Text = 0

        TxtIdLibroCabeza.Text = 0
        TxtIdCabeza.Text = 0

        ' The Sucursal and Pagos tabs are taken out of the tab control, so they are not shown from
        ' this point on.
        TabControl1.Controls.Remove(TabControl1.TabPages("Sucursal"))
        TabControl1.Controls.Remove(TabControl1.TabPages("Pagos"))
        ComboClaseDoc.Items.Clear()
        ComboClaseDoc.Items.Add("")
        ComboClaseDoc.Items.Add("Segun N.Venta")
        ComboClaseDoc.Items.Add("Segun Guia")

        'Permite modificar Iva en el Documento
        If VELTEVIK_Cliente = "OBVALIA" = True Then
            ' The VAT box is editable only for the client code OBVALIA, matched without regard to
            ' case because of Option Compare Text.
            TxtIva.ReadOnly = False
        Else
            TxtIva.ReadOnly = True
        End If

        txtTipoDocAdq.Text = ""
        txtSerie.Text = ""
        txtUbigeo.Text = ""
        txtRegion.Text = ""
        txtPais.Text = ""

        txtAnticipo.Text = 0
        txtEspecifico2.Text = 0
        txtOtrostributos.Text = 0
        txtOtrostributos2.Text = 0
        txtExento1.Text = 0

        ' The two other-tax fields and their labels stay hidden, but they are still zeroed above.
        Label29.Visible = False
        txtOtrostributos.Visible = False
        Label40.Visible = False
        txtOtrostributos2.Visible = False

        ' The SUNAT send button is enabled only when the EsFElect option equals SI, ignoring case.
        If Lee_Opciones("EsFElect").ToUpper = "SI" Then
            btnEnviarSUNAT.Enabled = True
        Else
            btnEnviarSUNAT.Enabled = False
        End If


    End Sub

    Private Sub llena_tipos()
        With ComboTipoDoc
            .DataSource = DTparDoc
            .DisplayMember = "TipoDoc"
            .ValueMember = "CodigoDoc"
        End With
        ' Index -1 leaves no document type selected, so SelectedValue stays Nothing until the user
        ' chooses one.
        ComboTipoDoc.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Fills the transfer-type combo from the '7.IndTraslado' glosas for this client and company.
    ''' </summary>
    Private Sub llena_tipotraslado()

        Dim cadena As String
        Dim dt_adp As SqlDataAdapter
        Dim dt As New DataTable
        Dim filaTraslado As DataRow

        cadena = "exec TORVEREX_FEGlosas_Buscar1 '7.IndTraslado', @Cliente, @Empresa"
        Abre_Coneccion()
        dt_adp = New SqlDataAdapter(cadena, Conn)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        dt_adp.Fill(dt)

        ' A blank row with code "0" is put at index 0, so index 0 means no transfer type has been
        ' chosen.
        filaTraslado = dt.NewRow
        filaTraslado("Glosa") = ""
        filaTraslado("codigo") = "0"
        dt.Rows.InsertAt(filaTraslado, 0)

        ComboTipoTraslado.DataSource = dt
        ComboTipoTraslado.DisplayMember = "Glosa"
        ComboTipoTraslado.ValueMember = "codigo"

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Fills the payment-form combo from the '11.FmaPago' glosas and adds the same blank first row
    ''' with code "0".
    ''' </summary>
    Private Sub llena_formapago()
        Dim cadena As String
        Dim dt_adp As SqlDataAdapter
        Dim dt As New DataTable
        Dim fmap As DataRow

        cadena = "exec TORVEREX_FEGlosas_Buscar1 '11.FmaPago', @Cliente, @Empresa"
        Abre_Coneccion()
        dt_adp = New SqlDataAdapter(cadena, Conn)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        dt_adp.Fill(dt)

        fmap = dt.NewRow
        fmap("Glosa") = ""
        fmap("codigo") = "0"
        dt.Rows.InsertAt(fmap, 0)
        ComboFmapago.DataSource = dt
        ComboFmapago.DisplayMember = "Glosa"
        ComboFmapago.ValueMember = "codigo"

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Runs the reset again after the document type changes. It first sets every type-dependent
    ''' control back to its default, then lets the branch for the chosen code override some of them.
    ''' </summary>
    Private Sub Inicia_campos2()
        wtdoc = ""

        ' It returns early only for the first type in the list; an index of -1 still goes on
        ' through the reset.
        If ComboTipoDoc.SelectedIndex = 0 Then
            Exit Sub
        End If

        ComboFmapago.Enabled = True
        Traslado.Enabled = True
        PanelTraslado.Visible = False
        DTPFechaVence.Enabled = True
        txtrutsolicita.Enabled = True


        LblNeto.Enabled = True
        TxtNeto.Enabled = True
        txtcredconst.Enabled = True

        ChkIndNoRebaja.Checked = False
        ChkIndNoRebaja.Enabled = False

        ' Any exception in the type checks is caught and dropped, for example when SelectedValue
        ' is Nothing. The field reset after the block still runs.
        Try

            ' Type 52 shows the transport panel. It forces the blank payment form and locks the
            ' due date and the requester field.
            If ComboTipoDoc.SelectedValue.ToString.Trim() = "52" Then
                ComboFmapago.SelectedIndex = 0
                ComboFmapago.Enabled = False
                DTPFechaVence.Enabled = False
                txtrutsolicita.Enabled = False

                PanelTraslado.Visible = True

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "61" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "NCE-64" Then
                ChkIndNoRebaja.Enabled = True

                Traslado.Enabled = False

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "56" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CNDE-4" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "NDE-65" Then
                Traslado.Enabled = False

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "34" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-75" Then
                ' These types disable the net and construction-credit fields. LblNeto is disabled
                ' here and re-enabled in the reset above.
                Traslado.Enabled = False
                LblNeto.Enabled = False
                TxtNeto.Enabled = False
                txtcredconst.Enabled = False
                ' Selects the payment-form row whose code matches 2, if such a row is bound.
                ComboFmapago.SelectedValue = 2

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "33" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-74" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-1" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-1" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-63" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-63" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-8" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-66" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-8" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-66" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-6" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-75" Then
                ' These invoice codes lock the transfer option and preset the payment form with
                ' code 2. Nothing else changes for them.
                Traslado.Enabled = False
                ComboFmapago.SelectedValue = 2

            End If

        Catch ex As Exception

        End Try

        ' Zero means the document number has not been assigned yet.
        TxtNroDoc.Text = 0 'automático
        TxtObra.Text = VELTEVIK_Obra
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtMoneda.Text = "Peso"
        TxtCambio.Text = 1

        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        txtgiro.Clear()
        TxtNombre.Text = ""
        txtdireccion.Clear()
        txtciudad.Clear()
        txtcomuna.Clear()
        txtcontacto.Clear()
        correocontacto.Clear()
        chk_cedible.Checked = False
        chkmailcedible.Checked = False

        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""

        TxtFormaPago.Text = ""
        TxtEstadoAprobado.Text = aEstadoAprobado(2)
        TxtEstadoDTE.Text = aEstadoDTE(0)

        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtIdCabeza.Text = 0

        ' With a type selected, the send button is disabled when Llena_EstadoAprobado reports the
        ' same approval state that new documents start in. In every other case it is enabled.
        ' Because And does not short-circuit, both conditions are always evaluated.
        If ComboTipoDoc.SelectedValue <> "" And Llena_EstadoAprobado("", ComboTipoDoc.Text) = aEstadoAprobado(2) Then
            ButtonEnviar.Enabled = False
        Else
            ButtonEnviar.Enabled = True
        End If

        ' The resources grid allows one full row to be selected at a time.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False

    End Sub

End Class
