' Lists and maintains the variables of one grid, chosen by the key in VELTEVIK_LlaveActual, for
' the working year and month. Load copies the shared keys into fields, prepares the DataGridView
' and calls Buscar, which fills it from the database. Grabar, Eliminar and the add button write
' through stored procedures and then call Buscar again, so the grid shows the stored rows. New
' variables are picked in FormBRemVariables through VELTEVIK_ globals that are set before its
' dialog and read after it.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemVariablesConfig

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Cleared at load. When not empty, Buscar moves to the row whose IdGrillaDet matches it.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' An empty or non-numeric slot gives 0 here, and that id is then sent to every search and
    ''' save.
    ''' </summary>
    Private xIdGrilla As Long
    ''' <summary>
    ''' Kept at load so the add button can put the year and month back into slots 2 and 3 before
    ''' opening the variables screen, whatever other screens left there.
    ''' </summary>
    Private xano, xmes As String


    Private Sub FormERemVariablesConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemVariablesConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Slot 1 is the grid whose variables are shown; slots 2 and 3 the working year and month.
        xIdGrilla = Val(VELTEVIK_LlaveActual & "")
        xano = VELTEVIK_LlaveActual2 & ""
        xmes = VELTEVIK_LlaveActual3 & ""
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        ' Only the designer's columns are shown. Other result columns of the procedure stay in the
        ' table but not on screen.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' With no blank entry row, Rows.Count is the real number of variables, which the add
        ' button uses for the new order.
        DGVBuscar.AllowUserToAddRows = False
        ' A closed month keeps its grids as they are.
        If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
            ButtonAgregar.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemGrillasDet_Buscar @Cliente,@Empresa,@IdGrilla", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@IdGrilla", xIdGrilla)
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            ' If Fill fails, DTBuscar keeps no columns and the grid is bound to an empty source.
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdGrillaDet") Then
            Dim i As Integer = SBuscar.Find("IdGrillaDet", KeyBuscar)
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
    ''' Saves every row of the grid; a row without IdGrillaDet is a new one and gets its number on save.
    ''' </summary>
    Private Sub Grabar()
        ' EndEdit commits a cell still being typed in, so its new value is the one saved.
        DGVBuscar.EndEdit()
        Try
            Abre_Coneccion(False)
            ' Each row is sent as its own call. If one fails, the loop stops and the rows sent
            ' before it are not undone here.
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                If Not Fila.IsNewRow Then
                    Dim CMD As New SqlCommand("TORVEREX_RemGrillasDet_Grabar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    CMD.Parameters.AddWithValue("@IdGrilla", xIdGrilla)
                    ' Val gives 0 for an empty id, which is how a new row reaches the procedure.
                    CMD.Parameters.AddWithValue("@IdGrillaDet", Val(Celda(Fila, "IdGrillaDet")))
                    CMD.Parameters.AddWithValue("@CodVar", Celda(Fila, "CodVar"))
                    CMD.Parameters.AddWithValue("@Nombre", Celda(Fila, "Nombre"))
                    CMD.Parameters.AddWithValue("@Orden", Val(Celda(Fila, "Orden")))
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
            Dim CMD As New SqlCommand("TORVEREX_RemGrillasDet_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@IdGrillaDet", Val(Valor(DGVBuscar, "IdGrillaDet")))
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

    ''' <summary>
    ''' Adds a variable of the month, chosen in the variables screen, to the end of the grid.
    ''' </summary>
    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        Dim f As New FormBRemVariables
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual2 = xano
        VELTEVIK_LlaveActual3 = xmes
        ' Both results are cleared first, so an empty code after the dialog means nothing was
        ' chosen and nothing is saved.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        f.ShowDialog()
        If VELTEVIK_varstr2 = "" Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemGrillasDet_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@IdGrilla", xIdGrilla)
            CMD.Parameters.AddWithValue("@IdGrillaDet", 0)
            CMD.Parameters.AddWithValue("@CodVar", VELTEVIK_varstr2)
            CMD.Parameters.AddWithValue("@Nombre", VELTEVIK_varstr1 & "")
            ' The new variable goes last: with 4 rows on screen it gets order 5.
            CMD.Parameters.AddWithValue("@Orden", DGVBuscar.Rows.Count + 1)
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

End Class
