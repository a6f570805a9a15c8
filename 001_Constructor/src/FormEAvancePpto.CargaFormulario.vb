' Sets up a budget-progress form from shared values, then locks or unlocks its controls by mode.
' On load, the record key, secondary key and current action are copied into the form.
' Inicia_campos resets fields and rebuilds the combo lists, Llena_Campos(1) runs next, and
' Activa_Campos then picks view mode (3) when the progress id is nonzero, or create mode (1) when
' it is not. Option Compare Text makes string comparisons here ignore case.
Option Compare Text
Partial Public Class FormEAvancePpto
    Inherits System.Windows.Forms.Form

    Private Sub FormEAvancePpto_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        
    End Sub
    Private Sub FormEAvancePpto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whichever way the form is dismissed.
        Call ClearMemory()
    End Sub
    Private Sub FormEAvancePpto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ButtonSalBodega.Text = "Nueva S." & VELTEVIK_AliasBodega
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAvance.Text = VELTEVIK_LlaveActual
        TxtObra.Text = VELTEVIK_LlaveActual2
        Me.KeyBuscar = "0"
        Call Inicia_campos()
        Call Llena_Campos(1)
        ' Val returns 0 for empty or non-numeric text, so "" or "abc" selects create mode, while
        ' "15" selects view mode. VB names ignore case, so activa_campos and Activa_Campos are the
        ' same method.
        If Val(TxtIdAvance.Text) <> 0 Then
            Call activa_campos(3)
        Else
            Call Activa_campos(1)
        End If
    End Sub
    Private Sub Inicia_campos()
        ' The value is later passed through Val, so an empty or non-numeric option counts as zero
        ' levels.
        nnivel = Lee_Opciones("RecCantNiveles")
        TxtNroAvance.Text = 0
        DTPFecha.Value = Today
        ' The string is converted to a Date implicitly when it is assigned.
        DTPFDesde.Value = "01/01/2000"
        DTPFActualiza.Value = Today
        TxtDescripcion.Text = ""
        TxtSumaPptoW.Text = 0
        TxtSumaPptoO.Text = 0
        TxtSumaPptoE.Text = 0
        TxtSumaGastoE.Text = 0
        TxtSumaDifE.Text = 0
        ComboTipoAct.Items.Clear()
        ComboTipoAct.Items.Add("Avance")
        ComboTipoAct.Items.Add("Avance (por gastar)")
        ComboTipoAct.SelectedIndex = 0
        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Area/partida/Rec")
        ComboOrden.Items.Add("Partida/recurso")
        ComboOrden.Items.Add("Recurso")
        ComboOrden.Items.Add("Cant.Recurso/pto")
        ComboOrden.Items.Add("Cant.Recurso/gastado")
        ComboOrden.Items.Add("Cant.Recurso/Dif")
        ComboOrden.Items.Add("Val.Recurso/pto")
        ComboOrden.Items.Add("val.Recurso/gastado")
        ComboOrden.Items.Add("Val.Recurso/Dif")
        ComboOrden.SelectedIndex = 0

        ' Areas are loaded only for an existing record. A new record skips this step.
        If Val(TxtIdAvance.Text) <> 0 Then Call Llena_Areas()

        ComboInformes.Items.Clear()
        ComboInformes.Items.Add("E.Resultado Area")
        ComboInformes.Items.Add("E.Resultado Partida")
        ComboInformes.Items.Add("E.Resultado Recurso")
        ComboInformes.Items.Add("E.Resultado Clase Detallado")
        ' Each level check adds one more entry, so later report positions shift. With nnivel = 2,
        ' "E.Resultado Cantidad" sits at index 6. With 0 it sits at index 4.
        If Val(nnivel) > 0 Then ComboInformes.Items.Add("E.Resultado Clase Nivel 1")
        If Val(nnivel) > 1 Then ComboInformes.Items.Add("E.Resultado Clase Nivel 2")
        If Val(nnivel) > 2 Then ComboInformes.Items.Add("E.Resultado Clase Nivel 3")
        If Val(nnivel) > 3 Then ComboInformes.Items.Add("E.Resultado Clase Nivel 4")
        If Val(nnivel) > 4 Then ComboInformes.Items.Add("E.Resultado Clase Nivel 5")
        ComboInformes.Items.Add("E.Resultado Cantidad")
        ComboInformes.Items.Add("E.Resultado Valor")
        ComboInformes.Items.Add("Consumo Recursos Obra")
        ComboInformes.SelectedIndex = 0
        DGVRecursos.MultiSelect = False
        ' Under Option Compare Text, the user-name match ignores case.
        If VELTEVIK_Usuario = "operador1" Then ButtonPptoWConsumo.Visible = True Else ButtonPptoWConsumo.Visible = False
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' Mode 1 creates, mode 2 edits and mode 3 views. Any other value leaves every control as it
    ''' was. Only modes 1 and 2 enable the header panel and the save button. Modes 2 and 3 gate the
    ''' new, delete, update and progress buttons through Valida_Usuario permission codes.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonActualizar.Enabled = False
            ButtonAvanceArea.Enabled = False
            ButtonAvancePartida.Enabled = False
            ButtonSalBodega.Enabled = False
            ButtonKardex.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("G1", 2)
            ' Edit stays disabled while already editing. View mode enables it, subject to
            ' permission.
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("G1", 4)
            ButtonActualizar.Enabled = Valida_Usuario("G1", 3)
            ButtonAvanceArea.Enabled = Valida_Usuario("G1", 3)
            ButtonAvancePartida.Enabled = Valida_Usuario("G1", 3)
            ButtonSalBodega.Enabled = True
            ButtonKardex.Enabled = True
            LblAccion.Text = "Editando..."


        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("G1", 2)
            ButtonEditar.Enabled = Valida_Usuario("G1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("G1", 4)
            ButtonActualizar.Enabled = Valida_Usuario("G1", 3)
            ButtonAvanceArea.Enabled = Valida_Usuario("G1", 3)
            ButtonAvancePartida.Enabled = Valida_Usuario("G1", 3)
            ButtonSalBodega.Enabled = True
            ButtonKardex.Enabled = True
            LblAccion.Text = "Vista"

        End If
    End Sub

    
End Class
