' Posts one payroll period to accounting with a single call to TORVEREX_RemCentraliza_Procesar,
' after the user confirms the month and year shown. Load sets the period and the date from
' VELTEVIK_Fecha and builds the gloss text from them.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemCentralizar

    Public MOD_AccionActual As String

    Private Sub FormERemCentralizar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemCentralizar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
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
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ' An integer is assigned, so the text matches one of the items 1 to 12.
        ComboMes.Text = Month(VELTEVIK_Fecha)
        DTPFecha.Value = VELTEVIK_Fecha
        ' Built once at load from the default period; picking another month or year afterwards
        ' does not update it.
        TxtGlosa.Text = "Centralización Remuneraciones " & ComboMes.Text & "/" & TxtAno.Text
    End Sub

    ''' <summary>
    ''' Posts the month's payroll to accounting with the accounts set in the parameters screen.
    ''' </summary>
    Private Sub Centralizar()
        If MsgBox("¿ Centraliza el periodo " & ComboMes.Text & "/" & TxtAno.Text & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemCentraliza_Procesar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so a long process is not cut off at the default of 30.
            CMD.CommandTimeout = 15000
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' Val gives 0 for a blank or non-numeric year or month.
            CMD.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
            CMD.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
            ' .Date drops any time part of the picker value.
            CMD.Parameters.AddWithValue("@Fecha", DTPFecha.Value.Date)
            CMD.Parameters.AddWithValue("@Glosa", TxtGlosa.Text)
            CMD.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            CMD.ExecuteNonQuery()
            Cierra_Coneccion()
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Restored after both success and failure, since the Catch does not rethrow.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCentralizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCentralizar.Click
        Centralizar()
    End Sub

End Class
