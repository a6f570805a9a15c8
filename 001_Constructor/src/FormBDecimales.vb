' Lists the current client's and company's decimal settings in a grid, and saves a changed
' quantity back to the database. Load fills the grid through Buscar. An edit in column 4 stores
' that row's Campo in KeyBuscar, calls the save procedure, and then posts a reload. The Grabando
' flag stays set from the save until that posted reload finishes, so edits made during that time
' are ignored. Buscar uses KeyBuscar to reselect and scroll to the edited row.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBDecimales
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Campo value of the row last saved; while it is empty, Buscar does not reposition the grid.
    ''' </summary>
    Public KeyBuscar As String
    ' While a change is saved and the list reloaded: the reload commits the cell again (Mono), which is not saved twice.
    Private Grabando As Boolean

    Private Sub FormERemValorConstantes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemValorConstantes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Cleared so the first Buscar only fills the grid and moves to no row.
        KeyBuscar = ""
        Call Inicia_campos()    'para inicializar los campos de la grilla de busqueda
        Call Inicia_Usuario()
        Call Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim SQL As String
        ' The procedure is called by name with the two named parameters added below, so the grid
        ' shows one client's and one company's rows.
        SQL = "TORVEREX_Decimales_Buscar @cliente, @empresa"

        Dim da As New SqlDataAdapter(SQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Dim bs As New BindingSource
        Dim dt As New DataTable

        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            ' If Fill fails, bs keeps no data source, so the grid is bound to Nothing and shows no
            ' rows.
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        'acciones para no perder foco
        If KeyBuscar <> "" Then
            ' Find gives -1 when no Campo matches, so the grid is not scrolled; rebinding to bs
            ' makes the grid follow its position.
            Dim K As Integer = bs.Find("Campo", KeyBuscar)
            bs.Position = K
            DGVBuscar.DataSource = bs
            If K >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = K
            End If
        End If
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Inicia_Usuario()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick

    End Sub

    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        ' Only the column at index 4 saves; edits to other columns stay in the grid unsaved.
        If e.ColumnIndex = 4 Then
            If IsNothing(DGVBuscar.CurrentCell) Or Grabando Then Exit Sub
            Grabando = True
            ' Read before saving, so the procedure and the later reload use the same key; for
            ' example, saving Campo X with Cantidad 3 then scrolls back to row X.
            KeyBuscar = DGVBuscar("Campo", DGVBuscar.CurrentCell.RowIndex).Value

            Try
                Abre_Coneccion(False)
                Dim objCMD As New SqlCommand("TORVEREX_modDecimal__Grabar", Conn)
                objCMD.CommandType = CommandType.StoredProcedure

                Dim parCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                parCliente.Value = VELTEVIK_Cliente
                objCMD.Parameters.Add(parCliente)

                Dim parEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                parEmpresa.Value = VELTEVIK_Empresa
                objCMD.Parameters.Add(parEmpresa)

                Dim parCampo As New SqlParameter("@campo", SqlDbType.VarChar, 100)
                parCampo.Value = KeyBuscar
                objCMD.Parameters.Add(parCampo)

                Dim parCantidad As New SqlParameter("@Cantidad", SqlDbType.Int)
                ' Taken from the current cell's row rather than e.RowIndex.
                parCantidad.Value = DGVBuscar("Cantidad", DGVBuscar.CurrentCell.RowIndex).Value
                objCMD.Parameters.Add(parCantidad)

                objCMD.ExecuteReader()

                Cierra_Coneccion()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' The list is reloaded even when saving failed, so the grid shows what the database
            ' holds, once the grid has finished the edit (the Enter's or a click's move to another cell, under Mono).
            BeginInvoke(New MethodInvoker(Sub()
                                              Buscar()
                                              Grabando = False
                                          End Sub))
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda

        VELTEVIK_LlaveActual = "FormBDecimales"
        F.Show()
    End Sub

End Class
