' Lists expenses from the Dasch_GastosPorObra stored procedure, filtered by a date range, an
' active flag and a level, and titles the form with a shared name value. Load copies the shared
' action, clears the search key, sets up the controls, then sets the date pickers from shared date
' helpers. Buscar opens the shared connection, fills one table, closes the connection and binds
' that table to both grids. Export writes the hidden second grid to a chosen file. Option Compare
' Text makes string comparisons case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Public Class FormGastosObra

    Public MOD_AccionActual As String
    ''' <summary>
    ''' When not empty, Buscar moves the current row to the one whose IdRec equals this key; Load
    ''' resets it to empty.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormGObraConsumos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormGObraConsumos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormGObraConsumos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        ' Runs after Inicia_campos, so these helper dates replace the picker defaults set there.
        Dim vFecha As String = Fechas_Retornar_Desde()
        DTPDesde.Text = vFecha.ToString
        Dim vFechah As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = vFechah.ToString
    End Sub


    Private Sub Buscar()
        If ComboNivel.Text <> "" AndAlso Not IsNumeric(ComboNivel.Text) Then
            MsgBox("Nivel invalido")
            Exit Sub
        End If
        DGVBuscar.Visible() = True
        Grilla2.Visible() = False
        Dim Sql As String
        Me.Cursor = Cursors.WaitCursor

        '** Activa la coneccion
        Abre_Coneccion(False)

        '
        ' listado Gastos por Rec
        ' -----------------------
        Sql = "exec Dasch_GastosPorObra @Cliente,@Empresa"

        ' Placeholders are appended in the procedure's positional order, and each name must match
        ' a parameter added below.
        Sql = Sql & ",@Desde"
        Sql = Sql & ",@Hasta"
        Sql = Sql & ",@Activa"
        Sql = Sql & ",@Nivel"



        Dim AdaptadorD1 As New SqlDataAdapter(Sql, Conn)
        AdaptadorD1.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        AdaptadorD1.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' Dates are sent as text through CStr, so their format follows the current culture.
        AdaptadorD1.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        AdaptadorD1.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        ' The checkbox maps to the text "Si" or "No", not a boolean.
        AdaptadorD1.SelectCommand.Parameters.AddWithValue("@Activa", IIf(ChkOActiva.Checked = False, "No", "Si"))
        ' Empty level text sends 0. Any other text must convert to an integer; typed non-numeric
        ' text is rejected at the start of Buscar, before the connection opens.
        AdaptadorD1.SelectCommand.Parameters.AddWithValue("@Nivel", If(ComboNivel.Text <> "", CInt(ComboNivel.Text), 0))
        Dim bsObjetos As New BindingSource

        Dim TDbObjetos As New DataTable
        ' If Fill fails, the error is shown and the table stays empty, so the grids below are
        ' rebound to no rows.
        Try
            AdaptadorD1.Fill(TDbObjetos)
            bsObjetos.DataSource = TDbObjetos
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        '** Cierra la coneccion
        Cierra_Coneccion()

        Me.Cursor = Cursors.Default

        DGVBuscar.DataSource = bsObjetos.DataSource
        ' Grilla2 stays hidden but gets the same table, so export writes what the search returned.
        Grilla2.DataSource = bsObjetos.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then
            ' Find gives -1 when no IdRec matches, and the scroll below is then skipped.
            Dim i As Integer = bsObjetos.Find("IdRec", KeyBuscar)
            bsObjetos.Position = i
            ' Rebinding to the BindingSource, not its table, lets the Position set above select
            ' the grid's current row.
            DGVBuscar.DataSource = bsObjetos
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If

        ' Editing is only enabled once a search has run.
        ButtonEditar.Enabled = True

    End Sub

    Private Sub Inicia_campos()
        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha
        ChkOActiva.Checked = False

        ComboNivel.Items.Clear()
        ComboNivel.Items.Add("1")
        ComboNivel.Items.Add("2")
        ComboNivel.Items.Add("3")
        ' Level defaults to "1", so a first search sends @Nivel = 1.
        ComboNivel.SelectedIndex = 0

        ButtonEditar.Enabled = False

        DGVBuscar.Visible() = True
        Grilla2.Visible() = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        Me.Text = "Gastos por " + VELTEVIK_NombreCR.Trim
        Label1.Text = Me.Text
        ButtonBuscar.Text = "Buscar Gastos por " + VELTEVIK_NombreCR.Trim
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click

        Buscar()

    End Sub


    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        ' FileName was cleared before the dialog, so cancelling leaves it empty and nothing is
        ' exported.
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla2, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub

End Class
