' Lists machines returned by a stored-procedure search filtered by the form's fields, and lets the
' user add or edit a machine in the modal FormEMaqAdmin editor, or pick one row for a calling
' form. Buscar runs on Load and again on every Activated event, so the grid refreshes after the
' editor closes. KeyBuscar carries the edited row's IdMaq across that refresh so the grid scrolls
' back to it. Selection mode returns IdMaq, NroMaq, Patente and Nombre through shared VELTEVIK_
' globals and then closes. Option Compare Text makes every string comparison here
' case-insensitive, so "obra" also matches "Obra".
Option Compare Text

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinGrid

Public Class FormBMaq
    ''' <summary>
    ''' Opening mode copied in Load; Inicia_campos and the double-click handler both read it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Set by the caller before the form is shown; only "RecepcionDTE" changes behaviour.
    ''' </summary>
    Public xdesde As String
    ''' <summary>
    ''' IdMaq to reposition on after the next search; 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Set when a search throws, so the Activated event that follows the error box skips one search
    ''' instead of failing and showing the box again.
    ''' </summary>
    Private ErrorBuscar As Boolean

    Private Sub FormBMaq_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If ErrorBuscar Then
            ErrorBuscar = False
            Exit Sub
        End If
        Buscar()
    End Sub
    Private Sub FormBMaq_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBMaq_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keep this copy: Nuevo and Editar overwrite VELTEVIK_AccionActual before opening the editor,
        ' and the double-click and Seleccionar button rely on the mode the form was opened with.
        MOD_AccionActual = VELTEVIK_AccionActual 'Puede ser Editar o Seleccionar
        KeyBuscar = 0
        Inicia_campos()  'limpia los campos de texto
        ' A non-empty key from the caller fixes the NombrePer filter and locks that field.
        If VELTEVIK_LlaveActual3 <> "" Then
            TxtNombrePer.Text = VELTEVIK_LlaveActual3
            TxtNombrePer.Enabled = False
        End If
        ' The site filter can only be changed when opened from RecepcionDTE; otherwise it stays on
        ' VELTEVIK_Obra.
        If xdesde = "RecepcionDTE" Then
            ComboObra.Enabled = True
            ComboObra.Text = ""
        End If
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
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' The editor reads its mode and keys from these globals, so they are set before ShowDialog;
    ''' KeyBuscar is left as it was.
    ''' </summary>
    Private Sub Nuevo()
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        Dim f As New FormEMaqAdmin
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        f.ShowDialog()
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormEMaqAdmin
        ' Acts only when a cell is current and selected; with full-row selection, clicking any
        ' cell selects its row.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = ""
                    ' Kept so the search that runs on reactivation, after the dialog closes,
                    ' scrolls back to this machine.
                    KeyBuscar = DGVBuscar("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads these four globals once this form has closed.
                    VELTEVIK_varnum1 = DGVBuscar("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar("NroMaq", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr1 = DGVBuscar("Patente", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        'buscar en Sqlserver
        Dim sqlstrcomp As String = "exec TORVEREX_MaqContrato_buscar @Cliente,@Empresa,@EstadoMaq,@NombrePer,@NroMaq,@Nombre,@Patente,@Marca,@Obra"

        Dim AdapterComp As New SqlClient.SqlDataAdapter(sqlstrcomp, Conn)
        With AdapterComp.SelectCommand.Parameters
            .AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            .AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            ' Empty fields are sent as empty strings, never as NULL.
            .AddWithValue("@EstadoMaq", CStr(IIf(ComboEstadoMaq.Text <> "", ComboEstadoMaq.Text, "")))
            .AddWithValue("@NombrePer", CStr(IIf(TxtNombrePer.Text <> "", TxtNombrePer.Text, "")))
            ' Val reads the leading number, so "12abc" gives 12 and is sent as "12"; blank or
            ' non-numeric text gives 0, sent as "0".
            .AddWithValue("@NroMaq", CStr(IIf(Val(TxtNroMaq.Text) <> 0, Val(TxtNroMaq.Text), 0)))
            .AddWithValue("@Nombre", CStr(IIf(TxtNombre.Text <> "", TxtNombre.Text, "")))
            .AddWithValue("@Patente", CStr(IIf(TxtPatente.Text <> "", TxtPatente.Text, "")))
            .AddWithValue("@Marca", CStr(IIf(TxtMarca.Text <> "", TxtMarca.Text, "")))
            .AddWithValue("@Obra", CStr(IIf(ComboObra.Text <> "", ComboObra.Text, "")))
        End With
        Dim DSComp As New BindingSource, DTComp As New DataTable
        Dim x As Integer
        Try
            ' If Fill throws, DSComp keeps no data source and the grid below is bound to nothing,
            ' so it shows no rows.
            AdapterComp.Fill(DTComp)
            DSComp.DataSource = DTComp
        Catch ex As Exception
            ErrorBuscar = True
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = DSComp.DataSource
        DGVBuscar.Refresh()

        ' The grid is rebound to the BindingSource here so that Position sets the current row; it
        ' scrolls only when Find returns 0 or more.
        If KeyBuscar <> 0 Then
            x = DSComp.Find("IdMaq", KeyBuscar)
            DSComp.Position = x
            DGVBuscar.DataSource = DSComp
            If x >= 0 Then   'lo busca
                DGVBuscar.FirstDisplayedScrollingRowIndex = x
            End If
        End If

        ButtonEditar.Enabled = True
    End Sub
    Private Sub Imprimir()
    End Sub

    Private Sub Inicia_campos()
        TxtNombrePer.Text = ""
        TxtNombre.Text = ""
        TxtPatente.Text = ""
        ' Starts at 0, which Buscar sends as "0" for NroMaq.
        TxtNroMaq.Text = 0
        TxtMarca.Text = ""

        ComboEstadoMaq.Items.Clear()
        ' Index 0 is the empty entry, which lets the user search without a state filter; the
        ' default at index 1 is "En Obra".
        ComboEstadoMaq.Items.Add("")
        ComboEstadoMaq.Items.Add("En Obra")
        ComboEstadoMaq.Items.Add("Suspendida")
        ComboEstadoMaq.Items.Add("Devuelta")
        ComboEstadoMaq.SelectedIndex = 1

        ComboObra.Text = VELTEVIK_Obra
        ButtonEditar.Enabled = False

        'para que se seleccione toda la línea y solo permita selecionar una línea
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        'si el form se activó para seleccionar, hace visible el botón seleccioanr
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else

            ButtonSeleccionar.Visible = False
        End If
        LabelObra.Text = VELTEVIK_NombreCR.Trim()
        For Each columna As DataGridViewColumn In DGVBuscar.Columns
            ' This only renames a column that already exists in the grid at this point.
            If columna.Name = "obra" Then
                columna.HeaderText = VELTEVIK_NombreCR.Trim()
            End If
        Next
    End Sub
    Private Sub Inicia_Usuario()
        ' If Valida_Usuario returns False for these arguments, adding machines is blocked; editing
        ' stays enabled.
        If Not Valida_Usuario("F21", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub


    Private Sub Llena_Obras()
        Dim ds As New DataSet
        Dim SqlStr As String
        ' Fills ComboObra from the obras table, with "Obra" used both as the shown text and as the
        ' value.
        SqlStr = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"
        Abre_Coneccion(False)
        Dim da As New System.Data.SqlClient.SqlDataAdapter(SqlStr, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        da.Fill(ds, "obras")
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form is shown modeless and gets this form's name through the shared key global.
        VELTEVIK_LlaveActual = "FormBMaq"
        f.Show()
    End Sub
End Class
