' Lets a user view, edit, save, send for approval, approve, invoice and print the retention
' settings of one EP admin record. The record is identified by the key the opening form leaves in
' the shared VELTEVIK_ variables. Load copies those keys and fills the header from the database.
' Activated reloads the grid of EP headers and the returned-retention panel each time the form
' regains focus, including after its own modal dialogs close. Saves go through Grabar, whose
' MOD_Grabado flag tells the calling handler whether to keep or roll back the status it set in
' TxtEstadoAprobado. Option Compare Text makes every = and <> string test in the file ignore case,
' including those against aEstadoAprobado and aEstadoDoc.
Option Compare Text
#Region "Directivas"
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

Public Class FormEEPRetencion
#Region "Declaraciones"
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' When KeyBuscar1 is not zero, it is the IdEPCabeza row that Llena_Detalle makes current and
    ''' scrolls to after each reload; Load resets both keys to 0.
    ''' </summary>
    Public KeyBuscar As Long, KeyBuscar1 As Long
    ''' <summary>
    ''' True only after the last Grabar call got its stored procedure to run; callers test it right
    ''' after Grabar to decide between keeping the new status and restoring the previous one.
    ''' </summary>
    Private MOD_Grabado As Boolean


#End Region

#Region "Form"
    ''' <summary>
    ''' Runs on the first activation after Load and again whenever the form regains focus, so the
    ''' grid and the four return boxes reflect changes made in other forms such as the invoicing
    ''' dialog.
    ''' </summary>
    Private Sub FormEEPRetencion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()
        Muestra_Devolucion()
    End Sub

    Private Sub FormEEPRetencion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEPRetencion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The opener must set these shared values before the form loads; the currency taken here
        ' is overwritten by the Moneda column when the header query finds a row.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual
        TxtMoneda.Text = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        KeyBuscar1 = 0
        Inicia_campos()
        ' The form opens read-only: mode 3 disables the header panel and Grabar until Editar is
        ' pressed.
        Activa_Campos(3)
    End Sub

    Private Sub Inicia_campos()
        'Llena Cabecera
        TxtRetencAcum.Text = SUMA_RET()
        ' Both sums are read before the header query, each with its own connection. TxtValAsig
        ' keeps the unformatted sum because TxtRetencionPorc_LostFocus multiplies by it.
        ' TxtRetencAcum is only shown, so it is formatted with no decimals, e.g. 12345.6 becomes
        ' 12,346 in a culture with comma separators.
        TxtValAsig.Text = SUMA_NETORET()

        If IsNumeric(TxtRetencAcum.Text) Then TxtRetencAcum.Text = CDbl(TxtRetencAcum.Text).ToString("N0")
        DGVDetalle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVDetalle.MultiSelect = False

        ' These default statuses stay on screen when the header query returns no row.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        Abre_Coneccion(False)

        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.CommandText = "exec TORVEREX_epadmincabeza_editar @IdEPAdmin"
        SqlComm.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        SqlComm.Connection = Conn

        Dim Reader As SqlDataReader = SqlComm.ExecuteReader
        If Reader.Read Then
            ' Each column falls back to an empty string on DBNull before it is put into its text
            ' box.
            TxtNroContrato.Text = IIf(System.DBNull.Value.Equals(Reader("NroContrato")), "", Reader("NroContrato"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(Reader("Nombre")), "", Reader("Nombre"))
            TxtFecha.Text = IIf(System.DBNull.Value.Equals(Reader("FEmision")), "", Reader("FEmision"))
            TxtObra.Text = IIf(System.DBNull.Value.Equals(Reader("Obra")), "", Reader("Obra"))
            TxtRetencionPorc.Text = IIf(System.DBNull.Value.Equals(Reader("RetencionPorc")), "", Reader("RetencionPorc"))
            TxtTotalRetencion.Text = IIf(System.DBNull.Value.Equals(Reader("TotalRetencion")), "", Reader("TotalRetencion"))
            TxtRetencionPorcMax.Text = IIf(System.DBNull.Value.Equals(Reader("RetencionPorcMax")), "", Reader("RetencionPorcMax"))
            TxtEstado.Text = IIf(System.DBNull.Value.Equals(Reader("Estado")), "", Reader("Estado"))
            TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(Reader("EstadoAprobadoRet")), "", Reader("EstadoAprobadoRet"))
            TxtMoneda.Text = IIf(System.DBNull.Value.Equals(Reader("Moneda")), "", Reader("Moneda"))
        End If
        Reader.Close()
        Cierra_Coneccion()


        LabelObra.Text = VELTEVIK_NombreCR.Trim

    End Sub

    ''' <summary>
    ''' Mode 1 enables the header and Grabar with Editar and Imprimir off. Mode 2 enables the
    ''' header, Grabar and Imprimir. Mode 3 disables the header and Grabar but keeps Imprimir. Modes
    ''' 2 and 3 tie Editar to the F18 permission check, and any other n leaves these controls
    ''' untouched.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False
        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = Valida_Usuario("F18", 3)
            ButtonImprimir.Enabled = True
        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEditar.Enabled = Valida_Usuario("F18", 3)
            ButtonImprimir.Enabled = True
        End If
        ' Whatever n is, the approval buttons follow the status. At aEstadoAprobado(0), Aprobado
        ' is disabled and Facturar is left as it was. Otherwise Aprobado is enabled and Facturar
        ' is enabled only at aEstadoAprobado(2).
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
            If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
                ButtonFacturar.Enabled = False
            Else
                ButtonFacturar.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Lists the EP headers of this admin record through the search procedure, with a fixed 2000 to
    ''' 2090 date range and the status aEstadoAprobado(2), and replaces the grid's data source on
    ''' each call.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim Da As New SqlDataAdapter("exec TORVEREX_epCabeza_buscar @IdEPAdmin,'01/01/2000','01/01/2090','',@EstadoAprobado", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", aEstadoAprobado(2))
        Dim Bi As New BindingSource
        Dim Dt As New DataTable
        Da.Fill(Dt)
        Bi.DataSource = Dt
        DGVDetalle.DataSource = Bi.DataSource
        Cierra_Coneccion()
        Dim n As Integer
        ' The grid is rebound through the BindingSource so that setting Position makes the
        ' matching IdEPCabeza row current. Find returns -1 when no row matches, and the scroll is
        ' skipped in that case.
        If KeyBuscar1 <> 0 Then
            n = Bi.Find("IdEPCabeza", KeyBuscar1)
            Bi.Position = n
            DGVDetalle.DataSource = Bi
            If n >= 0 Then DGVDetalle.FirstDisplayedScrollingRowIndex = n
        End If
    End Sub

    ''' <summary>
    ''' Writes percentage, maximum, total and approval status through the GrabarRetencion procedure.
    ''' CDbl throws on non-numeric text; the Catch then shows the exception and MOD_Grabado stays
    ''' False.
    ''' </summary>
    Private Sub Grabar()
        MOD_Grabado = False
        Try
            Abre_Coneccion(False)
            Dim SqlComm As New SqlClient.SqlCommand("TORVEREX_epadmincabeza_GrabarRetencion", Conn)

            SqlComm.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlParameter("@idepadmin", SqlDbType.BigInt)
            ' Val reads the leading number of the key text, so an empty box gives 0.
            Param1.Value = Val(TxtIdEPAdmin.Text)
            SqlComm.Parameters.Add(Param1)

            Dim Param2 As New SqlParameter("@RetencionPorc", SqlDbType.Money)
            Param2.Value = CDbl(TxtRetencionPorc.Text)
            SqlComm.Parameters.Add(Param2)

            Dim Param3 As New SqlParameter("@RetencionPorcMax", SqlDbType.Money)
            Param3.Value = CDbl(TxtRetencionPorcMax.Text)
            SqlComm.Parameters.Add(Param3)

            Dim Param4 As New SqlParameter("@TotalRetencion", SqlDbType.Money)
            Param4.Value = CDbl(TxtTotalRetencion.Text)
            SqlComm.Parameters.Add(Param4)


            Dim Param5 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Param5.Value = TxtEstadoAprobado.Text
            SqlComm.Parameters.Add(Param5)


            Dim Reader As SqlDataReader = SqlComm.ExecuteReader
            ' The flag is set only once ExecuteReader returns without throwing; the header is then
            ' locked again in mode 3.
            MOD_Grabado = True
            Cierra_Coneccion()
            Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
    End Sub

#End Region

#Region "Buttons"

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim validado As Boolean = True
        ' Two checks block the save: the literal text APROBADO, then the status
        ' aEstadoAprobado(2). Neither path writes anything.
        If TxtEstadoAprobado.Text.Trim.ToUpper = "APROBADO" Then
            MessageBox.Show("La Retención está en estado Aprobado! no puede ser modificada", "Estado de Pago - Retenciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Else
                ' All three checks run, so each invalid field gets its own message before the save
                ' is refused.
                If Not IsNumeric(TxtRetencionPorc.Text) Then
                    MsgBox("Debe agregar Porcentaje total valido.")
                    validado = False
                End If
                If Not IsNumeric(TxtTotalRetencion.Text) Then
                    MsgBox("Debe agregar Monto a retener valido.")
                    validado = False
                End If
                If Not IsNumeric(TxtRetencionPorcMax.Text) Then
                    MsgBox("Debe agregar Porcentaje a retener en EP. valido.")
                    validado = False
                End If
                ' This is compared only when all three fields are numeric, since CDbl would throw
                ' otherwise. Equal values pass; a total of 5 with a maximum of 10 is refused.
                If validado AndAlso CDbl(TxtRetencionPorcMax.Text) > CDbl(TxtRetencionPorc.Text) Then
                    MsgBox("Porcentaje máximo a retener no puede ser mayor que el porcentaje a retener del total del contrato.")
                    validado = False
                End If

                If validado Then
                    ' Saving while the status is aEstadoAprobado(1) puts it back to
                    ' aEstadoAprobado(0) and deletes the approvers, so an edited retention must be
                    ' sent again. The status is reset before Grabar so that the reset status is the
                    ' one stored; the approvers are deleted only once the save succeeds.
                    Dim EstadoPrevio As String = TxtEstadoAprobado.Text
                    If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                        TxtEstadoAprobado.Text = aEstadoAprobado(0)
                        ButtonAprobado.Enabled = False
                    End If

                    Grabar()

                    ' On failure, the shown status and the Aprobado button go back to how they
                    ' were, and neither the state nor the note is recorded.
                    If Not MOD_Grabado Then
                        TxtEstadoAprobado.Text = EstadoPrevio
                        If EstadoPrevio = aEstadoAprobado(1) Then ButtonAprobado.Enabled = True
                        Exit Sub
                    End If
                    If EstadoPrevio = aEstadoAprobado(1) Then
                        Borra_Aprobadores("Retenciones", Val(TxtIdEPAdmin.Text))
                    End If

                    ' Records the approval status under the Estado field, then logs a Modifica
                    ' note with the contract number and the shared VELTEVIK_Obra.
                    Graba_Estados("Retenciones", Val(TxtIdEPAdmin.Text), "Estado", TxtEstadoAprobado.Text)
                    Graba_Notas("Retenciones", Val(TxtIdEPAdmin.Text), "Modifica", "Modifica Retención Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
                End If

            End If
        End If
        
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Editing is blocked only at aEstadoAprobado(2); mode 2 then enables the header and
        ' Grabar.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Three grid events refresh the return panel: cell content clicks, clicks anywhere on the grid
    ''' and cursor changes.
    ''' </summary>
    Private Sub DGVDetalle_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDetalle.CellContentClick
        Muestra_Devolucion()
    End Sub

    Private Sub DGVDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVDetalle.Click
        Muestra_Devolucion()
    End Sub

    Private Sub DGVDetalle_CursorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVDetalle.CursorChanged
        Muestra_Devolucion()
    End Sub

    ''' <summary>
    ''' Shows the advance, accumulated retention, earlier accumulated retention and retention
    ''' balance for the selected EP header. The boxes are first set to 0, so they show 0.00 when
    ''' there is no current cell, the cell is not selected or no row comes back.
    ''' </summary>
    Private Sub Muestra_Devolucion()
        TxtRetener1.Text = 0
        TxtRetener2.Text = 0
        TxtRetener3.Text = 0
        TxtRetener4.Text = 0

        If Not IsNothing(DGVDetalle.CurrentCell) Then
            ' Queries only when the current cell is selected, using the IdEPCabeza column of that
            ' cell's row.
            If DGVDetalle.CurrentCell.Selected Then
                Abre_Coneccion(False)
                Dim SqlComm As New SqlClient.SqlCommand
                SqlComm.CommandText = "exec TORVEREX_epretenciones_VerDevolucion @IdEPAdmin,@IdEPCabeza"
                SqlComm.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
                SqlComm.Parameters.AddWithValue("@IdEPCabeza", DGVDetalle.Item("IdEPCabeza", DGVDetalle.CurrentCell.RowIndex).Value)
                SqlComm.Connection = Conn

                Dim Reader As SqlDataReader = SqlComm.ExecuteReader
                If Reader.Read Then
                    TxtRetener1.Text = IIf(System.DBNull.Value.Equals(Reader("AvanceEP")), 0, Reader("AvanceEP"))
                    TxtRetener2.Text = IIf(System.DBNull.Value.Equals(Reader("RetAcumEP")), 0, Reader("RetAcumEP"))
                    TxtRetener3.Text = IIf(System.DBNull.Value.Equals(Reader("RetAcumEPAntes")), 0, Reader("RetAcumEPAntes"))
                    TxtRetener4.Text = IIf(System.DBNull.Value.Equals(Reader("SaldoRetEP")), 0, Reader("SaldoRetEP"))
                End If

                Reader.Close()
                Cierra_Coneccion()
            End If

        End If

        ' Formatting runs on both paths, since each box holds either 0 or a database value; 1234.5
        ' becomes 1,234.50 in a culture with comma group separators.
        TxtRetener1.Text = CDbl(TxtRetener1.Text).ToString("N2")
        TxtRetener2.Text = CDbl(TxtRetener2.Text).ToString("N2")
        TxtRetener3.Text = CDbl(TxtRetener3.Text).ToString("N2")
        TxtRetener4.Text = CDbl(TxtRetener4.Text).ToString("N2")

    End Sub

    Private Sub ButtonFacturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFacturar.Click

        Dim FrmRetenciones As New FormBEPFacturarRet

        ' Invoicing is allowed only at aEstadoAprobado(2), the same status that enables
        ' ButtonFacturar in Activa_Campos.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            MsgBox("Debe aprobar Retención para continuar.")
            Exit Sub
        End If

        ' The called form receives its key through these shared VELTEVIK_ values, the same way this
        ' form reads them in Load, so they must be set before ShowDialog.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual2 = TxtMoneda.Text

        ' The dialog is modal, so when it closes the Activated handler reloads the grid and the
        ' return panel.
        FrmRetenciones.ShowDialog()

    End Sub

    ''' <summary>
    ''' Leaving the percentage box recomputes the amount from the retainable base in TxtValAsig and
    ''' copies the percentage into the maximum, replacing any earlier maximum. For example, 5 with a
    ''' base of 2,000,000 gives 100,000.00. Non-numeric text leaves both boxes unchanged.
    ''' </summary>
    Private Sub TxtRetencionPorc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRetencionPorc.LostFocus

        If IsNumeric(TxtRetencionPorc.Text) Then
            TxtTotalRetencion.Text = CDbl(TxtRetencionPorc.Text) * CDbl(TxtValAsig.Text) / 100
            TxtTotalRetencion.Text = CDbl(TxtTotalRetencion.Text).ToString("N2")
            TxtRetencionPorcMax.Text = TxtRetencionPorc.Text
        End If

    End Sub

    ''' <summary>
    ''' Loads Lis_EPRetenciones.rpt from the shared report folder and points each table at the
    ''' VELTEVIK_Conn_ connection values, with its location qualified as database.dbo.table, before
    ''' passing the record key as the report parameter.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim Report As New ReportDocument
        Dim FormImpresion As New FormInformes

        Report.Load(VELTEVIK_RutaInformes & "\" & "Lis_EPRetenciones.rpt")
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim ConInfo As New ConnectionInfo
        Dim xlogoninfo As TableLogOnInfo
        For Each Table As CrystalDecisions.CrystalReports.Engine.Table In Report.Database.Tables
            ConInfo.ServerName = VELTEVIK_Conn_ftp
            ConInfo.DatabaseName = VELTEVIK_Conn_bdatos
            ConInfo.UserID = VELTEVIK_Conn_usuario
            ConInfo.Password = VELTEVIK_Conn_clave
            'CONECTA CON EL LOGON ESTABLECIDO EN CONEXION
            xlogoninfo = Table.LogOnInfo
            xlogoninfo.ConnectionInfo = ConInfo
            Table.ApplyLogOnInfo(xlogoninfo)
            Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name

        Next


        'Pasa Parametro
        Report.SetParameterValue("@IdEPAdmin", TxtIdEPAdmin.Text)

        FormImpresion.CrystalReportViewer1.ReportSource = Report

        ' The viewer is modal, so the viewer form and the report are disposed only after the user
        ' closes it.
        FormImpresion.ShowDialog()
        FormImpresion.Dispose()
        Report.Close()
        Report.Dispose()
    End Sub

    ''' <summary>
    ''' Totals the Retencion column of this record's EP headers. SUM returns a single DBNull row
    ''' when nothing matches, which becomes 0; the Else branch covers a read with no row at all.
    ''' </summary>
    Private Function SUMA_RET() As Double

        Abre_Coneccion(False)
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.CommandText = "Select Sum(Retencion) as Retencion from EpCabeza where IdEPAdmin=@IdEPAdmin"
        SqlComm.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        SqlComm.Connection = Conn

        Dim Reader As SqlDataReader = SqlComm.ExecuteReader
        If Reader.Read Then
            SUMA_RET = IIf(System.DBNull.Value.Equals(Reader("Retencion")), "0", Reader("Retencion"))
        Else
            SUMA_RET = 0
        End If
        Reader.Close()
        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Retainable base: the total of the detail lines marked Retenible='Si', with a DBNull sum
    ''' giving 0 as in SUMA_RET.
    ''' </summary>
    Private Function SUMA_NETORET() As Double
        Abre_Coneccion(False)
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.CommandText = "Select Sum(TOTAL) as TOTAL from EPADMINDETALLE where IdEPAdmin=@IdEPAdmin and Retenible='Si'"
        SqlComm.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        SqlComm.Connection = Conn

        Dim Reader As SqlDataReader = SqlComm.ExecuteReader
        If Reader.Read Then
            SUMA_NETORET = IIf(System.DBNull.Value.Equals(Reader("TOTAL")), "0", Reader("TOTAL"))
        Else
            SUMA_NETORET = 0
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Function

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormularioAyuda As New FormAAyuda
        ' The help form is not modal, and it receives this form's name through the shared key.
        VELTEVIK_LlaveActual = "FormEEPRetencion"
        FormularioAyuda.Show()
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim FormularioEstados As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Estado de Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        ' Val keeps only the leading digits of the contract number, so a value such as 123-A is
        ' passed as 123.
        VELTEVIK_LlaveActual3 = Val(TxtNroContrato.Text)
        FormularioEstados.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the approval dialog with the record's keys. VELTEVIK_varstr1 is cleared first so that
    ''' an empty value afterwards means no status was chosen. A different status is saved through
    ''' Grabar and logged, or restored if the save fails.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim FormularioEstadosAprob As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Retenciones"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroContrato.Text)
        ' Passes No when the document status is Terminado, in any letter case, and Si otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = " Contrato N°" + TxtNroContrato.Text + " , Proveedor:" + TxtNombre.Text
        VELTEVIK_varstr1 = ""
        FormularioEstadosAprob.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                'Graba nuevo estado
                Dim EstadoPrevio As String = TxtEstadoAprobado.Text
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                If Not MOD_Grabado Then
                    TxtEstadoAprobado.Text = EstadoPrevio
                    Exit Sub
                End If
                Graba_Notas("Retenciones", Val(TxtIdEPAdmin.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Retención Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unless the retention is already at aEstadoAprobado(2), records the approvers with the total
    ''' amount and emails them. It then sets aEstadoAprobado(1), or aEstadoAprobado(2) when
    ''' Llena_EstadoAprobado returns that status, and saves. Approvers and email come before Grabar,
    ''' so a failed save only skips the note and the final message.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            ' The total is checked first because it is converted with CDbl for Graba_Aprobadores.
            If Not IsNumeric(TxtTotalRetencion.Text) Then
                MsgBox("Debe agregar Monto a retener valido.")
                Exit Sub
            End If
            Graba_Aprobadores(VELTEVIK_Obra, "Retenciones", Val(TxtIdEPAdmin.Text), CDbl(TxtTotalRetencion.Text))
            Envia_Email_Aprobadores(VELTEVIK_Obra, "Retenciones", "Retenciones", TxtNroContrato.Text, Val(TxtIdEPAdmin.Text))

            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            If Llena_EstadoAprobado(VELTEVIK_Obra, "Retenciones") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' A document still at aEstadoDoc(0) moves to aEstadoDoc(1) on its first send, and that
        ' change is recorded before the save.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados("Retenciones", Val(TxtIdEPAdmin.Text), "Estado", TxtEstado.Text)
        End If
        ' Stores the approval status chosen above.
        Grabar()
        If Not MOD_Grabado Then Exit Sub
        Graba_Notas("Retenciones", Val(TxtIdEPAdmin.Text), "Enviar", "Envia Mail Aprobadores Retencion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
        MsgBox("Proceso terminado.")
    End Sub

#End Region
End Class
