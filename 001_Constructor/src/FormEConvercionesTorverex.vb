' Shows the conversion rows of a chosen currency and opens FormEConversionesTorverexDet to add
' one. Load sets up a single-row-selection grid and fills the currency list, and each change of
' the selected currency runs Buscar. ButtonNuevo passes the currency through the session values
' before opening the detail form, then reloads the grid after it closes.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEConvercionesTorverex

    Private Sub FormEConvercionesTorverex_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEConvercionesTorverex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Llena_Monedas()
    End Sub

    ''' <summary>
    ''' Currencies come from the company's currency list (glosas list 12).
    ''' </summary>
    Private Sub Llena_Monedas()
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Abre_Coneccion(False)
        ' The third argument is the fixed list number 12. If(x, "") sends an empty string when the
        ' session value is Nothing.
        da = New SqlDataAdapter("exec TORVEREX_MGlosas_Buscar @Cliente,@Empresa,12", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The display and value members are set before DataSource. When binding selects the first
        ' row and raises SelectedIndexChanged, ComboMoneda.Text is therefore already the currency
        ' name that Buscar sends.
        ComboMoneda.DisplayMember = "Nombre"
        ComboMoneda.ValueMember = "Nombre"
        ComboMoneda.DataSource = dt
    End Sub

    Private Sub ComboMoneda_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboMoneda.SelectedIndexChanged
        Buscar()
    End Sub

    Private Sub Buscar()
        ' The text is blank when the list is empty, and then no query is sent.
        If ComboMoneda.Text = "" Then Exit Sub
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_mconversionesaura_Buscar @Moneda", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Moneda", ComboMoneda.Text)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If ComboMoneda.Text = "" Then
            MsgBox("Debe seleccionar la moneda.")
            Exit Sub
        End If
        ' FormEConversionesTorverexDet takes the currency in VELTEVIK_LlaveActual and the month from VELTEVIK_Fecha.
        Dim F As New FormEConversionesTorverexDet
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ComboMoneda.Text
        F.ShowDialog()
        ' Reloaded after the dialog closes, whether or not a row was saved.
        Buscar()
    End Sub
End Class
