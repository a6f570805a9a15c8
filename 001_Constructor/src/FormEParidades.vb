' Searches the rates of one currency between two dates and lets permitted users add or remove
' them. Load sets the range to the whole month of VELTEVIK_Fecha. The currency picker and the
' Nuevo dialog both refresh the grid afterwards, and Eliminar deletes by the currency and date of
' the selected row. The shared VELTEVIK_AccionActual is set for each child form and restored to
' this form's action once that form closes.
Option Compare Text

''' <summary>
''' Exchange rates of a currency by date (table ConversionMoneda). Nuevo opens FormEParidadesEdit with
''' the currency in VELTEVIK_LlaveActual; Eliminar removes the chosen date.
''' </summary>
Public Class FormEParidades
    Public MOD_AccionActual As String

    Private Sub FormEParidades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEParidades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtMoneda.Text = ""
        DtpDesde.Value = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha), 1)
        ' Day 0 of the next month rolls back to the last day of the current one: for month 3,
        ' DateSerial gives day 1 of month 3 and day 0 of month 4, which is day 31 of month 3.
        ' Month 12 becomes month 13, which DateSerial carries into the next year.
        DtpHasta.Value = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha) + 1, 0)
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' When Valida_Usuario("B25", 3) returns False, the grid can still be searched but adding
        ' and deleting are disabled.
        If Not Valida_Usuario("B25", 3) Then
            ButtonNuevo.Enabled = False
            ButtonEliminar.Enabled = False
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mconversionmoneda_Buscar @cliente,@empresa,@moneda,@desde,@hasta", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@moneda", TxtMoneda.Text)
        da.SelectCommand.Parameters.AddWithValue("@desde", DtpDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@hasta", DtpHasta.Value.Date)
        Dim Tabla As New DataTable
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Tabla
        DGVBuscar.Refresh()
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        ' A blank result means the picker was closed without a choice, so the currency is kept;
        ' the grid is searched again either way.
        If VELTEVIK_varstr1 <> "" Then TxtMoneda.Text = VELTEVIK_varstr1
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If TxtMoneda.Text = "" Then
            MsgBox("Debe seleccionar Moneda.")
            Return
        End If
        Dim f As New FormEParidadesEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = TxtMoneda.Text
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' With FullRowSelect, a selected current cell means its row is selected; an empty grid or
        ' one with nothing selected is refused.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mconversionmoneda_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@moneda", SqlDbType.VarChar, 20).Value = DGVBuscar.Item("Moneda", Fila).Value.ToString
            ' Currency and date are read from the row before the delete because Buscar rebinds the
            ' grid afterwards.
            cmd.Parameters.Add("@fecha", SqlDbType.DateTime).Value = CDate(DGVBuscar.Item("Fecha", Fila).Value)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Buscar()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
