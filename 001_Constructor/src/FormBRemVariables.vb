' Lists the payroll variables of one year and month for the current client and company. It serves
' two modes chosen by the shared action at load. In "Seleccionar" mode the grid is read-only and a
' chosen row is handed back through shared values. Otherwise the rows can be edited, saved and
' deleted. Year and month come from the caller or from VELTEVIK_Fecha and are put into TxtAno and
' ComboMes. Buscar, Grabar and the period check all read them from those two controls.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemVariables

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Year and month as text, taken at load and copied into TxtAno and ComboMes by Inicia_campos.
    ''' </summary>
    Private xano, xmes As String


    Private Sub FormBRemVariables_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemVariables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Callers pass year in slot 2 and month in slot 3; the menu passes none and gets the working month.
        xano = IIf(Val(VELTEVIK_LlaveActual2 & "") <> 0, VELTEVIK_LlaveActual2 & "", Year(VELTEVIK_Fecha))
        xmes = IIf(Val(VELTEVIK_LlaveActual3 & "") <> 0, VELTEVIK_LlaveActual3 & "", Month(VELTEVIK_Fecha))
        KeyBuscar = ""
        ' Inicia_campos must follow the IIf lines because it copies xano and xmes into the
        ' controls. Buscar must follow Inicia_campos because it reads those controls.
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The choice button only shows when a caller waits for a record.
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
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
        ' Setting the text to "7" picks the item "7". A value outside 1 to 12 still appears as
        ' text, and Val reads it in Buscar.
        ComboMes.Text = xmes
        ' Variables are only edited from the menu, not while a caller waits for a choice.
        DGVBuscar.ReadOnly = (MOD_AccionActual = "Seleccionar")
        ButtonGrabar.Visible = Not (MOD_AccionActual = "Seleccionar")
        ButtonEliminar.Visible = Not (MOD_AccionActual = "Seleccionar")
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemVaraibles_Buscar @Cliente,@Empresa,@Ano,@Mes", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Val of an empty or non-numeric year or month sends 0.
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
        LineaEnBlanco(DGVBuscar)
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdVariable") Then
            Dim i As Integer = SBuscar.Find("IdVariable", KeyBuscar)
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
    ''' Hands the chosen row back through the shared values the caller reads after ShowDialog.
    ''' </summary>
    Private Sub Seleccionar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        ' The caller gets Nombre in VELTEVIK_varstr1 and CodVar in VELTEVIK_varstr2.
        VELTEVIK_varstr1 = Valor(DGVBuscar, "Nombre")
        VELTEVIK_varstr2 = Valor(DGVBuscar, "CodVar")
        Me.Close()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' A double-click selects in any mode, so from the menu it also fills the shared values and
        ' closes the form.
        Seleccionar()
    End Sub

    ''' <summary>
    ''' Saves every row of the grid; a row without IdVariable is a new one and gets its number on save.
    ''' </summary>
    Private Sub Grabar()
        ' Estado_PeriodoR returns the state of the year and month currently in the boxes. A match
        ' with aEstadoPeriodo(1) is the case reported as closed, and then nothing is saved and the
        ' grid is not reloaded.
        If Estado_PeriodoR(Val(TxtAno.Text), Val(ComboMes.Text)) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If
        ' Commits the cell still being typed in before its row is read.
        DGVBuscar.EndEdit()
        Try
            Abre_Coneccion(False)
            ' Rows are saved under the year and month now in TxtAno and ComboMes. These are the
            ' ones the grid was loaded with only if they were not changed after the last Buscar.
            ' An error ends the loop, keeps the rows already sent, and still reloads the grid.
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                If Not FilaEnBlanco(Fila) Then
                    Dim CMD As New SqlCommand("TORVEREX_RemVaraibles_Grabar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    CMD.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
                    CMD.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
                    CMD.Parameters.AddWithValue("@IdVariable", Val(Celda(Fila, "IdVariable")))
                    CMD.Parameters.AddWithValue("@CodVar", Celda(Fila, "CodVar"))
                    CMD.Parameters.AddWithValue("@Nombre", Celda(Fila, "Nombre"))
                    CMD.Parameters.AddWithValue("@NAlias", Celda(Fila, "NAlias"))
                    CMD.Parameters.AddWithValue("@Formula", Celda(Fila, "Formula"))
                    CMD.Parameters.AddWithValue("@Largo", Val(Celda(Fila, "Largo")))
                    ' A non-numeric or empty Valor cell is sent as 0. IsNumeric and CDbl both
                    ' follow the current culture for the decimal separator.
                    CMD.Parameters.AddWithValue("@Valor", CDbl(IIf(IsNumeric(Celda(Fila, "Valor")), Celda(Fila, "Valor"), 0)))
                    CMD.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemVaraibles_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' The row to delete is identified by IdVariable alone, without the year or month.
            CMD.Parameters.AddWithValue("@IdVariable", Val(Valor(DGVBuscar, "IdVariable")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellEndEdit
        LineaEnBlanco(DGVBuscar)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

End Class
