' Lists the invoice detail lines of the current project and opens either the sale behind a line or
' the mass billing screen. Buscar gets the project's IdDocumento from its code through IdProyecto
' and loads the lines of the kind held in MOD_Tipodesde. It then reselects the line whose
' IdODetalle equals KeyBuscar. Editar and the Facturar button show their dialogs modally and
' reload the list afterwards.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIFacturacion
    ' The lines of the current project's sales to be invoiced. The caller gives the kind of lines in
    ' VELTEVIK_LlaveActual10 ("FacturaDet").
    Public MOD_AccionActual As String
    Public MOD_Tipodesde As String
    Public KeyBuscar As Long

    Private Sub FormVIFacturacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIFacturacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_Tipodesde = VELTEVIK_LlaveActual10 & ""
        KeyBuscar = 0
        LabelProyecto.Text = "Proyecto " & VELTEVIK_Proyecto
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    ' The project's document id, from its code.
    Private Function IdProyecto() As Long
        ' The id stays 0 when no project matches the code.
        Dim Id As Long = 0
        Dim Cmd As New SqlCommand("exec TORVEREX_VIproyecto_Buscar @Cliente,@Empresa,@CodProy", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@CodProy", VELTEVIK_Proyecto & "")
        ' This uses the connection Buscar has already opened, so it must be called after
        ' Abre_Coneccion; the reader is closed before returning because the same connection then
        ' runs the Fill.
        Dim Rd As SqlDataReader = Cmd.ExecuteReader()
        If Rd.Read() Then Id = Val(Rd("IdDocumento") & "")
        Rd.Close()
        Return Id
    End Function

    Private Sub Buscar()
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            Abre_Coneccion(False)
            ' The second, third and fifth arguments are fixed literals; only the project id and
            ' the kind of line vary.
            Dim da As New SqlDataAdapter("exec TORVEREX_VIFacturacionDet_Buscar @IdDocumento,'0','',@IdTipodesde,''", Conn)
            da.SelectCommand.Parameters.AddWithValue("@IdDocumento", IdProyecto())
            da.SelectCommand.Parameters.AddWithValue("@IdTipodesde", MOD_Tipodesde)
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' KeyBuscar 0 skips reselection; a line no longer listed makes Find return -1 and the
        ' position is left as it is.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdODetalle") Then
            Dim Pos As Integer = bs.Find("IdODetalle", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    ' Opens the sale the chosen line belongs to, as Admin. Clientes > Editar opens it.
    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        ' Without an IdODetalle column, as after a failed load, there is no line to open.
        If Not DGVBuscar.Columns.Contains("IdODetalle") Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim f As New FormVIAdminE
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdAdmin", Fila).Value
        VELTEVIK_LlaveActual2 = "AdminVI"
        ' KeyBuscar is set before the dialog so the reload returns to the same line.
        KeyBuscar = Val(DGVBuscar.Item("IdODetalle", Fila).Value & "")
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    ' The lines are invoiced in the mass billing screen.
    Private Sub ButtonFacturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFacturar.Click
        Dim f As New FormVIFacturacionM
        VELTEVIK_AccionActual = MOD_AccionActual
        ' The public field is set before ShowDialog so it is in place while the billing dialog
        ' runs.
        f.xdesde = "porfacturar"
        f.ShowDialog()
        Buscar()
    End Sub
End Class
