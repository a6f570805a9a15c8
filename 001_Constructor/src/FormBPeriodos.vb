' Lists the accounting periods of the typed year, opens them for creating or editing, and in
' select mode makes one the working period. Editar both edits and chooses, depending on its Param,
' so the button and double-click share one row check. After each edit screen closes, the shared
' action is set back to this screen's own mode before Buscar reloads. KeyBuscar then positions on
' the period just edited.
Option Compare Text

''' <summary>
''' Accounting periods of the company (table Periodos). Nuevo and Editar open FormEPeriodos with the
''' IdPeriodo in VELTEVIK_LlaveActual. In "Seleccionar" mode the chosen period becomes the working
''' one: VELTEVIK_Fecha moves into that month and VELTEVIK_Periodo and VELTEVIK_EstadoPeriodo follow it.
''' </summary>
Public Class FormBPeriodos
    Public MOD_AccionActual As String
    Public KeyBuscar As Long

    Private Sub FormBPeriodos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBPeriodos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        TxtAno.Text = Year(VELTEVIK_Fecha)
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ' Without the H8 right at level 3, new periods can't be created here; editing stays
        ' available.
        If Not Valida_Usuario("H8", 3) Then
            ButtonNuevo.Enabled = False
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Adaptador As New SqlClient.SqlDataAdapter("exec TORVEREX_mperiodos_Buscar @cliente,@empresa,@ano", Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Adaptador.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' A blank or non-numeric year is sent as NULL, not 0.
        Adaptador.SelectCommand.Parameters.AddWithValue("@ano", IIf(Val(TxtAno.Text) = 0, DBNull.Value, Val(TxtAno.Text)))
        Dim Temp As New BindingSource
        Dim Tabla As New DataTable
        Try
            Adaptador.Fill(Tabla)
            Temp.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Temp
        ' Only Editar sets KeyBuscar, so after Nuevo the list is not positioned on the new period.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = Temp.Find("IdPeriodo", KeyBuscar)
            If pos >= 0 Then
                Temp.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim f As New FormEPeriodos
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 marks a new record.
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
        ' Puts back this screen's mode in the shared action, which was set to "Nuevo" for the edit
        ' screen.
        VELTEVIK_AccionActual = MOD_AccionActual
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Double-click chooses in select mode and edits in every other mode.
        Editar(IIf(MOD_AccionActual = "Seleccionar", "Seleccionar", "Editar"))
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' A current cell that is not selected counts as no choice.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        If Param = "Editar" Then
            Dim f As New FormEPeriodos
            ' Stored before the dialog, so the reload brings this period back into view.
            KeyBuscar = DGVBuscar.Item("IdPeriodo", Fila).Value
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = KeyBuscar
            f.ShowDialog()
            VELTEVIK_AccionActual = MOD_AccionActual
            Buscar()
        ElseIf Param = "Seleccionar" Then
            ' Year and month come from the row's Ano and Mes cells; Val turns an empty cell into
            ' 0.
            Dim wAno As Integer = Val(DGVBuscar.Item("Ano", Fila).Value.ToString)
            Dim wMes As Integer = Val(DGVBuscar.Item("Mes", Fila).Value.ToString)
            ' The day of the working date is kept, cut to the length of the chosen month.
            VELTEVIK_Fecha = DateSerial(wAno, wMes, Math.Min(VELTEVIK_Fecha.Day, Date.DaysInMonth(wAno, wMes)))
            VELTEVIK_Periodo = wMes & "/" & wAno
            ' The accounting state comes straight from the row, while the remuneration state is
            ' looked up for the same month.
            VELTEVIK_EstadoPeriodo = DGVBuscar.Item("EstadoPeriodo", Fila).Value.ToString
            VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(wAno, wMes)
            Me.Close()
        End If
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
