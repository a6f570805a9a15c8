' Runs the payroll variable calculation for the working month. Load fixes the year and month from
' VELTEVIK_Fecha and takes the result centre and period state from shared globals. Calcular checks
' that state, asks for confirmation, and runs one long-running stored procedure that covers every
' record matching the centre and payroll.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemCalculo

    Public MOD_AccionActual As String

    Private Sub FormERemCalculo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemCalculo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The period is the working month; the menu refreshed its state before opening.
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
        ComboMes.Text = Month(VELTEVIK_Fecha)
        TxtCResultado.Text = VELTEVIK_CResultado & ""
        ' The year and month are locked, so only the working month can be calculated from this
        ' form.
        TxtAno.Enabled = False
        ComboMes.Enabled = False
        ' The payroll starts empty on every opening.
        TxtNomina.Text = ""
        LblEstado.Text = "Periodo " & VELTEVIK_EstadoPeriodoRem
    End Sub

    ''' <summary>
    ''' Calculates the month's variables of every record of the result centre (and payroll, when
    ''' one is given). A closed or missing period is not calculated.
    ''' </summary>
    Private Sub Calcular()
        ' The closed check runs first, so a closed period gets its own message. A Nothing state
        ' becomes "" after appending "", which the second check treats as a missing period.
        If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Calcular")
            Exit Sub
        End If
        If VELTEVIK_EstadoPeriodoRem & "" = "" Then
            MsgBox("No existe Periodo de Remuneraciones.")
            Exit Sub
        End If
        If MsgBox("¿ Calcula el periodo " & ComboMes.Text & "/" & TxtAno.Text & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The wait cursor is reset after the Try block, so it returns to normal whether the
        ' procedure succeeds or throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_remvaraibles_calcular", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds. 5000 allows about 83 minutes, far beyond the 30-second
            ' default.
            CMD.CommandTimeout = 5000
            CMD.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            CMD.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            CMD.Parameters.Add("@CResultado", SqlDbType.VarChar, 20).Value = TxtCResultado.Text
            ' Val returns a Double, which the BigInt parameter takes as a whole number. A year
            ' typed as "2024" is sent as 2024.
            CMD.Parameters.Add("@ano", SqlDbType.BigInt).Value = Val(TxtAno.Text)
            CMD.Parameters.Add("@mes", SqlDbType.BigInt).Value = Val(ComboMes.Text)
            CMD.Parameters.Add("@Nomina", SqlDbType.VarChar, 30).Value = TxtNomina.Text
            ' 0: every record, not one.
            CMD.Parameters.Add("@IdFichaP", SqlDbType.BigInt).Value = 0
            CMD.ExecuteNonQuery()
            ' The connection is closed in both the success and failure paths. "Proceso Terminado."
            ' is shown only when the procedure returns without error.
            Cierra_Coneccion()
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalcular.Click
        Calcular()
    End Sub

End Class
