' Lists machine consumption headers from the TORVEREX_MaqConsumoCab_Buscar stored procedure,
' filtered by machine id, log number, date range and state, and lets the user create, edit, pick
' or print them. Load copies the global mode, sets defaults and permissions, loads the filters
' from global keys and searches. New and Edit pass keys to FormEMaqConsumo through shared
' VELTEVIK_ globals and search again after the dialog closes, while KeyBuscar lets that search
' return to the edited row. Option Compare Text makes string tests such as the mode checks
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormBMaqConsumo
    'Variables de entrada
    Public MOD_AccionActual As String

    ''' <summary>
    ''' Id of the header row to scroll to after a search; 0 means no repositioning, and only Editar
    ''' sets it.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormBMaqConsumo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Procedimiento para cada vez que ingrese al formulario
    End Sub

    Private Sub FormBMaqConsumo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Al salir libera la memoria
        ClearMemory()
    End Sub

    Private Sub FormBMaqConsumo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A copy of the mode this form was opened with. Nuevo and Editar overwrite
        ' VELTEVIK_AccionActual, and Inicia_campos reads this copy, so it must be set first.
        MOD_AccionActual = VELTEVIK_AccionActual

        ' Reset so the first search does not try to position the grid.
        KeyBuscar = 0

        ' Inicia_campos sets default filters, so it must run before the global keys are copied
        ' into the controls below.
        Inicia_campos()
        Inicia_Usuario()

        TxtIdmaq.Text = VELTEVIK_LlaveActual
        TxtTodo.Text = VELTEVIK_LlaveActual2

        ' These dates are replaced right after by Fechas_Retornar_Desde and Fechas_Retornar_Hasta,
        ' which set the range finally used.
        DTPdesde.Value = VELTEVIK_LlaveActual3
        DtpHasta.Text = VELTEVIK_LlaveActual4

        Dim fecha As String
        fecha = Fechas_Retornar_Desde()
        DTPdesde.Text = fecha.ToString

        Dim fecha1 As String
        fecha1 = Fechas_Retornar_Hasta()
        DtpHasta.Text = fecha1.ToString

        ' The first search uses the state filter left at "Pendiente" by Inicia_campos.
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        'Procedimiento para editar
        Editar("Editar")
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        'Procedimiento para ingresar uno nuevo
        Nuevo()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        'Procedimiento para seleccionar y retornas valores
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonBuscar_Click_1(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        'Procedimiento para buscar
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        'Procedimiento para doble click en el grid
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        'Procedimiento para ingresa uno nuevo
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        Dim Frm As New FormEMaqConsumo()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = TxtIdmaq.Text
        VELTEVIK_LlaveActual2 = TxtTodo.Text
        ' No header exists yet, so its id is passed as 0.
        VELTEVIK_LlaveActual3 = 0

        Frm.ShowDialog()
        ' KeyBuscar is unchanged here, so the grid returns to the last row edited, if there was
        ' one.
        Buscar()
    End Sub

    Private Sub Editar(Param As String)
        'Procedimiento para editar uno existente
        Dim Frm As New FormEMaqConsumo()

        ' A current cell that is selected is required; with full-row selection that means its row
        ' is chosen. Without one, only the search below runs.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = TxtIdmaq.Text
                    VELTEVIK_LlaveActual2 = TxtTodo.Text
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("IdMConsumoCab", DGVBuscar.CurrentCell.RowIndex).Value


                    ' Remembered so the search after the dialog scrolls back to this header.
                    KeyBuscar = DGVBuscar.Item("IdMConsumoCab", DGVBuscar.CurrentCell.RowIndex).Value
                    Frm.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    'Lo siguiente guarda la variables de retorno
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
                    Close()
                End If
            End If
        End If
        ' Runs on every path, including when no row was selected.
        Buscar()

    End Sub

    Private Sub Buscar()
        'Procedimiento para buscar
        Abre_Coneccion(False)

        Dim query = "exec TORVEREX_MaqConsumoCab_Buscar @IdMaq, @NBitacora, @Desde, @Hasta, @Estado"

        'Rutina de busqueda
        Dim da As New SqlDataAdapter(query, Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdMaq", TxtIdmaq.Text)
        ' Each filter is sent as the control's text, and an empty box gives an empty string; dates
        ' go in the picker's display format.
        da.SelectCommand.Parameters.AddWithValue("@NBitacora", IIf(TxtBitacora.Text <> "", TxtBitacora.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(DTPdesde.Text <> "", DTPdesde.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(DtpHasta.Text <> "", DtpHasta.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        Dim bs As New BindingSource
        Dim table As New DataTable

        Try
            ' If Fill fails the error is shown and bs keeps no data source, so the grid below is
            ' cleared.
            da.Fill(table)
            bs.DataSource = table
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Reached after a failure too, because the catch does not rethrow.
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource

        DGVBuscar.Refresh()

        'Posiciona el grid
        If Not KeyBuscar = 0 Then
            ' Find gives the row index holding that id, or -1. For example, id 57 in the third row
            ' gives 2, which becomes the current row and the first one shown.
            Dim Fila = bs.Find("IdMConsumoCab", KeyBuscar)
            bs.Position = Fila
            DGVBuscar.DataSource = bs
            If Fila >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Fila
            End If
        End If

        ' Enabled after any search, even an empty one; Editar checks for a current cell itself.
        ButtonEditar.Enabled = True

    End Sub

    Private Sub Inicia_campos()
        'Inicia los combos
        ComboEstado.Text = ""
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add("Pendiente")
        ComboEstado.Items.Add("Liquidado")

        ' Index 1 is "Pendiente", so pending headers show by default; index 0 is the empty choice
        ' that sends an empty state.
        ComboEstado.SelectedIndex = 1

        TxtBitacora.Text = ""

        ButtonEditar.Enabled = False

        DTPdesde.Text = "01-01-2012"
        DtpHasta.Text = VELTEVIK_Fecha

        '-Lo siguiente es propio del grid, y ajusta el tamaño de algunas columnas
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Single full-row selection lets Editar read ids from the current cell's row.
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub Inicia_Usuario()
        'Inicia los permisos del usuario
        'Identifica si es usuario nuevo (crear consumo), para no permirtir crear LIQ directo
        '2=Nuevo
        If Not Valida_Usuario("F21", 2) Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        'Procedimiento para imprimir
        Dim Rpt As New ReportDocument
        Dim Frm As New FormInformes
        Rpt.Load(VELTEVIK_RutaInformes & "\Lis_Maq_Consumos.rpt")

        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim cnnInfo As ConnectionInfo = New ConnectionInfo
        ' Each report table is pointed at the configured server and database, with its location
        ' qualified by the dbo schema.
        For Each Table As CrystalDecisions.CrystalReports.Engine.Table In Rpt.Database.Tables
            cnnInfo.ServerName = VELTEVIK_Conn_ftp
            cnnInfo.DatabaseName = VELTEVIK_Conn_bdatos
            cnnInfo.UserID = VELTEVIK_Conn_usuario
            cnnInfo.Password = VELTEVIK_Conn_clave
            Dim tableLogoninfo As TableLogOnInfo = Table.LogOnInfo
            tableLogoninfo.ConnectionInfo = cnnInfo
            Table.ApplyLogOnInfo(tableLogoninfo)
            Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
        Next
        'Ahora se pasan los parámetros los argumentos son "NombreParámetro","Valor"
        Rpt.SetParameterValue("@IdMaq", Val(TxtIdmaq.Text))
        Rpt.SetParameterValue("@NBitacora", TxtBitacora.Text)
        Rpt.SetParameterValue("@Desde", DTPdesde.Value)
        Rpt.SetParameterValue("@Hasta", DtpHasta.Value)
        Rpt.SetParameterValue("@Estado", ComboEstado.Text)

        Frm.CrystalReportViewer1.ReportSource = Rpt
        ' Modal, so the report and viewer are disposed only after the user closes it.
        Frm.ShowDialog()
        Frm.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        'Procedimiento para asignar la ayuda
        Dim _FormAAyuda As FormAAyuda = New FormAAyuda()

        ' The help form is told which form it is for through this global, and it opens
        ' non-modally.
        VELTEVIK_LlaveActual = "FormBMaqConsumo"
        _FormAAyuda.Show()
    End Sub

End Class
