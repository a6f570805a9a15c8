' Lets the user filter document-tracking records by document type, task, task status, project and
' administration numbers, show them in a grid, edit their entry and exit dates and notes inline,
' open a detail dialog, print a report, or return a chosen row to the caller. Load fills the
' project, type, task and status combos and then runs Buscar. The shared VELTEVIK_ globals carry
' input into Load and carry results out to the edit dialog, the caller and the help form. Option
' Compare Text makes every string comparison here case-insensitive, so "seleccionar" would also
' match the "Seleccionar" checks.
Option Compare Text

#Region "Imports"
Imports System.Data.SqlClient
#End Region

Public Class FormVISeguimientoDocumentalB
#Region "Declare Variables"
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared without a type, so it is an Object; Load gives it the value sent to the search, the
    ''' type list and the report.
    ''' </summary>
    Public MOD_LlaveActual
    ''' <summary>
    ''' IdAdmin of the row last opened for editing; Buscar uses it to reselect and scroll to that
    ''' row, and 0 turns that off.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public XTipoUsoDocumental As String
    Public XTarea As String
    Public XEstadoDocto As String
    Public XIdAdminDocum As Long
#End Region

    Private Sub FormVISeguimientoDocumentalB_FormClosing(ByVal sender As Object, _
                  ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVISeguimientoDocumentalB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        ' The incoming shared key becomes the IdAdmin filter, which Buscar reads back from this
        ' text box through Val.
        TxtIdAdmin.Text = VELTEVIK_LlaveActual
        XTipoUsoDocumental = VELTEVIK_LlaveActual2
        TxtNombre.Text = VELTEVIK_LlaveActual6
        ' The same value is sent as @Tipo to TORVEREX_VIGlosas_buscar, to the search, and as the
        ' report's "tipo" parameter. All three must stay in step.
        MOD_LlaveActual = 54
        XEstadoDocto = "0"
        XTipoUsoDocumental = ""
        XTarea = ""

        ' Projects are loaded first, because Inicia_campos puts the shared project code into
        ' ComboProyecto and needs the list to be bound already.
        Llena_ComboProyecto()
        Inicia_campos()
        Inicia_Usuario()
        ' The first search runs only after every filter combo has its default entry, since Buscar
        ' reads their indexes and text.
        Buscar()

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtNroAdmin.Text = ""
        Abre_Coneccion(False)
        CmbTipoDoc.Items.Add("Todos")
        Dim SQLstring As String = _
            "exec TORVEREX_VIGlosas_buscar @Cliente, @Empresa, @Tipo"
        Dim Cmd As SqlCommand = New SqlCommand(SQLstring, Conn)
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@Tipo", MOD_LlaveActual)
        Dim DReader As SqlDataReader = Cmd.ExecuteReader

        While DReader.Read()
            CmbTipoDoc.Items.Add(DReader("Nombre"))
        End While
        ' The handler for this change runs but does nothing at index 0, so the task list below is
        ' built here.
        CmbTipoDoc.SelectedIndex = 0
        Cierra_Coneccion()

        'Tareas
        Abre_Coneccion(False)
        CmbTareas.Items.Clear()
        CmbTareas.Items.Add("Todas")

        ' SelectedIndex is still 0 here, so this yields "" and the first task list is asked for
        ' with an empty document type.
        XTipoUsoDocumental = IIf(CmbTipoDoc.SelectedIndex > 0, CmbTipoDoc.Text.Trim, "")
        Dim SQLstring2 As String = _
                     "exec TORVEREX_VIParametros_buscar @Cliente, @Empresa, 0, '', @TipoUsoDocumental"
        Dim Cmd2 As SqlCommand = New SqlCommand(SQLstring2, Conn)
        Cmd2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd2.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd2.Parameters.AddWithValue("@TipoUsoDocumental", XTipoUsoDocumental)
        Dim DReader2 As SqlDataReader = Cmd2.ExecuteReader

        While DReader2.Read()
            CmbTareas.Items.Add(DReader2("Nombre"))
        End While
        CmbTareas.SelectedIndex = 0
        Cierra_Coneccion()


        ' Places the shared project code in the combo, and this becomes the @CodProy filter of the
        ' first search.
        ComboProyecto.Text = VELTEVIK_Proyecto

        'Estado Tareas
        CmbEstadoTareas.Items.Add("Todos")
        CmbEstadoTareas.Items.Add(aEstadoSeguimientoDoctos(0))
        CmbEstadoTareas.Items.Add(aEstadoSeguimientoDoctos(1))
        CmbEstadoTareas.Items.Add(aEstadoSeguimientoDoctos(2))
        CmbEstadoTareas.SelectedIndex = 0


        ButtonEditar.Enabled = False

        ' The type column is hidden once a single type is chosen; at this point the index is 0, so
        ' the column is shown.
        If CmbTipoDoc.SelectedIndex > 0 Then
            DGVBuscar.Columns("NombreGlosa").Visible = False
        Else
            DGVBuscar.Columns("NombreGlosa").Visible = True
        End If

        ' With full-row, single selection the current cell is selected whenever a row is chosen,
        ' which is what Editar checks before acting.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Inicia_Usuario()
        ' ButtonNuevo is disabled when Valida_Usuario returns False for these arguments; the other
        ' buttons are left as they are.
        If Not Valida_Usuario("M16", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Goes through the same path as ButtonEditar, so it opens the dialog for the currently
        ' selected row.
        Editar("Editar")
    End Sub

#Region "Metodos Busqueda"
    ''' <summary>
    ''' Reloads the grid from the current filters and stores those filter values in the X fields,
    ''' which Imprimir later sends to the report.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)

        '== Busco los datos correspondientes a los filtros
        Dim SQLstring As String

        XTipoUsoDocumental = IIf(CmbTipoDoc.SelectedIndex > 0, CmbTipoDoc.Text.Trim, "")
        XTarea = IIf(CmbTareas.SelectedIndex > 0, CmbTareas.Text.Trim, "")
        ' The Integer index is turned into a String implicitly, so index 2 is stored as "2".
        XEstadoDocto = CmbEstadoTareas.SelectedIndex

        SQLstring = "exec TORVEREX_VIAdminDocumentacion_Buscar @Cliente, @Empresa, @Tipo, " & _
                    "@TipoUsoDocumental, @Tarea, @EstadoTarea, @CodProy, @NroAdmin, @IdAdmin"


        Dim DataAdapter As New SqlDataAdapter(SQLstring, Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Tipo", MOD_LlaveActual)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@TipoUsoDocumental", XTipoUsoDocumental)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Tarea", XTarea)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@EstadoTarea", XEstadoDocto)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CodProy", ComboProyecto.Text.Trim)
        ' Val reads the leading number of the text, so "" gives 0 and "12abc" gives 12.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@NroAdmin", Val(TxtNroAdmin.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
        Dim BindingSource As New BindingSource
        Dim dt As New DataTable

        DataAdapter.Fill(dt)
        BindingSource.DataSource = dt

        ' Only columns already defined on the grid are shown, so the names used here and in Editar
        ' and Grabar must exist as grid columns.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.DataSource = BindingSource.DataSource
        DGVBuscar.DefaultCellStyle.NullValue = ""

        'Formateo de Fechas en Grilla
        DGVBuscar.Columns("FechaEntrada").DefaultCellStyle.Format = "d"
        DGVBuscar.Columns("FechaSalida").DefaultCellStyle.Format = "d"

        If CmbTipoDoc.SelectedIndex > 0 Then
            DGVBuscar.Columns("NombreGlosa").Visible = False
        Else
            DGVBuscar.Columns("NombreGlosa").Visible = True
        End If
        DGVBuscar.Refresh()

        Cierra_Coneccion()

        ' A Long compared with Nothing is compared with 0, so this block runs only after Editar
        ' has stored a key.
        If KeyBuscar <> Nothing Then
            ' Find returns -1 when the IdAdmin is not in the new results, and the check below
            ' keeps that value from being used as a scroll index.
            Dim position As Integer = BindingSource.Find("IdAdmin", KeyBuscar)
            BindingSource.Position = position
            ' Rebinding to the BindingSource instead of the DataTable lets the grid's current row
            ' follow Position.
            DGVBuscar.DataSource = BindingSource
            If Not position < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = position
            End If
        End If

        ' Editing is enabled only after the first search has bound data to the grid.
        ButtonEditar.Enabled = True
    End Sub
