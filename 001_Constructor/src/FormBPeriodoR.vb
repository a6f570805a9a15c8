' Manages remuneration periods: creating one, copying one into the following month, switching a
' period's state between the first two entries of aEstadoPeriodo, and choosing one as the working
' month. Each change goes through Grabar. Grabar returns the saved period's id into KeyBuscar, so
' Buscar, which lists the year in TxtAno, lands on that row. Fila_Elegida guards every action that
' needs a row. Option Compare Text makes the mode checks ignore case.
Option Compare Text

''' <summary>
''' Remuneration periods of the company (table RemPeriodos). VELTEVIK_LlaveActual2 "SiDuplicar" allows a
''' new period to be created as a copy of the chosen one; VELTEVIK_LlaveActual3 "LECTURA" leaves the
''' list read only. In "Seleccionar" mode the chosen period becomes the working month: VELTEVIK_Fecha moves
''' into it, VELTEVIK_EstadoPeriodoRem takes its state and VELTEVIK_Periodo/VELTEVIK_EstadoPeriodo follow the date.
''' </summary>
Public Class FormBPeriodoR
    Public MOD_AccionActual As String
    Public MOD_Duplicar As String
    Public MOD_Lectura As String
    Public KeyBuscar As Long

    Private Sub FormBPeriodoR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBPeriodoR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_Duplicar = VELTEVIK_LlaveActual2 & ""
        MOD_Lectura = VELTEVIK_LlaveActual3 & ""
        KeyBuscar = 0
        ' Year and month start from the working date; Nuevo uses both, while only the year filters
        ' the list.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtMes.Text = Month(VELTEVIK_Fecha)
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ButtonDuplicar.Visible = (MOD_Duplicar = "SiDuplicar")
        ' In read-only mode all three buttons are disabled, whatever the user's rights.
        If MOD_Lectura = "LECTURA" Then
            ButtonNuevo.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonCerrar.Enabled = False
        Else
            ' The menu codes of creating a period and of closing the month.
            ButtonNuevo.Enabled = Valida_Usuario("L12", 2)
            ' Copying needs the same right as creating.
            ButtonDuplicar.Enabled = ButtonNuevo.Enabled
            ButtonCerrar.Enabled = Valida_Usuario("L29", 3)
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Adaptador As New SqlClient.SqlDataAdapter("exec TORVEREX_Remperiodos_Buscar @cliente,@empresa,@ano", Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Adaptador.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' A blank or non-numeric year is sent as NULL rather than 0.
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
        ' When the id is not listed, Find returns -1 and the first row stays current.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = Temp.Find("IdPeriodo", KeyBuscar)
            If pos >= 0 Then
                Temp.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    ''' <summary>
    ''' Saves a period and returns its id. IdPeriodoOrigen, when not 0, is the period whose data the
    ''' new one copies.
    ''' </summary>
    Private Function Grabar(ByVal IdPeriodo As Long, ByVal Ano As Integer, ByVal Mes As Integer, ByVal Estado As String, ByVal IdPeriodoOrigen As Long) As Long
        ' An IdPeriodo of 0 is sent for a new period, and an existing id for a change of state.
        ' The id comes back through the output parameter @IdPeriodoAct. On any exception the
        ' connection is closed, the message shown and 0 returned, which Buscar treats as no row to
        ' seek.
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Remperiodos_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@idperiodo", SqlDbType.BigInt).Value = IdPeriodo
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@ano", SqlDbType.Int).Value = Ano
            cmd.Parameters.Add("@mes", SqlDbType.Int).Value = Mes
            cmd.Parameters.Add("@estadoperiodo", SqlDbType.VarChar, 20).Value = Estado
            cmd.Parameters.Add("@idperiodoorigen", SqlDbType.BigInt).Value = IdPeriodoOrigen
            Dim prmAct As SqlClient.SqlParameter = cmd.Parameters.Add("@IdPeriodoAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Return prmAct.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the current row index, or -1 after a message when no cell is current or the current
    ''' cell is not selected; with full-row selection a cell is selected whenever its row is.
    ''' </summary>
    Private Function Fila_Elegida() As Integer
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return -1
        End If
        Return DGVBuscar.CurrentCell.RowIndex
    End Function

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Month must be 1 to 12 and year at least 1900; Val turns text such as "abc" into 0, which
        ' fails the check.
        If Val(TxtMes.Text) < 1 Or Val(TxtMes.Text) > 12 Or Val(TxtAno.Text) < 1900 Then
            MsgBox("Debe ingresar Año y Mes validos.")
            Return
        End If
        ' Any non-empty state from Estado_PeriodoR is taken to mean the period already exists.
        If Estado_PeriodoR(Val(TxtAno.Text), Val(TxtMes.Text)) <> "" Then
            MsgBox("Periodo ya existe.")
            Return
        End If
        ' A new period starts in the first state of aEstadoPeriodo, with no period to copy from.
        KeyBuscar = Grabar(0, Val(TxtAno.Text), Val(TxtMes.Text), aEstadoPeriodo(0), 0)
        Buscar()
    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        Dim Fila As Integer = Fila_Elegida()
        If Fila < 0 Then Return
        ' The copy goes into the month that follows the chosen period.
        Dim wDesde As Date = DateSerial(Val(DGVBuscar.Item("Ano", Fila).Value.ToString), Val(DGVBuscar.Item("Mes", Fila).Value.ToString), 1).AddMonths(1)
        ' For month 12, AddMonths(1) gives month 1 of the following year, and that target month is
        ' what is checked for an existing period.
        If Estado_PeriodoR(wDesde.Year, wDesde.Month) <> "" Then
            MsgBox("Periodo " & wDesde.Month & "/" & wDesde.Year & " ya existe.")
            Return
        End If
        ' The chosen row's IdPeriodo is passed as the origin whose data the new period copies.
        KeyBuscar = Grabar(0, wDesde.Year, wDesde.Month, aEstadoPeriodo(0), DGVBuscar.Item("IdPeriodo", Fila).Value)
        ' The year box moves to the copy's year, so the reloaded list contains it.
        TxtAno.Text = wDesde.Year
        Buscar()
    End Sub

    Private Sub ButtonCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerrar.Click
        Dim Fila As Integer = Fila_Elegida()
        If Fila < 0 Then Return
        ' A period in aEstadoPeriodo(0) moves to aEstadoPeriodo(1), and a period in any other
        ' state moves back to aEstadoPeriodo(0).
        Dim wEstado As String = IIf(DGVBuscar.Item("EstadoPeriodo", Fila).Value.ToString = aEstadoPeriodo(0), aEstadoPeriodo(1), aEstadoPeriodo(0))
        If MsgBox("¿ Cambiar periodo a " & wEstado & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        ' Passes the row's own id, so Grabar updates that period, with no origin.
        KeyBuscar = Grabar(DGVBuscar.Item("IdPeriodo", Fila).Value, Val(DGVBuscar.Item("Ano", Fila).Value.ToString), Val(DGVBuscar.Item("Mes", Fila).Value.ToString), wEstado, 0)
        ' The shared remuneration state is read again for the working month, since the period just
        ' changed may be that month.
        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Outside select mode a double-click does nothing.
        If MOD_AccionActual = "Seleccionar" Then Seleccionar()
    End Sub

    Private Sub Seleccionar()
        Dim Fila As Integer = Fila_Elegida()
        If Fila < 0 Then Return
        Dim wAno As Integer = Val(DGVBuscar.Item("Ano", Fila).Value.ToString)
        Dim wMes As Integer = Val(DGVBuscar.Item("Mes", Fila).Value.ToString)
        ' The working day is kept where the chosen month has it: day 31 becomes 30 in a 30-day
        ' month, and 28 in February of a non-leap year.
        VELTEVIK_Fecha = DateSerial(wAno, wMes, Math.Min(VELTEVIK_Fecha.Day, Date.DaysInMonth(wAno, wMes)))
        VELTEVIK_EstadoPeriodoRem = DGVBuscar.Item("EstadoPeriodo", Fila).Value.ToString
        ' The accounting period follows the working date, as on the parameters screen.
        VELTEVIK_Periodo = wMes & "/" & wAno
        ' VELTEVIK_Periodo has no zero padding, so month 3 gives "3/" followed by the year; the
        ' accounting state is looked up for that same month.
        VELTEVIK_EstadoPeriodo = Estado_Periodo(wAno, wMes)
        Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
