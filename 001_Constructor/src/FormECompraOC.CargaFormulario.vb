' Sets up the purchase order form from module-level session state. On load it takes the current
' action and record key, resets every field to defaults with Inicia_campos, fills them with
' Llena_Campos, and enables fields as for a new record or an existing one. It then binds the grid
' and applies per-control settings for this client, company and form name. The detail is refilled
' on every activation, and ClearMemory runs on closing. Option Compare Text makes the string tests
' below, such as "Control", "DGVRecursos" and the client name, ignore case.
Option Compare Text
Imports Constructor.ModuloConstructor
Imports Newtonsoft.Json
Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form

    Public WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox


    Private Sub FormECompraOC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the detail is reloaded after
        ' returning from any other window, not only on first show.
        Llena_Detalle()
    End Sub

    Private Sub FormECompraOC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraOC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FlagInvitacion = False
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdOCabeza.Text = VELTEVIK_LlaveActual
        KeyBuscar = 0
        WModif_Detalle = True

        ' Defaults must be set before Llena_Campos fills the fields, so that the loaded values are
        ' not overwritten.
        Inicia_campos()
        Llena_Campos()
        activa_panel()
        ' Val returns 0 for empty or non-numeric text, so a blank key such as "" is treated as a
        ' new record and gets mode 1.
        If Val(TxtIdOCabeza.Text) = 0 Then
            Activa_Campos(1)
        Else
            Activa_Campos(3)
        End If
        With DataGridView1
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FloralWhite
            .DefaultCellStyle.BackColor = Color.Beige
            .MultiSelect = False
            .DataSource = bs

        End With
        lblRut.Text = VELTEVIK_NombreID
        Label11.Text = VELTEVIK_AliasDoc_Exento
        TxtTituloIva.Text = VELTEVIK_Alias_IVA
        Dim dtsFormulario As DataSet = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, Me.Name)
        VControl_Form(dtsFormulario)

    End Sub
    Public Sub VControl_Form(ByVal dtsFormulario As DataSet)
        If dtsFormulario Is Nothing Then Exit Sub
        Dim Accion As String
        Dim Obligatorio, Visible, Enabled As Boolean
        Dim TipoControl As String
        ' Only the first table is read; a table with no rows leaves every control as designed.
        For nRow As Integer = 0 To dtsFormulario.Tables(0).Rows.Count - 1
            TipoControl = dtsFormulario.Tables(0).Rows(nRow).Item("Tipocontrol").ToString.Trim
            Accion = dtsFormulario.Tables(0).Rows(nRow).Item("Control").ToString.Trim
            Obligatorio = dtsFormulario.Tables(0).Rows(nRow).Item("Obligatorio")
            Visible = dtsFormulario.Tables(0).Rows(nRow).Item("Visible")
            Enabled = dtsFormulario.Tables(0).Rows(nRow).Item("Enabled")
            ' An error on one row is swallowed so that the remaining rows are still applied.
            Try
                ' Passing True searches nested containers too, and only the first control with
                ' that name is configured.
                Dim tBox() As System.Windows.Forms.Control = Me.Controls.Find(Accion, True)
                If tBox.Length > 0 And TipoControl = "Control" Then
                    VisualisarControl(tBox(0), Obligatorio, "Obligatorio")
                    VisualisarControl(tBox(0), Visible, "Visible")
                    VisualisarControl(tBox(0), Enabled, "Enabled")
                End If
                ' For grid rows, the Control value names a column inside DGVRecursos rather than a
                ' form control.
                If TipoControl = "DGVRecursos" Then
                    VisualisarControlGrilla(Me.DGVRecursos, Obligatorio, "Obligatorio", Accion)
                    VisualisarControlGrilla(Me.DGVRecursos, Visible, "Visible", Accion)
                    VisualisarControlGrilla(Me.DGVRecursos, Enabled, "Enabled", Accion)
                End If

            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub Inicia_campos()
        TxtNroOCObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""

        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""

        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        ' Both rates start at 1 and are then recomputed by Calcularcambio once the default
        ' currency is set.
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1
        TxtEstadoOC.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        ' Load later replaces this with VELTEVIK_Alias_IVA.
        TxtTituloIva.Text = "IVA"
        TxtIva.Text = 0
        TxtTotal.Text = 0
        ComboTipoOC.Text = ""
        TxtNotasOC.Text = ""
        PnCCostos.Visible = False
        PnDetalleRec.Visible = False
        xcomprafp = Lee_Opciones("ComprasFP")

        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        Calcularcambio()
        TxtNumNV.Text = ""
        TxtDescripcionOC.Text = ""
        txtIdNV.Text = ""
        chkDetalleRecurso.Checked = False
        Llena_Solicita()

        ' Clearing first keeps the three order types from being duplicated, and SelectedIndex 0
        ' selects the first one.
        ComboTipoOC.Items.Clear()
        ComboTipoOC.Items.Add(aTipoOC(0))
        ComboTipoOC.Items.Add(aTipoOC(1))
        ComboTipoOC.Items.Add(aTipoOC(2))
        ComboTipoOC.SelectedIndex = 0
        ComboModoOC.Items.Clear()
        ComboModoOC.Items.Add("SP-Según Ppto.")
        ComboModoOC.Items.Add("FP-Fuera de Ppto.")
        ComboModoOC.SelectedIndex = 0
        cboProveedor.Items.Add("No")
        cboProveedor.Items.Add("Si")
        cboProveedor.SelectedIndex = 0

        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        ' Clears the invitation details left in shared state by any earlier order.
        VELTEVIK_NombreInvitador = ""
        VELTEVIK_RazonSocialInvitador = ""
        VELTEVIK_OrigenTipoTexto = ""
        ' This one client sees "F.Entrega" as the label caption; all others keep the designer
        ' text.
        If VELTEVIK_Cliente = "NORVEVAN" Then
            Label3.Text = "F.Entrega"
        End If
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        btnBuscarProveedorPriririx.Enabled = False
    End Sub


End Class
