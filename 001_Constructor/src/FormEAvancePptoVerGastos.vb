' Reads the progress-line keys from the shared globals when the form loads and passes them to one
' stored procedure. The returned rows are bound to a single-row-selection grid, and their SubTot
' column is summed into TxtTotal. The keys are copied into the MOD_ fields before Buscar runs,
' because Ver_Documento later overwrites the same globals with the chosen row's IdCabeza and
' TipoDoc for the form it opens.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Expense documents behind one line of a progress report with amounts still to spend: VELTEVIK_LlaveActual is
''' the IdAvance, VELTEVIK_LlaveActual2 the IdAvanceDet and VELTEVIK_LlaveActual3 the kind of report.
''' Ver Documento opens the chosen document: a store movement in FormEBodSalida, any other in
''' FormECompraDoc.
''' </summary>
Public Class FormEAvancePptoVerGastos
    Public MOD_IdAvance As Long
    Public MOD_IdAvanceDet As Long
    Public MOD_Tipo As String

    Private Sub FormEAvancePptoVerGastos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAvancePptoVerGastos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appending "" turns a Nothing global into empty text, and Val turns empty or non-numeric
        ' text into 0, so a missing key gives id 0 rather than an error.
        MOD_IdAvance = Val(VELTEVIK_LlaveActual & "")
        MOD_IdAvanceDet = Val(VELTEVIK_LlaveActual2 & "")
        MOD_Tipo = VELTEVIK_LlaveActual3 & ""
        TxtIdAvanceDet.Text = MOD_IdAvanceDet
        TxtIdAvanceDet.Enabled = False
        TxtTotal.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim dt As New DataTable
        Try
            Abre_Coneccion(False)
            Dim da As New SqlDataAdapter("exec TORVEREX_obraavancedet_VerGastos @IdAvance,@IdAvanceDet,@Tipo", Conn)
            da.SelectCommand.Parameters.AddWithValue("@IdAvance", MOD_IdAvance)
            da.SelectCommand.Parameters.AddWithValue("@IdAvanceDet", MOD_IdAvanceDet)
            da.SelectCommand.Parameters.AddWithValue("@Tipo", MOD_Tipo)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The close sits after the Try, so it runs whether the fill worked or not. After a failure
        ' the grid is bound to the empty table and the total shows 0.
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
        Dim Total As Double = 0
        For Each Fila As DataRow In dt.Rows
            ' The column check covers a result without SubTot. A DBNull value becomes empty text,
            ' which Val reads as 0.
            If dt.Columns.Contains("SubTot") Then Total += Val(Fila("SubTot").ToString)
        Next
        ' "N0" rounds to a whole number with group separators, so 1234.6 shows as "1,235" under an
        ' en-US culture.
        TxtTotal.Text = Total.ToString("N0")
    End Sub

    Private Sub ButtonDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoc.Click
        Ver_Documento()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Ver_Documento()
    End Sub

    Private Sub Ver_Documento()
        ' With FullRowSelect, a selected current cell means its row is selected. A grid with no
        ' rows, or a cleared selection, stops here.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim TipoDoc As String = DGVBuscar("TipoDoc", Fila).Value & ""
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", Fila).Value
        VELTEVIK_LlaveActual2 = TipoDoc
        ' Option Compare Text makes these comparisons ignore case. VELTEVIK_LlaveActual3 is
        ' cleared only on the FormEBodSalida path and is left unchanged for FormECompraDoc.
        If TipoDoc = aTipoBod(9) Or TipoDoc = aTipoBod(10) Then
            Dim f As New FormEBodSalida
            VELTEVIK_LlaveActual3 = ""
            f.ShowDialog()
        Else
            Dim f As New FormECompraDoc
            f.ShowDialog()
        End If
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
