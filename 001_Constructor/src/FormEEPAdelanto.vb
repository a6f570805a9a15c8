' Shows the advances recorded against one payment-statement administration record, whose id is in
' TxtIdEPAdmin. It lets the user add, edit, delete and invoice those advances through child
' dialogs, and it moves the record through its approval states. Load reads the header through a
' stored procedure, fills the advance grid and its total, and locks the controls; each activation
' then refills the detail grid and the return figures for its selected row. Each query the form
' runs itself opens the shared connection Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion before the next one starts. Child dialogs receive their inputs through the
' shared VELTEVIK_ globals, set just before ShowDialog, and the grids are refilled after the
' dialog closes. Saves go through Grabar, whose Grabacion_ok flag callers check before logging
' states or notes.
Option Compare Text

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel


Public Class FormEEPAdelanto

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load; nothing in this form reads it afterwards.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Id of the advance row to reselect when Llena_Adelantos refills the grid; zero means no
    ''' reselection. The edit, delete and invoice handlers set it before they refill.
    ''' </summary>
    Public KeyBuscar As Int64
    ''' <summary>
    ''' Detail-grid counterpart of KeyBuscar, matched on IdEPCabeza. Within this form it is only
    ''' ever set to zero, so Llena_Detalle reselects only if a caller sets it.
    ''' </summary>
    Public KeyBuscar1 As Int64
    ''' <summary>
    ''' True when the last call to Grabar stored the data.
    ''' </summary>
    Private Grabacion_ok As Boolean

    ''' <summary>
    ''' Activated fires each time the form regains focus, including after every child dialog closes,
    ''' so both reloads happen then. Muestra_Devolucion must run after Llena_Detalle because it
    ''' reads the current row of the newly bound grid.
    ''' </summary>
    Private Sub FormEEPAdelanto_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Llena_Detalle()
        Call Muestra_Devolucion()
    End Sub

    Private Sub FormEEPAdelanto_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEEPAdelanto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller passes action and document id through the shared VELTEVIK_ globals. They must be
        ' read here because every child dialog opened from this form overwrites them.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Every query, save and child call in this form reads this id, so it must be set before
        ' Inicia_campos.
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual
        KeyBuscar = 0
        KeyBuscar1 = 0
        ' Order matters here. Inicia_campos loads TxtEstadoAprobado from the database,
        ' Activa_Campos(3) reads that value to enable ButtonAprobado and ButtonFacturar, and
        ' Llena_Adelantos then fills the grid and the total in read-only mode.
        Call Inicia_campos()
        Call Activa_Campos(3)
        Call Llena_Adelantos()
    End Sub

    Private Sub Inicia_campos()


        ' The four return types come from the shared aTipoDevAdelantoEP array. Index 0 is
        ' preselected so the combo has a value before the header row is read.
        ComboTipoDev.Items.Clear()
        ComboTipoDev.Items.Add(aTipoDevAdelantoEP(0))
        ComboTipoDev.Items.Add(aTipoDevAdelantoEP(1))
        ComboTipoDev.Items.Add(aTipoDevAdelantoEP(2))
        ComboTipoDev.Items.Add(aTipoDevAdelantoEP(3))
        ComboTipoDev.SelectedIndex = 0

        ' These defaults stay only when the header query returns no row; otherwise the values read
        ' below replace them.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")

        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        'CORRECCION AL PROBAR XP. ESTAMOS USANDO IDE .NET FRAMEWORK 2 DONDE HAY BUGS AL USAR SELECTMODE
        DGVAdelantos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVAdelantos.MultiSelect = False

        DGVDetalle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVDetalle.MultiSelect = False

        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        ' Loads the header of the record. A DBNull column becomes empty text, so a missing value
        ' clears its box rather than leaving the default.
        Call Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand()
        Cmd.CommandText = "exec TORVEREX_epadmincabeza_editar @IdEPAdmin"
        Cmd.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Cmd.Connection = Conn
        Dim dp As SqlDataReader = Cmd.ExecuteReader()

        If dp.Read() Then
            TxtNroContrato.Text = IIf(DBNull.Value.Equals(dp("NroContrato")) = True, "", dp("NroContrato"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dp("Nombre")) = True, "", dp("Nombre"))
            TxtFecha.Text = IIf(DBNull.Value.Equals(dp("FEmision")) = True, "", dp("FEmision"))
            TxtObra.Text = IIf(DBNull.Value.Equals(dp("Obra")) = True, "", dp("Obra"))
            ComboTipoDev.Text = IIf(DBNull.Value.Equals(dp("TipoDevAdelanto")) = True, "", dp("TipoDevAdelanto"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(dp("Estado")) = True, "", dp("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dp("EstadoAprobadoAdel")) = True, "", dp("EstadoAprobadoAdel"))
            TxtMoneda.Text = IIf(DBNull.Value.Equals(dp("Moneda")) = True, "", dp("Moneda"))

        End If

        dp.Close()
        Call Cierra_Coneccion()

        ' The label shows VELTEVIK_NombreCR, which the caller sets; the header's own Obra column
        ' goes to TxtObra.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' n selects the mode: 1 unlocks only the header, 2 unlocks the header and the resources panel
    ''' with printing, 3 makes the form read-only. Any other value changes only the approval
    ''' buttons.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' rutina que segun el valor de 'n' activa / desactiva los controles de la pantalla

        If n = 1 Then
            'editar
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False

        ElseIf (n = 2) Then
            ' nuevo 
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True

        ElseIf (n = 3) Then
            PanelCabeza.Enabled = False
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = False
            ' In read-only mode, editing is offered only to users whom Valida_Usuario grants level
            ' 3 on F18.
            ButtonEditar.Enabled = Valida_Usuario("F18", 3)
            ButtonImprimir.Enabled = True
        End If


        ' In the initial approval state ButtonAprobado is disabled and ButtonFacturar keeps its
        ' current value. Otherwise invoicing is enabled only at aEstadoAprobado(2).
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
            If Not TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                ButtonFacturar.Enabled = False
            Else
                ButtonFacturar.Enabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Binds the advance DataTable directly, and goes through the BindingSource only when a key
    ''' must be reselected. It ends by refreshing the total.
    ''' </summary>
    Private Sub Llena_Adelantos()

        Dim I As Integer
        Dim Consulta_sql As String

        Call Abre_Coneccion(False)
        Consulta_sql = "exec TORVEREX_epadelantos_buscar @IdEPAdmin"
        Dim Com As New SqlClient.SqlDataAdapter(Consulta_sql, Conn)
        Com.SelectCommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Dim Dtb As New DataTable
        Dim Bs As New BindingSource
        Com.Fill(Dtb)
        Bs.DataSource = Dtb
        DGVAdelantos.DataSource = Bs.DataSource

        Call Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            'buscar key
            I = Bs.Find("IdEPAdelanto", KeyBuscar)
            ' Find returns -1 when the id is no longer present, for example after a deletion; the
            ' scroll below is then skipped.
            Bs.Position = I
            DGVAdelantos.DataSource = Bs
            If Not I < 0 Then DGVAdelantos.FirstDisplayedScrollingRowIndex = I
        End If

        Call Suma()
    End Sub

    ''' <summary>
    ''' Fills the detail grid with the statements for this record. The fixed wide date range, the
    ''' empty third argument and aEstadoAprobado(2) as the approval filter are passed to the
    ''' procedure unchanged.
    ''' </summary>
    Private Sub Llena_Detalle()
        Dim I As Integer
        Dim Consulta_sql As String

        Call Abre_Coneccion(False)
        Consulta_sql = "exec TORVEREX_epCabeza_buscar @IdEPAdmin,'01/01/2000','01/01/2090','',@EstadoAprobado"
        Dim Com As New SqlClient.SqlDataAdapter(Consulta_sql, Conn)
        Com.SelectCommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Com.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", aEstadoAprobado(2))
        Dim Dtb As New DataTable
        Dim Bs As New BindingSource
        Com.Fill(Dtb)

        Bs.DataSource = Dtb
        DGVDetalle.DataSource = Bs.DataSource

        Call Cierra_Coneccion()
        If KeyBuscar1 <> 0 Then
            'buscar key
            I = Bs.Find("IdEPCabeza", KeyBuscar1)
            Bs.Position = I
            DGVDetalle.DataSource = Bs
            If Not I < 0 Then DGVDetalle.FirstDisplayedScrollingRowIndex = I
        End If
    End Sub
    ''' <summary>
    ''' Stores the return type and the approval state for the record through a stored procedure. The
    ''' flag is cleared first, so any exception leaves it False.
    ''' </summary>
    Private Sub Grabar()
        Grabacion_ok = False
        Try
            Dim Cmd As SqlClient.SqlCommand
            Call Abre_Coneccion(False)
            Cmd = New SqlClient.SqlCommand("TORVEREX_epadmincabeza_GrabarAdelanto", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Pm1 As New SqlClient.SqlParameter("@idepadmin", SqlDbType.BigInt)
            ' Val turns an empty or non-numeric id into 0 instead of throwing.
            Pm1.Value = Val(TxtIdEPAdmin.Text)
            Cmd.Parameters.Add(Pm1)

            Dim Pm3 As New SqlClient.SqlParameter("@TipoDevAdelanto", SqlDbType.VarChar, 30)
            Pm3.Value = ComboTipoDev.Text
            Cmd.Parameters.Add(Pm3)

            Dim Pm5 As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Pm5.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(Pm5)

            Cmd.ExecuteReader()
            ' Set only after the call returns without error. On failure the Catch shows the
            ' exception, and the controls stay in their current mode.
            Grabacion_ok = True
            Call Cierra_Coneccion()

            ' After a successful save the form goes back to read-only.
            Call Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
            Call Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Two separate checks block changes to an approved record: the trimmed literal "APROBADO" and
    ''' the shared aEstadoAprobado(2) value.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Grabacion_bien As Boolean = True

        If TxtEstadoAprobado.Text.Trim.ToUpper = "APROBADO" Then
            MessageBox.Show("La Retención está en estado Aprobado! no puede ser modificada", "Estado de Pago - Retenciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        ' Grabacion_bien only records this check; an empty return type skips the whole save.
        If ComboTipoDev.Text = "" Then
            MsgBox("Debe agregar Tipo Devolucion.")
            Grabacion_bien = False
        End If

        If Grabacion_bien Then
            ' Saving a document that is awaiting approval drops it back to the initial state and
            ' deletes its approvers, so it must be sent again. The state is changed before Grabar
            ' so that the reset is stored; the approvers are deleted only once the save succeeds.
            Dim EstadoPrevio As String = TxtEstadoAprobado.Text
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
            End If

            Grabar()
            ' On failure the on-screen state and the approval button are put back as they were
            ' before the reset. For example, a record awaiting approval shows aEstadoAprobado(1)
            ' again and no approvers are deleted.
            If Not Grabacion_ok Then
                TxtEstadoAprobado.Text = EstadoPrevio
                If EstadoPrevio = aEstadoAprobado(1) Then ButtonAprobado.Enabled = True
                Exit Sub
            End If
            If EstadoPrevio = aEstadoAprobado(1) Then
                ' borra aprobadores si vuelve a estado 0.inicial
                Call Borra_Aprobadores("Adelantos Est Pago", Val(TxtIdEPAdmin.Text))
            End If
            ' The state log is written after every successful save, whether or not the state
            ' changed.
            Call Graba_Estados("Adelantos Est Pago", Val(TxtIdEPAdmin.Text), "Estado", TxtEstadoAprobado.Text)
            Call Graba_Notas("Adelantos Est Pago", Val(TxtIdEPAdmin.Text), "Modifica", "Modifica Adelantos Est Pago Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
        End If
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Option Compare Text makes this comparison case-insensitive, so "APROBADO" and "aprobado"
        ' also match.
        If TxtEstadoAprobado.Text = "Aprobado" Then
            MsgBox("Adelanto Aprobado. No se puede editar.")
        Else
            Call Activa_Campos(2)
        End If
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click

        Dim f As New FormEEPAdelantoEdit

        ' Non-numeric return boxes are forced to 0 so that the CDbl calls below cannot throw.
        If Not IsNumeric(TxtDevolucion1.Text) Then
            TxtDevolucion1.Text = 0
        End If

        If Not IsNumeric(TxtDevolucion2.Text) Then
            TxtDevolucion2.Text = 0
        End If

        ' Creation is refused when the assigned amount is nonzero and fully covered by progress.
        ' For example, assignment 1,000.00 with progress 1,000.00 gives 0 and is refused;
        ' assignment 0 is always allowed.
        If CDbl(TxtDevolucion1.Text) - CDbl(TxtDevolucion2.Text) = 0 And CDbl(TxtDevolucion1.Text) <> 0 Then
            MsgBox("Subcontrato con saldo de asignación 0. No se pueden crear adelantos")
        Else
            ' The edit dialog reads the action, a key of 0 for a new row, the parent id and the
            ' currency from the globals. The assignment amount is written straight into its text
            ' box.
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = TxtIdEPAdmin.Text
            VELTEVIK_LlaveActual3 = TxtMoneda.Text
            f.TxtMontoAsignacion.Text = TxtDevolucion1.Text

            ' The dialog is modal, so the total and the grid are reloaded only after it closes.
            ' KeyBuscar keeps its last value here, so the row it names is reselected if it still
            ' exists.
            f.ShowDialog()
            Call Suma()
            Call Llena_Adelantos()
        End If

    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected advance and remembers its id in KeyBuscar, so the row
    ''' is reselected when the grid is refilled.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim f As New FormEEPAdelantoEdit

        If Not IsNothing(DGVAdelantos.CurrentCell) Then
            ' A grid can have a current cell that is not selected, so both conditions are required
            ' before a row counts as chosen.
            If DGVAdelantos.CurrentCell.Selected Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdEPAdmin.Text
                VELTEVIK_LlaveActual3 = TxtMoneda.Text
                f.TxtMontoAsignacion.Text = TxtDevolucion1.Text

                f.ShowDialog()
                Call Suma()
                Call Llena_Adelantos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected advance after confirmation, but only while it has no invoice.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click

        ' verifiza si se ha seleccionado columna
        If Not IsNothing(DGVAdelantos.CurrentCell) Then
            If DGVAdelantos.CurrentCell.Selected Then
                KeyBuscar = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                ' A nonzero Facturado value means the advance is invoiced, and deletion is blocked
                ' before the confirmation prompt.
                If DGVAdelantos.Item("Facturado", DGVAdelantos.CurrentCell.RowIndex).Value <> 0 Then
                    MsgBox("Adelanto con Factura. No se puede eliminar.")
                Else
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                    Call Abre_Coneccion(False)

                    Dim Cmd As New SqlClient.SqlCommand("TORVEREX_epadelantos_Eliminar", Conn)
                    Cmd.CommandType = CommandType.StoredProcedure

                    Dim pm1 As New SqlClient.SqlParameter("@IdEPAdelanto", SqlDbType.BigInt)
                    pm1.Value = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(pm1)

                    ' A failed delete is reported, but the total and the grid are still refreshed.
                    ' If the row is gone, the reselect by KeyBuscar finds nothing and does not
                    ' scroll.
                    Try
                        Cmd.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Call Cierra_Coneccion()
                    Call Suma()
                    Call Llena_Adelantos()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    ''' <summary>
    ''' Shows SumaNeto from the first result row. DBNull becomes empty text, which ButtonEnviar
    ''' later treats as 0; if there is no row, the previous text stays.
    ''' </summary>
    Private Sub Suma()
        Dim Resultado As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand

        Call Abre_Coneccion(False)
        Cmd = New SqlClient.SqlCommand
        Cmd.CommandText = "exec TORVEREX_epadelantos_Suma @IdEPAdmin"
        Cmd.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Cmd.Connection = Conn
        Resultado = Cmd.ExecuteReader()
        ' Se forza a que lea el resultado
        If Resultado.Read() Then
            TxtTotalAdelantos.Text = IIf(DBNull.Value.Equals(Resultado("SumaNeto")) = True, "", Resultado("SumaNeto"))
        End If

        Resultado.Close()
        Call Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Opens either the invoicing dialog or the linked purchase document for the selected advance,
    ''' but only when the record is approved.
    ''' </summary>
    Private Sub ButtonFacturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFacturar.Click
        ' solo facturar si esta aprobado el EP
        If Not TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            ' The Exit Sub makes approval at aEstadoAprobado(2) a precondition for both branches
            ' below.
            MsgBox("Debe aprobar Adelanto para continuar.")
            Exit Sub
        End If

        If Not IsNothing(DGVAdelantos.CurrentCell) Then
            If DGVAdelantos.CurrentCell.Selected Then

                ' buscar si viene de una factura
                Dim ResultadoHermano As SqlClient.SqlDataReader
                Dim CmdHermano As SqlClient.SqlCommand
                ' Zero and empty text mean that no purchase document is linked to the advance.
                Dim aIdCabezaHermano As Int64 = 0
                Dim aTipoDocHermano As String = ""

                Call Abre_Coneccion(False)
                CmdHermano = New SqlClient.SqlCommand
                CmdHermano.CommandText = "exec TORVEREX_CompDocCabeza_buscarepadelanto @IdEPAdelanto"
                CmdHermano.Parameters.AddWithValue("@IdEPAdelanto", DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value)
                CmdHermano.Connection = Conn
                ResultadoHermano = CmdHermano.ExecuteReader()


                ' When a linked document row exists, its id and type are read; a DBNull type
                ' becomes "0".
                If ResultadoHermano.Read() Then
                    aIdCabezaHermano = IIf(DBNull.Value.Equals(ResultadoHermano("IdCabeza")) = True, "", ResultadoHermano("IdCabeza"))
                    aTipoDocHermano = IIf(DBNull.Value.Equals(ResultadoHermano("TipoDoc")) = True, "0", ResultadoHermano("TipoDoc"))
                End If

                ResultadoHermano.Close()
                Call Cierra_Coneccion()

                ' With no linked document, the invoicing dialog gets the advance id and the
                ' currency. Otherwise the purchase document form opens that document by id and
                ' type.
                If aIdCabezaHermano = 0 Then
                    Dim f As New FormEEPAdelantoFacturar

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = TxtMoneda.Text
                    KeyBuscar = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                    f.ShowDialog()

                ElseIf (aIdCabezaHermano <> 0) Then
                    Dim fdoc As New FormECompraDoc

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = aIdCabezaHermano
                    VELTEVIK_LlaveActual2 = aTipoDocHermano

                    KeyBuscar = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value

                    fdoc.ShowDialog()

                End If
                ' Runs after either dialog and reselects the advance through KeyBuscar.
                Call Llena_Adelantos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    ''' <summary>
    ''' Content clicks, plain clicks and cursor changes on the detail grid all recompute the return
    ''' figures for its current row.
    ''' </summary>
    Private Sub DGVDetalle_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDetalle.CellContentClick
        Call Muestra_Devolucion()
    End Sub

    Private Sub DGVDetalle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVDetalle.Click
        Call Muestra_Devolucion()
    End Sub

    Private Sub DGVDetalle_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVDetalle.CursorChanged
        Call Muestra_Devolucion()
    End Sub

    Private Sub Muestra_Devolucion()
        ' All six boxes start at 0, so without a selected row or a result row they show 0.00.
        TxtDevolucion1.Text = 0
        TxtDevolucion2.Text = 0
        TxtDevolucion3.Text = 0
        TxtDevolucion4.Text = 0
        TxtDevolucion5.Text = 0
        TxtDevolucion6.Text = 0

        If Not IsNothing(DGVDetalle.CurrentCell) Then
            If DGVDetalle.CurrentCell.Selected Then
                Call Abre_Coneccion(False)
                Dim Cmd As New SqlClient.SqlCommand()
                Cmd.CommandText = "exec TORVEREX_epadelantos_VerDevolucion @IdEPAdmin,@IdEPCabeza"
                Cmd.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
                Cmd.Parameters.AddWithValue("@IdEPCabeza", DGVDetalle.Item("IdEPCabeza", DGVDetalle.CurrentCell.RowIndex).Value)
                Cmd.Connection = Conn
                Dim dp As SqlDataReader = Cmd.ExecuteReader()

                If dp.Read() Then
                    TxtDevolucion1.Text = IIf(DBNull.Value.Equals(dp("MontoAsigna")) = True, 0, dp("MontoAsigna"))
                    TxtDevolucion2.Text = IIf(DBNull.Value.Equals(dp("AvanceEP")) = True, 0, dp("AvanceEP"))
                    TxtDevolucion3.Text = IIf(DBNull.Value.Equals(dp("PorcAvanceEP")) = True, 0, dp("PorcAvanceEP"))
                    ' The fourth box is AcumDevolver plus DevueltoEPAntes, with DBNull counted as
                    ' 0. For example, 300 and 200 give 500, and the sixth box then gets 500 − 200
                    ' = 300.
                    TxtDevolucion4.Text = IIf(DBNull.Value.Equals(dp("AcumDevolver")) = True, 0, dp("AcumDevolver")) + IIf(DBNull.Value.Equals(dp("DevueltoEPAntes")) = True, 0, dp("DevueltoEPAntes"))
                    TxtDevolucion5.Text = IIf(DBNull.Value.Equals(dp("DevueltoEPAntes")) = True, 0, dp("DevueltoEPAntes"))
                    ' CDbl reads the raw values assigned just above; the two-decimal formatting is
                    ' applied only afterwards.
                    TxtDevolucion6.Text = CDbl(TxtDevolucion4.Text) - CDbl(TxtDevolucion5.Text)
                End If

                dp.Close()
                Call Cierra_Coneccion()

            End If
        End If

        ' Every box ends in N2 format, whether its value came from the query or from the reset.
        ' ButtonRecNueva later parses this formatted text with CDbl.
        TxtDevolucion1.Text = CDbl(TxtDevolucion1.Text).ToString("N2")
        TxtDevolucion2.Text = CDbl(TxtDevolucion2.Text).ToString("N2")
        TxtDevolucion3.Text = CDbl(TxtDevolucion3.Text).ToString("N2")
        TxtDevolucion4.Text = CDbl(TxtDevolucion4.Text).ToString("N2")
        TxtDevolucion5.Text = CDbl(TxtDevolucion5.Text).ToString("N2")
        TxtDevolucion6.Text = CDbl(TxtDevolucion6.Text).ToString("N2")


    End Sub
    ''' <summary>
    ''' Chooses a report layout, points every report table at the configured database, and shows the
    ''' report for this record in a modal viewer.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim Rp As New ReportDocument
        Dim Tabla As Table
        Dim Ci As New ConnectionInfo
        Dim Tb As TableLogOnInfo


        Dim fin As New FormInformes


        ' Guatemala uses its own layout. Elsewhere, the CF layout is used when the record is at
        ' aEstadoAprobado(2) and the SF layout otherwise.
        If VELTEVIK_Pais = "Guatemala" Then
            Rp.Load(VELTEVIK_RutaInformes & "\Imp_EPAdelantoGT.rpt")
        Else
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                Rp.Load(VELTEVIK_RutaInformes & "\Imp_EPAdelantoCF.rpt")
            Else
                Rp.Load(VELTEVIK_RutaInformes & "\Imp_EPAdelantoSF.rpt")
            End If
        End If


        Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' Each table gets the connection details, and its Location is rewritten to
        ' database.dbo.table so that it reads from the configured database.
        For Each Tabla In Rp.Database.Tables
            Ci.ServerName = VELTEVIK_Conn_ftp
            Ci.DatabaseName = VELTEVIK_Conn_bdatos
            Ci.UserID = VELTEVIK_Conn_usuario
            Ci.Password = VELTEVIK_Conn_clave
            Tb = Tabla.LogOnInfo
            Tb.ConnectionInfo = Ci
            Tabla.ApplyLogOnInfo(Tb)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next

        ' The report is filtered by the numeric record id, with Val giving 0 for non-numeric text.
        Rp.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))
        fin.CrystalReportViewer1.ReportSource = Rp
        fin.ShowDialog()
        ' The viewer is modal, so the report is closed and disposed only after the user dismisses
        ' it.
        Rp.Close()
        Rp.Dispose()
    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda

        ' Help receives the form name through VELTEVIK_LlaveActual and opens non-modal.
        VELTEVIK_LlaveActual = "FormEEPAdelanto"
        f.Show()
    End Sub

    ''' <summary>
    ''' Opens the approval-state dialog and stores the state it returns.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim f As New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Adelantos Est Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroContrato.Text)

        ' The dialog receives "No" when the document state is "Terminado" and "Si" otherwise. Val
        ' passes only the leading digits of the contract number, so "12A" is sent as 12.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = " Contrato N°" & TxtNroContrato.Text & " , Proveedor:" & TxtNombre.Text
        VELTEVIK_varstr1 = ""
        f.ShowDialog()


        ' FormEEstadosAprob returns the chosen state in VELTEVIK_varstr1, cleared above. An empty or
        ' unchanged value means nothing is stored or logged.
        If Not VELTEVIK_varstr1 = "" Then
            If Not TxtEstadoAprobado.Text = VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1

                ' The new state goes through Grabar, and the approval note is logged only if that
                ' save succeeds.
                Grabar()
                If Not Grabacion_ok Then Exit Sub
                Call Graba_Notas("Adelantos Est Pago", Val(TxtIdEPAdmin.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Adelantos Est Pago Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the document-state dialog for this record with the kind "Estado de Pago"; nothing is
    ''' read back afterwards.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim f As New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Estado de Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroContrato.Text)
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sends for approval by storing approvers for the advance total, emailing them and moving to
    ''' awaiting approval. It is refused while already approved. An empty TxtTotalAdelantos (no
    ''' advances) is sent as 0.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        'estados
        If (TxtEstadoAprobado.Text <> aEstadoAprobado(2)) Then
            '1. grabar aprobadores
            If TxtTotalAdelantos.Text = "" Then TxtTotalAdelantos.Text = 0
            ' The approvers are stored before the email goes out and before the state change, with
            ' the total converted to Double.
            Call Graba_Aprobadores(VELTEVIK_Obra, "Adelantos Est Pago", Val(TxtIdEPAdmin.Text), CDbl(TxtTotalAdelantos.Text))

            '2. enviar email aprobadores
            Call Envia_Email_Aprobadores(VELTEVIK_Obra, "Adelantos Est Pago", "Adelantos Est Pago", TxtNroContrato.Text, Val(TxtIdEPAdmin.Text))

            '3. cambia a estado En aprobacion
            TxtEstadoAprobado.Text = aEstadoAprobado(1)

            ' After the move to awaiting approval, the value Llena_EstadoAprobado returns for the
            ' site and kind decides whether the record goes straight to aEstadoAprobado(2) or
            ' stays at aEstadoAprobado(1).
            If (Llena_EstadoAprobado(VELTEVIK_Obra, "Adelantos Est Pago") = aEstadoAprobado(2)) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If

            ' Enabled in both outcomes, so the approval dialog can be opened right away.
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        '4. cambia estado terminado si esta en estado en edicion
        If (TxtEstado.Text = aEstadoDoc(0)) Then
            ' The document state moves from aEstadoDoc(0) to aEstadoDoc(1) only once. It is logged
            ' here through Graba_Estados because Grabar stores only the return type and the
            ' approval state.
            TxtEstado.Text = aEstadoDoc(1)
            Call Graba_Estados("Adelantos Est Pago", Val(TxtIdEPAdmin.Text), "Estado", TxtEstado.Text)
        End If

        ' The approvers and the email are handled before this save, so a failure here skips only
        ' the note and the final message.
        Call Grabar()
        If Not Grabacion_ok Then Exit Sub
        Call Graba_Notas("Adelantos Est Pago", Val(TxtIdEPAdmin.Text), "Enviar", "Envia Mail Aprobadores Adelantos Est Pago Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
        MsgBox("Proceso terminado.")
    End Sub
    ''' <summary>
    ''' Opens the audit dialog for this record under the kind "Adelanto EP".
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Adelanto EP"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)

        f.ShowDialog()
    End Sub
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f As New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Adelanto EP"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)

        ' The attachments dialog gets edit rights from F18 level 3 and delete rights from F18
        ' level 4, passed as "Si" or "No".
        f.MOD_EDITA = IIf(Valida_Usuario("F18", 3) = True, "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("F18", 4) = True, "Si", "No")
        f.ShowDialog()
    End Sub

End Class
