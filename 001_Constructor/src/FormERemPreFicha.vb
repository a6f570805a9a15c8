' Maintains one employee pre-file: a header of personal, pension, health, payment and contract
' fields, plus three child lists (APV contracts, family allowances and vacations) held in grids.
' Each lookup button opens a modal chooser form and swaps values with it through the shared
' VELTEVIK_ globals: it clears them, sets VELTEVIK_LlaveActual and VELTEVIK_AccionActual, shows
' the form and copies the returned values into text boxes. Child lines are read and written
' through stored procedures keyed by Cliente, Empresa and the file number. After each change the
' grid is reloaded and its totals recomputed. Adding child lines, printing and assigning all
' require a saved file, that is, a nonzero Xidficha. The Pnl_Asignar panel lets the saved file
' move to another number, cost centre and period.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label106 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents DTPFecha1Cot As DateTimePicker
    Friend WithEvents Label27 As Label
    Friend WithEvents txtPais As TextBox
    Friend WithEvents Pais As Label

    ''' <summary>
    ''' Set to "Nuevo" by ButtonNuevo, and to "Editar" by ButtonEditar or after a successful save.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    ''' <summary>
    ''' IdremApv of the APV row to reselect when Llena_GrillaAPV reloads the grid; 0 means no
    ''' reselection. ButtonEditarAPV sets it and ButtonEliminarAPV resets it.
    ''' </summary>
    Public KeyBuscarApv As Long
    Public XNficha As Long
    ''' <summary>
    ''' Id of the saved file, kept as text; every test goes through Val, so "" or "0" both mean the
    ''' file is not saved yet.
    ''' </summary>
    Public Xidficha As String
    Public Xtipotrabajador As Integer
    Public KeyBuscar2 As String

    ''' <summary>
    ''' Loads the APV lines of the current file number into DGVApv and, when KeyBuscarApv is set,
    ''' moves the grid back onto that line so an edited row stays selected after the reload.
    ''' </summary>
    Private Sub Llena_GrillaAPV()
        Dim BS As New BindingSource
        Dim DT As New DataTable
        ' The connection is opened before the adapter is built, so the adapter runs on the already
        ' open shared Conn and Cierra_Coneccion closes it afterwards.
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_RemFichaApv_Buscar @Cliente, @Empresa, @NFicha", Conn)
        ' Concatenating with "" turns a Nothing global into an empty string before it is bound.
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@NFicha", TxtNficha.Text & "")
        ' If Fill fails, the message is shown and BS keeps no data source, so the grid below is
        ' bound to an empty list rather than left with stale rows.
        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        ' With automatic columns off, the grid shows only its designer columns, filled from the
        ' columns of DT that match their data property names.
        DGVApv.AutoGenerateColumns = False
        DGVApv.DataSource = BS
        ' The column test keeps BS.Find from being called on a table that a failed Fill left
        ' without columns.
        If KeyBuscarApv <> 0 And DT.Columns.Contains("IdremApv") Then
            Dim i As Integer = BS.Find("IdremApv", KeyBuscarApv)
            BS.Position = i
            ' Find returns -1 when the id is absent; the scroll is skipped in that case because -1
            ' is not a valid first displayed row.
            If i >= 0 Then DGVApv.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub

    ''' <summary>
    ''' The company's active cost centres (centros de resultado) to assign the file to.
    ''' </summary>
    Private Sub Llena_Centroresultado()
        ' Fills the cost-centre combo of the assignment panel from the stored procedure, whose
        ' third argument is passed as the literal 'Si'.
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_mcresultados_buscar @Cliente,@Empresa,'Si'", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        ' The combo is cleared first, so repeated calls do not duplicate entries.
        cb_cr.Items.Clear()
        If DT.Columns.Contains("CResultado") Then
            For Each Fila As DataRow In DT.Rows
                cb_cr.Items.Add(Fila("CResultado").ToString)
            Next
        End If
        ' Setting the text fires cb_cr_TextChanged, which fills the work box for this cost centre.
        cb_cr.Text = TxtCresultado.Text
    End Sub

    ''' <summary>
    ''' Number of family allowances (cargas) in force at the system date.
    ''' </summary>
    Private Sub Suma()
        ' A row counts unless its start date lies after VELTEVIK_Fecha or its end date lies before
        ' it. A blank or non-date bound is treated as open. Example: start 1 March, no end, system
        ' date 15 May → counted.
        Dim Total As Integer = 0
        For Each Fila As DataGridViewRow In DVDcargas.Rows
            ' Skips the blank row the grid shows for entering new lines.
            If Fila.IsNewRow Then Continue For
            Dim Desde As Object = Fila.Cells("VigenciaDesde").Value
            Dim Hasta As Object = Fila.Cells("VigenciaHasta").Value
            If IsDate(Desde) AndAlso CDate(Desde) > VELTEVIK_Fecha Then Continue For
            If IsDate(Hasta) AndAlso CDate(Hasta) < VELTEVIK_Fecha Then Continue For
            Total = Total + 1
        Next
        TxtTotalCargas.Text = Total
    End Sub

    ''' <summary>
    ''' Days of vacation taken: the sum of the Dias of the vacation lines.
    ''' </summary>
    Private Sub SumaVacaciones()
        ' Non-numeric Dias cells are ignored. Example: 5, 2.5 and a blank give 7.5.
        Dim Total As Double = 0
        For Each Fila As DataGridViewRow In DGVVaca.Rows
            If Fila.IsNewRow Then Continue For
            If IsNumeric(Fila.Cells("Dias").Value) Then Total = Total + CDbl(Fila.Cells("Dias").Value)
        Next
        ' CalcularSaldoVacaciones reads this box, so it must be filled before the balance is
        ' recomputed.
        TxtDiasVacaTomados.Text = Total
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        ' The help form is shown non-modally and learns which screen to describe from
        ' VELTEVIK_LlaveActual, which is set before Show.
        Dim f As New FormAAyuda
        VELTEVIK_LlaveActual = "FormERemFicha"
        f.Show()
    End Sub

    Private Sub ButtonAyudaAFP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAFP.Click
        ' The five return globals are reset first, so a cancelled chooser hands back blanks and
        ' zeros. All five boxes are then copied without a selection test.
        Dim f As New FormBAFP
        ' VELTEVIK_varnum1 ends up in the fund percentage and VELTEVIK_varnum2 in the additional percentage.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtAFP.Text = VELTEVIK_varstr1
        TxtCodAfp.Text = VELTEVIK_varstr2
        TxtCodAfpPrevired.Text = VELTEVIK_varstr3
        TxtPorcAdicAFP.Text = VELTEVIK_varnum2
        TxtPorcFondoAFP.Text = VELTEVIK_varnum1
    End Sub

    ''' <summary>
    ''' Area, item (partida) and resource of the work's budget where the file's cost is charged.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        ' The budget id of the work is read first; the area/item/resource chooser needs it as its
        ' key.
        Dim IdPptoTrabajo As Long = 0
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' The file's own work is used when its box is not blank; otherwise the session work
        ' VELTEVIK_Obra is used.
        Comando.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, "" & VELTEVIK_Obra))
        Dim DR As SqlClient.SqlDataReader = Comando.ExecuteReader
        ' A missing row and a NULL IdPptoTrabajo both leave 0, which stops the lookup below.
        If DR.Read Then IdPptoTrabajo = IIf(DBNull.Value.Equals(DR.Item("IdPptoTrabajo")), 0, DR.Item("IdPptoTrabajo"))
        DR.Close()
        Cierra_Coneccion()
        If IdPptoTrabajo = 0 Then
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        Dim FormA As New FormBAreaPartidaRec2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum2 = 0
        ' The chooser receives the budget id through VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = IdPptoTrabajo
        VELTEVIK_AccionActual = "Seleccionar"
        FormA.ShowDialog()
        ' The four boxes change only when something was chosen; cancelling keeps the current
        ' charge.
        If VELTEVIK_varstr1 <> "" Then
            TxtArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            TxtRecurso.Text = VELTEVIK_varstr3
            TxtIdRec.Text = VELTEVIK_varnum2
        End If
    End Sub

    Private Sub ButtonAyudaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBanco.Click
        ' Opens the FormBGlosas1 chooser with a type key that depends on VELTEVIK_Pais.
        Dim f As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        ' Same case-insensitive match as the account-type lookup; it decides which VELTEVIK_LlaveActual
        ' the lookup form sees.
        If VELTEVIK_Pais.ToUpper() = "Chile" Then
            VELTEVIK_LlaveActual = 1
        Else
            VELTEVIK_LlaveActual = 16
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' The bank box is copied without a selection test.
        TxtBanco.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaCajaComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCajaComp.Click
        ' The type key 3 selects the list shown in FormBGlosasRut; the name and code are read back
        ' from varstr1 and varstr2.
        Dim f As New FormBGlosasRut
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 3
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtCajaComp.Text = VELTEVIK_varstr1
        ' Only varstr1 is cleared before the dialog, and both boxes are copied back without a
        ' selection test.
        TxtCodCajaPrev.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaCargo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCargo.Click
        ' Only a non-empty choice replaces the current position.
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 31
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtCargo1.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaEstudios_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEstudios.Click

        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""

        ' Here the country is upper-cased and compared with an upper-case literal, so the key
        ' switches between 24 and 55 by country.
        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            VELTEVIK_LlaveActual = 24

        Else
            VELTEVIK_LlaveActual = 55
        End If

        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtEstudios.Text = VELTEVIK_varstr1


    End Sub

    Private Sub ButtonAyudaInstApv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaInstApv.Click
        ' Both APV buttons use the same chooser type 7 and differ only in the target boxes.
        Ayuda_GlosaRut(7, TxtInstitucionAPVIndiv, TxtCodIntsAPVIndiv)
    End Sub

    Private Sub ButtonAyudaInstaApv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaInstaApv2.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVColecTraba, TxtCodIntsAPVColecTraba)
    End Sub

    Private Sub ButtonAyudaIsapre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaIsapre.Click
        Dim f As New FormBIsapre
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtIsapre.Text = VELTEVIK_varstr1
        TxtCodIsapre.Text = VELTEVIK_varstr2
        TxtCodIsaprePrev.Text = VELTEVIK_varstr3
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        ' All return globals are reset so no value left by an earlier lookup leaks into the person
        ' fields.
        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        VELTEVIK_varstr6 = ""
        VELTEVIK_varstr7 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The current RUT is handed to the lookup form through VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        ' All person fields are copied without a selection test, so cancelling with nothing chosen
        ' blanks them.
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        ' The full name is built as given names, first surname, second surname, the same order
        ' Chequea_existerut uses.
        TxtNombre.Text = VELTEVIK_varstr7 + " " + VELTEVIK_varstr5 + " " + VELTEVIK_varstr6
        TxtApellido1.Text = VELTEVIK_varstr5
        TxtApellido2.Text = VELTEVIK_varstr6
        TxtNombres.Text = VELTEVIK_varstr7
    End Sub

    ''' <summary>
    ''' The branch (address) of the person where the employee works.
    ''' </summary>
    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click
        ' A branch belongs to a person, so nothing opens until a person id is set; Val("") is 0.
        If Val(TxtIdPer.Text) = 0 Then Exit Sub
        Dim f As New FormBPersonasSucursal
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        ' Reset to 0 so that a nonzero value after the dialog means a branch was chosen.
        VELTEVIK_varnum1 = 0
        f.ShowDialog()
        ' Only the fields listed below are taken from the chooser; varstr2 and varstr6 are not
        ' read.
        If Val(VELTEVIK_varnum1 & "") <> 0 Then
            txtIdSucursal.Text = VELTEVIK_varnum1
            TxtTipoSucursal.Text = VELTEVIK_varstr1
            TxtDireccion.Text = VELTEVIK_varstr3
            TxtComuna.Text = VELTEVIK_varstr4
            TxtProvincia.Text = VELTEVIK_varstr5
            TxtTelefono.Text = VELTEVIK_varstr7
            TxtTelefono2.Text = VELTEVIK_varstr8
        End If
    End Sub

    Private Sub ButtonAyudaSucursal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSucursal.Click
        ' The type key 19 selects the list the chooser shows; the result is copied without a
        ' selection test.
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 19
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtSucursal.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaValeVista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaTipoCta.Click
        ' The type key for the account-type list depends on the VELTEVIK_Pais test, as in the bank
        ' lookup.
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        If VELTEVIK_Pais.ToUpper() = "Chile" Then
            VELTEVIK_LlaveActual = 42
        Else
            VELTEVIK_LlaveActual = 53
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtTipoCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonEditarAPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarAPV.Click
        If IsNothing(DGVApv.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' Set before Graba_Apv so that its closing reload lands on the edited line.
        KeyBuscarApv = Val(DGVApv.Item("IdremApv", DGVApv.CurrentCell.RowIndex).Value & "")
        Graba_Apv(DGVApv.Rows(DGVApv.CurrentCell.RowIndex))
    End Sub

    Private Sub ButtonEditarCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarCarga.Click
        If IsNothing(DVDcargas.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The grid cell value is passed unchanged as the key; Abre_Carga forwards it to the edit
        ' form.
        Abre_Carga("Editar", DVDcargas.Item("IdCarga", DVDcargas.CurrentCell.RowIndex).Value)
    End Sub

    Private Sub ButtonEditarVaca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarVaca.Click
        If IsNothing(DGVVaca.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The current values become the defaults of the prompts in Graba_Vacacion.
        Dim F As DataGridViewRow = DGVVaca.Rows(DGVVaca.CurrentCell.RowIndex)
        Graba_Vacacion(F.Cells("IdVaca").Value, F.Cells("Desde").Value & "", F.Cells("Hasta").Value & "", F.Cells("Dias").Value & "", F.Cells("NumCertificado").Value & "")
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Control_Eliminacion answers "No" when the file is in use or its period is closed; any
        ' other answer lets the delete go ahead.
        Dim Ideliminar As String = Control_Eliminacion("FICHAREM", Xidficha)
        If Ideliminar = "No" Then
            MsgBox("El registro esta en uso o El periodo se encuentra Cerrado. No se puede eliminar.")
            Exit Sub
        End If

        Try

            Abre_Coneccion(False)
            ' The stored procedure receives both the id and the number of the file.
            Dim Comando_eliminar_remficha As New Data.SqlClient.SqlCommand("TORVEREX_remficha_Eliminar", Conn)
            Comando_eliminar_remficha.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlParameter("@IdFicha", SqlDbType.BigInt)
            Param1.Value = Xidficha
            Comando_eliminar_remficha.Parameters.Add(Param1)

            Dim Param8 As New SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            Param8.Value = TxtNficha.Text
            Comando_eliminar_remficha.Parameters.Add(Param8)

            Dim Lectura_eliminar_remficha As SqlDataReader
            Lectura_eliminar_remficha = Comando_eliminar_remficha.ExecuteReader()
            Cierra_Coneccion()

            ' After deletion the form closes, since there is no longer a file to show.
            Me.Close()

        Catch ex As Exception
            ' Only the message is shown; the rest of the exception is dropped here, unlike the
            ' child-line handlers.
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminarAPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarAPV.Click
        If IsNothing(DGVApv.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The delete needs both a selected cell and a Yes answer.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaApv_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdremApv", SqlDbType.BigInt).Value = Val(DGVApv.Item("IdremApv", DGVApv.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            ' The connection is also closed on failure, so a failed delete does not leave it open
            ' for the next call.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The deleted line can no longer be found, so no reselection is attempted.
        KeyBuscarApv = 0
        Llena_GrillaAPV()
    End Sub

    Private Sub ButtonEliminarCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarCarga.Click
        If IsNothing(DVDcargas.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlClient.SqlCommand("TORVEREX_Remcarga_Eliminar", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            Comando.Parameters.Add("@Idcarga", SqlDbType.Int).Value = Val(DVDcargas.Item("IdCarga", DVDcargas.CurrentCell.RowIndex).Value & "")
            Comando.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The grid is reloaded before Suma because Suma counts the grid rows, not the database.
        Llena_Detalle_GrillaCargas()
        Suma()
    End Sub

    Private Sub ButtonEliminarVaca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarVaca.Click
        If IsNothing(DGVVaca.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaVacaciones_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdVaca", SqlDbType.BigInt).Value = Val(DGVVaca.Item("IdVaca", DGVVaca.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Order matters: reload the grid, then sum its Dias into the taken box, then recompute the
        ' balance from that box.
        Llena_Detalle_GrillaVaca()
        SumaVacaciones()
        CalcularSaldoVacaciones()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Only a saved file can be printed; the report is filtered by its id.
        If Val(Xidficha) = 0 Then Exit Sub
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Try
            ' The report file is read from the folder in VELTEVIK_RutaInformes.
            rpt.Load(VELTEVIK_RutaInformes & "\Inf_RemFicha.rpt")
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim ci As New CrystalDecisions.Shared.ConnectionInfo
            ' Each report table gets the same logon and is pointed at the configured database's
            ' dbo schema, so the report runs against the current connection settings and not the
            ' ones stored in the file.
            For Each tabla As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                ci.ServerName = VELTEVIK_Conn_ftp
                ci.DatabaseName = VELTEVIK_Conn_bdatos
                ci.UserID = VELTEVIK_Conn_usuario
                ci.Password = VELTEVIK_Conn_clave
                Dim tli As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
                tli.ConnectionInfo = ci
                tabla.ApplyLogOnInfo(tli)
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
            Next
            ' Val turns the id text into a number for the report parameter.
            rpt.SetParameterValue("@IdFicha", Val(Xidficha))
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonNuevaCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaCarga.Click
        ' Child lines are keyed by the file number (APV lines also by the id), so both must exist
        ' first.
        If TxtNficha.Text.Trim = "" Or Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        Abre_Carga("Nuevo", 0)
    End Sub

    Private Sub ButtonNuevaVac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaVac.Click
        If TxtNficha.Text.Trim = "" Or Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        ' 0 and blank defaults mark a new vacation line.
        Graba_Vacacion(0, "", "", "", "")
    End Sub

    Private Sub ButtonNuevoAPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoAPV.Click
        If TxtNficha.Text.Trim = "" Or Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        ' Nothing marks a new APV line.
        Graba_Apv(Nothing)
    End Sub

    Private Sub CheckBoxCAFP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCAFP.CheckedChanged
        ' AFP and INP exclude each other: checking one disables the other's checkbox.
        PanelAFP.Enabled = CheckBoxCAFP.Checked
        CheckBoxCINP.Enabled = Not CheckBoxCAFP.Checked
    End Sub

    Private Sub CheckBoxCCajaComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCCajaComp.CheckedChanged
        PanelCaja.Enabled = CheckBoxCCajaComp.Checked
    End Sub

    Private Sub CheckBoxCINP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCINP.CheckedChanged
        PanelINP.Enabled = CheckBoxCINP.Checked
        CheckBoxCAFP.Enabled = Not CheckBoxCINP.Checked
    End Sub

    Private Sub CheckBoxCIsapre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCIsapre.CheckedChanged
        PanelIsapre1.Enabled = CheckBoxCIsapre.Checked
    End Sub

    ''' <summary>
    ''' The unemployment insurance's AFP applies only with the right to it.
    ''' </summary>
    Private Sub ComboDerechoSegCesantia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboDerechoSegCesantia.SelectedIndexChanged
        ' The right exists only when the combo shows the first entry of aComboDerechoSegCesantia;
        ' any other text disables the AFP fields.
        Dim Derecho As Boolean = (ComboDerechoSegCesantia.Text = aComboDerechoSegCesantia(0))
        txtafpsc.Enabled = Derecho
        txtcodafpsc.Enabled = Derecho
        btnayudaafpSC.Enabled = Derecho
    End Sub

    ''' <summary>
    ''' Vacations accrue from the hiring date.
    ''' </summary>
    Private Sub DTPFIngreso_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFIngreso.TextChanged
        ' Changing this date fires DtpVacaciones_TextChanged, which recomputes the accrued days
        ' and the balance.
        DtpIngresoVacaciones.Value = DTPFIngreso.Value
    End Sub

    ''' <summary>
    ''' The AFP of the unemployment insurance.
    ''' </summary>
    Private Sub btnayudaafpSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnayudaafpSC.Click
        ' Only the name and code are asked for; the box keeps its value when the chooser is
        ' cancelled.
        Dim formbaf As New FormBAFP
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formbaf.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            txtafpsc.Text = VELTEVIK_varstr1
            txtcodafpsc.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' The factor converts the unit of time to the month: by the month it is 1.
    ''' </summary>
    Private Sub cb_utiempo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_utiempo.SelectedIndexChanged
        ' "Mes" forces the factor to 1 and locks the box; any other unit unlocks it without
        ' changing its value.
        If cb_utiempo.Text = "Mes" Then txtfactor.Text = 1
        txtfactor.Enabled = (cb_utiempo.Text <> "Mes")
    End Sub

    ''' <summary>
    ''' A piece worker, or staff outside the works, carries no cost-download parameters.
    ''' </summary>
    Private Sub chk_tratero_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tratero.CheckedChanged
        PanelCentraliza.Enabled = Not chk_tratero.Checked
    End Sub

    ''' <summary>
    ''' Opens a code table with RUT (FormBGlosasRut) of the given type and returns the chosen
    ''' entry's name and code in the two boxes.
    ''' </summary>
    Private Sub Ayuda_GlosaRut(ByVal Tipo As Integer, ByVal CajaNombre As TextBox, ByVal CajaCodigo As TextBox)
        ' Both return globals are cleared, so an empty name afterwards means nothing was chosen
        ' and the boxes are left as they were.
        Dim f As New FormBGlosasRut
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = Tipo
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            CajaNombre.Text = VELTEVIK_varstr1
            CajaCodigo.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Family allowances (cargas): edited in FormERemCargas, listed and counted again on return.
    ''' </summary>
    Private Sub Abre_Carga(ByVal Accion As String, ByVal IdCarga As Object)
        ' The edit form receives the action, the allowance id and the file number through the
        ' globals. After it closes, the list is reloaded and recounted whether or not anything
        ' changed.
        Dim f As New FormERemCargas
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdCarga
        VELTEVIK_LlaveActual2 = TxtNficha.Text
        f.ShowDialog()
        Llena_Detalle_GrillaCargas()
        Suma()
    End Sub

    ''' <summary>
    ''' A vacation taken: its dates, its days (the calendar days between them unless typed) and its
    ''' certificate, saved as a line of the file (IdVaca 0 = new).
    ''' </summary>
    Private Sub Graba_Vacacion(ByVal IdVaca As Object, ByVal Desde As String, ByVal Hasta As String, ByVal Dias As String, ByVal Certificado As String)
        ' Each prompt aborts on bad input. A cancelled InputBox returns "", which fails IsDate or
        ' IsNumeric, so cancelling any of the first three prompts saves nothing.
        Desde = InputBox("Desde (fecha)", "Vacaciones", Desde)
        If Not IsDate(Desde) Then Exit Sub
        ' The end date defaults to the start date for a new line.
        Hasta = InputBox("Hasta (fecha)", "Vacaciones", IIf(Hasta = "", Desde, Hasta))
        ' An end before the start aborts the save.
        If Not IsDate(Hasta) OrElse CDate(Hasta) < CDate(Desde) Then Exit Sub
        ' The default day count is inclusive. Example: start on day 1, end on day 5 of the same
        ' month → DateDiff 4 + 1 = 5.
        Dias = InputBox("Días", "Vacaciones", IIf(Dias = "", DateDiff(DateInterval.Day, CDate(Desde), CDate(Hasta)) + 1, Dias))
        If Not IsNumeric(Dias) Then Exit Sub
        ' The certificate is not validated; a blank or cancelled answer is saved as empty.
        Certificado = InputBox("Nº Certificado", "Vacaciones", Certificado)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaVacaciones_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' An id of Nothing or "" becomes 0, which the procedure receives for a new line.
            cmd.Parameters.Add("@IdVaca", SqlDbType.BigInt).Value = Val(IdVaca & "")
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@NFicha", SqlDbType.VarChar, 10).Value = TxtNficha.Text
            cmd.Parameters.Add("@Desde", SqlDbType.DateTime).Value = CDate(Desde)
            cmd.Parameters.Add("@Hasta", SqlDbType.DateTime).Value = CDate(Hasta)
            cmd.Parameters.Add("@Dias", SqlDbType.Float).Value = CDbl(Dias)
            cmd.Parameters.Add("@NumCertificado", SqlDbType.VarChar, 20).Value = Certificado
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The grid, total and balance are refreshed even when the save failed, so they show what
        ' the database holds.
        Llena_Detalle_GrillaVaca()
        SumaVacaciones()
        CalcularSaldoVacaciones()
    End Sub

    ''' <summary>
    ''' An APV of the file: institution (table 7), contract, payment form, amount and kind, saved as
    ''' a line of the file (IdremApv 0 = new).
    ''' </summary>
    Private Sub Graba_Apv(ByVal F As DataGridViewRow)
        ' For an existing line, its institution is kept when the chooser is cancelled. A new line
        ' cancelled at the chooser ends with an empty institution and stops before the prompts.
        Dim Institucion As String = "", Codigo As String = ""
        If F IsNot Nothing Then
            Institucion = F.Cells("NombreIavp").Value & ""
            Codigo = F.Cells("CodIntsAPV").Value & ""
        End If
        Dim fb As New FormBGlosasRut
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 7
        VELTEVIK_AccionActual = "Seleccionar"
        fb.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            Institucion = VELTEVIK_varstr1
            Codigo = VELTEVIK_varstr2
        End If
        If Institucion = "" Then Exit Sub
        ' The prompts default to the current row's values, or to blanks and "0" for a new line.
        Dim Contrato As String = InputBox("Nº Contrato", "APV", If(F Is Nothing, "", F.Cells("NumContratoAPV").Value & ""))
        Dim FormaPago As String = InputBox("Forma de Pago", "APV", If(F Is Nothing, "", F.Cells("FormaPagoApv").Value & ""))
        Dim Monto As String = InputBox("Monto " & VELTEVIK_SignoMoneda, "APV", If(F Is Nothing, "0", F.Cells("MontoAPV").Value & ""))
        Dim Tipo As String = InputBox("Tipo APV", "APV", If(F Is Nothing, "", F.Cells("TipoAPV").Value & ""))
        ' The amount is checked only after all four prompts; a non-numeric amount discards every
        ' answer.
        If Not IsNumeric(Monto) Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaApv_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' A new line sends 0 as its id, and the file's id goes in @IdfichaAPV.
            cmd.Parameters.Add("@IdremApv", SqlDbType.BigInt).Value = If(F Is Nothing, 0, Val(F.Cells("IdremApv").Value & ""))
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@NFicha", SqlDbType.VarChar, 10).Value = TxtNficha.Text
            cmd.Parameters.Add("@IdfichaAPV", SqlDbType.BigInt).Value = Val(Xidficha)
            cmd.Parameters.Add("@CodIntsAPV", SqlDbType.VarChar, 20).Value = Codigo
            cmd.Parameters.Add("@NombreIavp", SqlDbType.VarChar, 100).Value = Institucion
            cmd.Parameters.Add("@NumContratoAPV", SqlDbType.VarChar, 30).Value = Contrato
            cmd.Parameters.Add("@FormaPagoApv", SqlDbType.VarChar, 30).Value = FormaPago
            cmd.Parameters.Add("@MontoAPV", SqlDbType.Money).Value = CDbl(Monto)
            cmd.Parameters.Add("@TipoAPV", SqlDbType.VarChar, 30).Value = Tipo
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' When KeyBuscarApv holds the edited id, this reload reselects that line.
        Llena_GrillaAPV()
    End Sub

    ''' <summary>
    ''' Binds Grilla to the rows of the procedure (Cliente, Empresa and the file's number) and, when
    ''' Llave is not 0, puts the grid on the row whose Campo holds it.
    ''' </summary>
    Private Sub Llena_Grilla(ByVal Grilla As DataGridView, ByVal Procedimiento As String, ByVal Campo As String, ByVal Llave As Long)
        ' Shared by the allowance and vacation grids. The procedure name is spliced into the
        ' command text and the callers pass fixed names, while the three key values are bound as
        ' parameters.
        Dim BS As New BindingSource
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec " & Procedimiento & " @Cliente, @Empresa, @NFicha", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@NFicha", TxtNficha.Text & "")
        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        Grilla.AutoGenerateColumns = False
        Grilla.DataSource = BS
        ' This follows the same rules as Llena_GrillaAPV: no search with Llave 0, and no scroll
        ' when Find gives -1.
        If Llave <> 0 And DT.Columns.Contains(Campo) Then
            Dim i As Integer = BS.Find(Campo, Llave)
            BS.Position = i
            If i >= 0 Then Grilla.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub

    Private Sub Llena_Detalle_GrillaCargas()
        ' Llave 0 means the grid is not moved to any particular row after the reload.
        Llena_Grilla(DVDcargas, "TORVEREX_RemCargas_Buscar", "IdCarga", 0)
    End Sub

    Private Sub Llena_Detalle_GrillaVaca()
        Llena_Grilla(DGVVaca, "TORVEREX_RemFichaVacaciones_Buscar", "IdVaca", 0)
    End Sub

    ''' <summary>
    ''' Vacation balance: days accrued less days taken, never below 0.
    ''' </summary>
    Private Sub CalcularSaldoVacaciones()
        ' Both boxes are read with Val. Example: 18.75 accrued − 20 taken = −1.25, shown as 0;
        ' 18.75 − 5 = 13.75, shown as 13.75.
        Dim Saldo As Double = Val(TxtDiasVacaCorre.Text) - Val(TxtDiasVacaTomados.Text)
        TxtSaldoDiasVaca.Text = IIf(Saldo < 0, 0, Saldo.ToString("N2"))
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The RUT is required; the message names the id with the configured
        ' VELTEVIK_NombreIdPersona label.
        If TxtRut.Text.Trim = "" Then
            MsgBox("Debe ingresar " & VELTEVIK_NombreIdPersona & ".")
            Exit Sub
        End If
        Grabar()
        ' Grabar is expected to set Xidficha when the save succeeds; only then does the form
        ' switch to edit mode.
        If Val(Xidficha) <> 0 Then
            MOD_AccionActual = "Editar"
            Activa_Campos(3)
        End If
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Editing needs a saved file.
        If Val(Xidficha) = 0 Then Exit Sub
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_AccionActual = "Nuevo"
        ' Assigning the integer 0 stores "0", which Val reads as unsaved.
        Xidficha = 0
        Inicia_campos()
        Activa_Campos(1)
    End Sub

    Private Sub CheckBoxCCotVolAFP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCCotVolAFP.TextChanged

    End Sub

    Private Sub ComboFormapagorem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFormapagorem.TextChanged, ComboFormapagorem.SelectedIndexChanged

        ' Panels are chosen by the combo's position in aformapagorem: PanelFPago2 shows for all
        ' five entries, PanelPago4 only for the third and PanelPago3 only for the fifth. Any other
        ' text leaves the panels as they were.
        If ComboFormapagorem.Text = aformapagorem(0) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = False
        ElseIf ComboFormapagorem.Text = aformapagorem(1) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = False
        ElseIf ComboFormapagorem.Text = aformapagorem(2) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = True
        ElseIf ComboFormapagorem.Text = aformapagorem(3) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = False

        ElseIf ComboFormapagorem.Text = aformapagorem(4) Then
            PanelPago3.Visible = True
            PanelFPago2.Visible = True
            PanelPago4.Visible = False

        End If
    End Sub

    Private Sub ComboNacionalidad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboNacionalidad.SelectedIndexChanged

        ' The country can be typed only for a foreign national; for any other choice it is cleared
        ' and locked.
        If ComboNacionalidad.SelectedItem.ToString = "Extranjero" Then
            txtPais.ReadOnly = False
        Else
            txtPais.ReadOnly = True
            txtPais.Text = ""
        End If

    End Sub

    ' APV institutions (table 7), one button per kind of APV, as on FormERemFicha.
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVIndiv2, TxtCodIntsAPVIndiv2)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVDepConv, TxtCodIntsAPVDepConv)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVColecEmp, TxtCodIntsAPVColecEmp)
    End Sub

    ' Former-regime funds (table 9) and their severance funds (table 11).
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Ayuda_GlosaRut(9, TxtNombreExCajaReg, TxtCodExCaja)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Ayuda_GlosaRut(11, TxtNombreExCajaDesa, TxtCodRegImpo)
    End Sub

    ''' <summary>
    ''' The worker's labour (labor), from code table 52 (the table the labour buttons of the
    ''' machinery tariff screens open).
    ''' </summary>
    Private Sub ButtonAyudaLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaLabor.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 52
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtLabor.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The payer of the subsidy (the menu's Pagadores de Subsidio, table 11 of FormBGlosas1): its
    ''' name and its code.
    ''' </summary>
    Private Sub ButtonAyudaPagadorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPagadorSub.Click
        Dim f As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtPagadorSubsidio.Text = VELTEVIK_varstr1
            TxtRutPagadorSub.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' An indefinite contract has no end date.
    ''' </summary>
    Private Sub ComboTipoPlazoContrato_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoPlazoContrato.TextChanged
        ' Only the second entry of aComboTipoPlazoContrato disables the end date.
        DTPFTermContrato.Enabled = (ComboTipoPlazoContrato.Text <> aComboTipoPlazoContrato(1))
    End Sub

    ''' <summary>
    ''' The contract in force cannot start before the contract does.
    ''' </summary>
    Private Sub DTPFInicioContra_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFInicioContra.TextChanged
        ' The in-force date is raised to the start date; a later in-force date is left alone.
        If DTPFContratoVig.Value < DTPFInicioContra.Value Then DTPFContratoVig.Value = DTPFInicioContra.Value
    End Sub

    ''' <summary>
    ''' Vacation days accrued between the vacation start and end dates, counted as FormERemFicha
    ''' does: 15 a year of 365 days, 1.25 a month of 30 days and 1.25/30 a day; then the balance.
    ''' </summary>
    Private Sub DtpVacaciones_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpIngresoVacaciones.TextChanged, DtpFhastaVacaciones.TextChanged
        ' Example: 400 days → 1 year (15) + 35 days left → 1 month (1.25) + 5 days (0.2083) =
        ' 16.4583, shown as 16.46. A negative span leaves all boxes unchanged.
        Dim Dias As Long = DateDiff(DateInterval.Day, DtpIngresoVacaciones.Value, DtpFhastaVacaciones.Value)
        If Dias < 0 Then Exit Sub
        Dim Anios As Long = Dias \ 365
        Dim Meses As Long = (Dias Mod 365) \ 30
        Dim Resto As Long = (Dias Mod 365) Mod 30
        Dim Total As Decimal = CDec(Anios * 15) + CDec(Meses * 1.25) + CDec(Resto * 0.041666667)
        TxtDiasVacaCorre.Text = Total.ToString("N2")
        ' The taken total is summed again before the balance so the balance uses current figures.
        SumaVacaciones()
        CalcularSaldoVacaciones()
    End Sub

    Private Sub TxtNficha_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNficha.LostFocus
        ' The check runs only while the header is editable, and mode 0 leaves the file itself out
        ' of the match.
        If TxtNficha.Text.Trim = "" Or Not PanelCabeza.Enabled Then Exit Sub
        If chequea_numeroFicha(0) = False Then MsgBox("Número de Ficha Ya Existe")
    End Sub

    ''' <summary>
    ''' True means the file number is free in the cost centre and period. A mode other than 0 also
    ''' counts the current file as a match.
    ''' </summary>
    Private Function chequea_numeroFicha(ByVal modo As Integer) As Boolean
        ' Any matching row makes the function return False. Mode 0 adds Idficha <> current id, so
        ' re-saving the same file does not clash with itself.
        Abre_Coneccion(False)
        Dim Consulta As New SqlClient.SqlCommand
        If modo = 0 Then
            Consulta.CommandText = "select idficha from RemFicha where Cliente=@Cliente and Empresa=@Empresa and CResultado=@CResultado and NFicha=@NFicha and Idficha <>@Idficha and Mes=@Mes and Ano=@Ano"
            Consulta.Parameters.AddWithValue("@Idficha", Val(Xidficha))
        Else
            Consulta.CommandText = "select idficha from RemFicha where Cliente=@Cliente and Empresa=@Empresa and CResultado=@CResultado and NFicha=@NFicha  and Mes=@Mes and Ano=@Ano"
        End If
        Consulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Consulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Consulta.Parameters.AddWithValue("@CResultado", TxtCresultado.Text)
        Consulta.Parameters.AddWithValue("@NFicha", TxtNficha.Text)
        ' Month and year are passed as the text of their controls.
        Consulta.Parameters.AddWithValue("@Mes", ComboMes.Text)
        Consulta.Parameters.AddWithValue("@Ano", TxtAno.Text)
        Consulta.Connection = Conn
        Dim Lector As SqlClient.SqlDataReader = Consulta.ExecuteReader
        Dim Retorno As Boolean = Not Lector.Read
        Lector.Close()
        Cierra_Coneccion()
        Return Retorno
    End Function

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then Exit Sub
        ' The typed RUT is replaced by ChequeaRut's result before the lookup; the Boolean returned
        ' by Chequea_existerut is not used here.
        TxtRut.Text = ChequeaRut(TxtRut.Text)
        Chequea_existerut()
    End Sub

    ''' <summary>
    ''' The person of the RUT fills the file's person and name, as on FormERemFicha; True only
    ''' when it exists and is in force (Vigente "Si").
    ''' </summary>
    Private Function Chequea_existerut() As Boolean
        ' The function starts at False and becomes True only for a person whose Vigente is "Si".
        Chequea_existerut = False
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand("exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut", Conn)
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Comando.Parameters.AddWithValue("@Rut", TxtRut.Text & "")
        Dim DR As SqlDataReader = Comando.ExecuteReader()
        If DR.Read Then
            ' NULL columns become empty strings before they reach the boxes.
            TxtIdPer.Text = IIf(DBNull.Value.Equals(DR("IdPer")), "", DR("IdPer"))
            TxtApellido1.Text = IIf(DBNull.Value.Equals(DR("Apellido1")), "", DR("Apellido1"))
            TxtApellido2.Text = IIf(DBNull.Value.Equals(DR("Apellido2")), "", DR("Apellido2"))
            TxtNombres.Text = IIf(DBNull.Value.Equals(DR("Nombres")), "", DR("Nombres"))
            TxtNombre.Text = TxtNombres.Text + " " + TxtApellido1.Text + " " + TxtApellido2.Text
            If IIf(DBNull.Value.Equals(DR("Vigente")), "", DR("Vigente")) = "Si" Then
                Chequea_existerut = True
            Else
                MsgBox("Persona Inhabilitada. No se puede continuar.")
                ' A person who is not in force keeps the surname and name boxes but loses the id
                ' and full name.
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
            End If
        Else
            MsgBox("Persona No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
        End If
        DR.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Assigning the pre-file to a work: the panel (folded to height 0 on load) opens with the
    ''' file's number, cost centre and period.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        txtnficha2.Text = TxtNficha.Text
        cb_cr.Text = TxtCresultado.Text
        ' Both year and month must be positive to build the period, and the day is always 1.
        ' Otherwise the system date VELTEVIK_Fecha is used.
        If Val(TxtAno.Text) > 0 And Val(ComboMes.Text) > 0 Then
            DTPPeriodoasig.Value = New Date(Val(TxtAno.Text), Val(ComboMes.Text), 1)
        Else
            DTPPeriodoasig.Value = VELTEVIK_Fecha
        End If
        ' The panel opens to the bottom of its lowest child plus a 6-pixel margin.
        Dim Alto As Integer = 0
        For Each c As Control In Pnl_Asignar.Controls
            Alto = Math.Max(Alto, c.Bottom)
        Next
        Pnl_Asignar.Height = Alto + 6
    End Sub

    ''' <summary>
    ''' Assigns: the file takes the panel's number, cost centre (and its work) and period when that
    ''' number is free there, and is saved.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If txtnficha2.Text.Trim = "" Or cb_cr.Text.Trim = "" Then
            MsgBox("Debe ingresar número de ficha y centro de resultado.")
            Exit Sub
        End If
        ' The five header values are saved so they can be put back if the new number clashes.
        Dim Antes() As String = {TxtNficha.Text, TxtCresultado.Text, TxtObra.Text, TxtAno.Text, ComboMes.Text}
        TxtNficha.Text = txtnficha2.Text
        TxtCresultado.Text = cb_cr.Text
        TxtObra.Text = txt_obraasig.Text
        ' The period's year and month are written back as numbers into the text boxes that
        ' chequea_numeroFicha reads.
        TxtAno.Text = Year(DTPPeriodoasig.Value)
        ComboMes.Text = Month(DTPPeriodoasig.Value)
        ' The check runs on the new values and leaves the current file out of the match; on a
        ' clash all five values are restored and nothing is saved.
        If chequea_numeroFicha(0) = False Then
            MsgBox("Número de Ficha Ya Existe")
            TxtNficha.Text = Antes(0)
            TxtCresultado.Text = Antes(1)
            TxtObra.Text = Antes(2)
            TxtAno.Text = Antes(3)
            ComboMes.Text = Antes(4)
            Exit Sub
        End If
        Grabar()
        ' Folding the panel to height 0 hides it again; Button8 does only this.
        Pnl_Asignar.Height = 0
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Pnl_Asignar.Height = 0
    End Sub

    ''' <summary>
    ''' The work (obra) of the chosen cost centre.
    ''' </summary>
    Private Sub cb_cr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_cr.TextChanged
        ' The box is cleared first, so a cost centre without a work leaves it blank; when several
        ' works match, only the first row read is used.
        txt_obraasig.Text = ""
        If cb_cr.Text.Trim = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim Consulta As New SqlClient.SqlCommand("select obra from mobras where Cliente=@Cliente and Empresa=@Empresa and Cresultado=@Cresultado", Conn)
        Consulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Consulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Consulta.Parameters.AddWithValue("@Cresultado", cb_cr.Text)
        Dim Lector As SqlClient.SqlDataReader = Consulta.ExecuteReader
        If Lector.Read Then txt_obraasig.Text = IIf(DBNull.Value.Equals(Lector.Item("Obra")), "", Lector.Item("Obra"))
        Lector.Close()
        Cierra_Coneccion()
    End Sub

End Class
