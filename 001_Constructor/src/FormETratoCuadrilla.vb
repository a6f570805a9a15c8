' Lists the crew rows (cuadrillas) for the current obra and date in DGVBuscar and lets the user
' change crew number, percentage, attendance and state directly in the grid, saving each change
' through a stored procedure. Buscar is the central refresh: it builds the search parameters from
' the filter controls and the VELTEVIK globals, and every action here (new, edit, duplicate,
' delete, inline save) ends by calling it. Data passes to and from other forms through
' VELTEVIK_AccionActual and the VELTEVIK_LlaveActual globals, which are set before a dialog opens
' or before this form closes. The EDICION flag gates inline saving: Buscar clears it and RowEnter
' sets it again. Option Compare Text makes the string comparisons below, such as Param = "Editar"
' or X.Name = "Obra", case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormETratoCuadrilla
    'Variables Generales
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Set from the chosen row before a save, edit or delete, so that the next Buscar can move the
    ''' grid back to that row.
    ''' </summary>
    Public KeyBuscar As String 'Key de la tabla que se desee buscar. 
    ''' <summary>
    ''' Inline saves in CellValueChanged run only while this is True.
    ''' </summary>
    Public EDICION As Boolean = False
    Private Sub FormETratoCuadrilla_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormETratoCuadrilla_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the one triggered from Editar("Seleccionar").
        Call ClearMemory()
    End Sub

    Private Sub FormETratoCuadrilla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must be read before Inicia_campos, which uses MOD_AccionActual to show or hide
        ' ButtonSeleccionar.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Empty key makes the first Buscar skip repositioning.
        KeyBuscar = ""

        ' Order matters: the filter controls must be filled before Buscar reads them, and Buscar
        ' re-evaluates ButtonEditar after Inicia_Usuario has set it.
        Inicia_campos()
        Inicia_Usuario()
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Both buttons share Editar; the string picks the branch.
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

    '----------------------------------------------------------------------------------------------------------------
    'Llamadas a otros formularios
    '-------------------------------------------------
    Private Sub Nuevo()
        Dim F As New FormETratoCuadrillaEdit
        ' The dialog reads these globals: "Nuevo" with key 0, and the date text from DtpFecha in
        ' VELTEVIK_LlaveActual2. ShowDialog blocks, so Buscar reloads only after the dialog
        ' closes.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0

        VELTEVIK_LlaveActual2 = DtpFecha.Text.Trim

        F.ShowDialog()
        Call Buscar()
    End Sub
    ''' <summary>
    ''' Same handshake as Nuevo, but opens FormBTratoCuadrillaFichas; reached through Button2.
    ''' </summary>
    Private Sub Nuevo2()
        Dim F As New FormBTratoCuadrillaFichas
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = DtpFecha.Text.Trim
        F.ShowDialog()
        Call Buscar()
    End Sub
    '------------------------------------------------
    'Llamadas a otros formularios
    Private Sub Editar(ByVal Param As String)
        Dim F As New FormERemFicha

        ' With no current cell or an unselected one, nothing happens and no message is shown.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    KeyBuscar = DGVBuscar.Item("idFicha", DGVBuscar.CurrentCell.RowIndex).Value
                    Dim IdFichaSel As Long = DGVBuscar.Item("idFicha", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Access is granted when the user passes the L34 level 1 check or the RemFicha
                    ' row for this IdFicha has FichaPrivada equal to "No". Because Or is not
                    ' short-circuit, Lee_Tabla runs even when the permission check already
                    ' succeeds.
                    If Valida_Usuario("L34", 1) Or Lee_Tabla("RemFicha", "IdFicha=" & IdFichaSel, "FichaPrivada") = "No" Then
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar.Item("idFicha", DGVBuscar.CurrentCell.RowIndex).Value
                        ' Modal, so the form stays on this screen until the edit dialog closes.
                        F.ShowDialog()
                    Else
                        MsgBox("Usuario sin permiso. No se puede continuar.")
                    End If

                ElseIf Param = "Seleccionar" Then
                    ' The chosen worker is handed back through the VELTEVIK_LlaveActual2..7 globals
                    ' before the form closes.
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("idFicha", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual4 = DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual5 = DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual6 = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual7 = DGVBuscar.Item("Nficha", DGVBuscar.CurrentCell.RowIndex).Value

                    ' The globals above are written before Close so the calling form can read them
                    ' once this dialog returns.
                    Me.Close()
                    Buscar()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        ' Buscar opens the shared Conn itself and closes it after Fill, so callers need no open
        ' connection.
        Call Abre_Coneccion(False)
        ' Cleared on every reload; RowEnter sets it again once the user enters a row.
        EDICION = False
        ' The placeholders pass values by position, so their order must match the procedure's
        ' declared parameter order; AddWithValue only binds each name to its placeholder.
        Dim SQL As String = "exec TORVEREX_tratoCuadrilla_Buscar @Cliente,@Empresa,@Apellido1,@Apellido2,@Obra,@Cargo1,@Estado,@Rut,@Mes,@Ano,@Capataz,@Orden,@Fecha"

        Dim DAdapter As New System.Data.SqlClient.SqlDataAdapter(SQL, Conn)
        With DAdapter.SelectCommand.Parameters
            ' Concatenating with "" turns a Nothing global into an empty string.
            .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' Each IIf yields the box's text unchanged, so an empty box is sent as "".
            .AddWithValue("@Apellido1", IIf(TxtApellido1.Text <> "", TxtApellido1.Text, ""))
            .AddWithValue("@Apellido2", IIf(TxtApellido2.Text <> "", TxtApellido2.Text, ""))
            .AddWithValue("@Obra", IIf(ComboBoxObra.Text <> "", ComboBoxObra.Text, ""))
            .AddWithValue("@Cargo1", IIf(TxtCargo1.Text <> "", TxtCargo1.Text, ""))
            .AddWithValue("@Estado", IIf(ComboBoxestado.Text <> "", ComboBoxestado.Text, ""))
            .AddWithValue("@Rut", IIf(txtRut.Text <> "", txtRut.Text, ""))
            ' Month and year come from VELTEVIK_Fecha, not from DtpFecha.
            .AddWithValue("@Mes", IIf(Month(VELTEVIK_Fecha) <> 0, Month(VELTEVIK_Fecha), 0))
            .AddWithValue("@Ano", IIf(Year(VELTEVIK_Fecha) <> 0, Year(VELTEVIK_Fecha), 0))
            .AddWithValue("@Capataz", IIf(txtcapataz.Text <> "", txtcapataz.Text, ""))
            ' One of the three order names loaded in Inicia_campos; NumeroCuadrilla is
            ' preselected.
            .AddWithValue("@Orden", IIf(ComboBoxOrden.Text <> "", ComboBoxOrden.Text, ""))
            ' Sent as the picker's displayed text, so its format follows the DateTimePicker's
            ' format setting.
            .AddWithValue("@Fecha", IIf(DtpFecha.Text <> "", DtpFecha.Text, ""))
        End With
        Dim DSource As New BindingSource()
        Dim DTable As New DataTable
        Try
            DAdapter.Fill(DTable)
            DSource.DataSource = DTable
        Catch ex As Exception
            ' On a failed Fill, DSource.DataSource is never set, so the grid is bound to Nothing
            ' and shows no rows.
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        DGVBuscar.DataSource = DSource.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then
            ' Find returns -1 when no row matches. Example: KeyBuscar "57" found at position 3
            ' sets Position 3, rebinding to the BindingSource makes that row current, and the grid
            ' scrolls so row 3 is at the top; with -1 the scroll is skipped.
            Dim indice As Integer = DSource.Find("IdTratero", KeyBuscar)
            DSource.Position = indice
            DGVBuscar.DataSource = DSource
            If indice >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = indice
            End If
        End If

        ' Editar is offered again after a search only where the user holds F36 level 3.
        ButtonEditar.Enabled = IIf(Valida_Usuario("F36", 3) = True, True, False)

    End Sub

    ''' <summary>
    ''' Prints Lis_Cuadrillas.rpt with the same filters that Buscar uses, excluding none but sending
    ''' them as report parameters, and shows it modally in FormInformes. Any load, logon or
    ''' parameter error is caught and shown as a stop message.
    ''' </summary>
    Private Sub Imprimir()
        Dim MyReporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes

        Dim CIF As New CrystalDecisions.Shared.ConnectionInfo
        Dim CTS As CrystalDecisions.CrystalReports.Engine.Table
        Dim CTloi As CrystalDecisions.Shared.TableLogOnInfo
        Try
            MyReporte.Load(VELTEVIK_RutaInformes & "\Lis_Cuadrillas.rpt")
            ' Sets the credentials for the whole report; the loop below then sets server, database
            ' and user on each table individually.
            MyReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            CIF = New CrystalDecisions.Shared.ConnectionInfo
            ' Each report table gets its own logon and is re-pointed to VELTEVIK_Conn_bdatos.dbo.<table
            ' name>.
            For Each CTS In MyReporte.Database.Tables
                CIF.ServerName = VELTEVIK_Conn_ftp
                CIF.DatabaseName = VELTEVIK_Conn_bdatos
                CIF.UserID = VELTEVIK_Conn_usuario
                CIF.Password = VELTEVIK_Conn_clave
                CTloi = CTS.LogOnInfo
                CTloi.ConnectionInfo = CIF
                CTS.ApplyLogOnInfo(CTloi)
                CTS.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Location takes the form database.dbo.table, using the table's own name in the
                ' report.
                CTS.Location = VELTEVIK_Conn_bdatos & ".dbo." & CTS.Name
            Next

            ' Parameter names must match those defined in the report file, or SetParameterValue
            ' throws and the catch shows the message.
            MyReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            MyReporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            MyReporte.SetParameterValue("@Apellido1", IIf(TxtApellido1.Text <> "", TxtApellido1.Text, ""))
            MyReporte.SetParameterValue("@Apellido2", IIf(TxtApellido2.Text <> "", TxtApellido2.Text, ""))
            MyReporte.SetParameterValue("@Obra", IIf(ComboBoxObra.Text <> "", ComboBoxObra.Text, ""))
            MyReporte.SetParameterValue("@Cargo1", IIf(TxtCargo1.Text <> "", TxtCargo1.Text, ""))
            MyReporte.SetParameterValue("@Estado", IIf(ComboBoxestado.Text <> "", ComboBoxestado.Text, ""))
            MyReporte.SetParameterValue("@Rut", IIf(txtRut.Text <> "", txtRut.Text, ""))
            MyReporte.SetParameterValue("@mes", IIf(Month(VELTEVIK_Fecha) <> 0, Month(VELTEVIK_Fecha), 0))
            MyReporte.SetParameterValue("@ano", IIf(Year(VELTEVIK_Fecha) <> 0, Year(VELTEVIK_Fecha), 0))
            MyReporte.SetParameterValue("@Capataz", IIf(txtcapataz.Text <> "", txtcapataz.Text, ""))
            MyReporte.SetParameterValue("@orden", IIf(ComboBoxOrden.Text <> "", ComboBoxOrden.Text, ""))
            MyReporte.SetParameterValue("@fecha", IIf(DtpFecha.Text <> "", DtpFecha.Text, ""))

            ' ShowDialog blocks until the viewer is closed.
            f.CrystalReportViewer1.ReportSource = MyReporte

            f.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub Inicia_campos()
        ' Shows only the month number of VELTEVIK_Fecha.
        TxtMes.Text = (Month(VELTEVIK_Fecha))
        TxtApellido1.Text = ""
        ComboBoxOrden.Items.Clear()

        ' These texts are passed as @Orden to the search procedure. Index 0 makes NumeroCuadrilla
        ' the default order.
        ComboBoxOrden.Items.Add("NumeroCuadrilla")
        ComboBoxOrden.Items.Add("Apellido1")
        ComboBoxOrden.Items.Add("NFicha")
        ComboBoxOrden.SelectedIndex = 0

        ' Not cleared first, unlike ComboBoxOrden; Load calls Inicia_campos once. Index 0 is a
        ' blank entry, so SelectedIndex 1 preselects aEstadoRem(0).
        ComboBoxestado.Items.Add("")
        ComboBoxestado.Items.Add(aEstadoRem(0))
        ComboBoxestado.Items.Add(aEstadoRem(1))
        ComboBoxestado.Items.Add(aEstadoRem(2))
        ComboBoxestado.SelectedIndex = 1

        ' ComboBoxObra is disabled, so every search, duplicate and calculation uses VELTEVIK_Obra.
        ComboBoxObra.Text = VELTEVIK_Obra

        ' Turned off here, but Inicia_Usuario and every Buscar turn it back on for users with F36
        ' level 3.
        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' Seleccionar mode is the one whose Editar branch fills the globals and closes the form.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' The Obra column header takes the same caption as LabelObra.
        For Each X As DataGridViewColumn In DGVBuscar.Columns
            If X.Name = "Obra" Then
                X.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub

    Private Sub Inicia_Usuario()

        ' F36 levels map as: 2 for Nuevo and Duplicar, 3 for Editar, 4 for Eliminar.
        ButtonNuevo.Enabled = IIf(Valida_Usuario("F36", 2) = True, True, False)
        ButtonEditar.Enabled = IIf(Valida_Usuario("F36", 3) = True, True, False)
        ButtonEliminar.Enabled = IIf(Valida_Usuario("F36", 4) = True, True, False)
        ButtonDuplicar.Enabled = IIf(Valida_Usuario("F36", 2) = True, True, False)

    End Sub

    ''' <summary>
    ''' Saves the current grid row through TORVEREX_TratoCuadrillaDet_Grabar. It reads attendance,
    ''' state, capataz, key, percentage and crew number from the row, turning DBNull into "" or 0.
    ''' It then reloads the grid; any exception is caught and shown as a message.
    ''' </summary>
    Private Sub graba_detalle()

        Dim IdTratero As Double
        Dim valPorcentaje As Double
        Dim numCuadrilla As Double
        Dim fecha As String
        Dim valAsiste As String
        Dim Estado As String
        Dim Capataz As String

        Dim comboboxcelda As New DataGridViewComboBoxCell
        Dim checkcelda As New DataGridViewCheckBoxCell

        ' Assigning a Date to a String uses the current culture format, which differs from the
        ' picker Text used by the other procedures.
        fecha = DtpFecha.Value

        Try
            ' The cast to DataGridViewCheckBoxCell throws if Asiste is another cell type. A bool
            ' value becomes "True" or "False"; an empty cell with Nothing throws. Both cases end
            ' up in the catch.
            checkcelda = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("Asiste")
            valAsiste = checkcelda.Value.ToString

            comboboxcelda = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("estado")
            ' FormattedValue is the text shown in the combo cell, not its underlying value.
            Estado = comboboxcelda.FormattedValue.ToString

            Capataz = IIf(IsDBNull(DGVBuscar.Item("Capataz", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Capataz", DGVBuscar.CurrentCell.RowIndex).Value)
            IdTratero = IIf(IsDBNull(DGVBuscar.Item("IdTratero", DGVBuscar.CurrentCell.RowIndex).Value), 0, DGVBuscar.Item("IdTratero", DGVBuscar.CurrentCell.RowIndex).Value)
            valPorcentaje = IIf(IsDBNull(DGVBuscar.Item("Porcentaje", DGVBuscar.CurrentCell.RowIndex).Value), 0, DGVBuscar.Item("Porcentaje", DGVBuscar.CurrentCell.RowIndex).Value)
            numCuadrilla = IIf(IsDBNull(DGVBuscar.Item("Cuadrilla", DGVBuscar.CurrentCell.RowIndex).Value), 0, DGVBuscar.Item("Cuadrilla", DGVBuscar.CurrentCell.RowIndex).Value)

            If IsNothing(DGVBuscar.CurrentCell) = False Then
                If DGVBuscar.CurrentCell.Selected = True Then
                    ' Lets the Buscar below reselect the row that was just saved.
                    KeyBuscar = DGVBuscar.Item("IdTratero", DGVBuscar.CurrentCell.RowIndex).Value
                    Call Abre_Coneccion(False)
                    Dim Comando As New SqlCommand
                    Comando.CommandText = "exec TORVEREX_TratoCuadrillaDet_Grabar @IdTratero,@Fecha,@Cuadrilla,@Porcentaje,@Asiste,@Estado,@Capataz"
                    Comando.Parameters.AddWithValue("@IdTratero", IdTratero)
                    Comando.Parameters.AddWithValue("@Fecha", fecha & "")
                    Comando.Parameters.AddWithValue("@Cuadrilla", numCuadrilla)
                    Comando.Parameters.AddWithValue("@Porcentaje", valPorcentaje)
                    Comando.Parameters.AddWithValue("@Asiste", valAsiste & "")
                    Comando.Parameters.AddWithValue("@Estado", Estado & "")
                    Comando.Parameters.AddWithValue("@Capataz", Capataz & "")
                    Comando.Connection = Conn
                    Comando.ExecuteNonQuery()
                    ' The connection opened above is closed by the Cierra_Coneccion inside Buscar.
                    Call Buscar()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        ' The And operator evaluates both sides. The EDICION test keeps value changes made during
        ' rebinding from being saved.
        If IsNothing(DGVBuscar.CurrentCell) = False And EDICION = True Then

            ' These are position indexes in DGVBuscar. Reordering the grid's or the procedure's
            ' columns changes which edits are saved; column 7 is handled as the Cuadrilla column.
            If e.ColumnIndex = 7 Or e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 12 Or e.ColumnIndex = 17 Then
                Dim t As Double

                If e.ColumnIndex = 7 Then
                    ' If evaluacuadrilla writes a suggested number, that write raises this event
                    ' again for column 7. On that second pass the typed number equals the
                    ' suggestion, so no further prompt appears.
                    evaluacuadrilla(DGVBuscar.Item("Cuadrilla", e.RowIndex).Value.ToString)
                End If

                ' Checked for any of the listed columns, not just Porcentaje. TryParse uses the
                ' current culture, so "12,5" and "12.5" parse differently by locale; on failure
                ' nothing is saved.
                If Double.TryParse(DGVBuscar.Item("Porcentaje", e.RowIndex).Value.ToString, t) = False Then
                    MsgBox("Porcentaje debe ser un valor numerico")
                    Exit Sub
                End If

                Call graba_detalle()
                ' Runs even when graba_detalle skipped its save.
                Call Buscar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parses the current row's Cuadrilla cell directly. It asks TORVEREX_tratoCuadrilla_ChequeaNro
    ''' for a crew number for this obra and date, and offers it only when the typed number is
    ''' higher. Example: typed 9 with 6 returned triggers the prompt, and Yes writes 6; typed 4 with
    ''' 6 returned leaves the cell unchanged.
    ''' </summary>
    Private Sub evaluacuadrilla(ByVal valor As String)
        Dim n As Integer
        If Int32.TryParse(DGVBuscar.Item("Cuadrilla", DGVBuscar.CurrentCell.RowIndex).Value.ToString, n) = False Then
            MsgBox("Debe llenar primero el número de la cuadrilla Valor Númerico")
        Else
            'traer siguiente cuadrilla valida
            Call Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Dim numero As Integer = 0
            Comando.CommandText = "exec TORVEREX_tratoCuadrilla_ChequeaNro @Numero,@Cliente,@Empresa,@Obra,@Fecha"
            Comando.Parameters.AddWithValue("@Numero", n)
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Comando.Parameters.AddWithValue("@Obra", ComboBoxObra.Text)
            Comando.Parameters.AddWithValue("@Fecha", DtpFecha.Text)
            ' CommandTimeout is in seconds.
            Comando.CommandTimeout = 15000
            Comando.Connection = Conn
            Dim Datos As SqlDataReader
            Datos = Comando.ExecuteReader
            ' Only the first row's numero column is read; a missing row or DBNull leaves 0, which
            ' means no suggestion.
            If Datos.Read Then
                numero = IIf(IsDBNull(Datos.Item("numero")), 0, Datos.Item("numero"))
            End If
            ' The reader is closed before the connection, as the shared Conn requires.
            Datos.Close()
            Call Cierra_Coneccion()
            If numero > 0 Then
                If n > numero Then
                    If MsgBox("La Cuadrilla siguiente es: " & numero & vbCr & " ¿ Desea aplicar este numero ?", vbYesNo) = vbYes Then
                        DGVBuscar.Item("Cuadrilla", DGVBuscar.CurrentCell.RowIndex).Value = numero
                    End If
                End If
            End If
        End If

    End Sub


    Private Sub ComboBoxNomina_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Buscar()
    End Sub


    ''' <summary>
    ''' Handling the event with an empty body suppresses the grid's default error dialog for cell
    ''' format and parse errors.
    ''' </summary>
    Private Sub DGVBuscar_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVBuscar.DataError
    End Sub

    Private Sub DGVBuscar_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.RowEnter
        ' Re-enables inline saving after Buscar cleared it.
        EDICION = True
    End Sub

    ''' <summary>
    ''' Copies the currently filtered crews from DtpFecha to DTPFechaDup through
    ''' TORVEREX_tratoCuadrilla_duplicar. It then shows the target date. Example: copying from one
    ''' day to the next leaves the grid listing the next day's rows.
    ''' </summary>
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        If DGVBuscar.Rows.Count = 0 Then
            MsgBox("No existen cuadrillas a duplicar")
            Exit Sub
        End If

        If MsgBox("Se duplicaran las Cuadrillas a la Fecha indicada " & vbCr & " ¿ Esta Seguro ?", vbYesNo) = vbYes Then

            Try
                Call Abre_Coneccion(False)
                Dim Str As String
                ' Same filters as Buscar without @Orden, plus @FechaDup, in positional order.
                Str = "exec TORVEREX_tratoCuadrilla_duplicar @Cliente,@Empresa,@Apellido1,@Apellido2,@Obra,@Cargo1,@Estado,@Rut,@Mes,@Ano,@Capataz,@Fecha,@FechaDup"

                Dim Comando2 As New SqlCommand
                Call Abre_Coneccion(False)
                Comando2.CommandText = Str
                With Comando2.Parameters
                    .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    .AddWithValue("@Apellido1", IIf(TxtApellido1.Text <> "", TxtApellido1.Text, ""))
                    .AddWithValue("@Apellido2", IIf(TxtApellido2.Text <> "", TxtApellido2.Text, ""))
                    .AddWithValue("@Obra", IIf(ComboBoxObra.Text <> "", ComboBoxObra.Text, ""))
                    .AddWithValue("@Cargo1", IIf(TxtCargo1.Text <> "", TxtCargo1.Text, ""))
                    .AddWithValue("@Estado", IIf(ComboBoxestado.Text <> "", ComboBoxestado.Text, ""))
                    .AddWithValue("@Rut", IIf(txtRut.Text <> "", txtRut.Text, ""))
                    .AddWithValue("@Mes", IIf(Month(VELTEVIK_Fecha) <> 0, Month(VELTEVIK_Fecha), 0))
                    .AddWithValue("@Ano", IIf(Year(VELTEVIK_Fecha) <> 0, Year(VELTEVIK_Fecha), 0))
                    .AddWithValue("@Capataz", IIf(txtcapataz.Text <> "", txtcapataz.Text, ""))
                    .AddWithValue("@Fecha", IIf(DtpFecha.Text <> "", DtpFecha.Text, ""))
                    .AddWithValue("@FechaDup", IIf(DTPFechaDup.Text <> "", DTPFechaDup.Text, ""))
                End With
                Comando2.Connection = Conn
                Comando2.ExecuteNonQuery()
                ' Moving DtpFecha to the target date makes the Buscar below list the new copies.
                DtpFecha.Text = DTPFechaDup.Text
                Call Buscar()
            Catch ex As Exception
                MsgBox("No es posible Duplicar Cuadrillas : " & ex.Message)
            Finally
                ' Runs even when the duplicate fails.
                Call Cierra_Coneccion()
            End Try
        End If
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' Val returns a Double, which is stored as text in the String field;
                ' Val(KeyBuscar) converts it back for the BigInt parameter.
                KeyBuscar = Val(DGVBuscar.Item("IdTratero", DGVBuscar.CurrentCell.RowIndex).Value)
                ' Only an explicit Yes continues.
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_TratoCuadrilla_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prmClient As New SqlClient.SqlParameter("@IdTratero", SqlDbType.BigInt)
                prmClient.Value = Val(KeyBuscar)
                cmd.Parameters.Add(prmClient)

                ' A string longer than the declared size of 10 is cut to 10 characters when sent.
                Dim prmf As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
                prmf.Value = DtpFecha.Text.Trim
                cmd.Parameters.Add(prmf)

                Dim dr As SqlClient.SqlDataReader
                Try
                    ' The reader is opened only to run the procedure; no rows are read.
                    dr = cmd.ExecuteReader
                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                End Try

                Call Cierra_Coneccion()

                ' Records the removal in Graba_Notas under "T.Cuadrillas" with the row key, obra
                ' and date.
                Call Graba_Notas("T.Cuadrillas", CLng(Val(KeyBuscar)), "Elimina", "Elimina Registro Cuadrilla Obra" & ComboBoxObra.Text & " Fecha:" & DtpFecha.Text.Trim)

                Call Buscar()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
    End Sub

    ''' <summary>
    ''' Resets both period pickers to today before the calculation panel is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DateTimePicker1.Value = Date.Today.ToString
        DateTimePicker2.Value = Date.Today.ToString
        PanelEditarNro.Visible = True
    End Sub

    Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click

        ' DateDiff counts days from desde to hasta. A negative result means hasta is before desde;
        ' for example, desde 10 and hasta 5 gives -5, which is rejected. Equal dates give 0 and
        ' are allowed.
        If DateDiff("d", DateTimePicker1.Value.ToShortDateString, DateTimePicker2.Value.ToShortDateString) < 0 Then
            MsgBox("Debe Ingresar Periodo Valido")
            Exit Sub
        End If

        Try
            Call Abre_Coneccion(False)

            ' The square brackets only quote the procedure name in SQL.
            Dim cmd As New SqlClient.SqlCommand("[TORVEREX_TratoCuadrillaCalcular2]", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmClient As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmClient.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prmClient)

            Dim prmEmp As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prmEmp)

            Dim prmFechadesde As New SqlClient.SqlParameter("@fechadesde", SqlDbType.VarChar, 10)
            prmFechadesde.Value = DateTimePicker1.Text.Trim
            cmd.Parameters.Add(prmFechadesde)

            Dim prmFechahasta As New SqlClient.SqlParameter("@fechahasta", SqlDbType.VarChar, 10)
            prmFechahasta.Value = DateTimePicker2.Text.Trim
            cmd.Parameters.Add(prmFechahasta)

            ' The calculation uses the obra shown in ComboBoxObra, limited to 10 characters.
            Dim prmobra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            prmobra.Value = ComboBoxObra.Text
            cmd.Parameters.Add(prmobra)

            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            ' Shown after ExecuteReader returns, which means the procedure has run without raising
            ' an error.
            MsgBox("Proceso de Cálculo Finalizado")

        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

        ' The close and the panel hide sit outside the Try, so they run after either success or an
        ' error message.
        Call Cierra_Coneccion()

        PanelEditarNro.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Nuevo2()
    End Sub
End Class
