' Loads one outgoing warehouse document into the form. The header goes into text boxes and the
' detail rows into a grid, keyed by TxtIdBCabeza, which comes from shared globals. The form then
' enables buttons and panels according to a mode and the user's permissions. On Load,
' Inicia_campos writes defaults first, then Llena_Campos overwrites them from the database and
' itself calls Llena_Detalle, and only after that does Activa_Campos set the controls. Each query
' opens the shared Conn and closes it again. KeyBuscar decides whether the grid is scrolled to a
' given detail row. Option Compare Text makes every string comparison here case-insensitive,
' including the checks against aTipoBod and "Nuevo".
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel

Partial Public Class FormEBodSalidaPComp
    Inherits System.Windows.Forms.Form

    Private Sub FormEBodSalidaPComp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close attempt, before the form is disposed.
        ClearMemory()
    End Sub

    Private Sub FormEBodSalidaPComp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Salidas de " & VELTEVIK_AliasBodega & " en Partida Completa"
        Label1.Text = "Movimientos de " & VELTEVIK_AliasBodega & " Edición"
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdBCabeza.Text = VELTEVIK_LlaveActual
        LblTipoBod.Text = VELTEVIK_LlaveActual2
        ' Zero tells Llena_Detalle not to reposition the grid on this first load.
        KeyBuscar = 0
        wppto = 0
        WModif_Detalle = True
        ' Order matters: the defaults survive only when Llena_Campos reads no header row, and Suma
        ' runs after the detail grid has been bound.
        Inicia_campos()
        Llena_Campos()
        Suma()
        Llena_Salida_Tipo()
        ' Val yields 0 for empty or non-numeric text, so such a key opens in mode 1, and any
        ' nonzero key opens in mode 3.
        If Val(TxtIdBCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtNroBodObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        TxtDigita.Text = ""
        TxtIdRecibe.Text = 0
        TxtRecibe.Text = ""
        TxtNotas.Text = ""
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""
        TxtGrupoUbic.Text = ""
        TxtUbicacion.Text = ""
        ' The default warehouse is looked up for the current VELTEVIK_Obra.
        TxtBodega.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")
        TxtValorTotal.Text = 0
        rbTipoPartida.Checked = False
        Llena_Solicita()
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub

    Private Sub Activa_Campos(ByVal n As Integer)

        ' Maps the warehouse type to an access code for Valida_Usuario; entries 3/4, 5/6 and 7/8
        ' share codes, and if no entry matches the code stays empty.
        Dim accesoBD As String = ""
        If LblTipoBod.Text = aTipoBod(0) Then
            accesoBD = "F1"
        ElseIf LblTipoBod.Text = aTipoBod(1) Then
            accesoBD = "F2"
        ElseIf LblTipoBod.Text = aTipoBod(2) Then
            accesoBD = "F3"
        ElseIf LblTipoBod.Text = aTipoBod(3) Then
            accesoBD = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(4) Then
            accesoBD = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(5) Then
            accesoBD = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(6) Then
            accesoBD = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(7) Then
            accesoBD = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(8) Then
            accesoBD = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(9) Then
            accesoBD = "F7"
        ElseIf LblTipoBod.Text = aTipoBod(10) Then
            accesoBD = "F8"
        End If

        ' Any n other than 1, 2 or 3 leaves these controls unchanged; only the approval rule below
        ' still applies.
        If n = 1 Then 'Nuevo
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonAyudaAreaPartida.Enabled = True
            ButtonAyudaUbicacion.Enabled = True
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then 'Editar
            ButtonEstado.Enabled = True
            ButtonAprobado.Enabled = True
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ' Nuevo and Eliminar depend on Valida_Usuario with codes 2 and 4 for the access code
            ' above.
            ButtonNuevo.Enabled = Valida_Usuario(accesoBD, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(accesoBD, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonAyudaAreaPartida.Enabled = False
            ButtonAyudaUbicacion.Enabled = False
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'Visualizar 
            ButtonEstado.Enabled = True
            ButtonAprobado.Enabled = True
            PanelCabeza.Enabled = False
            ' In view mode the detail panel stays usable only when the current action is "Nuevo",
            ' for example right after a new header is saved.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario(accesoBD, 2)
            ButtonEditar.Enabled = Valida_Usuario(accesoBD, 3)
            ButtonEliminar.Enabled = Valida_Usuario(accesoBD, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario(accesoBD, 3)
            ButtonAyudaAreaPartida.Enabled = False
            ButtonAyudaUbicacion.Enabled = False
            LblAccion.Text = "Vista"
        End If
        ' Placed after the mode block, so it overrides ButtonAprobado in every mode: it is
        ' disabled while the approval state equals the first aEstadoAprobado entry.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If
    End Sub

    Private Sub Llena_Campos()

        Dim REG As SqlDataReader
        Abre_Coneccion(False)
        Dim COMANDO As New SqlCommand
        COMANDO.CommandText = "exec TORVEREX_bodsalidapcompcabeza_editar @Cliente, @Empresa, @IdBCabeza"
        COMANDO.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        COMANDO.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' The key is sent as the text box string, so AddWithValue gives it a string type.
        COMANDO.Parameters.AddWithValue("@IdBCabeza", TxtIdBCabeza.Text)
        COMANDO.Connection = Conn
        REG = COMANDO.ExecuteReader
        ' Only the first row is used; with no row, the values from Inicia_campos remain.
        If REG.Read = True Then
            TxtObra.Text = IIf(DBNull.Value.Equals(REG("Obra")), "", REG("Obra"))
            TxtNroBodObra.Text = IIf(DBNull.Value.Equals(REG("NroBodObra")), "0", REG("NroBodObra"))
            ' IIf evaluates both branches; a null date falls back to a fixed string that is
            ' converted to Date on assignment under the current culture.
            DTPFEmision.Value = IIf(DBNull.Value.Equals(REG("FEmision")), "01/01/1900", REG("FEmision"))
            TxtDigita.Text = IIf(DBNull.Value.Equals(REG("Digita")), "", REG("Digita"))
            TxtIdRecibe.Text = IIf(DBNull.Value.Equals(REG("IdRecibe")), "0", REG("IdRecibe"))
            TxtRecibe.Text = IIf(DBNull.Value.Equals(REG("Recibe")), "", REG("Recibe"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(REG("Notas")), "", REG("Notas"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(REG("Estado")), "", REG("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(REG("EstadoAprobado")), "", REG("EstadoAprobado"))
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(REG("CodigoArea")), "", REG("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(REG("NombreArea")), "", REG("NombreArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(REG("Partida")), "", REG("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(REG("IdDet")), "", REG("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(REG("NombrePartida")), "", REG("NombrePartida"))
            TxtGrupoUbic.Text = IIf(DBNull.Value.Equals(REG("GrupoUbic")), "", REG("GrupoUbic"))
            TxtUbicacion.Text = IIf(DBNull.Value.Equals(REG("Ubicacion")), "", REG("Ubicacion"))
        End If
        ' The reader must be closed before the connection, and before Llena_Detalle reopens the
        ' connection for its own query.
        REG.Close()
        Cierra_Coneccion()
        Llena_Detalle()
    End Sub

    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        Dim DAPED As New SqlDataAdapter("exec TORVEREX_bodsalidapcompdetalle_buscar @Cliente, @Empresa, @IdBCabeza", Conn)
        DAPED.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DAPED.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DAPED.SelectCommand.Parameters.AddWithValue("@IdBCabeza", TxtIdBCabeza.Text)
        Dim BSPED As New BindingSource
        Dim DATPED As New DataTable
        DAPED.Fill(DATPED)
        BSPED.DataSource = DATPED
        ' The grid is bound straight to the DataTable; it is rebound to BSPED only when a row must
        ' be located.
        DGVRecursos.DataSource = BSPED.DataSource
        Cierra_Coneccion()

        'Posiciona dgv Recursos
        If Not KeyBuscar = 0 Then
            ' Find returns -1 when no row has that IdBDetalle; e.g. KeyBuscar 57 found at index 4
            ' gives Position 4 and scrolls row 4 to the top.
            Dim i As Integer = BSPED.Find("IdBDetalle", KeyBuscar)
            BSPED.Position = i
            DGVRecursos.DataSource = BSPED
            ' The guard keeps a -1 from being used as the scroll index.
            If i >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = i
        End If

    End Sub

End Class
