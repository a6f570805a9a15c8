' Lists the reports that the stored procedure GPF_Reportes_traer returns for a group, company and
' client, lets the user filter them by name, and opens the selected report's query results in a
' Frm_Visor. The constructor stores company and client and calls Inciar with the connection
' string. Desplegar must then be called with a group: it loads the grid and shows the form
' modally. The DataView kept in vista is shared between loading and filtering, so filtering does
' nothing until a load has succeeded.
Imports System.Data.SqlClient

Public Class Frm_Buscador


    Dim Grupo As String
    Dim Empresa As String
    Dim Cliente As String
    ''' <summary>
    ''' Holds the view bound to the grid, so the name box can change its RowFilter without querying
    ''' again. It stays Nothing if loading fails.
    ''' </summary>
    Dim vista As DataView


    Public Sub New(ByVal miempresa As String, ByVal micliente As String, ByVal miconex As String)
        InitializeComponent()
        Empresa = miempresa
        Cliente = micliente
        Inciar(miconex)
    End Sub
    ''' <summary>
    ''' Grupo is set before TraerReportes because it is sent as the group parameter. ShowDialog
    ''' blocks until the user closes the form.
    ''' </summary>
    Public Sub Desplegar(ByVal migrupo As String)
        Grupo = migrupo
        TraerReportes()
        Me.ShowDialog()
    End Sub

    Private Sub TraerReportes()
        Dim tabla As New DataTable
        Try
            Dim Comando As New SqlCommand("GPF_Reportes_traer", Conex)
            Comando.CommandType = CommandType.StoredProcedure
            Comando.Parameters.Add("grupo", SqlDbType.VarChar).Value = Grupo
            Comando.Parameters.Add("empresa", SqlDbType.VarChar).Value = Me.Empresa
            Comando.Parameters.Add("cliente", SqlDbType.VarChar).Value = Me.Cliente
            Dim midaper As New SqlDataAdapter(Comando)
            ' The connection is opened only when it is closed, and the Finally block closes it
            ' again whether the fill succeeds or fails.
            If Conex.State = ConnectionState.Closed Then Conex.Open()
            midaper.Fill(tabla)
            vista = New DataView(tabla)
            Me.Grilla.DataSource = vista

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try
    End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        ' The consulta column holds the query text that BT_Seleccionar_Click reads from the active
        ' row, so it is hidden rather than removed.
        e.Layout.Bands(0).Columns("consulta").Hidden = True
        e.Layout.Bands(0).Columns("Nombre").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        e.Layout.Bands(0).Columns("nombre").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
    End Sub


    Private Sub TXT_Nombre_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Nombre.ValueChanged
        If Me.vista Is Nothing Then Exit Sub
        ' Empty text clears the filter so every loaded row shows again.
        If Me.TXT_Nombre.Text = "" Then
            Me.vista.RowFilter = ""
        Else
            ' Quotes are doubled and LIKE's special characters bracketed to keep the filter literal
            ' valid, e.g. O'Brien becomes nombre like '%O''Brien%', matching the text anywhere in the name.
            Me.vista.RowFilter = " nombre like '%" & Escapa_Like(Me.TXT_Nombre.Text) & "%'"
        End If

    End Sub

    Private Sub BT_Seleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Seleccionar.Click

        ' AndAlso short-circuits, so the null checks guard the later cell reads, and a row without
        ' a query does nothing.
        If Not IsNothing(Me.Grilla.ActiveRow) AndAlso Not IsDBNull(Me.Grilla.ActiveRow.Cells("consulta").Value) AndAlso Me.Grilla.ActiveRow.Cells("consulta").Value <> "" Then
            Dim mitabla As New DataTable
            mitabla = TraerDataTable(CStr(Me.Grilla.ActiveRow.Cells("consulta").Value), "", 60)

            Dim frm As New Frm_Visor()
            ' The viewer becomes owned by this form before Desplegar shows it modally.
            Me.AddOwnedForm(frm)
            frm.Desplegar(mitabla)
        End If

    End Sub

    Private Sub Frm_Buscador_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
