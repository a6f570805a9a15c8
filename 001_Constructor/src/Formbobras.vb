' Lists records from the TORVEREX_mobras_buscar stored procedure in a grid, filtered by the Obra,
' NombreObra and Activo controls plus the shared client and company values. It can open FormEObras
' modally to add or edit a row, or, in "Seleccionar" mode, return the chosen row's Obra and
' NombreObra through shared globals and close. The Activated handler re-runs the search when the
' dialog closes, and KeyBuscar lets that search find the edited row again. Imprimir sends the same
' filters to a Crystal report. With Option Compare Text, every string comparison here ignores
' case, including the "Seleccionar" checks and column-name matches.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormBObras
    ''' <summary>
    ''' Holds the action in force when the form loaded. "Seleccionar" shows ButtonSeleccionar and
    ''' makes a double-click return the row instead of editing it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the Obra value of the row last sent to the edit dialog. While it is non-empty, each
    ''' Buscar tries to reposition on that row; only Load clears it.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Set only when Buscar's error box is shown. Closing the box reactivates the form, and without
    ''' this flag that would re-run the failing query and show the box again.
    ''' </summary>
    Private ErrorMostrado As Boolean

    ''' <summary>
    ''' Runs the search every time the form regains focus, except right after a search error box
    ''' closes, so a work saved in the edit dialog shows
    ''' up as soon as that dialog closes. On first open this runs after the search in Load, so the
    ''' query runs twice.
    ''' </summary>
    Private Sub FormBObras_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        If ErrorMostrado Then
            ErrorMostrado = False
            Exit Sub
        End If
        Buscar()
    End Sub

    Private Sub FormBObras_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBObras_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Captured once at load because Nuevo and Editar overwrite VELTEVIK_AccionActual before opening
        ' the edit form.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub


    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' The shared action and the empty key are set before the modal dialog opens. The grid is
    ''' refreshed by Activated once the dialog closes.
    ''' </summary>
    Private Sub Nuevo()
        Dim Nuevo1 As New FormEObras
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        Nuevo1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Acts only when a current cell exists and is selected; with full-row single selection, that
    ''' means a row is selected. Any Param other than "Editar" or "Seleccionar" does nothing. The
    ''' dialog is created and disposed on every path, even when it is never shown.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Nuevo1 As New FormEObras
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Lets the search that Activated runs after the dialog closes scroll back to
                    ' this row.
                    KeyBuscar = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value
                    Nuevo1.ShowDialog()
                Else
                    If Param = "Seleccionar" Then
                        VELTEVIK_varstr1 = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr2 = DGVBuscar.Item("NombreObra", DGVBuscar.CurrentCell.RowIndex).Value
                        Me.Close()
                    End If
                End If


            End If
        End If
        Nuevo1.Dispose()
    End Sub

    ''' <summary>
    ''' Values that are Nothing in the shared globals become "", and empty filter boxes are sent as
    ''' "" rather than NULL. If Fill throws, Recor.DataSource stays Nothing, so the grid is unbound
    ''' and ButtonEditar is disabled.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Stored As String
        Dim Adap As SqlDataAdapter
        Dim Recor As BindingSource
        Dim DT As DataTable
        Stored = "exec TORVEREX_mobras_buscar @Cliente,@Empresa"
        Stored = Stored & ",@Obra"
        Stored = Stored & ",@NombreObra"
        Stored = Stored & ",@Activo"

        Adap = New SqlDataAdapter(Stored, Conn)
        Adap.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Adap.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Adap.SelectCommand.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, ""))
        Adap.SelectCommand.Parameters.AddWithValue("@NombreObra", IIf(TxtNombreObra.Text <> "", TxtNombreObra.Text, ""))
        Adap.SelectCommand.Parameters.AddWithValue("@Activo", IIf(ComboActivo.Text <> "", ComboActivo.Text, ""))
        Recor = New BindingSource()
        DT = New DataTable()
        Try
            Adap.Fill(DT)
            Recor.DataSource = DT
        Catch ex As Exception
            ErrorMostrado = True
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        ' The grid is first bound to the DataTable itself. It is rebound to the BindingSource
        ' below only when a row must be found, so that Position can move the current row.
        DGVBuscar.DataSource = Recor.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" AndAlso Recor.DataSource IsNot Nothing Then

            Dim Index As Integer
            ' Find returns -1 when no row matches. For example, if the edited Obra is in the fifth
            ' row, Index is 4, and that row becomes current and is scrolled to the top.
            Index = Recor.Find("Obra", KeyBuscar)
            Recor.Position = Index
            DGVBuscar.DataSource = Recor
            If Index > -1 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Index
            End If
        End If
        ButtonEditar.Enabled = Recor.DataSource IsNot Nothing
    End Sub

    ''' <summary>
    ''' Loads Lis_Obras.rpt from the reports folder, points every report table at the configured
    ''' server and database with the shared credentials, and passes the on-screen filters as
    ''' parameters. It then shows the viewer modally and releases both objects once it closes.
    ''' </summary>
    Private Sub Imprimir()
        Dim ReporteGenerar As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim VisorReportes As New FormInformes
        ReporteGenerar.Load(VELTEVIK_RutaInformes + "\Lis_Obras.rpt")
        'Carga de conexiion
        ReporteGenerar.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos) ' Se carga la conexion 
        Dim tabla As Table
        Dim tablaLogonInfo As TableLogOnInfo
        Dim conexionInfo As New ConnectionInfo
        For Each tabla In ReporteGenerar.Database.Tables
            conexionInfo.ServerName = VELTEVIK_Conn_ftp
            conexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            conexionInfo.UserID = VELTEVIK_Conn_usuario
            conexionInfo.Password = VELTEVIK_Conn_clave
            tablaLogonInfo = tabla.LogOnInfo
            tablaLogonInfo.ConnectionInfo = conexionInfo
            tabla.ApplyLogOnInfo(tablaLogonInfo)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Qualifies each table with the configured database and the dbo schema, so the report
            ' reads from that database.
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." + tabla.Name
        Next

        ReporteGenerar.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        ReporteGenerar.SetParameterValue("@empresa", VELTEVIK_Empresa)
        ReporteGenerar.SetParameterValue("@Obra", TxtObra.Text)
        ReporteGenerar.SetParameterValue("@NombreObra", TxtNombreObra.Text)
        ReporteGenerar.SetParameterValue("@Activo", ComboActivo.Text)

        VisorReportes.CrystalReportViewer1.ReportSource = ReporteGenerar
        VisorReportes.ShowDialog()
        VisorReportes.Dispose()
        ReporteGenerar.Close()
        ReporteGenerar.Dispose()
    End Sub
    Private Sub Inicia_campos()
        TxtNombreObra.Text = ""
        TxtObra.Text = ""
        ' Inicia_campos runs only from Load, so these three items are added once. Index 1 makes
        ' "Si" the default, which the first search already uses; picking the blank item sends an
        ' empty string.
        ComboActivo.Items.Add("")
        ComboActivo.Items.Add("Si")
        ComboActivo.Items.Add("No")
        ComboActivo.SelectedIndex = 1
        ButtonEditar.Enabled = False
        ' Full-row single selection makes the CurrentCell.Selected check in Editar equal to "the
        ' current row is selected".
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Me.Text = VELTEVIK_NombreCR.Trim
        LabelBusqueda.Text = VELTEVIK_NombreCR.Trim & " Busqueda"

        ' Headers are set by column name, so they follow VELTEVIK_NombreCR. For example, when it
        ' is "Obra ", the Obra column's header becomes "Obra".
        For Each col As DataGridViewColumn In DGVBuscar.Columns
            If col.Name = "Obra" Then
                col.HeaderText = VELTEVIK_NombreCR.Trim
            End If
            If col.Name = "NombreObra" Then
                ' For example, "Nombre" becomes "Nombre Obra" when VELTEVIK_NombreCR is "Obra ".
                col.HeaderText = col.HeaderText.Trim & " " & VELTEVIK_NombreCR.Trim
            End If
        Next
    End Sub

    Private Sub Inicia_Usuario()
        ' Only ButtonNuevo depends on this check; editing and selecting stay enabled whatever
        ' Valida_Usuario returns.
        If Not Valida_Usuario("I1", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub TxtNombreObra_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtNombreObra.TextChanged

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        ' The help form is shown non-modally after the form's name is placed in the same shared
        ' key that Nuevo and Editar set.
        VELTEVIK_LlaveActual = "FormBObras"
        Ayuda.Show()
    End Sub
End Class
