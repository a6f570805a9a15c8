' Shows the rows that TORVEREX_RemIntegracionMX_Buscar returns for one year and month, in a grid
' edited in place rather than through an edit screen. Grabar sends every grid row back through
' TORVEREX_RemIntegracionMX_Grabar with the period taken from TxtAno and ComboMes. Eliminar
' removes the selected row through TORVEREX_RemIntegracionMX_Eliminar. Both reload afterwards so
' the grid shows what the database holds. Load takes the period from slots 2 and 3 of the shared
' VELTEVIK globals, falling back to VELTEVIK_Fecha. With no Activated handler, searches happen
' only at load, on ButtonBuscar and after a save or delete.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemIntegracionMX

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Private xano, xmes As String


    Private Sub FormBRemIntegracionMX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemIntegracionMX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The menu passes year in slot 2 and month in slot 3.
        xano = IIf(Val(VELTEVIK_LlaveActual2 & "") <> 0, VELTEVIK_LlaveActual2 & "", Year(VELTEVIK_Fecha))
        ' Appending "" turns an empty slot into "", Val of that is 0, and the fallback is the year
        ' or month of VELTEVIK_Fecha; slot 3 "12" with slot 2 empty opens on December of the year
        ' of VELTEVIK_Fecha.
        xmes = IIf(Val(VELTEVIK_LlaveActual3 & "") <> 0, VELTEVIK_LlaveActual3 & "", Month(VELTEVIK_Fecha))
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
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
        TxtAno.Text = xano
        ComboMes.Text = xmes
        ' Saving and deleting are gated by Valida_Usuario with 3 and 4; searching has no gate.
        ButtonGrabar.Enabled = Valida_Usuario("L16", 3)
        ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemIntegracionMX_Buscar @Cliente,@Empresa,@Ano,@Mes", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdIntegracion") Then
            Dim i As Integer = SBuscar.Find("IdIntegracion", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Saves every row of the grid; a row without IdIntegracion is a new one and gets its number on save.
    ''' </summary>
    Private Sub Grabar()
        ' EndEdit commits the cell still being typed into, so its value is part of this save.
        DGVBuscar.EndEdit()
        Try
            Abre_Coneccion(False)
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                ' The grid's placeholder row for new entries is skipped; every other row is sent,
                ' whether changed or not.
                If Not Fila.IsNewRow Then
                    Dim CMD As New SqlCommand("TORVEREX_RemIntegracionMX_Grabar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    ' The period comes from the controls at save time, so changing TxtAno or
                    ' ComboMes before saving writes the rows under the new period.
                    CMD.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
                    CMD.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
                    ' Val turns a blank or non-numeric cell into 0; for example an empty
                    ' Antiguedad is saved as 0.
                    CMD.Parameters.AddWithValue("@IdIntegracion", Val(Celda(Fila, "IdIntegracion")))
                    CMD.Parameters.AddWithValue("@Antiguedad", Val(Celda(Fila, "Antiguedad")))
                    CMD.Parameters.AddWithValue("@DiasVacaciones", Val(Celda(Fila, "DiasVacaciones")))
                    CMD.Parameters.AddWithValue("@PrimaVacacional", Val(Celda(Fila, "PrimaVacacional")))
                    CMD.Parameters.AddWithValue("@DiasAguinaldo", Val(Celda(Fila, "DiasAguinaldo")))
                    CMD.Parameters.AddWithValue("@Factor", Val(Celda(Fila, "Factor")))
                    CMD.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            ' The Try wraps the whole loop, so an error on one row stops it and the rows after it
            ' are not sent.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The reload replaces the grid with database rows, dropping any edits that were not sent.
        Buscar()
    End Sub

    Private Sub Eliminar()
        ' Only the current row is deleted, identified by its IdIntegracion through Val, so a blank
        ' Id is sent as 0.
        If Not HayFila(DGVBuscar) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemIntegracionMX_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@IdIntegracion", Val(Valor(DGVBuscar, "IdIntegracion")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

End Class
