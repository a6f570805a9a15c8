' Fills a machinery entry form from shared VELTEVIK_ globals and sets which panels and buttons the
' user can reach. On load, Inicia_campos resets every control to its defaults before Llena_Campos
' and calcularendimiento run, and the mode is chosen only after that. A zero id selects creation
' mode and any other id selects view-only mode. Option Compare Text makes every string comparison
' in this file ignore case, so "nuevo" matches "Nuevo".
Option Compare Text

Partial Public Class FormEMaq
    Inherits System.Windows.Forms.Form

    Private Sub FormEMaq_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whichever path closed the form.
        ClearMemory()
    End Sub

    Private Sub FormEMaq_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblRut.Text = "Prov." & VELTEVIK_NombreID
        ' The action is copied into MOD_AccionActual before Activa_Campos runs, because view mode
        ' reads it to decide whether the grid buttons are enabled.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdMaq.Text = VELTEVIK_LlaveActual
        TxtTodo.Text = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        WModif_Detalle = True
        Inicia_campos()
        Llena_Campos()
        calcularendimiento()

        ' Val gives 0 for empty or non-numeric text, so "" or "abc" opens in creation mode (1),
        ' while "15" opens in view mode (3).
        If Val(TxtIdMaq.Text) = 0 Then
            Activa_Campos(1)
        Else
            Activa_Campos(3)
        End If
        ' Takes the machine state text as it stands after loading, which is either the loaded
        ' value or the default aEstadoMaq(0).
        VELTEVIK_varstr10 = ComboEstadoMaq.Text

        With DataGridView1
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FloralWhite
            .DefaultCellStyle.BackColor = Color.Beige
            ' Limits the grid to a single selected row at a time.
            .MultiSelect = False
        End With
    End Sub

    Private Sub Inicia_campos()
        TxtObra.Text = VELTEVIK_Obra
        TxtIdPer.Text = 0
        TxtNroMaq.Text = 0

        ' aPeriodoFac needs at least four entries, or these Add calls throw; index 3 then
        ' preselects the last one.
        ComboPeriodoFac.Items.Clear()
        ComboPeriodoFac.Items.Add(aPeriodoFac(0))
        ComboPeriodoFac.Items.Add(aPeriodoFac(1))
        ComboPeriodoFac.Items.Add(aPeriodoFac(2))
        ComboPeriodoFac.Items.Add(aPeriodoFac(3))

        ComboPeriodoFac.SelectedIndex = 3

        ComboTipoMinimo.Items.Clear()
        ComboTipoMinimo.Items.Add(aTipoMinimo(0))
        ComboTipoMinimo.Items.Add(aTipoMinimo(1))
        ComboTipoMinimo.Items.Add(aTipoMinimo(2))
        ' Index 2 preselects the last of the three aTipoMinimo entries, so that array needs at
        ' least three items.
        ComboTipoMinimo.SelectedIndex = 2

        ComboCCombustible.Items.Clear()
        ' Each No/Si combo gets a blank third item and starts on it (index 2), so no yes/no answer
        ' is preset; the four combos below follow the same pattern.
        ComboCCombustible.Items.Add("No")
        ComboCCombustible.Items.Add("Si")
        ComboCCombustible.Items.Add("")
        ComboCCombustible.SelectedIndex = 2

        ComboCFlete.Items.Clear()
        ComboCFlete.Items.Add("No")
        ComboCFlete.Items.Add("Si")
        ComboCFlete.Items.Add("")
        ComboCFlete.SelectedIndex = 2

        ComboCMovilizacion.Items.Clear()
        ComboCMovilizacion.Items.Add("No")
        ComboCMovilizacion.Items.Add("Si")
        ComboCMovilizacion.Items.Add("")
        ComboCMovilizacion.SelectedIndex = 2

        ComboCAlojamiento.Items.Clear()
        ComboCAlojamiento.Items.Add("No")
        ComboCAlojamiento.Items.Add("Si")
        ComboCAlojamiento.Items.Add("")
        ComboCAlojamiento.SelectedIndex = 2

        ComboCColacion.Items.Clear()
        ComboCColacion.Items.Add("No")
        ComboCColacion.Items.Add("Si")
        ComboCColacion.Items.Add("")
        ComboCColacion.SelectedIndex = 2

        ComboEstadoMaq.Items.Clear()
        ComboEstadoMaq.Items.Add(aEstadoMaq(0))
        ComboEstadoMaq.Items.Add(aEstadoMaq(1))
        ComboEstadoMaq.Items.Add(aEstadoMaq(2))

        ComboEstadoMaq.SelectedIndex = 0

        ComboTipoMaq.Items.Clear()
        ComboTipoMaq.Items.Add("Otras")
        ComboTipoMaq.Items.Add("Con Horómetro")
        ComboTipoMaq.Items.Add("Por M3/km")

        ' Index 0 makes "Otras" the default machine type.
        ComboTipoMaq.SelectedIndex = 0


        TxtRazonSocial.Text = ""
        TxtNotas.Text = ""
        TxtIdrec.Text = ""
        txtNombre.Text = ""
        TxtUnidad.Text = ""
        ' The numeric literals assigned to Text become strings such as "0" and "1"; the factor
        ' defaults to 1, while the other numeric fields start at 0.
        TxtFactor.Text = 1
        TxtPatente.Text = ""
        txtOperador.Text = ""
        TxtCodOperador.Text = ""
        TxtMarca.Text = ""
        TxtModelo.Text = ""
        TxtSigla.Text = ""
        txtcantidadunidad.Clear()
        Txtlitrosfecha.Clear()


        ComboCombustible.Items.Clear()
        ComboCombustible.Items.Add("Petroleo")
        ComboCombustible.Items.Add("Bencina")

        ComboCombustible.SelectedIndex = 0
        TxtCantMinimo.Text = 0
        TxtLitrosInicial.Text = 0
        TxtConsumo.Text = 0
        TxtLitroActual.Text = 0
        TxtRendimiento.Text = 0

        ' Both the entry and return date pickers start at VELTEVIK_Fecha.
        DTPFIngreso.Value = VELTEVIK_Fecha
        TxtNumGuia.Text = 0
        TxtTotalDispo.Text = 0
        TxtValorDispo.Text = 0
        TxtPunitProm.Text = 0
        DTPFechaDevol.Value = VELTEVIK_Fecha
        TxtNotasDevol.Text = ""
        TxtNumGuiaDevol.Text = 0
        TxtCapacidad.Text = 0
        TxtUniCapa.Text = 0

        ' The rates grid selects whole rows, one at a time.
        DGVTarifas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVTarifas.MultiSelect = False

        ' Trim is called on VELTEVIK_NombreCR, so it must not be Nothing when the form loads.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Label1.Text = "Ingreso de Maquinaria a " & VELTEVIK_NombreCR.Trim & " Edicion"

    End Sub

    ''' <summary>
    ''' Mode 1 is creation, mode 2 is editing and mode 3 is view only; any other value leaves every
    ''' control as it was.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then 'Nuevo
            PanelCabeza.Enabled = True
            PanelDetalle.Enabled = True
            PanelTotales.Enabled = True
            PanelBotonesGrilla.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then 'EDITAR
            PanelCabeza.Enabled = True
            PanelDetalle.Enabled = True
            PanelTotales.Enabled = True
            PanelBotonesGrilla.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ' While editing, the send button depends only on the Valida_Usuario check for "F21"
            ' with level 3.
            ButtonEnviar.Enabled = Valida_Usuario("F21", 3)
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'SOLO VER
            PanelCabeza.Enabled = False
            PanelDetalle.Enabled = False
            PanelTotales.Enabled = False
            ' View mode still enables the grid buttons when the action is "Nuevo", in any letter
            ' case.
            PanelBotonesGrilla.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ' Switching from viewing to editing requires the same permission check that controls
            ' sending.
            ButtonEditar.Enabled = Valida_Usuario("F21", 3)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("F21", 3)
            LblAccion.Text = "Vista"
        End If
    End Sub

End Class
