' Sets up the form for one partida and its resources, using shared VELTEVIK_ values as input and
' output. On load, the caller's action, keys and origin are copied into form state. The fields are
' then reset and filled, the mode-dependent controls are set, and a tooltip is added. On closing,
' memory is cleared and the partida key is written back to VELTEVIK_LlaveActual. With Option
' Compare Text, string tests such as wdesde = "Mes" and MOD_AccionActual = "Nuevo" ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.Office.Interop
Imports Constructor.ModuloPresupuesto
Imports Constructor.Ftod
Imports Infragistics.Win.UltraWinCombo

Partial Public Class FormEPartidasSub
    Inherits System.Windows.Forms.Form

    Private Sub FormEPartidas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' ClearMemory runs before the key is copied back, so VELTEVIK_LlaveActual ends up holding
    ''' whatever TxtPartida shows at close time.
    ''' </summary>
    Private Sub FormEPartidas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
        VELTEVIK_LlaveActual = TxtPartida.Text
    End Sub

    ''' <summary>
    ''' The shared values must be copied before Inicia_campos, because it reads wdesde. Filling
    ''' comes after the reset so loaded data is not blanked. A non-empty partida key opens in view
    ''' mode 3; an empty one opens in new-record mode 1.
    ''' </summary>
    Private Sub FormEPartidas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dsN = NParamDT()
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtPartida.Text = VELTEVIK_LlaveActual
        TxtIdPpto.Text = VELTEVIK_LlaveActual2
        TxtCantPart.Text = VELTEVIK_LlaveActual3
        wdesde = VELTEVIK_LlaveActual4

        KeyBuscar = 0

        Call Inicia_campos()
        Call Llena_Campos()


        Call Llena_CamposSubAna()

        If TxtPartida.Text <> "" Then
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If

        ToolTip1.SetToolTip(Me.ButtonDuplicaRec, "Duplica en Recurso en la Base Maestra con otro código y lo agrega en esta Partida, no chequea si existe previmente, si no esta seguro utilice botón nuevo")

    End Sub

    ''' <summary>
    ''' Blanks or zeroes the header fields and offers Si/No for ComboVigente with Si selected. When
    ''' wdesde is "Mes", it also hides four grid columns and fixes the layout of the leading
    ''' columns.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNombre.Text = "" : TxtGrupo.Text = "" : TxtNombreGrupo.Text = ""
        TxtUnidad.Text = "" : TxtFechaActualizacion.Text = VELTEVIK_Fecha : TxtNroPpto.Text = 0
        TxtSumaVU.Text = 0 : TxtSumaPorc.Text = 0 : TxtImprevistos.Text = 0 : TxtGastosGenerales.Text = 0
        TxtUtilidad.Text = 0 : TxtPUnitario.Text = 0 : TxtCodigoETec.Text = ""

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0

        If wdesde = "Mes" Then
            DGVRecursos.Columns("Comentario").Visible = "False"
            DGVRecursos.Columns("TipoCosto").Visible = "False"
            DGVRecursos.Columns("IdRec").Visible = "False" : DGVRecursos.Columns("PorcValor").Visible = "False"

            ' Columns 0 through 9 are frozen so they stay in place during horizontal scrolling.
            DGVRecursos.Columns(0).Frozen = True
            DGVRecursos.Columns(1).Frozen = True
            DGVRecursos.Columns(2).Frozen = True
            DGVRecursos.Columns(3).Frozen = True
            DGVRecursos.Columns(4).Frozen = True
            DGVRecursos.Columns(5).Frozen = True
            DGVRecursos.Columns(6).Frozen = True
            DGVRecursos.Columns(7).Frozen = True
            DGVRecursos.Columns(8).Frozen = True
            DGVRecursos.Columns(9).Frozen = True

            Dim swtodos As Boolean = False

            ' Sets swtodos when any row has Sel checked and stops at the first one found. A cell
            ' value that Convert.ToBoolean rejects counts as unchecked.
            For Each row As DataGridViewRow In DGVRecursos.Rows
                Dim vedit As Boolean = False
                Try
                    vedit = Convert.ToBoolean(row.Cells("Sel").Value)
                Catch ex As Exception
                    vedit = False
                End Try
                If vedit = True Then
                    swtodos = True
                    Exit For
                End If
            Next

            DGVRecursos.Columns(0).Width = 40
            DGVRecursos.Columns(1).Width = 80
            DGVRecursos.Columns(2).Width = 80
            DGVRecursos.Columns(3).Width = 150
            DGVRecursos.Columns(4).Width = 60
            DGVRecursos.Columns(5).Width = 80
            DGVRecursos.Columns(6).Width = 80
            DGVRecursos.Columns(6).Width = 80
            DGVRecursos.Columns(7).Width = 80
            DGVRecursos.Columns(8).Width = 80
            DGVRecursos.MultiSelect = False
        End If

    End Sub

    ''' <summary>
    ''' Mode 1 is new, 2 is edit and 3 is view; any other value changes only the delete check at the
    ''' end. The Valida_Usuario results for "C2" with 2, 3 and 4 decide whether Nuevo, Editar and
    ''' Eliminar are enabled.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then 'NUevo Registro
            ButtonETSelec.Enabled = False
            ButtonETVer.Enabled = False
            TxtPartida.ReadOnly = False
            PanelCabeza.Enabled = True
            Panel5.Enabled = False
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'Editar
            ButtonETSelec.Enabled = False
            ButtonETVer.Enabled = False
            TxtPartida.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            Panel5.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("C2", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("C2", 4)
            ButtonImprimir.Enabled = True
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then  'Buscar
            TxtPartida.ReadOnly = True
            PanelCabeza.Enabled = False
            ' In view mode, the resource panels stay editable only when the current action is
            ' "Nuevo".
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            Panel5.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("C2", 2)
            ButtonEditar.Enabled = Valida_Usuario("C2", 3)
            ButtonEliminar.Enabled = Valida_Usuario("C2", 4)
            ButtonImprimir.Enabled = True
            ButtonETSelec.Enabled = True
            ButtonETVer.Enabled = True
            LblAccion.Text = "Vista"

        End If
        ' This runs after every mode and overrides delete. For example, "12" gives Val 12, so
        ' delete is disabled, while an empty id gives 0 and leaves the mode's setting.
        If Val(TxtIdPpto.Text) <> 0 Then
            ButtonEliminar.Enabled = False
        End If
    End Sub

End Class
