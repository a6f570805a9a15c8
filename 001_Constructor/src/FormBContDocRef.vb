' Searches the book given in VELTEVIK_LlaveActual for a referenced document by name, Rut text and
' number, and returns the chosen row through shared VELTEVIK_ variables before closing. Load
' copies the caller's values into module fields and the search boxes, and Buscar runs the stored
' procedure with them. The select button and a double click both lead to Seleccionar.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Picks the document a credit or debit note refers to, among the documents of the book given in
''' VELTEVIK_LlaveActual, starting from the name in VELTEVIK_LlaveActual2. VELTEVIK_LlaveActual3 "DesdeNC"
''' leaves notes out of the list. The choice goes back in VELTEVIK_varnum1 (IdLibroCabeza),
''' VELTEVIK_varnum2 (NroDoc) and VELTEVIK_varstr1 (TipoDoc).
''' </summary>
Public Class FormBContDocRef
    Public MOD_AccionActual As String
    Public MOD_TipoLibro As String
    Public MOD_Desde As String

    Private Sub FormBContDocRef_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContDocRef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_TipoLibro = VELTEVIK_LlaveActual & ""
        MOD_Desde = VELTEVIK_LlaveActual3 & ""
        TxtNombre.Text = VELTEVIK_LlaveActual2 & ""
        TxtRut.Text = ""
        TxtNroDoc.Text = ""
        ' The Rut label takes the caller's identifier name when one is set. Appending "" makes a
        ' Nothing value compare as empty.
        If VELTEVIK_NombreID & "" <> "" Then LblTxtRut.Text = VELTEVIK_NombreID
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_contlibrocabeza_BuscarRef @cliente,@empresa,@tipolibro,@nombre,@rut,@nrodoc,@desde", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@tipolibro", MOD_TipoLibro)
        da.SelectCommand.Parameters.AddWithValue("@nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@rut", TxtRut.Text)
        ' A number of 0, which includes blank or non-numeric text, is sent as DBNull instead of 0.
        ' IIf evaluates both branches, but Val never throws, so that costs nothing here.
        da.SelectCommand.Parameters.AddWithValue("@nrodoc", IIf(Val(TxtNroDoc.Text) = 0, DBNull.Value, Val(TxtNroDoc.Text)))
        da.SelectCommand.Parameters.AddWithValue("@desde", MOD_Desde)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
        DGVBuscar.Refresh()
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
        ' Without a selected row the form stays open, and VELTEVIK_varnum1, VELTEVIK_varnum2 and
        ' VELTEVIK_varstr1 keep whatever values they had before.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' Going through ToString and Val turns a DBNull id or number into 0.
        VELTEVIK_varnum1 = Val(DGVBuscar.Item("IdLibroCabeza", Fila).Value.ToString)
        VELTEVIK_varnum2 = Val(DGVBuscar.Item("NroDoc", Fila).Value.ToString)
        VELTEVIK_varstr1 = DGVBuscar.Item("TipoDoc", Fila).Value.ToString
        Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
