' Lets the user pick a person in charge and hands the choice back through shared variables. On
' load it fills a single-row-select grid from a stored procedure, filtered by the shared client,
' company, year, month and work values. A button click or cell double-click copies the current
' row's IdPer and Nombre into the shared variables and closes the form.
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient

Public Class FormBEncargados
    Public KeyBuscar As Long 'key que se va a buscar

    Private Sub FormBEncargados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' Reset first, so closing the form without a selection leaves 0 and an empty name for the
        ' caller.
        VELTEVIK_idper = 0
        VELTEVIK_nomper = ""

        LlenaCampos()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub LlenaCampos()
        Abre_Coneccion(False) 'abre coneccion con el servidor 

        Dim dq As New SqlClient.SqlDataAdapter("exec TORVEREX_BuscaPersonaEncargada @Cliente,@Empresa,@Anio,@Mes,@Obra", Conn) 'adaptador para pasar resultado 
        Try
        ' Nothing values are sent as empty strings, and only the year and month of VELTEVIK_Fecha
        ' filter the results.
        dq.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        dq.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        dq.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        dq.SelectCommand.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
        dq.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        Dim bs As New BindingSource 'variable para el datagridwiew 
        Dim tbl As New DataTable 'tablla para el resultado 
        dq.Fill(tbl)
        bs.DataSource = tbl
        DGVBuscar.DataSource = bs.DataSource

        Finally
            ' Runs even if Fill throws, so the connection is always closed and the adapter
            ' disposed.
            Cierra_Coneccion()
            dq.Dispose()
        End Try

    End Sub

    Private Sub Seleccionar()
        ' With no current cell, for example an empty result, nothing is copied and the form stays
        ' open.
        If DGVBuscar.CurrentCell Is Nothing Then Exit Sub
        ' Columns are read by name, so the procedure's result must contain IdPer and Nombre.
        VELTEVIK_idper = DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_nomper = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
        Me.Close()
    End Sub

    Private Sub DGVBuscar_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentDoubleClick
        Seleccionar()
    End Sub
End Class
