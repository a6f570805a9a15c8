' Sets up the form's lifecycle. Loading reads document parameters and the globals the caller left,
' then fills fields and picks an edit mode from the header key. Each activation reloads the
' detail, and closing calls ClearMemory.
Option Compare Text

Imports System.Windows.Forms.ComboBox
Imports Newtonsoft.Json

Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    Private Sub FormECompraDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, not just the first, so the detail grid is refilled whenever
        ' the form regains focus.
        Llena_Detalle()
    End Sub

    Private Sub FormECompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtParDoc = ParamObtenerDocumentos()
        lblRut.Text = "Prov." & VELTEVIK_NombreID
        MOD_AccionActual = VELTEVIK_AccionActual ' 1=agregar, 2=modificar, 3=Ver
        ' TxtIdCabeza takes the key the caller left in VELTEVIK_LlaveActual, and the new-or-existing
        ' check below reads it back from this field.
        TxtIdCabeza.Text = VELTEVIK_LlaveActual
        KeyBuscar = 0
        WModif_Detalle = True


        Inicia_campos()
        xRangoTolerancia = Lee_Opciones("PorcDesviacionOC")
        Llena_Campos()
        ' Val returns 0 for an empty or non-numeric key, so such a header opens through
        ' Activa_Campos(1) and any nonzero key through Activa_Campos(3).
        If Val(TxtIdCabeza.Text) = 0 Then
            Activa_Campos(1)
        Else
            Activa_Campos(3)
        End If

        ' Only for the three aTipoDoc entries listed and a status other than PENDIENTE is the
        ' header's document number refreshed.
        If (ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39)) And TxtEstadoDTE.Text <> "PENDIENTE" Then
            Actualiza_NroDoc_DocCabeza()
        End If

        ToolTip1.SetToolTip(btnenviardtemail, "Envía PDF del DTE al e-mail del Contacto y a usted.")
        ToolTip1.SetToolTip(btn_verificasii, "Verifica estado de Aceptación por SII del DTE, en caso de rechazo o con reparos ver Observaciones en Botón Notas. Con Reparos: significa que el DTE fue aceptado pero con Observaciones menores, puedes utilizado ")


    End Sub

End Class
