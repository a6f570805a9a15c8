' Search window for treasury records. At load it copies the current key, name, tax id and admin
' values from the shared VELTEVIK_ globals into its filter boxes, sets up the combos and date
' range, and runs Buscar, which calls TORVEREX_VITesoreriaCab_Buscar and binds the rows to
' DGVBuscar. Nuevo and Editar pass values to FormVITesoreriaE2 only by writing VELTEVIK_ globals
' before ShowDialog, then run Buscar again so the grid shows any changes. Imprimir sends the same
' filters to a Crystal report. Option Compare Text makes string comparisons here, such as the
' "Seleccionar" and country checks, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Search window for treasury records. Filters, the selected record and the open action arrive and
''' leave through the shared VELTEVIK_ globals.
''' </summary>
Public Class FormVITesoreriaB1

    ''' <summary>
    ''' Action copied from VELTEVIK_AccionActual at load; Inicia_campos uses it to decide whether
    ''' ButtonSeleccionar is shown.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Name copied at load and handed to the edit dialog by Nuevo; Nuevo reads it back after the
    ''' dialog closes.
    ''' </summary>
    Public MOD_LlaveActual5 As String
    ''' <summary>
    ''' Id of the row Buscar should make current and scroll to; zero means the grid is bound without
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    Public xdesde As String

    Private Sub FormVITesoreriaB1_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormVITesoreriaB1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVITesoreriaB1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim xIdFinanciamiento As String

        ' The globals are read first because later steps here and on other forms overwrite them.
        xdesde = VELTEVIK_LlaveActual
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual5 = VELTEVIK_LlaveActual5

        TxtIdTesoreria.Text = VELTEVIK_LlaveActual
        xIdFinanciamiento = VELTEVIK_LlaveActual2

        txtIdFinanciamiento.Text = xIdFinanciamiento
        txtIdDetFinanciamiento.Text = ""

        TxtNombre.Text = MOD_LlaveActual5
        txtRut.Text = VELTEVIK_LlaveActual6

        TxtIdAdmin.Text = VELTEVIK_LlaveActual8
        TxtNroAdmin.Text = VELTEVIK_LlaveActual9
        ' TxtNroAdm feeds the @NroAdmin search filter, while TxtNroAdmin is the value Nuevo passes
        ' on; both start with the same number.
        TxtNroAdm.Text = VELTEVIK_LlaveActual9
        KeyBuscar = Val(VELTEVIK_LlaveActual)
        ' KeyBuscar ends at zero whatever the key was, so the first search does not reposition the
        ' grid.
        KeyBuscar = 0

        ' Inicia_campos blanks TxtNombre and TxtRazonSocial, so the name set above is not used as
        ' a filter by the first search; MOD_LlaveActual5 still holds it.
        Inicia_campos()
        Inicia_Usuario()

        Dim xvar51 As String

        ' The range from Fechas_Retornar_Desde and Fechas_Retornar_Hasta replaces the defaults
        ' Inicia_campos set: 01/01/2000, and one year after VELTEVIK_Fecha.
        xvar51 = Fechas_Retornar_Desde()
        DTPDesde.Text = xvar51.ToString
        xvar51 = Fechas_Retornar_Hasta()
        DTPHasta.Text = xvar51.ToString

        Buscar()

        ' Both branches hide the button, so it ends hidden even when Inicia_campos showed it.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = False
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' Columns are looked up by name, so the grid's designer columns must include "Rut" and
        ' "TotalTesoreriaDetFinMP" or this indexer throws.
        DGVBuscar.Columns("Rut").HeaderText = VELTEVIK_NombreIdPersona

        If VELTEVIK_Pais.ToUpper = "PERU" Then
            DGVBuscar.Columns("TotalTesoreriaDetFinMP").HeaderText = "Total ($)"
        End If

    End Sub

    ''' <summary>
    ''' Replaces the project combo's items with the CodProy values the stored procedure returns for
    ''' the current client, company and user. DataSource is cleared before Items.Clear because
    ''' WinForms refuses to change Items while the combo is bound. On error the cursor is reset and
    ''' the exception text is shown.
    ''' </summary>
    Private Sub Llena_ComboProyecto()

        Dim dts As DataSet
        Dim Da As SqlDataAdapter
        Dim Cmd As SqlCommand

        dts = New DataSet

        Try

            Abre_Coneccion(False)

            Cmd = New SqlCommand("EXEC TORVEREX_admin_usuariosempobras_llenaProy @Cliente, @Empresa, @Usuario", Conn)
            ' Appending "" turns a Nothing global into an empty string, so the parameter is always
            ' given a string.
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")

            Da = New SqlDataAdapter(Cmd)

            Da.Fill(dts, "personal")
            ComboProyecto.DataSource = Nothing
            ComboProyecto.Items.Clear()
            ComboProyecto.DataSource = dts.Tables("personal")
            ComboProyecto.DisplayMember = "CodProy"
            ComboProyecto.ValueMember = "CodProy"

            Cierra_Coneccion()

        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub


    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Editar")
    End Sub

    ''' <summary>
    ''' Refuses to open the dialog until a project is chosen. Otherwise it sets the action to
    ''' "Nuevo" with key 0 and passes the filter values through the globals. Val turns empty text
    ''' into 0.
    ''' </summary>
    Private Sub Nuevo()

        If VELTEVIK_Proyecto = "" Then
            MsgBox("Debe seleccionar Proyecto.")
        Else

            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = txtIdFinanciamiento.Text
            VELTEVIK_LlaveActual3 = TxtNroAdmin.Text
            VELTEVIK_LlaveActual4 = 0
            VELTEVIK_LlaveActual5 = MOD_LlaveActual5
            VELTEVIK_LlaveActual6 = txtRut.Text
            VELTEVIK_LlaveActual7 = 0
            VELTEVIK_LlaveActual8 = Val(TxtIdAdmin.Text)
            VELTEVIK_LlaveActual9 = 0
            ' The second assignment is the one the dialog sees.
            VELTEVIK_LlaveActual9 = Val(TxtNroAdmin.Text)
            KeyBuscar = VELTEVIK_LlaveActual

            Dim form2 As New Constructor.FormVITesoreriaE2
            form2.ShowDialog()
            ' Picks up the name the dialog may have left in VELTEVIK_LlaveActual5 before the grid is
            ' refreshed.
            MOD_LlaveActual5 = VELTEVIK_LlaveActual5

            Buscar()

        End If


    End Sub

    ''' <summary>
    ''' Acts only when a current cell exists and is selected; with FullRowSelect this means a whole
    ''' row is chosen. Values are read by column name from the current row. Buscar at the end runs
    ''' on every path: with no selection, and after Seleccionar closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim form2 As New FormVITesoreriaE2

        If Not (IsNothing(DGVBuscar.CurrentCell)) Then
            If DGVBuscar.CurrentCell.Selected Then

                If Param = "Editar" Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item(("IdTesoreria"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item(("IdFinanciamiento"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item(("Total"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual4 = DGVBuscar.Item(("IdPer"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual5 = DGVBuscar.Item(("Nombre"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual6 = DGVBuscar.Item(("Rut"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual7 = "Tesoreria"
                    VELTEVIK_LlaveActual8 = DGVBuscar.Item(("IdAdmin"), DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual9 = DGVBuscar.Item(("NroAdmin"), DGVBuscar.CurrentCell.RowIndex).Value
                    form2.ShowDialog()
                    ' Row values reach FormVITesoreriaE2 only through the VELTEVIK_ globals. These are
                    ' reset after the dialog closes so that later forms do not see this row.
                    VELTEVIK_LlaveActual5 = ""
                    VELTEVIK_LlaveActual6 = ""
                    VELTEVIK_LlaveActual8 = 0
                    VELTEVIK_LlaveActual9 = 0

                Else

                    ' Selection mode returns the chosen IdTesoreria through VELTEVIK_varnum1 to
                    ' whoever opened this form.
                    If Param = "Seleccionar" Then
                        VELTEVIK_varnum1 = DGVBuscar.Item(("IdTesoreria"), DGVBuscar.CurrentCell.RowIndex).Value
                        Me.Close()
                    End If
                End If

            End If
        End If

        Buscar()

    End Sub

    ''' <summary>
    ''' Runs the search with every filter on the form. Empty numeric boxes are sent as 0 and empty
    ''' date text as "". A Fill error is shown in a message box, and the grid is then bound to the
    ''' empty table.
    ''' </summary>
    Private Sub Buscar()

        'Genero Ingreso a BDD
        Abre_Coneccion(False)

        Dim Cmd As SqlCommand
        Dim Da As SqlDataAdapter
        Dim Ds As DataTable
        Dim Bs As BindingSource

        Cmd = New SqlCommand("EXEC TORVEREX_VITesoreriaCab_Buscar @Cliente, @Empresa, @NroAdmin, @Nombre, @RazonSocial, @Desde, @Hasta, @CodProy, @Estado, @EstadoAprob, @IdFinanciamiento, @IdDetFinanciamiento", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' IIf evaluates both branches, and Val("") is 0 anyway; Val reads leading digits, so
        ' "12abc" is sent as 12.
        Cmd.Parameters.AddWithValue("@NroAdmin", IIf(TxtNroAdm.Text <> "", Val(TxtNroAdm.Text), 0))
        Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text & "")
        Cmd.Parameters.AddWithValue("@RazonSocial", TxtRazonSocial.Text & "")
        ' CStr formats the date in the current culture, so the procedure receives a
        ' culture-dependent string.
        Cmd.Parameters.AddWithValue("@Desde", IIf(DTPDesde.Text <> "", CStr(DTPDesde.Value), ""))
        Cmd.Parameters.AddWithValue("@Hasta", IIf(DTPHasta.Text <> "", CStr(DTPHasta.Value), ""))
        Cmd.Parameters.AddWithValue("@CodProy", ComboProyecto.Text & "")
        Cmd.Parameters.AddWithValue("@Estado", ComboEstado.Text & "")
        Cmd.Parameters.AddWithValue("@EstadoAprob", ComboEstadoAprobado.Text & "")
        Cmd.Parameters.AddWithValue("@IdFinanciamiento", IIf(txtIdFinanciamiento.Text <> "", Val(txtIdFinanciamiento.Text), 0))
        Cmd.Parameters.AddWithValue("@IdDetFinanciamiento", IIf(txtIdDetFinanciamiento.Text <> "", Val(txtIdDetFinanciamiento.Text), 0))

        Da = New SqlDataAdapter(Cmd)
        Bs = New BindingSource
        Ds = New DataTable

        Try
            Da.Fill(Ds)
            Bs.DataSource = Ds
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' With AutoGenerateColumns off, only the designer's columns show, each bound by its
        ' DataPropertyName.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        ' Bs.Find returns the row index or -1. Binding the grid to Bs makes the found row current.
        ' It is scrolled to the top only when found: for example, with KeyBuscar 57 in the third
        ' row, i is 2 and row 2 is scrolled to the top.
        If KeyBuscar <> 0 Then
            Dim i As Integer = Bs.Find("idTesoreria", KeyBuscar)
            Bs.Position = i
            DGVBuscar.DataSource = Bs
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If

        ' Edit is enabled after every search, even an empty one; Editar then does nothing because
        ' there is no current cell.
        ButtonEditar.Enabled = True


    End Sub

    ''' <summary>
    ''' Loads Lis_TesoreriaCab.rpt from VELTEVIK_RutaInformes, sets the connection logon for the
    ''' report and for each of its tables, and passes parameters that mirror Buscar's filters, then
    ''' shows it modally in FormInformes.
    ''' </summary>
    Private Sub Imprimir()

        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim FormImprimeInf As New FormInformes

        reporte.Load((VELTEVIK_RutaInformes & "\Lis_TesoreriaCab.rpt"))
        reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim objTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim officconobj As New CrystalDecisions.Shared.ConnectionInfo
        Dim objtablelogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        For Each objTable In reporte.Database.Tables
            officconobj.ServerName = VELTEVIK_Conn_ftp
            officconobj.DatabaseName = VELTEVIK_Conn_bdatos
            officconobj.UserID = VELTEVIK_Conn_usuario
            officconobj.Password = VELTEVIK_Conn_clave
            objtablelogoninfo = objTable.LogOnInfo
            objtablelogoninfo.ConnectionInfo = officconobj
            objTable.ApplyLogOnInfo(objtablelogoninfo)
            objTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table is pointed at VELTEVIK_Conn_bdatos.dbo, so the report reads the configured
            ' database rather than the one it was designed against.
            objTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & objTable.Name
        Next

        reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        ' Unlike Buscar, there is no IIf here; Val of an empty box gives 0 either way.
        reporte.SetParameterValue("@Nroadmin", Val(TxtNroAdm.Text))
        reporte.SetParameterValue("@Nombre", TxtNombre.Text)
        reporte.SetParameterValue("@RazonSocial", TxtRazonSocial.Text)
        reporte.SetParameterValue("@desde", CStr(DTPDesde.Value))
        reporte.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        reporte.SetParameterValue("@CodProy", ComboProyecto.Text)
        reporte.SetParameterValue("@Estado", ComboEstado.Text)
        ' The two checks cover both cases: trimmed text when present, Nothing when blank.
        If ComboEstadoAprobado.Text.Trim <> "" Then
            reporte.SetParameterValue("@EstadoAprob", ComboEstadoAprobado.Text.Trim)
        End If
        If ComboEstadoAprobado.Text.Trim = "" Then
            reporte.SetParameterValue("@EstadoAprob", Nothing)
        End If
        ' The report is not filtered by the financing boxes; both ids are always sent as 0.
        reporte.SetParameterValue("@IdFinanciamiento", 0)
        reporte.SetParameterValue("@IdDetFinanciamiento", 0)

        FormImprimeInf.CrystalReportViewer1.ReportSource = reporte
        FormImprimeInf.ShowDialog()
    End Sub


    ''' <summary>
    ''' Resets every filter. The blank first entry in each combo means "no filter". aEstadoDoc must
    ''' have indices 0 to 2 and aEstadoAprobado indices 0 to 3. Edit stays disabled until a search
    ''' has run.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtRazonSocial.Text = ""
        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = DateAdd(DateInterval.Year, 1, VELTEVIK_Fecha)

        ComboProyecto.Items.Clear()
        ComboProyecto.Items.Add("")
        ComboProyecto.Items.Add(VELTEVIK_Proyecto)
        ComboProyecto.SelectedIndex = 1

        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        ' The two items added above are replaced by the bound list, so setting Text afterwards
        ' selects the current project if the procedure returned it.
        Llena_ComboProyecto()
        ComboProyecto.Text = VELTEVIK_Proyecto

        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' When Valida_Usuario returns False for these arguments, only New is disabled; search, edit
    ''' and print stay available.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If Valida_Usuario("M18", 2) = False Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Resp As New FormAAyuda
        ' The help form gets this form's name through VELTEVIK_LlaveActual, which overwrites the key
        ' read at load.
        VELTEVIK_LlaveActual = "FormVITesoreriaB1"
        Resp.Show()
    End Sub

    Private Sub FormVITesoreriaB1_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Me.Invalidated

    End Sub
End Class
