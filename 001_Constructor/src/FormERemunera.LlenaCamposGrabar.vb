' Loads, saves and deletes a remuneration document header, and reloads its two grids of detail
' lines and Llss lines. Llena_Campos reads the header through a stored procedure and formats the
' money totals, then calls Llena_Detalle and Llena_Llss, which rebind the grids and reselect the
' row whose id is in KeyBuscar or KeyBuscar1. Grabar writes the header fields and reads back the
' id and document number, setting GrabarOk so callers can stop on failure. The button handlers
' gate each action on approval state, the accounting export link and required fields, reset
' approval when a document changes, and log notes afterwards. Option Compare Text makes every
' string = comparison here case-insensitive, including the state and action checks.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormERemunera
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the header controls from the row for the id in TxtIdRemun. If no row comes back, the
    ''' controls keep their current values. The grids are reloaded in every case, after the reader
    ''' is closed and the connection released.
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)
        Dim CmdLC As New SqlCommand
        CmdLC.CommandText = "exec TORVEREX_remuncabeza_editar @cliente, @empresa, @IdRemun"
        ' If() sends an empty string when the session value is Nothing, so the parameter always
        ' has a value.
        CmdLC.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        CmdLC.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        ' Val reads the leading number and gives 0 for empty text. For example, "15" gives 15 and
        ' "" gives 0, which asks the procedure for id 0.
        CmdLC.Parameters.Add("@IdRemun", SqlDbType.BigInt).Value = Val(TxtIdRemun.Text)
        CmdLC.Connection = Conn
        Dim LDR As SqlDataReader
        LDR = CmdLC.ExecuteReader
        If LDR.Read Then
            TxtObra.Text = IIf(DBNull.Value.Equals(LDR.Item("Obra")) = True, "", LDR.Item("Obra"))
            TxtNroDocObra.Text = IIf(DBNull.Value.Equals(LDR.Item("NroDocObra")) = True, "0", LDR.Item("NroDocObra"))
            ' A null date falls back to the string "01/01/1900", which late binding converts into
            ' the picker's Date. Day and month are both 1, so either day/month order reads it the
            ' same way.
            DTPFecha.Value = IIf(DBNull.Value.Equals(LDR.Item("Fecha")) = True, "01/01/1900", LDR.Item("Fecha"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(LDR.Item("Descripcion")) = True, "", LDR.Item("Descripcion"))
            TxtEstadoDoc.Text = IIf(DBNull.Value.Equals(LDR.Item("EstadoDoc")) = True, "", LDR.Item("EstadoDoc"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(LDR.Item("EstadoAprobado")) = True, "", LDR.Item("EstadoAprobado"))
            TxtIdLibroCabeza.Text = IIf(DBNull.Value.Equals(LDR.Item("IdLibroCabeza")) = True, "0", LDR.Item("IdLibroCabeza"))
            TxtSumaProy.Text = IIf(DBNull.Value.Equals(LDR.Item("SumaProy")) = True, "0", LDR.Item("SumaProy"))
            TxtSumaReal.Text = IIf(DBNull.Value.Equals(LDR.Item("SumaReal")) = True, "0", LDR.Item("SumaReal"))
            TxtMontoLlssProy.Text = IIf(DBNull.Value.Equals(LDR.Item("MontoLlssProy")) = True, "0", LDR.Item("MontoLlssProy"))
            TxtMontoLlssReal.Text = IIf(DBNull.Value.Equals(LDR.Item("MontoLlssReal")) = True, "0", LDR.Item("MontoLlssReal"))
            TxtTotalProy.Text = IIf(DBNull.Value.Equals(LDR.Item("TotalProy")) = True, "0", LDR.Item("TotalProy"))
            TxtTotalReal.Text = IIf(DBNull.Value.Equals(LDR.Item("TotalReal")) = True, "0", LDR.Item("TotalReal"))
            TxtMoneda.Text = IIf(DBNull.Value.Equals(LDR.Item("Moneda")) = True, "", LDR.Item("Moneda"))
            ' These two default to the integer 0 rather than "0". The Text property still shows
            ' "0", and these fields are not given N2 formatting below.
            TxtCambio.Text = IIf(DBNull.Value.Equals(LDR.Item("Cambio")) = True, 0, LDR.Item("Cambio"))
            TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(LDR.Item("CambioAMonedaEmp")) = True, 0, LDR.Item("CambioAMonedaEmp"))

            ' N2 adds group separators and two decimals in the current culture, for example 1234.5
            ' becomes "1,234.50" with en-US settings. Grabar later parses these strings back with
            ' CDbl under the same culture.
            If IsNumeric(TxtSumaProy.Text) Then TxtSumaProy.Text = CDbl(TxtSumaProy.Text).ToString("N2")
            If IsNumeric(TxtSumaReal.Text) Then TxtSumaReal.Text = CDbl(TxtSumaReal.Text).ToString("N2")
            If IsNumeric(TxtMontoLlssProy.Text) Then TxtMontoLlssProy.Text = CDbl(TxtMontoLlssProy.Text).ToString("N2")
            If IsNumeric(TxtMontoLlssReal.Text) Then TxtMontoLlssReal.Text = CDbl(TxtMontoLlssReal.Text).ToString("N2")
            If IsNumeric(TxtTotalProy.Text) Then TxtTotalProy.Text = CDbl(TxtTotalProy.Text).ToString("N2")
            If IsNumeric(TxtTotalReal.Text) Then TxtTotalReal.Text = CDbl(TxtTotalReal.Text).ToString("N2")
        End If
        LDR.Close()
        Cierra_Coneccion()
        Llena_Detalle()
        Llena_Llss()
    End Sub

    ''' <summary>
    ''' Binds the detail grid for the current document. KeyBuscar tells it which line to show as
    ''' current after a reload.
    ''' </summary>
    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_remundetalle_buscar @cliente, @empresa, @IdRemun", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DA.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DA.SelectCommand.Parameters.Add("@IdRemun", SqlDbType.BigInt).Value = Val(TxtIdRemun.Text)
        Dim BS As New BindingSource()
        Dim DT As New DataTable
        DA.Fill(DT)
        BS.DataSource = DT
        ' The grid is bound first to the bare DataTable. It is rebound to the BindingSource only
        ' when a row has to be reselected, so the current position carries over.
        DGVRecursos.DataSource = BS.DataSource
        Cierra_Coneccion()

        ' When KeyBuscar is 0, for example when the line dialog was opened in new mode, no row is
        ' reselected.
        If KeyBuscar = 0 Then Exit Sub

        Dim position As Integer
        ' Find returns -1 when no row has that IdRemunDet, for example if the line was deleted in
        ' the dialog. In that case the scroll step below is skipped.
        position = BS.Find("IdRemunDet", KeyBuscar)
        BS.Position = position
        DGVRecursos.DataSource = BS
        If Not position < 0 Then
            DGVRecursos.FirstDisplayedScrollingRowIndex = position
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as Llena_Detalle, but for the Llss grid, keyed by IdRemunLlss and
    ''' KeyBuscar1.
    ''' </summary>
    Private Sub Llena_Llss()

        Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_remunLlss_buscar @cliente, @empresa, @IdRemun", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DA.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DA.SelectCommand.Parameters.Add("@IdRemun", SqlDbType.BigInt).Value = Val(TxtIdRemun.Text)
        Dim BS As New BindingSource()
        Dim DT As New DataTable
        DA.Fill(DT)
        BS.DataSource = DT
        DGVLlss.DataSource = BS.DataSource
        Cierra_Coneccion()

        If KeyBuscar1 = 0 Then Exit Sub

        Dim position As Integer
        position = BS.Find("IdRemunLlss", KeyBuscar1)
        BS.Position = position
        DGVLlss.DataSource = BS
        If Not position < 0 Then
            DGVLlss.FirstDisplayedScrollingRowIndex = position
        End If

    End Sub

    ''' <summary>
    ''' GrabarOk is cleared before the try block. Any exception therefore leaves it False, and
    ''' ButtonGrabar_Click stops before logging notes.
    ''' </summary>
    Private Sub Grabar()
        GrabarOk = False
        Try
            Abre_Coneccion(False)
            Dim CmdLC As New SqlCommand("TORVEREX_remuncabeza_Grabar", Conn)

            CmdLC.CommandType = CommandType.StoredProcedure
            Dim p1 As SqlParameter = New SqlParameter("@IdRemun", SqlDbType.BigInt)
            p1.Value = Val(TxtIdRemun.Text)
            CmdLC.Parameters.Add(p1)
            Dim p0 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            p0.Value = VELTEVIK_Cliente
            CmdLC.Parameters.Add(p0)
            Dim p01 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            p01.Value = VELTEVIK_Empresa
            CmdLC.Parameters.Add(p01)

            Dim p2 As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            p2.Value = TxtObra.Text
            CmdLC.Parameters.Add(p2)
            Dim p3 As SqlParameter = New SqlParameter("@NroDocObra", SqlDbType.BigInt)
            p3.Value = Val(TxtNroDocObra.Text)
            CmdLC.Parameters.Add(p3)
            Dim p4 As SqlParameter = New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            p4.Value = DTPFecha.Value
            CmdLC.Parameters.Add(p4)
            Dim p5 As SqlParameter = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            p5.Value = TxtDescripcion.Text
            CmdLC.Parameters.Add(p5)
            Dim p6 As SqlParameter = New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            p6.Value = TxtEstadoDoc.Text
            CmdLC.Parameters.Add(p6)
            Dim p7 As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            p7.Value = TxtEstadoAprobado.Text
            CmdLC.Parameters.Add(p7)
            Dim p13 As SqlParameter = New SqlParameter("@SumaProy", SqlDbType.Money)
            ' CDbl parses the N2-formatted text set by Llena_Campos. For example, "1,234.50"
            ' becomes 1234.5 under the same culture. Text that is not numeric throws, which goes
            ' to the catch and leaves GrabarOk False.
            p13.Value = CDbl(TxtSumaProy.Text)
            CmdLC.Parameters.Add(p13)
            Dim p14 As SqlParameter = New SqlParameter("@SumaReal", SqlDbType.Money)
            p14.Value = CDbl(TxtSumaReal.Text)
            CmdLC.Parameters.Add(p14)
            Dim p15 As SqlParameter = New SqlParameter("@MontoLlssProy", SqlDbType.Money)
            p15.Value = CDbl(TxtMontoLlssProy.Text)
            CmdLC.Parameters.Add(p15)
            Dim p16 As SqlParameter = New SqlParameter("@MontoLlssReal", SqlDbType.Money)
            p16.Value = CDbl(TxtMontoLlssReal.Text)
            CmdLC.Parameters.Add(p16)
            Dim p17 As SqlParameter = New SqlParameter("@TotalProy", SqlDbType.Money)
            p17.Value = CDbl(TxtTotalProy.Text)
            CmdLC.Parameters.Add(p17)
            Dim p18 As SqlParameter = New SqlParameter("@TotalReal", SqlDbType.Money)
            p18.Value = CDbl(TxtTotalReal.Text)
            CmdLC.Parameters.Add(p18)

            Dim p19 As SqlParameter = New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            p19.Value = TxtMoneda.Text
            CmdLC.Parameters.Add(p19)
            Dim p20 As SqlParameter = New SqlParameter("@cambio", SqlDbType.Float)
            p20.Value = CDbl(TxtCambio.Text)
            CmdLC.Parameters.Add(p20)

            Dim p31 As SqlParameter = New SqlParameter("@CambioAMonedaEmp", SqlDbType.Float)
            p31.Value = CDbl(TxtCambioAMonedaEmp.Text)
            CmdLC.Parameters.Add(p31)

            ' The procedure returns the stored id and document number through these two output
            ' parameters. That is how a document saved with id 0 gets its new id and number into
            ' the text boxes.
            Dim p21 As SqlParameter = New SqlParameter("@IdRemunAct", SqlDbType.BigInt)
            p21.Direction = ParameterDirection.Output
            CmdLC.Parameters.Add(p21)
            Dim p22 As SqlParameter = New SqlParameter("@NroDocObraAct", SqlDbType.BigInt)
            p22.Direction = ParameterDirection.Output
            CmdLC.Parameters.Add(p22)
            CmdLC.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The output values replace the id and number only after execution. Later calls such
            ' as Graba_Estados and Graba_Notas read the new id from TxtIdRemun.
            TxtIdRemun.Text = p21.Value
            TxtNroDocObra.Text = p22.Value
            Activa_Campos(3)
            GrabarOk = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private CambioAMonedaEmp As Object
    ''' <summary>
    ''' Set by Grabar and read by ButtonGrabar_Click to decide whether to log the save.
    ''' </summary>
    Private GrabarOk As Boolean

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        Dim WGraba As Boolean
        ' Currency is the only required field checked here. Without it nothing is saved.
        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda.")
            WGraba = False
        Else
            WGraba = True
        End If

        If WGraba Then
            ' A save while the approval state equals aEstadoAprobado(1) resets it to
            ' aEstadoAprobado(0), disables approval and removes the approvers. This happens before
            ' Grabar, so the reset state is what gets written.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
            End If

            Grabar()
            If Not GrabarOk Then Exit Sub

            ' The first successful save of a new document records its initial state and a creation
            ' note. It then switches the action to "Editar", so later saves on this form log a
            ' modification note instead.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados(aTipoDocAprobadores(15), CLng(Val(TxtIdRemun.Text)), "Estado", TxtEstadoDoc.Text)
                Graba_Notas(aTipoDocAprobadores(15), CLng(Val(TxtIdRemun.Text)), "Crea", "Crea Descarga de Remuneraciones Nº" & Val(TxtNroDocObra.Text) & " Obra:" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas(aTipoDocAprobadores(15), CLng(Val(TxtIdRemun.Text)), "Modifica", "Modifica Descarga de Remuneraciones Nº" & Val(TxtNroDocObra.Text) & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click


        ' A new document needs a selected Obra.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' Setting the id to 0 before Llena_Campos makes the header query and both grid queries run
        ' for id 0.
        TxtIdRemun.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        ' Editing is blocked when the document is in the aEstadoAprobado(2) state or is linked to
        ' an accounting book header. Val gives 0 for both "0" and empty text, so either counts as
        ' not exported.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento exportado a Contabilidad. Debe eliminar exportacion para continuar.")
            Exit Sub
        End If

        Activa_Campos(2)


    End Sub

    ''' <summary>
    ''' Uses the same two blocks as editing, then asks for confirmation before deleting.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento exportado a Contabilidad. Debe eliminar exportacion para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim CmdLC As New SqlCommand("TORVEREX_remuncabeza_Eliminar", Conn)
            CmdLC.CommandType = CommandType.StoredProcedure
            Dim p21 As SqlParameter = New SqlParameter("@IdRemun", SqlDbType.BigInt)
            p21.Value = Val(TxtIdRemun.Text)
            CmdLC.Parameters.Add(p21)
            CmdLC.ExecuteReader()
            Cierra_Coneccion()
            ' The note is written after the delete, using the id and number still shown in the
            ' text boxes. The form then closes.
            Graba_Notas(aTipoDocAprobadores(15), CLng(Val(TxtIdRemun.Text)), "Elimina", "Elimina Descarga de Remuneraciones Nº" & TxtNroDocObra.Text & " Obra:" & TxtObra.Text)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the line dialog in new mode: VELTEVIK_LlaveActual 0 means a new line, and VELTEVIK_LlaveActual2
    ''' carries the parent document id.
    ''' </summary>
    Private Sub Nueva_Linea()

        Dim VenConsulta As New FormERemuneraEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' Returns with WModif_Detalle set when lines changed. The flag is cleared after the note
        ' is logged, so one change produces one note.
        VELTEVIK_LlaveActual2 = TxtIdRemun.Text
        VenConsulta.ShowDialog()
        If WModif_Detalle Then
            Graba_Notas(aTipoDocAprobadores(15), CLng(Val(TxtIdRemun.Text)), "Modif.Rec.", "Modifica Recursos de Descarga de Remuneraciones Nº" & TxtNroDocObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        ' Suma runs before Llena_Campos, so the reloaded header shows the totals after the line
        ' change.
        Suma()
        Llena_Campos()
        ' A line change resets the aEstadoAprobado(1) state the same way a header save does.
        ' Grabar is then called to persist the reset state.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
            Grabar()
        End If

    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click

        Dim venConsulta As New FormERemuneraEdit
        ' Editing needs a current cell that is also selected. Otherwise the same message is shown
        ' in both branches.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdRemunDet", DGVRecursos.CurrentCell.RowIndex).Value
                ' KeyBuscar keeps the edited line's id, so Llena_Detalle reselects and scrolls to
                ' it after the reload. Nueva_Linea does not set KeyBuscar, so a new line keeps
                ' whatever row was last remembered.
                KeyBuscar = CLng(DGVRecursos.Item("IdRemunDet", DGVRecursos.CurrentCell.RowIndex).Value)
                VELTEVIK_LlaveActual2 = TxtIdRemun.Text
                venConsulta.ShowDialog()
                If WModif_Detalle Then
                    Graba_Notas(aTipoDocAprobadores(15), CLng(Val(TxtIdRemun.Text)), "Modif.Rec.", "Modifica Recursos de Descarga de Remuneraciones Nº" & TxtNroDocObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Campos()
                ' Works the same way as in Nueva_Linea. A line edit on a document in the
                ' aEstadoAprobado(1) state resets approval and saves the header.
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
                    Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

End Class
