' Searches one of two catalogs in the administration database, chosen by the key passed in, and
' returns the picked code and description through shared variables. The key also sets the window
' title and decides which pair of globals Seleccionar writes. Any key other than 98 uses the
' product/service catalog. Choosing by button or double-click writes back and closes only when a
' cell is current, and closing any other way leaves those globals untouched.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBProductosMX

    ' 99: SAT product/service codes; 98: SAT unit codes (VELTEVIK_LlaveActual).
    Public MOD_LlaveActual As Integer

    Private Sub FormBProductosMX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBProductosMX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val gives 0 for a missing or non-numeric key, which falls to the product/service
        ' catalog.
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        If MOD_LlaveActual = 98 Then
            Me.Text = "Unidades SAT"
        Else
            Me.Text = "Productos y Servicios SAT"
        End If
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Single full-row selection, so CurrentCell's row is the one record written back.
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub

    Private Sub Seleccionar()
        ' The code and description go back in the globals FormERecursosM reads for each catalog.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
            If MOD_LlaveActual = 98 Then
                ' Both catalogs are read through columns named Codigo and Descripcion. The & ""
                ' turns a null cell into an empty string.
                VELTEVIK_CodigoUnidad = DGVBuscar.Item("Codigo", Fila).Value & ""
                VELTEVIK_DescripUnidad = DGVBuscar.Item("Descripcion", Fila).Value & ""
            Else
                VELTEVIK_CodigoProducto = DGVBuscar.Item("Codigo", Fila).Value & ""
                VELTEVIK_DescripProducto = DGVBuscar.Item("Descripcion", Fila).Value & ""
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        ' The SAT catalogs are in the administration database.
        Abre_Coneccion_ADM()
        If MOD_LlaveActual = 98 Then
            da = New SqlDataAdapter("exec TORVEREX_MMX_CFDI_ClaveUnidad_Buscar @Texto", Conn)
        Else
            da = New SqlDataAdapter("exec TORVEREX_MMX_CFDI_ClaveProdServ_Buscar @Texto", Conn)
        End If
        ' The search text is trimmed before it is sent.
        da.SelectCommand.Parameters.AddWithValue("@Texto", Trim(TxtBuscar.Text))
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' If the fill fails, the error is shown and the grid is bound to an empty table.
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub
End Class
