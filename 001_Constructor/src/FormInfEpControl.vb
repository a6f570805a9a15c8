' Runs a stored-procedure report for the current client, company and site, shows it in a grid,
' opens an edit dialog for the chosen row, and exports the grid to a file. Load copies the shared
' action into MOD_AccionActual and fills the type combo. The Edit button stays disabled until
' Buscar has filled the grid. Editar passes the row's keys to the dialogs through the shared
' VELTEVIK_ globals, which it sets before each dialog opens. Because of Option Compare Text,
' string tests such as MOD_AccionActual = "Seleccionar" ignore case.
Option Compare Text

Public Class FormInfEpControl
    Public MOD_AccionActual As String

    Public KeyBuscar As Long

    Public xestadoaprob As String
    Dim miFilaActiva As Infragistics.Win.UltraWinGrid.UltraGridRow


    Private Sub FormInfEpControl_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormInfEpControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' A row whose IdEPCabeza is empty (DBNull also gives "" from ToString) opens FormEEPAdmin
    ''' keyed by IDEpadmin, whatever Param says. Otherwise FormEEPago opens with both keys, but only
    ''' for "Editar", so "Seleccionar" on such a row does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Var_ObjetoResult As FormEEPago

        If (IsNothing(DgvItem.ActiveRow) = False) Then
            If (DgvItem.ActiveRow.Cells("IdEPCabeza").Value.ToString = "") Then
                Dim mForm As New FormEEPAdmin
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DgvItem.ActiveRow.Cells("IDEpadmin").Value
                ' KeyBuscar holds the row key only while the dialog is open and goes back to 0
                ' afterwards.
                KeyBuscar = DgvItem.ActiveRow.Cells("IDEpadmin").Value
                mForm.ShowDialog()
                mForm.Dispose()
                KeyBuscar = 0
            Else
                If (Param = "Editar") Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DgvItem.ActiveRow.Cells("IdEPCabeza").Value
                    VELTEVIK_LlaveActual2 = DgvItem.ActiveRow.Cells("IDEpadmin").Value
                    Var_ObjetoResult = New FormEEPago
                    Var_ObjetoResult.ShowDialog()
                    Var_ObjetoResult.Dispose()

                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Dim Sql As String

        ' The connection is closed again after Fill, whether Fill succeeds or fails.
        Abre_Coneccion(False)

        Sql = "EXEC Rpt_Informe_EPagoPlanillaControl @Cliente,@Empresa,@Obra"
        Sql = Sql & ",@Tipo"

        Dim DataAdapter As New SqlClient.SqlDataAdapter(Sql, Conn)
        ' Concatenating with "" turns a Nothing global into an empty string, so the parameter
        ' never gets a null value.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text = "", "", ComboTipo.Text))
        Dim mDataSource As New BindingSource()
        Dim Tabla As New DataTable

        ' The timeout is in seconds, so long report queries are allowed to run.
        DataAdapter.SelectCommand.CommandTimeout = 5000
        Me.Cursor = Cursors.WaitCursor
        Try
            DataAdapter.Fill(Tabla)
            mDataSource.DataSource = Tabla
        Catch ex As Exception
            ' On failure the grid is still bound to the empty table and the Edit button is still
            ' enabled.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default

        DgvItem.DataSource = mDataSource.DataSource

        ''-----------------------posicionar en nuevo
        If KeyBuscar <> 0 Then
            Dim ifila As Integer
            ifila = mDataSource.Find("IdODetalle", KeyBuscar)
            mDataSource.Position = ifila
            DgvItem.Rows(ifila).Cells("IdODetalle").Activate()
        End If

        If ComboTipo.Text = "Resumido" Then
            ' Only the summary layout relabels the rut column with the country-specific ID name.
            DgvItem.DisplayLayout.Bands(0).Columns("rut").Header.Caption = VELTEVIK_NombreID
        End If
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Inicia_campos()
        ComboTipo.Text = ""
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Resumido")
        ComboTipo.Items.Add("Detallado")
        ' Index 0 makes "Resumido" the default report type.
        ComboTipo.SelectedIndex = 0

        ButtonEditar.Enabled = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Me.Label1.Text = "Control de Valorización"
            Me.Text = "Control de Valorización"
        End If

    End Sub

    Private Sub Inicia_Usuario()
       
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim objForm As New FormAAyuda

        ' Puts this literal name in the shared key before the help form is shown without blocking
        ' this form.
        VELTEVIK_LlaveActual = "FormBEPago"
        objForm.Show()
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

    Private Sub ExportarExcel()
        ' The name is cleared first, so cancelling the dialog leaves it empty and nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Exportador.Export(DgvItem, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub
 
End Class
