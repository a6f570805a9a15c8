' Prepares the sales document form whenever it loads. It reads the document parameters, copies the
' current action and key from shared variables, resets every field through Inicia_campos, fills
' them through Llena_Campos, and picks an editing mode by whether a header key exists. contador is
' 0 while setup runs and becomes 1 at the end of Inicia_campos. Option Compare Text makes string
' comparisons here case-insensitive, so "lv" also matches "LV".
Option Compare Text
Option Strict Off
Imports Microsoft.Office.Interop

Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    Private Sub FormECompraDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, not only at load, so the detail is refilled each time the form
        ' regains focus.
        Llena_Detalle()
    End Sub

    Private Sub FormECompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormECompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        contador = 0
        ' This must be loaded before Inicia_campos, which walks its rows to fill ComboTipoDocNro.
        dtParDoc = ParamObtenerDocumentos()

        MOD_AccionActual = VELTEVIK_AccionActual

        TxtIdCabeza.Text = VELTEVIK_LlaveActual

        KeyBuscar = 0

        WModif_Detalle = True

        Inicia_campos()
        Llena_Campos()

        xRangoTolerancia = 2
        ' Val gives 0 for empty or non-numeric text, so only a nonzero key selects mode 3 of
        ' Activa_Campos.
        If Val(TxtIdCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

        lblRut.Text = "Prov. " & VELTEVIK_NombreID
    End Sub

    Private Sub IniciaCombo()
        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.DisplayMember = "NombreDoc"
        ComboTipoDoc.ValueMember = "TipoDoc"
        ComboTipoDoc.Text = wtdoc
    End Sub

    Private Sub Inicia_campos()
        Dim R As DataRow

        dt = TipoDoc_Buscar(VELTEVIK_Pais, "Ventas")
        ComboTipoDoc.Items.Clear()
        For Each R In dt.Rows
            ' Only the TipoDoc column is added, as plain strings. The text is then blanked so that
            ' no type is preselected.
            ComboTipoDoc.Items.Add(R.Item("TipoDoc").ToString)
        Next
        ComboTipoDoc.Text = ""


        For Each R In dtParDoc.Rows

            ' An LV row enters only when Operacion is R and TipoDoc lacks "EXPORT" in any case, so
            ' LV/R/"Factura Exportacion" is skipped. Every LVX row is added.
            If R("Libro") = "LV" Then
                If R("Operacion").ToString = "R" And Not R("TipoDoc").ToString.ToUpper.Contains("EXPORT") Then
                    ComboTipoDocNro.Items.Add(R.Item("TipoDoc"))
                End If

            ElseIf R("Libro") = "LVX" Then
                ComboTipoDocNro.Items.Add(R.Item("TipoDoc"))
            End If

        Next

        ' A missing or non-numeric option makes xiva 0.
        xiva = Val(Lee_Opciones("Iva"))

        TxtNroDoc.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        TxtFEmision.Text = VELTEVIK_Fecha
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha

        TxtTotalDoc.Text = 0
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        TxtFormaPago.Text = "Contado"
        TxtMoneda.Text = ""
        TxtCambio.Text = 1
        TxtEstadoDoc.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtUbicDocto.Text = Lee_Opciones("UbicDoctoPredet")
        ' calcularcambio must follow this, so that TxtCambio, set to 1 above, matches the default
        ' currency.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()

        RadioButton1.Checked = True
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False

        ' Buttons 4 to 6 start disabled, with button 1 selected.
        RadioButton4.Enabled = False
        RadioButton5.Enabled = False
        RadioButton6.Enabled = False

        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0

        TxtNetoCom.Text = 0
        TxtExentoCom.Text = 0
        TxtIvaCom.Text = 0

        ' And binds tighter than Or, so this reads (TELTARA and OPEN HOTEL) or JALRIRIX. JALRIRIX
        ' gets the presets for any company.
        If VELTEVIK_Cliente = "TELTARA" And VELTEVIK_Empresa = "OPEN HOTEL" Or VELTEVIK_Cliente = "JALRIRIX" Then
            TxtRut.Text = "11111111-1"
            LLENA_CLIENTE()
            TxtFormaPago.Text = "Contado"
            ' calcularcambio is called again here, so TxtCambio matches the preset currency.
            TxtMoneda.Text = "Peso"
            calcularcambio()
            TxtUbicDocto.Text = "Oficina"
            ' The proposed number depends on whatever type ComboTipoDoc.Text holds at this point.
            TxtNroDoc.Text = Propone_correlativo(ComboTipoDoc.Text)
        End If

        ' Set only after all defaults and presets are applied.
        contador = 1

    End Sub

End Class
