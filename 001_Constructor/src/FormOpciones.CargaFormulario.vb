Option Compare Text

Partial Public Class FormOpciones
    Inherits System.Windows.Forms.Form

    Private Sub FormOpciones_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub

    Private Sub FormOpciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormOpciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Labels are rebuilt from the configured aliases on every load, so changes to an alias
        ' show the next time the form opens.
        Label38.Text = VELTEVIK_Alias_IVA & " Crédito Constructoras (%)"
        Label135.Text = "Empresa recupera " & VELTEVIK_Alias_IVA
        Label48.Text = "Precio de valorizacion de " & VELTEVIK_AliasBodega
        Label56.Text = "Tratamiento de Stock negativo en Mov." & VELTEVIK_AliasBodega
        Label103.Text = "Edita Precio Mov." & VELTEVIK_AliasBodega
        Label57.Text = "Nombre " & VELTEVIK_AliasBodega & " Central"
        Label49.Text = "Factura con " & VELTEVIK_Alias_IVA & " Retenido"
        ' Pais is likewise captured once per load and does not follow later changes to VELTEVIK_Pais.
        Pais = VELTEVIK_Pais
        ' This is a one-time copy taken at load. Later changes to VELTEVIK_AccionActual do not reach
        ' MOD_AccionActual while the form stays open.
        MOD_AccionActual = VELTEVIK_AccionActual ' Esta se puede controlar por parámetro en el ini

        '"CABECERA"
        If 1 = 1 Then
            Inicia_campos()
            Llena_Campos()

            BuscarCuentas() 'Rescata texto desde Tabla CtaCte
            BuscarCuentasC() ' reales

            Activa_Campos(3) ' parámetro = 3  para OPCIONES

            ' Option Compare Text makes this test case-insensitive, so "no", "No" or "NO" hide the
            ' construction tax-credit field. Any other value shows it.
            If VELTEVIK_IVACredito = "no" Then
                Label38.Visible = False
                TxtRetConstructora.Visible = False
            Else
                ' The field is set visible explicitly, not left at its designer default, so each
                ' load reflects the current setting either way.
                Label38.Visible = True
                TxtRetConstructora.Visible = True
            End If

            ' Label36 takes the general tax alias, while the other tax labels use VELTEVIK_Alias_IVA.
            Label36.Text = VELTEVIK_Alias_Impuesto & " (%)"

            Call llena_NotaVenta()
            Call llena_NotaVenta2()
        End If

    End Sub
End Class
