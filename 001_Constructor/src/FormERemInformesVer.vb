' Shows in a grid the rows that TORVEREX_RemVariablesValor_Buscar returns for one grid id, year
' and month. Load fills the month list, takes the year and month from the caller's keys and
' searches at once. The search button reruns Buscar with the year and month now on screen, while
' the grid id stays fixed for the life of the form.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemInformesVer

    ''' <summary>
    ''' Set only on load; Buscar reads it but never changes it.
    ''' </summary>
    Private xIdGrilla As Long

    Private Sub FormERemInformesVer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemInformesVer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Slot 1 is the report grid; slots 2 and 3 the year and month shown first.
        xIdGrilla = Val(VELTEVIK_LlaveActual & "")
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
        TxtAno.Text = VELTEVIK_LlaveActual2 & ""
        ' Buscar passes the month text through Val, so a key of "03" also sends 3.
        ComboMes.Text = VELTEVIK_LlaveActual3 & ""
        Buscar()
    End Sub

    ''' <summary>
    ''' The staff's values of the grid's variables for the month, as the values screen reads them.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemVariablesValor_Buscar @Cliente,@Empresa,@Apellido1,@Apellido2,@Obra,@Mes,@Ano,@IdGrilla,@Nomina,@Orden", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The surname, site, payroll and order filters are always sent empty.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Apellido1", "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Apellido2", "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@IdGrilla", xIdGrilla)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Nomina", "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Orden", "")
        Dim DTInforme As New DataTable
        Try
            ' If Fill fails the error is shown and the table stays empty, so the grid is cleared,
            ' not left with the previous results.
            DataAdapter.Fill(DTInforme)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVInforme.DataSource = DTInforme
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

End Class
