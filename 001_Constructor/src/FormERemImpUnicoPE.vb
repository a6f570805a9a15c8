' A window for viewing, creating, editing and deleting one record keyed by client, company, tramo,
' year and month, which holds a minimum cap, a maximum cap and a percentage. On load it copies the
' key from the shared VELTEVIK_ globals into its controls, fills the month list, reads the record
' through a stored procedure when the tramo is nonzero, and picks view or create mode. The buttons
' move between modes through Activa_Campos. Saving and deleting each call their own stored
' procedure and first refuse a closed period. Option Compare Text makes string comparisons with =
' in this file case-insensitive.
Option Compare Text

Public Class FormERemImpUnicoPE

    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    Private Sub FormERemImpUnicoPE_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormERemImpUnicoPE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including the one that follows a successful delete.
        ClearMemory()
    End Sub

    Private Sub FormERemImpUnicoPE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The key has to be in the controls before Llena_Campos runs, because the query reads
        ' tramo, year and month back from them.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtTramo.Text = VELTEVIK_LlaveActual
        ComboMes.Text = VELTEVIK_LlaveActual3
        Txtano.Text = VELTEVIK_LlaveActual2

        Inicia_campos()
        Llena_Campos()

        ' Val returns 0 for empty or non-numeric text, so a missing tramo opens the form in create
        ' mode. For example, "5" opens it in view mode.
        If Val(TxtTramo.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

#Region "Funciones"
    ''' <summary>
    ''' The value boxes are cleared and the list is rebuilt from scratch, so repeated calls never
    ''' duplicate the months 1 to 12. Tramo, year and the month text are left for the caller to set.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtTopeMin.Text = ""
        TxtTopeMax.Text = ""
        TxtPorcentaje.Text = ""
        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
    End Sub

    ''' <summary>
    ''' Mode 1 is create, 2 is edit and 3 is view, and any other value changes nothing. Mode 2 locks
    ''' the key fields so an edit saves to the same record it loaded. Mode 3 leaves the year and
    ''' month enabled state as the previous mode set it. Nuevo, Editar and Eliminar are enabled from
    ''' Valida_Usuario with codes 2, 3 and 4.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboMes.Enabled = True
            Txtano.Enabled = True
            TxtTramo.Enabled = True
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            ComboMes.Enabled = False
            Txtano.Enabled = False
            TxtTramo.Enabled = False
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            TxtTramo.Enabled = False
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = Valida_Usuario("L16", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
            LblAccion.Text = "Vista"
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim CMD As SqlClient.SqlCommand
        Dim DR As SqlClient.SqlDataReader
        Dim BL As New DataSet

        ' The query is skipped when the tramo is 0 or blank, so after Nuevo clears it the fields
        ' stay as Inicia_campos left them.
        If Val(TxtTramo.Text) <> 0 Then
            Abre_Coneccion(False)
            CMD = New SqlClient.SqlCommand
            CMD.CommandText = "exec TORVEREX_RemImpUnico_Editar @Cliente, @Empresa, @Tramo, @Ano, @Mes"
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            CMD.Parameters.AddWithValue("@Tramo", TxtTramo.Text)
            CMD.Parameters.AddWithValue("@Ano", Txtano.Text)
            CMD.Parameters.AddWithValue("@Mes", ComboMes.Text)
            CMD.Connection = Conn
            DR = CMD.ExecuteReader
            ' Only the first row is read. If no row matches, the controls keep their current
            ' values.
            If DR.Read Then
                ' A NULL column is shown as 0 rather than left blank.
                Txtano.Text = IIf(System.DBNull.Value.Equals(DR.Item("Ano")), 0, DR.Item("Ano"))
                ComboMes.Text = IIf(System.DBNull.Value.Equals(DR.Item("Mes")), 0, DR.Item("Mes"))
                TxtTramo.Text = IIf(System.DBNull.Value.Equals(DR.Item("Tramo")), 0, DR.Item("Tramo"))
                TxtTopeMin.Text = IIf(System.DBNull.Value.Equals(DR.Item("TopeMIN")), 0, DR.Item("TopeMIN"))
                TxtTopeMax.Text = IIf(System.DBNull.Value.Equals(DR.Item("TopeMax")), 0, DR.Item("TopeMax"))
                TxtPorcentaje.Text = IIf(System.DBNull.Value.Equals(DR.Item("Porcentaje")), 0, DR.Item("Porcentaje"))
            End If
            DR.Close()
            Cierra_Coneccion()
        End If

    End Sub

    ''' <summary>
    ''' Year, month and tramo go through Val, so non-numeric text is sent as 0. The three amounts go
    ''' through CDbl, which throws on text it cannot parse. That exception lands in the Catch, which
    ''' closes the connection and shows the error, and the form stays in its current mode.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim aComm As New SqlClient.SqlCommand("TORVEREX_RemImpUnico_Grabar", Conn)
            aComm.CommandType = CommandType.StoredProcedure

            ' Add Parameters to SPROC
            Dim parameterCliente As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parameterCliente.Value = VELTEVIK_Cliente
            aComm.Parameters.Add(parameterCliente)
            Dim parameterEmpresa As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 50)
            parameterEmpresa.Value = VELTEVIK_Empresa
            aComm.Parameters.Add(parameterEmpresa)
            Dim parameterAno As New SqlClient.SqlParameter("@Ano", SqlDbType.Int)
            parameterAno.Value = Val(Txtano.Text)
            aComm.Parameters.Add(parameterAno)
            Dim parameterMes As New SqlClient.SqlParameter("@Mes", SqlDbType.Int)
            parameterMes.Value = Val(ComboMes.Text)
            aComm.Parameters.Add(parameterMes)
            Dim parameterTramo As New SqlClient.SqlParameter("@Tramo", SqlDbType.Int)
            parameterTramo.Value = Val(TxtTramo.Text)
            aComm.Parameters.Add(parameterTramo)
            Dim ParameterTopeMin As New SqlClient.SqlParameter("@TopeMIN", SqlDbType.Money)
            ParameterTopeMin.Value = CDbl(TxtTopeMin.Text)
            aComm.Parameters.Add(ParameterTopeMin)
            Dim ParameterTopeMax As New SqlClient.SqlParameter("@TopeMax", SqlDbType.Money)
            ParameterTopeMax.Value = CDbl(TxtTopeMax.Text)
            aComm.Parameters.Add(ParameterTopeMax)
            Dim ParameterPorcentaje As New SqlClient.SqlParameter("@Porcentaje", SqlDbType.Money)
            ParameterPorcentaje.Value = CDbl(TxtPorcentaje.Text)
            aComm.Parameters.Add(ParameterPorcentaje)

            aComm.ExecuteReader()
            Cierra_Coneccion()
            ' The form returns to view mode only after a save that raised no exception.
            Activa_Campos(3)

        Catch caught As Exception
            Cierra_Coneccion()
            MsgBox(caught.ToString)
        End Try
    End Sub

#End Region

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Correcto As Boolean

        ' Year and month must be numeric before the period state is checked. Or evaluates both
        ' tests, which is harmless here.
        If Not IsNumeric(Txtano.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Periodo No Valido")
            Exit Sub
        End If

        ' A state equal to aEstadoPeriodo(1) means the period is closed, and the save is refused.
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar"): Exit Sub
        End If

        ' All four checks run, so the user can see several messages in a row. The save goes ahead
        ' only when none of the four fields is empty. Numeric format is not checked here but
        ' inside Grabar.
        Correcto = True
        If TxtTramo.Text = "" Then MsgBox("Tramo No Valido") : Correcto = False
        If TxtTopeMin.Text = "" Then MsgBox("Tope Mínimo No Valido") : Correcto = False
        If TxtTopeMax.Text = "" Then MsgBox("Tope Máximo No Valido") : Correcto = False
        If TxtPorcentaje.Text = "" Then MsgBox("Porcentaje No Valido") : Correcto = False

        If Correcto Then
            Grabar()
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Clearing the tramo makes Llena_Campos skip its query, so the value fields come out
        ' blank. Year and month are kept and become the defaults for the new record.
        TxtTramo.Text = ""
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' Unlike the save, this path does not check that year and month are numeric before asking
        ' for the period state.
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Eliminar"): Exit Sub
        End If

        ' Answering No leaves without touching the database.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim aComm As New SqlClient.SqlCommand("TORVEREX_RemImpUnico_Eliminar", Conn)
            aComm.CommandType = CommandType.StoredProcedure

            Dim parameterCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parameterCliente.Value = VELTEVIK_Cliente
            aComm.Parameters.Add(parameterCliente)
            Dim parameterEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parameterEmpresa.Value = VELTEVIK_Empresa
            aComm.Parameters.Add(parameterEmpresa)
            ' Year, month and tramo are sent as text parameters here, whereas Grabar sends them as
            ' integers.
            Dim parameterAno As New SqlClient.SqlParameter("@ano", SqlDbType.NChar, 10)
            parameterAno.Value = Txtano.Text
            aComm.Parameters.Add(parameterAno)
            Dim parameterMes As New SqlClient.SqlParameter("@mes", SqlDbType.NChar, 10)
            parameterMes.Value = ComboMes.Text
            aComm.Parameters.Add(parameterMes)
            Dim parameterTramo As New SqlClient.SqlParameter("@Tramo", SqlDbType.NChar, 10)
            parameterTramo.Value = TxtTramo.Text
            aComm.Parameters.Add(parameterTramo)
            aComm.ExecuteReader()

            Cierra_Coneccion()
            ' After a successful delete the window closes instead of returning to a mode.
            Me.Close()
        Catch caught As Exception
            Cierra_Coneccion()
            MsgBox(caught.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim NuevoMantenedor As New FormAAyuda
        ' This overwrites the shared key global with the form's name. The record key is
        ' unaffected, because Load already copied it into the controls.
        VELTEVIK_LlaveActual = "FormERemImpUnicoPE"
        NuevoMantenedor.Show()
    End Sub
End Class
