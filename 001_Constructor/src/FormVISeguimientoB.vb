' Searches records through a stored procedure, filtered by the form's combos and text boxes, and
' shows the results in a grid. From the grid it either opens FormVISeguimientoE to edit or create
' a record or, in select mode, hands the chosen IdSeg back and closes. State is shared with other
' forms through VELTEVIK_ globals: the mode and keys are written before the edit dialog opens, and
' VELTEVIK_varstr1 or VELTEVIK_varnum1 carries results back. Load fixes the mode, fills the
' filters, applies the permission check and searches, and every later activation searches again.
' KeyBuscar lets each search scroll back to the last edited or created row, and printing sends the
' same filters to a report.
Option Compare Text

Imports System.Windows.Forms
Imports System.IO.File

Public Class FormVISeguimientoB
    ''' <summary>
    ''' KeyBuscar holds the IdSeg to reposition on after a search; an empty value skips
    ''' repositioning.
    ''' </summary>
    Public MOD_AccionActual, KeyBuscar As String

    ''' <summary>
    ''' Runs on every activation, including when a modal dialog opened here closes, so the grid is
    ''' reloaded after an edit and, through KeyBuscar, returns to the edited row.
    ''' </summary>
    Private Sub FormBSoporteOnLine_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Buscar()

    End Sub
    Private Sub FormBSoporteOnLine_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub
    Private Sub FormBSoporteOnLine_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Copied once at load because Nuevo and Editar later overwrite VELTEVIK_AccionActual. The
        ' double-click mode therefore stays what the caller asked for.
        MOD_AccionActual = VELTEVIK_AccionActual

        KeyBuscar = ""

        ' Inicia_campos must run before Buscar so the filter combos hold values. It must also run
        ' before Inicia_Usuario, because it enables ButtonNuevo and the permission check may then
        ' disable it.
        Inicia_campos()
        Inicia_Usuario()
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click

        Editar("Editar")

    End Sub
    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click

        Buscar()

    End Sub
    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs)

        Nuevo()

    End Sub
    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click

        Editar("Seleccionar")

    End Sub
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick

        ' Option Compare Text makes this comparison ignore case.
        If MOD_AccionActual = "Seleccionar" Then

            Editar("Seleccionar")

        Else

            Editar("Editar")

        End If

    End Sub

    ''' <summary>
    ''' Acts only when the grid has a current cell that is selected; with no row, the dialog is
    ''' created and disposed without being shown.
    ''' </summary>
    Private Sub Editar(Param As String)
        Dim miform As New FormVISeguimientoE
        If Not (IsNothing(DGVBuscar.CurrentCell)) = True Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Remembered so the search on reactivation scrolls back to this row.
                    KeyBuscar = DGVBuscar("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    miform.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads the chosen IdSeg from VELTEVIK_varstr1 after this form closes.
                    VELTEVIK_varstr1 = DGVBuscar("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
        ' Reached on every path, including after Seleccionar closes the form.
        miform.Dispose()

    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim SqlBusqueda As String
        SqlBusqueda = "exec TORVEREX_VISeguimiento_Buscar @Cliente,@Empresa,@Estado,@Proyecto,@NombreCliente,@Contacto,@MedioInf,@Interesado"

        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SqlBusqueda, Conn)
        ' Appending an empty string turns Nothing into text, so each parameter always carries a
        ' string; a blank filter is sent as empty text and the stored procedure decides what that
        ' means.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.SelectedItem <> "", ComboEstado.SelectedItem, "") & "")
        da.SelectCommand.Parameters.AddWithValue("@Proyecto", IIf(ComboProyecto.Text.ToString <> "", ComboProyecto.Text.ToString, "") & "")
        da.SelectCommand.Parameters.AddWithValue("@NombreCliente", IIf(TxtCliente.Text <> "", TxtCliente.Text, "") & "")
        da.SelectCommand.Parameters.AddWithValue("@Contacto", IIf(TxtContacto.Text <> "", TxtContacto.Text, "") & "")
        da.SelectCommand.Parameters.AddWithValue("@MedioInf", IIf(TxtMedioInf.Text <> "", TxtMedioInf.Text, "") & "")
        da.SelectCommand.Parameters.AddWithValue("@Interesado", IIf(TextInteresado.Text <> "", TextInteresado.Text, "") & "")
        Dim bs As New BindingSource()
        Dim dt As New DataTable
        Try
            bs.DataSource = dt
            ' A failed fill is reported in a message box and the grid is bound to whatever rows
            ' were loaded, possibly none; the connection is still closed below.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' Bound to the table first; it is rebound to the BindingSource only when repositioning, so
        ' that bs.Position sets the grid's current row.
        DGVBuscar.DataSource = bs.DataSource

        DGVBuscar.Refresh()

        If KeyBuscar <> "" AndAlso dt.Columns.Contains("IdSeg") Then

            Dim Posicion As Integer

            ' Find returns the index of the row with that IdSeg, or -1. For example, if IdSeg 15
            ' is the fourth row, Posicion is 3, and row 3 becomes current and the first one shown.
            Posicion = bs.Find("IdSeg", KeyBuscar)
            bs.Position = Posicion
            DGVBuscar.DataSource = bs
            ' Scrolling only when the key was found avoids an invalid row index.
            If Posicion >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Posicion
            End If

        End If

        ButtonEditar.Enabled = True

    End Sub

    Private Sub Inicia_campos()

        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("Pendiente")
        ComboEstado.Items.Add("Resuelto")
        ' The first status is preselected, so the initial search is filtered by it.
        ComboEstado.SelectedIndex = 0

        Llena_ComboProyecto()

        ButtonNuevo.Enabled = True
        ButtonEditar.Enabled = True

        ' Full-row, single selection makes CurrentCell identify exactly one record for Editar.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click

        Dim F15 As New FormAAyuda

        ' The help form reads the form name from this shared key; it is shown modeless.
        VELTEVIK_LlaveActual = "FormVISeguimientoB"

        F15.Show()

    End Sub
    Private Sub Llena_ComboProyecto()
        Dim da As SqlClient.SqlDataAdapter
        Dim strsql As String
        Dim ds As New DataSet()
        strsql = "TORVEREX_VIproyecto_Buscar1 @Cliente,@Empresa"
        da = New SqlClient.SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Fill opens and closes Conn itself when it is closed, so no Abre_Coneccion is needed
        ' here.
        da.Fill(ds, "personal")
        ' The DataSource is cleared first because Items cannot be changed while the combo is
        ' bound.
        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()
        ComboProyecto.DataSource = ds.Tables("personal")
        ' Display and value are both CodProy, so ComboProyecto.Text, which Buscar and Imprimir
        ' read, is the project code.
        ComboProyecto.DisplayMember = "CodProy"
        ComboProyecto.ValueMember = "CodProy"
    End Sub

    Private Sub ButtonNuevo_Click_1(sender As Object, e As EventArgs) Handles ButtonNuevo.Click

        Nuevo()

    End Sub
    Private Sub Nuevo()

        Dim miform As New FormVISeguimientoE
        VELTEVIK_AccionActual = "Nuevo"

        ' VELTEVIK_varnum1 is reset before the dialog. Whatever the edit form leaves there becomes the
        ' row to scroll to, and if it stays 0 the search looks for IdSeg 0.
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual = 0
        VELTEVIK_varnum1 = 0
        miform.ShowDialog()

        ' The numeric key is converted to text, so 42 becomes "42", and Buscar scrolls to the
        ' record just created.
        KeyBuscar = VELTEVIK_varnum1
        Buscar()

    End Sub

    Private Sub ButtonSeleccionar_Click_1(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click

    End Sub

    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click

        Imprimir()

    End Sub
    Private Sub Imprimir()

        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim Vista_Preliminar_Informe As New FormInformes

        Try

            ' The report file is loaded from the VELTEVIK_RutaInformes folder.
            report.Load(VELTEVIK_RutaInformes + "\Lis_Seguimiento.rpt")

            report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim miTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

            Dim CI As New CrystalDecisions.Shared.ConnectionInfo()
            Dim table As CrystalDecisions.CrystalReports.Engine.Table


            ' Each table gets the configured server, database and credentials. Its Location is
            ' rewritten to database.dbo.table, so the report reads from the configured database
            ' instead of the one stored in the file.
            For Each table In report.Database.Tables
                CI.ServerName = VELTEVIK_Conn_ftp
                CI.DatabaseName = VELTEVIK_Conn_bdatos
                CI.UserID = VELTEVIK_Conn_usuario
                CI.Password = VELTEVIK_Conn_clave

                miTableLogonInfo = table.LogOnInfo
                miTableLogonInfo.ConnectionInfo = CI
                table.ApplyLogOnInfo(miTableLogonInfo)
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                table.Location = VELTEVIK_Conn_bdatos + ".dbo." + table.Name

            Next

            ' The parameters mirror Buscar's filters, with three differences: text is trimmed, the
            ' status comes from the combo text, and the project code goes to @idproyecto.
            report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            report.SetParameterValue("@Estado", ComboEstado.Text.Trim)
            report.SetParameterValue("@idproyecto", ComboProyecto.Text)
            report.SetParameterValue("@NombreCliente", TxtCliente.Text.Trim)
            report.SetParameterValue("@Contacto", TxtContacto.Text.Trim)
            report.SetParameterValue("@MedioInf", TxtMedioInf.Text.Trim)
            report.SetParameterValue("@Interesado", TextInteresado.Text.Trim)

            Vista_Preliminar_Informe.CrystalReportViewer1.ReportSource = report

            Vista_Preliminar_Informe.ShowDialog()

        Catch ex As Exception

            MessageBox.Show(ex.Message.Trim, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' The viewer dialog is modal, so the report is closed and disposed only after the
            ' preview is dismissed, and also when loading or logon fails.
            report.Close()
            report.Dispose()

        End Try

    End Sub
    Private Sub Inicia_Usuario()

        ' When the check returns False, creating records is blocked by disabling ButtonNuevo.
        If Valida_Usuario("M13", 2) = False Then
            'Permiso de Usar
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

        ' Clicking a cell's content behaves like a double-click, acting in the mode copied at
        ' load.
        DGVBuscar_DoubleClick(sender, e)
    End Sub
End Class
