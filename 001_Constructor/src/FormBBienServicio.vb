' Lookup form that lists goods and services still in force from dbo.BienServicios and hands the
' chosen row back through the shared VELTEVIK_BISE_* values. Load sets up the grid and calls
' Llenar. The Seleccionar button and a double-click on the grid do the same thing: copy Codigo,
' Descripcion and porDetrae from the current row, then close. Closing the form always calls
' ModuloConstructor.ClearMemory.
Option Explicit On
Option Strict On
Public Class FormBBienServicio
    Public MOD_AccionActual As String  'almacena el metodo de busqueda 
    Public MOD_LlaveActual As Object
    Private Tabla As New DataTable("tabla")
    Private Vista As New DataView

    Private Sub FormBTablasAux_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormBTablasAux_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Full-row, single selection means CurrentCell.RowIndex always points to exactly one
        ' record to return.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Llenar()

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then

            ' If no cell is selected, nothing is copied and the form stays open.
            If DGVBuscar.CurrentCell.Selected = True Then
                ' The shared VELTEVIK_BISE_* values are set before closing so the calling screen can
                ' read them afterwards.
                VELTEVIK_BISE_COD = CStr(DGVBuscar.Item("Codigo", DGVBuscar.CurrentCell.RowIndex()).Value)
                VELTEVIK_BISE_DESC = CStr(DGVBuscar.Item("Descripcion", DGVBuscar.CurrentCell.RowIndex()).Value)
                VELTEVIK_BISE_PORC = CStr(DGVBuscar.Item("porDetrae", DGVBuscar.CurrentCell.RowIndex()).Value)

                Me.Close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' This handler must be kept in step with ButtonSeleccionar_Click, since it repeats the same
    ''' copy-and-close logic.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DGVBuscar.DoubleClick
        If IsNothing(DGVBuscar.CurrentCell) = False Then

            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_BISE_COD = CStr(DGVBuscar.Item("Codigo", DGVBuscar.CurrentCell.RowIndex()).Value)
                VELTEVIK_BISE_DESC = CStr(DGVBuscar.Item("Descripcion", DGVBuscar.CurrentCell.RowIndex()).Value)
                VELTEVIK_BISE_PORC = CStr(DGVBuscar.Item("porDetrae", DGVBuscar.CurrentCell.RowIndex()).Value)

                Me.Close()

            End If

        End If
    End Sub

    Private Sub Llenar()
        Dim Dta As SqlClient.SqlDataAdapter
        Dim Bfuente As BindingSource


        Dta = Nothing
        ' Opens the shared Conn used by the adapter below; the Finally block closes it even if
        ' Fill throws.
        ModuloConstructor.Abre_Coneccion(False)
        Try

        ' A row with null vigencia passes the first test and shows the text 'Vigente'; a row with
        ' a dated vigencia appears only if that date is later than the current time.
        Dta = New SqlClient.SqlDataAdapter("SELECT Codigo , Descripcion , ISNULL(CAST(vigencia AS VARCHAR(10)),'Vigente') AS vigencia , porDetrae FROM dbo.BienServicios WHERE ISNULL(vigencia,'01-01-1111') = '01-01-1111' OR vigencia > GETDATE()", Conn)
        Bfuente = New BindingSource
        Dim TablaF As New DataTable

        Dta.Fill(TablaF)
        Bfuente.DataSource = TablaF
        ' The grid is bound to the DataTable itself, not to the BindingSource.
        DGVBuscar.DataSource = Bfuente.DataSource

        Finally
            If Dta IsNot Nothing Then Dta.Dispose()
            ModuloConstructor.Cierra_Coneccion()
        End Try

    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim frm As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBBienServicio"
        ' Show opens the help form without blocking, so this form stays usable.
        frm.Show()
    End Sub

End Class
