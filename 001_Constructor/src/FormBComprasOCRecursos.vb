Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Picks one purchase-order line of a supplier in the current site (single choice; the multiple
''' choice is FormBCompraOCRecursosMultDoc). VELTEVIK_LlaveActual brings the supplier's IdPer and
''' VELTEVIK_LlaveActual3 "Todos" or "Pendientes". The chosen line goes back in
''' VELTEVIK_varstr1..7 and VELTEVIK_varnum1..6 (see Seleccionar).
''' </summary>
Public Class FormBComprasOCRecursos
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Supplier id from Val; a blank or non-number gives 0.
    ''' </summary>
    Dim xIdPer As Double
    Dim ztipo As String

    Private Sub FormBComprasOCRecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBComprasOCRecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        xIdPer = Val(VELTEVIK_LlaveActual & "")
        ztipo = VELTEVIK_LlaveActual3 & ""
        TxtIdRecB.Text = ""
        TxtNombreB.Text = ""
        TxtClaseB.Text = ""
        TxtNombreClaseB.Text = ""
        TxtNroOCObraB.Text = ""
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim query As String
        If ztipo = "Todos" Then
            query = "exec TORVEREX_compocdetalle_seleccionar1 @Cliente,@Empresa,@Obra,@IdPer,@IdRec,@Nombre,@Clase,@NombreClase,@NroOCObra"
        Else
            query = "exec TORVEREX_compocdetalle_seleccionar @Cliente,@Empresa,@Obra,@IdPer,@IdRec,@Nombre,@Clase,@NombreClase,@NroOCObra"
        End If
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter(query, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@IdPer", xIdPer)
        da.SelectCommand.Parameters.AddWithValue("@IdRec", TxtIdRecB.Text)
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombreB.Text)
        da.SelectCommand.Parameters.AddWithValue("@Clase", TxtClaseB.Text)
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", TxtNombreClaseB.Text)
        ' A blank box gives Val 0, which is sent as a whole number.
        da.SelectCommand.Parameters.AddWithValue("@NroOCObra", CLng(Val(TxtNroOCObraB.Text)))
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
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

    ''' <summary>
    ''' A column the procedure does not return reads as "".
    ''' </summary>
    Private Function Celda(ByVal fila As DataGridViewRow, ByVal columna As String) As Object
        If Not DGVBuscar.Columns.Contains(columna) Then Return ""
        ' DBNull and Nothing also read as "", so callers can append & "" and always get text.
        If IsDBNull(fila.Cells(columna).Value) OrElse fila.Cells(columna).Value Is Nothing Then Return ""
        Return fila.Cells(columna).Value
    End Function

    ''' <summary>
    ''' Whatever Celda returns that is not numeric, including its "" for absent or null cells,
    ''' becomes 0. There is no default here, so a missing Factor comes back as 0.
    ''' </summary>
    Private Function Num(ByVal fila As DataGridViewRow, ByVal columna As String) As Double
        Dim v As Object = Celda(fila, columna)
        If IsNumeric(v) Then Return CDbl(v)
        Return 0
    End Function

    Private Sub Seleccionar()
        ' With an empty grid there is no current row, and nothing is returned.
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        Dim r As DataGridViewRow = DGVBuscar.CurrentRow
        VELTEVIK_varstr1 = Celda(r, "IdRec") & ""
        VELTEVIK_varstr2 = Celda(r, "Nombre") & ""
        VELTEVIK_varstr3 = Celda(r, "Unidad") & ""
        VELTEVIK_varstr4 = Celda(r, "UniEmbalaje") & ""
        VELTEVIK_varstr5 = Celda(r, "Notas") & ""
        ' A date cell becomes text in the current culture's date format.
        VELTEVIK_varstr6 = Celda(r, "FEmision") & ""
        VELTEVIK_varstr7 = Celda(r, "Moneda") & ""
        VELTEVIK_varnum1 = Num(r, "IdODetalle")
        VELTEVIK_varnum2 = Num(r, "CantSaldo")
        VELTEVIK_varnum3 = Num(r, "Precio")
        VELTEVIK_varnum4 = Num(r, "Factor")
        VELTEVIK_varnum5 = Num(r, "NroOCObra")
        VELTEVIK_varnum6 = Num(r, "DescDet")
        ' The globals are all written before closing, so the caller can read them once the dialog
        ' returns.
        Me.Close()
    End Sub
End Class