#End Region

#Region "Editar"
    ''' <summary>
    ''' Param "Editar" opens the detail dialog for the current row and "Seleccionar" hands the row
    ''' back through shared variables and closes the form; any other value does neither. Buscar runs
    ''' after every branch, including when no row is selected.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormVISeguimientoDocumentalE

        'Verifico que la grilla no este vacia y que tenga una fila seleccionada
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    ' The VELTEVIK_ values are set before ShowDialog, so they are in place while the
                    ' dialog runs modally.
                    VELTEVIK_AccionActual = "Editar"
                    ' Kept so that the Buscar at the end reselects this row after the dialog
                    ' closes.
                    KeyBuscar = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = "DocumentacionVI"
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("RazonSocial", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual4 = 0
                    VELTEVIK_LlaveActual5 = 0
                    VELTEVIK_LlaveActual6 = DGVBuscar.Item("NombreCliente", DGVBuscar.CurrentCell.RowIndex).Value

                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                Else
                    If Param = "Seleccionar" Then
                        ' Results for the caller: the row's IdAdmin and client name, with the
                        ' other slots set to 0.
                        VELTEVIK_varnum1 = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum2 = 0
                        VELTEVIK_varnum3 = 0
                        VELTEVIK_varstr1 = 0
                        VELTEVIK_varstr2 = DGVBuscar.Item("NombreCliente", DGVBuscar.CurrentCell.RowIndex).Value
                        Me.Close()
                    End If
                End If
            End If
        End If
        Buscar()
    End Sub
#End Region

#Region "Boton Buscar"
    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
#End Region

#Region "Boton Imprimir"
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub Imprimir()
        ' Reporting is given the shared client, loads the named report for the shared company,
        ' receives the parameter list and is then shown modally; any exception is reported in a
        ' message box.
        Dim f As New Reporting(VELTEVIK_Cliente)

        Try
            Dim NombreRPT As String = "Imp_SeguimientoDocumentalB"

            f.BuscaReporte(VELTEVIK_Empresa, NombreRPT)

            ' Each report parameter is a three-item list of name, value and False, and the values
            ' are stored as strings, so 54 becomes "54" and False becomes "False".
            Dim aParam As New ArrayList
            Dim aTemp As List(Of String)

            'pEmpresa 
            aTemp = New List(Of String)
            aTemp.Add("Empresa")
            aTemp.Add(VELTEVIK_Empresa)
            aTemp.Add(False)
            aParam.Add(aTemp)

            'tipo 
            aTemp = New List(Of String)
            aTemp.Add("tipo")
            aTemp.Add(MOD_LlaveActual)
            aTemp.Add(False)
            aParam.Add(aTemp)

            'TipoUsoDocumental 
            aTemp = New List(Of String)
            aTemp.Add("TipoUsoDocumental")
            ' The three X values are whatever Buscar or the type-combo handler last stored, while
            ' CodProy, NroAdmin and idadmin are read from the controls now, so filters changed
            ' without searching again show up in only part of the parameters.
            aTemp.Add(XTipoUsoDocumental)
            aTemp.Add(False)
            aParam.Add(aTemp)

            'Tarea 
            aTemp = New List(Of String)
            aTemp.Add("Tarea")
            aTemp.Add(XTarea)
            aTemp.Add(False)
            aParam.Add(aTemp)

            'EstadoTarea 
            aTemp = New List(Of String)
            aTemp.Add("EstadoTarea")
            aTemp.Add(XEstadoDocto)
            aTemp.Add(False)
            aParam.Add(aTemp)

            'CodProy 
            aTemp = New List(Of String)
            aTemp.Add("CodProy")
            aTemp.Add(ComboProyecto.Text.Trim)
            aTemp.Add(False)
            aParam.Add(aTemp)

            'NroAdmin 
            aTemp = New List(Of String)
            aTemp.Add("NroAdmin")
            aTemp.Add(Val(TxtNroAdmin.Text))
            aTemp.Add(False)
            aParam.Add(aTemp)

            'idadmin 
            aTemp = New List(Of String)
            aTemp.Add("idadmin")
            aTemp.Add(Val(TxtIdAdmin.Text))
            aTemp.Add(False)
            aParam.Add(aTemp)

            f.CargaParametros(aParam)
            f.ShowDialog()


        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim, "xxx", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Llena Proyecto"
    ''' <summary>
    ''' Loads the projects into the combo, with CodProy used as both the shown text and the value.
    ''' </summary>
    Private Sub Llena_ComboProyecto()
        Dim ds As New DataSet
        Dim SQLstring As String

        ' Without "exec", SQL Server still runs the procedure, because the call is the first
        ' statement of the batch.
        SQLstring = "TORVEREX_VIproyecto_Buscar1 @Cliente, @Empresa"

        Abre_Coneccion(False)

        Dim adapter As New SqlDataAdapter(SQLstring, Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        adapter.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        adapter.Fill(ds, "personal")
        ' The data source is cleared first because the Items of a bound ComboBox cannot be
        ' changed.
        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()

        ComboProyecto.DataSource = ds.Tables("personal")
        ComboProyecto.DisplayMember = "CodProy"
        ComboProyecto.ValueMember = "CodProy"

        Cierra_Coneccion()
    End Sub
#End Region

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' Overwrites the shared key that Load reads into TxtIdAdmin, and the help form is shown
        ' without blocking this one.
        VELTEVIK_LlaveActual = "FormVISeguimientoDocumentalB"
        f.Show()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Uses the mode the form was opened with, so a double-click either edits or selects, as
        ' the two buttons do.
        Editar(MOD_AccionActual)
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub CmbTipoDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoDoc.SelectedIndexChanged

        If CmbTipoDoc.SelectedIndex > 0 Then
            Abre_Coneccion(False)
            CmbTareas.Items.Clear()
            CmbTareas.Items.Add("Todas")

            XTipoUsoDocumental = IIf(CmbTipoDoc.SelectedIndex > 0, CmbTipoDoc.Text.Trim, "")
            Dim SQLstring2 As String = _
                         "exec TORVEREX_VIParametros_buscar @Cliente, @Empresa, 0, '', @TipoUsoDocumental"
            Dim Cmd2 As SqlCommand = New SqlCommand(SQLstring2, Conn)
            Cmd2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd2.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd2.Parameters.AddWithValue("@TipoUsoDocumental", XTipoUsoDocumental)
            Dim DReader2 As SqlDataReader = Cmd2.ExecuteReader

            While DReader2.Read()
                CmbTareas.Items.Add(DReader2("Nombre"))
            End While
            Cierra_Coneccion()
            ' Resetting to "Todas" keeps an old task name from being sent as a filter for the new
            ' type.
            CmbTareas.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Only edits in the columns at indexes 10, 11 and 12 are checked and saved; a missing or
    ''' invalid date is replaced by the 01/01/1900 marker before the checks.
    ''' </summary>
    Private Sub DGVBuscar_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellEndEdit
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If e.ColumnIndex = 10 Or e.ColumnIndex = 11 Or e.ColumnIndex = 12 Then
                If Not IsDate(DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900"
                End If
                If Not IsDate(DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900"
                End If

                ' An exit date without an entry date is rejected and the edit is cancelled before
                ' anything is saved.
                If (DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value = "01/01/1900" And DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value <> "01/01/1900") Then
                    MsgBox("Debe ingresar Fecha Entrada si es que se indica Fecha de Salida del documento.", MsgBoxStyle.OkOnly)
                    DGVBuscar.CancelEdit()
                    Exit Sub
                End If

                ' Rejects an exit date earlier than the entry date, for example entry 10/05 with
                ' exit 03/05, unless the exit date holds the marker.
                If (DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value <> "01/01/1900" And DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value < DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    MsgBox("Fecha Salida no puede ser mayor a Fecha Entrada del documento.", MsgBoxStyle.OkOnly)
                    DGVBuscar.CancelEdit()
                    Exit Sub
                End If

                Grabar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the current row's dates and notes through TORVEREX_VIAdminDocumentacion_Grabar. The
    ''' 01/01/1900 marker and dates that cannot be read are sent as "", and other dates are sent as
    ''' short-date text.
    ''' </summary>
    Private Sub Grabar()
        Try
            Dim MEntrada As String
            Dim MSalida As String
            Dim MNotas As String

            If IsDate(DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value) Then
                MEntrada = FormatDateTime(CDate(DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value.ToString), DateFormat.ShortDate)
                If DGVBuscar.Item("FechaEntrada", DGVBuscar.CurrentCell.RowIndex).Value = CDate("1/1/1900") Then
                    MEntrada = ""
                End If
            Else
                MEntrada = ""
            End If

            If IsDate(DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value) Then
                MSalida = FormatDateTime(CDate(DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value.ToString), DateFormat.ShortDate)
                If DGVBuscar.Item("FechaSalida", DGVBuscar.CurrentCell.RowIndex).Value = CDate("1/1/1900") Then
                    MSalida = ""
                End If
            Else
                MSalida = ""
            End If

            MNotas = Convert.ToString(DGVBuscar.Item("Notas", DGVBuscar.CurrentCell.RowIndex).Value)


            ' A row that already has an idAdminDocum is always saved. A row with 0 is saved only
            ' when it has an entry date or notes, so an untouched new row sends nothing.
            If (Val(DGVBuscar.Item("idAdminDocum", DGVBuscar.CurrentCell.RowIndex).Value) > 0 _
                Or (Val(DGVBuscar.Item("idAdminDocum", DGVBuscar.CurrentCell.RowIndex).Value) = 0 _
                    And (Trim(MEntrada) <> "" Or MNotas <> ""))) Then

                XIdAdminDocum = 0

                Abre_Coneccion(False)
                Dim CMD As SqlCommand = New SqlCommand("TORVEREX_VIAdminDocumentacion_Grabar", Conn)
                CMD.CommandType = CommandType.StoredProcedure

                Dim ParID As New SqlParameter("@Id", SqlDbType.BigInt)
                ' Sends the row's idAdminDocum as it stands, which is 0 for a row that has not
                ' been saved yet.
                ParID.Value = DGVBuscar.Item("idAdminDocum", DGVBuscar.CurrentCell.RowIndex).Value
                CMD.Parameters.Add(ParID)

                Dim ParIdAdmin As New SqlParameter("@IdAdmin", SqlDbType.BigInt)
                ParIdAdmin.Value = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                CMD.Parameters.Add(ParIdAdmin)

                Dim ParIdParametro As New SqlParameter("@IdParametro", SqlDbType.BigInt)
                ParIdParametro.Value = DGVBuscar.Item("idParametro", DGVBuscar.CurrentCell.RowIndex).Value
                CMD.Parameters.Add(ParIdParametro)

                Dim ParEntrada As New SqlParameter("@FechaEntrada", SqlDbType.VarChar, 10)
                ParEntrada.Value = MEntrada
                CMD.Parameters.Add(ParEntrada)

                Dim ParSalida As New SqlParameter("@FechaSalida", SqlDbType.VarChar, 10)
                ParSalida.Value = MSalida
                CMD.Parameters.Add(ParSalida)

                Dim ParObs As New SqlParameter("@Notas", SqlDbType.VarChar, 50)
                ParObs.Value = MNotas
                CMD.Parameters.Add(ParObs)

                Dim ParIdAdminDocum As New SqlParameter("@IdAdminDocum", SqlDbType.BigInt)
                ParIdAdminDocum.Direction = ParameterDirection.Output
                CMD.Parameters.Add(ParIdAdminDocum)

                Dim DReader As SqlDataReader = CMD.ExecuteReader
                ' An output parameter is filled only after the data reader is closed, so the
                ' reader is closed before @IdAdminDocum is read.
                DReader.Close()
                Cierra_Coneccion()

                XIdAdminDocum = ParIdAdminDocum.Value

                ' Writes the returned id into a new row, so a later edit of the same row sends
                ' that id as @Id instead of 0.
                If Val(DGVBuscar.Item("idAdminDocum", DGVBuscar.CurrentCell.RowIndex).Value) = 0 Then
                    DGVBuscar.Item("idAdminDocum", DGVBuscar.CurrentCell.RowIndex).Value = XIdAdminDocum
                End If
            End If
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub


End Class
