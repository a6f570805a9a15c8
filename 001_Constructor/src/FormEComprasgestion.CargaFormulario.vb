' Sets up the purchases or expenses management form from values held in shared variables: the
' action, the record key, the work number and the activity type. Loading copies those values into
' the header, resets fields and lists through Inicia_campos, then sets the button state through
' Activa_Campos. Inicia_campos reads ComboTipoAct and TxtIdAvance, so both must be filled before
' it runs. With Option Compare Text, the "Compras" comparisons ignore case. Closing the form calls
' ClearMemory.
Option Compare Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FormEComprasgestion
    Inherits System.Windows.Forms.Form

    Private Sub FormEComprasgestion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEComprasgestion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEComprasgestion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        ' These three assignments must come before Inicia_campos, which reads TxtIdAvance and
        ' ComboTipoAct to choose its lists and labels.
        TxtIdAvance.Text = VELTEVIK_LlaveActual       '   llave Act
        TxtObra.Text = VELTEVIK_LlaveActual2          '   nro obra 
        ComboTipoAct.Text = VELTEVIK_LlaveActual3     '   tipo avance/entrada/salida 
        KeyBuscar = "0"
        Inicia_campos()
        ' Val gives 0 for empty or non-numeric text, so a blank key opens in creating mode (1). A
        ' key such as "15" opens in view mode (3).
        If Val(TxtIdAvance.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
    Private Sub Inicia_campos()
        ' Integer zeros assigned to Text become the string "0".
        TxtNroAvance.Text = 0
        DTPFecha.Value = Today
        DTPFActualiza.Value = Today
        TxtDescripcion.Text = ""

        TxtSumaPpto.Text = 0
        TxtSumaComprado.Text = 0
        TxtSumaTotPorComprar.Text = 0
        TxtSumaCostoEsperadoE.Text = 0
        TxtSumaDiferenciaEx.Text = 0

        ' Clearing first stops a second call from duplicating items. Index 0 selects "Trabajo".
        ComboTipoPto.Items.Clear()
        ComboTipoPto.Items.Add("Trabajo")
        ComboTipoPto.Items.Add("Original")
        ComboTipoPto.SelectedIndex = 0

        ' Llena_ClaseN1 runs only when an existing record key is present.
        If (Val(TxtIdAvance.Text) <> 0) Then
            Llena_ClaseN1()
        End If

        ComboInformes.Items.Clear()
        ComboInformes.Items.Add("Detallado por Rec_Clase1")
        ComboInformes.Items.Add("Detallado por Rec_Clase2")
        ComboInformes.Items.Add("Detallado por Rec_Clase3")
        ComboInformes.Items.Add("Resumido por Clase 1")
        ComboInformes.Items.Add("Resumido por Clase 2")
        ComboInformes.Items.Add("Resumido por Clase 3")
        ComboInformes.Items.Add("Detallado por Rec_Clase3 (Export)")
        ' The report list is rebuilt the same way, and the first entry is selected by default.
        ComboInformes.SelectedIndex = 0

        
        DGVRecursos.MultiSelect = False

        ' Only "Compras" takes this branch, which ticks all four resource-type boxes. Any other
        ' text, including an empty one, takes the expenses branch, which clears the boxes and
        ' shows ButtonPorGastar.
        If ComboTipoAct.Text = "Compras" Then

            TxtTitulo1.Text = "Recursos"
            TxtTitulo2.Text = "Presupuesto"
            TxtTitulo3.Text = "Comprado"
            TxtTitulo4.Text = "Por Comprar"

            Label1.Text = "Gestión de Compras"
            Label10.Text = "Comprado"
            Label37.Text = "Por Comprar"
            Me.Text = "Gestión de Compras"
            ButtonDocGasto.Text = "Ver OC"
            ButtonPorGastar.Visible = False

            CheckMaterial.Checked = True
            CheckMaquinaria.Checked = True
            CheckHerramienta.Checked = True
            CheckSubcontrato.Checked = True
        Else
            TxtTitulo1.Text = "Recursos"
            TxtTitulo2.Text = "Presupuesto"
            TxtTitulo3.Text = "Consumido"
            TxtTitulo4.Text = "Por Consumir"

            Label1.Text = "Gestión de Gastos"
            Label10.Text = "Gastado"
            Label37.Text = "Por Gastar"
            Me.Text = "Gestión de Gastos"
            ButtonDocGasto.Text = "Ver Doc.Gasto"
            ButtonPorGastar.Visible = True

            CheckMaterial.Checked = False
            CheckMaquinaria.Checked = False
            CheckHerramienta.Checked = False
            CheckSubcontrato.Checked = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' n selects 1 creating, 2 editing or 3 viewing. Any other value changes no control.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        'nuevo
        If n = 1 Then
            ComboTipoPto.Enabled = True
            PanelCabeza.Enabled = True

            ' In creating mode only saving is possible, so every record-level button is disabled.
            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonKardex.Enabled = False
            ButtonActulizar.Enabled = False

            LblAccion.Text = "Creando..."
            'editar
        ElseIf (n = 2) Then
            ComboTipoPto.Enabled = True
            PanelCabeza.Enabled = True

            ButtonGrabar.Enabled = True

            ButtonKardex.Enabled = True

            ' Permission checks use code D10 for purchases and G5 for anything else. Each button
            ' passes its own second argument: 2 for new, 3 for edit and 4 for delete.
            If ComboTipoAct.Text = "Compras" Then
                ButtonNuevo.Enabled = Valida_Usuario("D10", 2)
                ' While editing, Editar stays off, and ButtonGrabar and ButtonActulizar are on.
                ButtonEditar.Enabled = False
                ButtonEliminar.Enabled = Valida_Usuario("D10", 4)
            Else
                ButtonNuevo.Enabled = Valida_Usuario("G5", 2)
                ButtonEditar.Enabled = False
                ButtonEliminar.Enabled = Valida_Usuario("G5", 4)
            End If


            ButtonActulizar.Enabled = True

            LblAccion.Text = "Editando..."
            'visualizar
        ElseIf n = 3 Then
            ' ComboTipoPto stays enabled in all three states, but view mode locks the header panel
            ' and disables saving and updating.
            ComboTipoPto.Enabled = True
            PanelCabeza.Enabled = False

            ButtonGrabar.Enabled = False

            ButtonKardex.Enabled = True

            If ComboTipoAct.Text = "Compras" Then
                ButtonNuevo.Enabled = Valida_Usuario("D10", 2)
                ButtonEditar.Enabled = Valida_Usuario("D10", 3)
                ButtonEliminar.Enabled = Valida_Usuario("D10", 4)
            Else
                ButtonNuevo.Enabled = Valida_Usuario("G5", 2)
                ButtonEditar.Enabled = Valida_Usuario("G5", 3)
                ButtonEliminar.Enabled = Valida_Usuario("G5", 4)
            End If


            ButtonActulizar.Enabled = False

            LblAccion.Text = "Vista"
        End If

    End Sub

End Class
