' Fetches the expense rows for the client and company globals plus the caller's site, class and
' type, shows them in a grid, and sums their SubTot column. Load copies the caller's public fields
' into locked text boxes and then calls Buscar, which sends the same fields as parameters.
' Ver_Documento passes the chosen row's IdCabeza and TipoDoc through the shared key globals, which
' the opened form reads.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Expense documents of a site for one level 3 resource class, from the purchases management view. The caller
''' sets xclase, xobra, xmNombreClase and xwtipo before ShowDialog.
''' Ver Documento opens the chosen document: a store movement in FormEBodSalida, any other in
''' FormECompraDoc.
''' </summary>
Public Class FormEAvancePptoVerGastosClases
    ''' <summary>
    ''' These fields are read only in Load and Buscar. Appending "" there turns a field left as
    ''' Nothing into empty text, so an unset field reaches the procedure as an empty string.
    ''' </summary>
    Public xclase As String
    Public xobra As String
    Public xmNombreClase As String
    Public xwtipo As String

    Private Sub FormEAvancePptoVerGastosClases_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAvancePptoVerGastosClases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtClase.Text = xclase & ""
        TxtNombreClase.Text = xmNombreClase & ""
        TxtObra.Text = xobra & ""
        ' The label caption is replaced only when VELTEVIK_NombreCR has text. Otherwise the
        ' caption set in the designer stays.
        If VELTEVIK_NombreCR & "" <> "" Then LblTxtObra.Text = VELTEVIK_NombreCR
        TxtClase.Enabled = False
        TxtNombreClase.Enabled = False
        TxtObra.Enabled = False
        TxtTotal.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim dt As New DataTable
        Try
            Abre_Coneccion(False)
            Dim da As New SqlDataAdapter("exec TORVEREX_ComprasGestionGastos_VerClases @Cliente,@Empresa,@Obra,@IdClase,@Tipo", Conn)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            da.SelectCommand.Parameters.AddWithValue("@Obra", xobra & "")
            da.SelectCommand.Parameters.AddWithValue("@IdClase", xclase & "")
            da.SelectCommand.Parameters.AddWithValue("@Tipo", xwtipo & "")
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs after the Try whatever its outcome. A failed query leaves the grid bound to an
        ' empty table, with a total of 0.
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
        Dim Total As Double = 0
        For Each Fila As DataRow In dt.Rows
            ' Rows without a SubTot column add nothing. A DBNull or empty value gives empty text,
            ' which Val reads as 0.
            If dt.Columns.Contains("SubTot") Then Total += Val(Fila("SubTot").ToString)
        Next
        ' The sum is shown rounded to whole units with group separators, so 98765.4 becomes
        ' "98,765" under an en-US culture.
        TxtTotal.Text = Total.ToString("N0")
    End Sub

    Private Sub ButtonDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoc.Click
        Ver_Documento()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Ver_Documento()
    End Sub

    Private Sub Ver_Documento()
        ' A selected current cell is required. A grid with no rows, or one whose selection was
        ' cleared, shows the message and opens nothing.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim TipoDoc As String = DGVBuscar("TipoDoc", Fila).Value & ""
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", Fila).Value
        VELTEVIK_LlaveActual2 = TipoDoc
        ' Under Option Compare Text, TipoDoc matches aTipoBod entries 9 and 10 without regard to
        ' case. Only that branch clears VELTEVIK_LlaveActual3 before opening.
        If TipoDoc = aTipoBod(9) Or TipoDoc = aTipoBod(10) Then
            Dim f As New FormEBodSalida
            VELTEVIK_LlaveActual3 = ""
            f.ShowDialog()
        Else
            Dim f As New FormECompraDoc
            f.ShowDialog()
        End If
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
