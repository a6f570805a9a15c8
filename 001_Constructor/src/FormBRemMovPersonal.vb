' Lists the rows returned by TORVEREX_RemMovPersonal_Buscar for the year and month taken from
' VELTEVIK_Fecha, filtered by the surname, name and Obra fields. From the grid it opens
' FormERemMovPersonal to add or edit a row or, when opened for selection, hands the chosen row's
' keys back through shared VELTEVIK_ values. Load copies the shared action, fills the filters,
' applies permissions and then searches, and every later activation searches again, so the grid
' reloads whenever a dialog it opened closes. Editing stores the row's IdMovP in KeyBuscar so the
' next search scrolls back to it. Option Compare Text makes the string comparisons here, such as
' the action and column-name checks, ignore case.
Option Compare Text
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient

Public Class FormBRemMovPersonal
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load because Nuevo and Editar overwrite that shared value,
    ''' so this copy keeps whether the screen was opened for selection.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the IdMovP of the row last opened for editing, or "" when none; Buscar uses it to
    ''' reposition the grid after each reload.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Set by Buscar when the fill fails. Closing the error box activates the form again, and this
    ''' flag makes that one activation skip the search instead of repeating the failing query and
    ''' its message.
    ''' </summary>
    Private MostrandoError As Boolean

    ''' <summary>
    ''' Runs on every activation, including the return from a modal editor opened here, so the grid
    ''' shows what that editor saved.
    ''' </summary>
    Private Sub FormBRemMovPersonal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If MostrandoError Then
            MostrandoError = False
            Exit Sub
        End If
        Buscar()
    End Sub

    Private Sub FormBRemMovPersonal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemMovPersonal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' Must run before Buscar, because the search reads the year and month that Inicia_campos
        ' puts in TxtAno and ComboMes.
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor with key 0. KeyBuscar is left unchanged, so the search on reactivation
    ''' keeps the last edited row in view.
    ''' </summary>
    Private Sub Nuevo()
        Dim i As New FormERemMovPersonal
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        i.ShowDialog()
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim i As New FormERemMovPersonal
        ' Nothing happens when the grid has no current cell, as when the search returned no rows.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' Editing needs the current cell to be selected. Every other case falls to the
            ' selection branch, which acts only for Seleccionar, so Editar on an unselected cell
            ' does nothing.
            If DGVBuscar.CurrentCell.Selected AndAlso Param = "Editar" Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovP", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdFicha", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdMovP", DGVBuscar.CurrentCell.RowIndex).Value
                    ' The period state comes from the year and month shown in the filters, which
                    ' Inicia_campos took from VELTEVIK_Fecha.
                    VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(CInt(TxtAno.Text), CInt(ComboMes.Text))
                End If
                i.ShowDialog()
            Else
                If Param = "Seleccionar" Then
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovP", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdFicha", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Closing right after setting VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2
                    ' leaves the chosen IdMovP and IdFicha in those shared values.
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim vSql As String
        ' Each placeholder is bound by name in the parameter calls below, so values never become
        ' part of the SQL text.
        vSql = "exec TORVEREX_RemMovPersonal_Buscar @Cliente,@Empresa"
        vSql = vSql & ",@Ano"
        vSql = vSql & ",@Mes"
        vSql = vSql & ",@Apellido1"
        vSql = vSql & ",@Apellido2"
        vSql = vSql & ",@Nombres"
        vSql = vSql & ",@Obra"
        Dim DataAdapter As New SqlDataAdapter(vSql, Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Year and month text is read as a number; text that is empty or not numeric is sent as 0.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Val(TxtAno.Text)))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", CStr(Val(ComboMes.Text)))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Apellido1", CStr(IIf(TxtApellido1.Text <> "", TxtApellido1.Text, "")))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Apellido2", CStr(IIf(TxtApellido2.Text <> "", TxtApellido2.Text, "")))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Nombres", CStr(IIf(TxtNombres.Text <> "", TxtNombres.Text, "")))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", CStr(IIf(ComboBoxObra.Text <> "", ComboBoxObra.Text, "")))
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            ' If the fill throws, SBuscar never gets a data source, so the grid below is bound to
            ' nothing and shows no rows.
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MostrandoError = True
            MsgBox(ex.ToString)
        End Try
        ' The connection can close before binding because the DataTable already holds the rows.
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar.DataSource
        DGVBuscar.Refresh()
        ' Example: after editing the row whose IdMovP is 57, KeyBuscar is "57". Find returns that
        ' row's index, say 3, the binding source moves there, and row 3 is scrolled into first
        ' place. When Find returns -1, no scrolling is done.
        If KeyBuscar <> "" Then
            Dim i As Integer
            i = SBuscar.Find("IdMovp", KeyBuscar)
            SBuscar.Position = i
            ' Binding the grid to SBuscar itself, rather than to its table, lets the grid's
            ' current row follow SBuscar.Position.
            DGVBuscar.DataSource = SBuscar
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        ' ButtonEditar stays disabled from Inicia_campos until a search has run.
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Imprimir()

    End Sub

    Private Sub Inicia_campos()


        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")

        ComboMes.SelectedIndex = 0


        ' Replaces the first-item default with the month from VELTEVIK_Fecha. The combo is disabled, so
        ' the period follows VELTEVIK_Fecha.
        ComboMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ButtonEditar.Enabled = False

        ' Keeps a single whole row selected. Editar reads its keys from the current cell's row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False


        '----------------------------------------------------------
        ' Dejo los botones de Selccion visibles o no
        '----------------------------------------------------------

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
        '-----------------------------------------------------------------------------------------
        ComboBoxObra.Text = VELTEVIK_CResultado
        TxtApellido1.Text = ""
        TxtApellido2.Text = ""
        TxtNombres.Text = ""

        '--------------------------------------------------------
        ' PONER si se pide "Obra"
        '--------------------------------------------------------
        For Each columna As DataGridViewColumn In DGVBuscar.Columns
            If columna.Name = "Obra" Then
                columna.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub

    Private Sub Inicia_Usuario()
        '--------------------------------------------------------------------
        ' Pone Solo Lectura en Botones
        '--------------------------------------------------------------------
        If Not Valida_Usuario("L22", 2) Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub ExportarExcel()
        Dim i, j As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim appExcel As New Microsoft.Office.Interop.Excel.Application
            Dim wb As Microsoft.Office.Interop.Excel._Workbook
            Dim hoja As Microsoft.Office.Interop.Excel._Worksheet = Nothing

            wb = appExcel.Workbooks.Add
            hoja = wb.Sheets("Hoja1")
            hoja = wb.ActiveSheet
            Dim c As Integer = DGVBuscar.Columns.Count

            ' Grid column 0 is not exported. With 5 grid columns, columns 1 to 4 become the
            ' headers in Excel columns 1 to 4 of row 1.
            For i = 2 To c
                hoja.Cells(1, i - 1) = DGVBuscar.Columns(i - 1).HeaderText
            Next

            ' Grid row i goes to Excel row i+2, below the header row. Column j keeps the same
            ' column mapping as the header loop.
            For i = 0 To DGVBuscar.Rows.Count - 1
                For j = 1 To DGVBuscar.Columns.Count - 1
                    hoja.Cells(i + 2, j) = Me.DGVBuscar.Rows(i).Cells(j).Value.ToString()
                Next
            Next
            MsgBox("Proceso Terminado.")
            '*------------------------------------------------------------------------------------*
            'Mostrando la aplicación de excel y liberando la memoria
            '*------------------------------------------------------------------------------------*
            appExcel.Visible = True
            appExcel = Nothing
            wb = Nothing
            hoja = Nothing
            FileClose(1)
            GC.Collect()


        Catch ex As Exception
            MsgBox("Error durante la exportacion :" & ex.Message.ToString())
        Finally
            ' Restores the cursor whether the export finished or failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub



    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim i As New FormAAyuda
        ' The help form receives this form's name through VELTEVIK_LlaveActual and is shown
        ' modeless, so both forms stay usable.
        VELTEVIK_LlaveActual = "FormBRemMovPersonal"
        i.Show()
    End Sub

End Class
