' Prepares a data-entry form: on load it copies the shared action and keys, resets fields, loads
' lookup and record data, totals the detail, then enables panels and buttons according to whether
' a header key exists. Load runs its steps in a fixed order, and Activa_Campos sets controls for
' three modes: new, new line and edit. Option Compare Text makes string comparisons here
' case-insensitive, so "nuevo" matches "Nuevo".
Option Compare Text

Partial Public Class FormEMaqConsumo
    Inherits System.Windows.Forms.Form

    Private Sub FormEMaqConsumo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEMaqConsumo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The action and the three keys are copied from the shared VELTEVIK_ values before any loader
        ' runs, because each loader after this point reads these fields.
        MOD_AccionActual = VELTEVIK_AccionActual
        txtIdMaq.Text = VELTEVIK_LlaveActual
        txtTodo.Text = VELTEVIK_LlaveActual2
        TxtIdMConsumoCab.Text = VELTEVIK_LlaveActual3

        Inicia_campos()
        Llena_CamposContrato(1)
        recupera_moneda()
        calcularcambio()
        Llena_Campos()
        Llena_Detalle()
        Suma()
        define_descuadre()
        ' Val returns 0 for empty or non-numeric text, so a blank key opens the form in mode 1,
        ' while a key such as "15" opens it in mode 3.
        If Val(TxtIdMConsumoCab.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

        ExcluyeAviso()
    End Sub

    ''' <summary>
    ''' Defaults are written here, before the loaders called next in Load fill these controls.
    ''' </summary>
    Private Sub Inicia_campos()
        DTPFecha.Text = VELTEVIK_Fecha
        TxtNBitacora.Text = 0
        TxtHorasTrabajadas.Text = 0
        TxtCant3.Text = 0

        ' A rate of 1 is the neutral starting value until recupera_moneda and calcularcambio run
        ' in Load.
        TxtCambio.Text = 1

        TxtCambioAMonedaEmp.Text = 1

        txtOperador.Text = ""
        txtTipoMinimo.Text = ""

        TxtNEntra.Text = 0
        TxtNSale.Text = 0
        TxtCantidad.Text = 0
        txtMinimo.Text = 0
        txtIdMaqTray.Text = 0
        txtDistancia.Text = 0
        txtCapacidad.Text = 0
        txtTarifaTrayecto.Text = 0
        txtPUnitarios.Text = 0
        TxtTotal.Text = 0
        txtTotal2.Text = 0
        TxtNotas.Text = ""
        txtSumaCant.Text = 0
        txtSumaTotal.Text = 0
        txtcantMinimo.Text = 0

        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Trabajando")
        ComboTipo.Items.Add("Trabaja H.Extra")
        ComboTipo.Items.Add("Trabaja S/Operador")
        ComboTipo.Items.Add("En Pane")
        ComboTipo.Items.Add("Suspendida")
        ComboTipo.Items.Add("Descuento")

        ' Index 0 is "Trabajando", so the type starts on its first entry.
        ComboTipo.SelectedIndex = 0
        ComboTipo.Text = "Trabajando"

        ComboDia.Items.Clear()
        ComboDia.Items.Add(" ")
        ComboDia.Items.Add("Lunes")
        ComboDia.Items.Add("Martes")
        ComboDia.Items.Add("Miercoles")
        ComboDia.Items.Add("Jueves")
        ComboDia.Items.Add("Viernes")
        ComboDia.Items.Add("sabado")
        ComboDia.Items.Add("Domingo")

        ' Index 0 is the blank entry, so no weekday is chosen at this point.
        ComboDia.SelectedIndex = 0

        ' These two run only after both lists are filled and given a selection.
        Busca_Dia()
        activa_panel()


    End Sub


    ''' <summary>
    ''' n = 1 is a new record, n = 2 a new line and n = 3 an existing record; any other value
    ''' changes nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        'nuevo
        If n = 1 Then
            PanelAreaPartida.Enabled = False
            PanelHorometro.Enabled = True
            PanelHorometro.Visible = False
            PanelTolva.Visible = False
            PanelTolva.Enabled = True
            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            Panel1.Enabled = True
            LabelDescuadrado.Visible = False

            Define_Paneles()

            'nueva linea
        ElseIf n = 2 Then
            PanelAreaPartida.Enabled = True
            PanelHorometro.Visible = False
            PanelHorometro.Enabled = True
            PanelTolva.Visible = False
            PanelTolva.Enabled = True
            ButtonGrabar.Enabled = True
            ' The "F21" checks with codes 2, 3 and 4 gate the Nuevo, Editar and Eliminar buttons.
            ButtonNuevo.Enabled = Valida_Usuario("F21", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("F21", 4)
            Panel1.Enabled = True
            LabelDescuadrado.Visible = False

            Define_Paneles()
            'editar
        ElseIf n = 3 Then
            PanelHorometro.Visible = False
            PanelHorometro.Enabled = False
            PanelTolva.Visible = False
            PanelTolva.Enabled = False
            ' In mode 3 saving is off and Panel1 is locked until another mode enables them.
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("F21", 2)
            ButtonEditar.Enabled = Valida_Usuario("F21", 3)
            ButtonEliminar.Enabled = Valida_Usuario("F21", 4)
            Panel1.Enabled = False

            If MOD_AccionActual = "Nuevo" Then
                PanelAreaPartida.Enabled = True
            Else
                PanelAreaPartida.Enabled = False
            End If
            LabelDescuadrado.Visible = False
            Define_Paneles()

        End If

    End Sub

End Class
