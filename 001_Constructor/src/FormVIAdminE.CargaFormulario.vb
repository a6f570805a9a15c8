' Sets up an administration document form from shared VELTEVIK_ values and writes the current id
' back to them when the form closes. On load, it copies those values into its fields, resets the
' controls and fills the lists and data. It then picks the edit mode by whether an id exists,
' loads the grids for positive ids and recomputes totals.
Partial Public Class FormVIAdminE
    Inherits System.Windows.Forms.Form

    'Evento que limpia la Memoria de Variables del Sistema

    Private Sub FormVICotizacionE_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Val returns 0 for empty or non-numeric text, so a form without an id hands back 0.
        VELTEVIK_varnum1 = Val(TxtIdAdmin.Text)
        ClearMemory()
    End Sub

    'Formulario Carga
    Private Sub FormVICotizacionE_Load_1(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Copies the caller's shared VELTEVIK_ values into this form before anything else runs, because
        ' the reset, the loads and the mode choice below all read them.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAdmin.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        TxtCodProy.Text = VELTEVIK_Proyecto
        TxtIdDocumento.Text = VELTEVIK_LlaveActual6
        KeyBuscar = 0
        KeyBuscar1 = 0
        ' Inicia_campos leaves TxtIdAdmin and TxtIdDocumento alone, so the id copied above
        ' survives the reset and the later mode check can use it.
        Inicia_campos()
        Llena_TipoCotizacion()
        Llena_Campos()
        Buscar()
        Llena_TipoDesistimiento()

        ' Example: id "15" selects Activa_Campos(3) with delete disabled, while "" or "0" selects
        ' Activa_Campos(1). A negative id also selects mode 3 but skips the grid loading below,
        ' which needs a value above 0.
        If Val(TxtIdAdmin.Text) <> 0 Then
            Activa_Campos(3)
            ButtonEliminar.Enabled = False
        Else
            Activa_Campos(1)
        End If

        Llena_formato()

        'LLENADO DE GRILLAS CON ADJUNTOS
        If Val(TxtIdAdmin.Text) > 0 Then
            LlenaGrillaDetalle()
            BuscarGrillaProductos()
        End If
        ' Runs whether or not the grids were filled.
        totalproductos()
    End Sub

    'Inicialiaciones Generales

    Private Sub Inicia_campos()

        TxtCodProy.Text = VELTEVIK_Proyecto
        TxtNroAdmin.Text = 0

        DTPFEmision.Value = VELTEVIK_Fecha

        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtIdContacto.Text = 0
        TxtNombreContacto.Text = ""
        txtMontoPie.Text = 0
        txtMontoReserva.Text = 0
        TxtTotal.Text = 0
        txtDescripcion.Text = ""
        TxtDireccion.Text = ""
        TxtComuna.Text = ""
        TxtProvincia.Text = ""
        TxtCelular.Text = ""
        txtEmail.Text = ""
        TxtTelefono.Text = ""
        TxtTelefono2.Text = ""

        txtIdSucursal.Text = 0
        TxtTipoSucursal.Text = ""

        ' New documents start at index 1 of aEstadoDoc and index 0 of aEstadoAprobado.
        TxtEstado.Text = aEstadoDoc(1)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        TxtTotal.Text = 0
        txtMontoPie.Text = 0
        txtMontoReserva.Text = 0

        txtIdVendedor.Text = ""
        txtVendedor.Text = ""

        Label8.Text = VELTEVIK_NombreNivel3
        Label2.Text = VELTEVIK_NombreIdPersona

        DGVDatosAd.Columns("Val2").HeaderText = VELTEVIK_Alias_IVA

        'Si esta seteado el sector Peru
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label25.Text = "Monto Adelanto"
        End If

    End Sub

End Class
