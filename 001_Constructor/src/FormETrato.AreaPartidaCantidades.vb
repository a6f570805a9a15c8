' Handles the area/partida and resource chosen for a trato: it fills their budget units,
' quantities and price, converts the price to the chosen unit type, totals the distributed
' quantities, and opens the picker dialogs and the printed report. Every dialog takes its input
' from, and returns its choice through, the shared VELTEVIK_ variables, so those are set before
' ShowDialog and read right after it. The usual order is picker, then Llena_AreaPartida, then
' Llena_Precio, then Calcula_Unidad, because Calcula_Unidad reads the quantity and price fields
' the loaders fill. Each query opens the shared Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion before returning. Option Compare Text makes string comparisons such as the
' unit-type and "FP" checks ignore case.
Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports Infragistics.Win

Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the area/partida picker for the current obra and loads the budget details of the row
    ''' picked. The dialog returns its choice through the shared VELTEVIK_ variables.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim f2 As New FormBAreaPartidaRec3
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        ' The obra row supplies the budget id, kept in the wppto that this method does not declare
        ' and that the name lookups below use, and also the default unit type for the combo.
        cm.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader()
        If dr.Read() Then
            wppto = IIf(System.DBNull.Value.Equals(dr.Item("IdPptoTrabajo")), 0, dr.Item("IdPptoTrabajo"))
            Me.ComboTipoUnidad.Text = IIf(System.DBNull.Value.Equals(dr.Item("UnidadTrato")), "", dr.Item("UnidadTrato"))
            dr.Close()
            Cierra_Coneccion()
        Else
            ' With no obra row the method stops before the dialog opens, leaving the budget id at
            ' 0 and the unit type empty.
            wppto = 0
            Me.ComboTipoUnidad.Text = ""
            dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        ' The return slots are cleared first so that values left by an earlier dialog are not
        ' taken as this pick when the dialog sets nothing.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_AccionActual = "Seleccionar"
        f2.ShowDialog()
        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdRec.Text = VELTEVIK_varstr3
        TxtIdDet.Text = VELTEVIK_varnum1
        TxtIdAnalisis.Text = VELTEVIK_varnum2
        Dim OK As Boolean
        ' A partida closed to consumption clears the whole pick. Setting TxtIdDet to 0 also makes
        ' the check further down skip loading details.
        OK = CHEQUEA_ASIGNA_PARTIDAS(wppto, TxtPartida.Text)
        If OK = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
            TxtIdRec.Text = ""
            TxtIdAnalisis.Text = 0
        Else
            ' Only when wValidaIniPartida is on: if the state check reports the partida as
            ' started, area, partida and IdDet are cleared, but IdRec and IdAnalisis keep the
            ' picked values.
            If wValidaIniPartida = True Then
                Dim NoEstaIniciada As Boolean = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
                If NoEstaIniciada = True Then
                Else
                    TxtCodigoArea.Text = ""
                    TxtPartida.Text = ""
                    TxtIdDet.Text = 0
                End If
            End If
        End If
        ' The names are looked up even after a clear, so they follow whatever codes are left,
        ' including empty ones.
        TxtNombreArea.Text = Nombre_de_Area(wppto, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(wppto, TxtIdDet.Text)
        TxtNombre.Text = Nombre_de_Recurso(TxtIdRec.Text)
        TxtNotasRec.Text = Notas_de_Recurso(wppto, TxtPartida.Text, TxtIdAnalisis.Text)
        ' A zero IdDet means nothing was picked or the pick was rejected, so the budget quantities
        ' and price are not reloaded.
        If Val(TxtIdDet.Text) = 0 Then
        Else
            Llena_AreaPartida()
            Llena_Precio()
            Calcula_Unidad()
        End If

    End Sub
    ''' <summary>
    ''' The price is scaled by the unit type picked in the combo. For example, with budget price
    ''' 100, resource quantity 2 and partida quantity 5, type 0 gives price 100 with factor 1, type
    ''' 1 gives 200 with factor 2, and type 2 gives 1000 with factor 10. The text fields are
    ''' multiplied through implicit conversion, so they must hold numbers, as Llena_AreaPartida
    ''' leaves them.
    ''' </summary>
    Private Sub Calcula_Unidad()
        If Me.ComboTipoUnidad.Text = aUnidadesCosto(0) Then
            Me.TxtPrecio.Text = Me.TxtPrecioPpto.Text
            Me.TxtFactor.Text = 1
            Me.TxtNombreUnidad.Text = Me.TxtUniRecurso.Text
        ElseIf Me.ComboTipoUnidad.Text = aUnidadesCosto(1) Then
            Me.TxtPrecio.Text = Me.TxtPrecioPpto.Text * Me.TxtCantRecurso.Text
            Me.TxtFactor.Text = CDbl(Me.TxtCantRecurso.Text)
            Me.TxtNombreUnidad.Text = Me.TxtUniPartida.Text
        ElseIf Me.ComboTipoUnidad.Text = aUnidadesCosto(2) Then
            Me.TxtPrecio.Text = Me.TxtPrecioPpto.Text * Me.TxtCantRecurso.Text * Me.TxtCantPartida.Text
            Me.TxtFactor.Text = Me.TxtCantRecurso.Text * Me.TxtCantPartida.Text
            Me.TxtNombreUnidad.Text = Me.TxtUniArea.Text
        End If
        ' When the combo matches none of the three types, the old price is kept and only
        ' reformatted. The budget price is also rounded to two decimals here, so 12.34567 becomes
        ' 12.35, and later recalculations start from that rounded value.
        Me.TxtPrecio.Text = CDbl(Me.TxtPrecio.Text).ToString("N2")
        Me.TxtPrecioPpto.Text = CDbl(Me.TxtPrecioPpto.Text).ToString("N2")
    End Sub
    Private Sub Llena_AreaPartida()
        ' Non-numeric ids are forced to 0 so that the numeric procedure parameters still get a
        ' number.
        If IsNumeric(Me.TxtIdDet.Text) = False Then Me.TxtIdDet.Text = 0
        If IsNumeric(Me.TxtIdAnalisis.Text) = False Then Me.TxtIdAnalisis.Text = 0
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        ' One detail row is expected. If none comes back, every unit and quantity field keeps its
        ' previous contents.
        cm.CommandText = String.Format("exec TORVEREX_epadmindetalle_Llenar @Cliente,@Empresa,@Obra,@CodigoArea,@Partida,@IdDet,@IdRec,@IdAnalisis")
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cm.Parameters.AddWithValue("@CodigoArea", Me.TxtCodigoArea.Text)
        cm.Parameters.AddWithValue("@Partida", Me.TxtPartida.Text)
        cm.Parameters.AddWithValue("@IdDet", Me.TxtIdDet.Text)
        cm.Parameters.AddWithValue("@IdRec", Me.TxtIdRec.Text)
        cm.Parameters.AddWithValue("@IdAnalisis", Me.TxtIdAnalisis.Text)
        ' The timeout is in seconds, so this allows the procedure a long time to run.
        cm.CommandTimeout = 15000
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader()
        If dr.Read() Then
            Me.TxtUniArea.Text = IIf(System.DBNull.Value.Equals(dr.Item("UnidadArea")), "", dr.Item("UnidadArea"))
            Me.TxtCantArea.Text = IIf(System.DBNull.Value.Equals(dr.Item("CantidadArea")), 0, dr.Item("CantidadArea"))
            Me.TxtUniPartida.Text = IIf(System.DBNull.Value.Equals(dr.Item("UnidadPartida")), "", dr.Item("UnidadPartida"))
            Me.TxtCantPartida.Text = IIf(System.DBNull.Value.Equals(dr.Item("CantidadPartida")), 0, dr.Item("CantidadPartida"))
            Me.TxtUniRecurso.Text = IIf(System.DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))
            Me.TxtCantRecurso.Text = IIf(System.DBNull.Value.Equals(dr.Item("CantidadRecurso")), 0, dr.Item("CantidadRecurso"))
            Me.TxtPrecioPpto.Text = IIf(System.DBNull.Value.Equals(dr.Item("PrecioRec")), 0, dr.Item("PrecioRec"))
            ' The N4 format uses the current culture's separators, for example 1234.5 becomes
            ' "1,234.5000". CDbl reads that text back under the same culture.
            Me.TxtCantArea.Text = CDbl(Me.TxtCantArea.Text).ToString("N4")
            Me.TxtCantPartida.Text = CDbl(Me.TxtCantPartida.Text).ToString("N4")
            Me.TxtCantRecurso.Text = CDbl(Me.TxtCantRecurso.Text).ToString("N4")
            Me.TxtPrecioPpto.Text = CDbl(Me.TxtPrecioPpto.Text).ToString("N4")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        ' The resource list is filtered by the first entry of aComboTipoUsoRec. The returned slots
        ' hold the id, name and unit.
        Dim f2 As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f2.ShowDialog()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        ' A resource picked directly is not tied to an analysis row, so IdAnalisis is reset to 0.
        TxtIdAnalisis.Text = 0
        TxtUniRecurso.Text = VELTEVIK_varstr3
        Llena_Precio()
        ' Quantity, price and notes are unlocked for manual entry. The price conversion is not run
        ' here; it runs when those fields lose focus.
        TxtCantRecurso.ReadOnly = False
        TxtPrecioPpto.ReadOnly = False
        TxtNotasRec.ReadOnly = False

    End Sub

    ''' <summary>
    ''' Opens the multiple location dialog, passing the current contract context in the shared VELTEVIK_
    ''' variables.
    ''' </summary>
    Private Sub ButtonSelecMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelecMultiple.Click
        Dim f2 As New FormBUbicacionesMult
        VELTEVIK_LlaveActual = TxtCodigoArea.Text
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = TxtIdDet.Text
        VELTEVIK_LlaveActual3 = TxtIdRec.Text
        VELTEVIK_varnum3 = CDbl(Me.TxtIdAnalisis.Text)
        VELTEVIK_varstr1 = LblTipoTrato.Text
        VELTEVIK_varnum1 = CDbl(Me.TxtNroTratoObra.Text)
        VELTEVIK_varnum2 = CDbl(Me.TxtIdTCabeza.Text) ' IdTCabeza
        VELTEVIK_varnum4 = CDbl(Me.TxtFactor.Text)
        VELTEVIK_varnum5 = CDbl(Me.TxtPrecio.Text)
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f2.ShowDialog()
        ' Whether or not the dialog changed anything, an approved trato is set back to not
        ' approved, its approvers are removed and the record is saved again.
        If Me.TxtEstadoAprobado.Text = aEstadoAprobado(1) Then '1-Aprobado
            Me.TxtEstadoAprobado.Text = aEstadoAprobado(0) '0-No Aprobado
            Me.ButtonAprobado.Enabled = False
            ' Modes whose first two letters are "FP" file approvers under aTipoDocAprobadores(29).
            ' All other modes use the trato type label.
            If Mid(Me.ComboModoTrato.Text, 1, 2) = "FP" Then
                Borra_Aprobadores(aTipoDocAprobadores(29), Val(Me.TxtIdTCabeza.Text))
            Else
                Borra_Aprobadores(Me.LblTipoTrato.Text, Val(Me.TxtIdTCabeza.Text))
            End If
            Grabar()
        End If

    End Sub

    Private Sub ButtonTrSelecMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrSelecMultiple.Click
        ' The dialog receives the header id, the unit price, the first contract type and the total
        ' distributed quantity. The earlier zero in varnum1 is overwritten before the dialog
        ' opens.
        Dim f2 As New FormBPersonasMult
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = Me.TxtIdTCabeza.Text
        VELTEVIK_LlaveActual2 = Me.TxtPrecio.Text
        VELTEVIK_LlaveActual3 = aTipoContrato(0)
        VELTEVIK_varnum1 = CDbl(Me.TxtSumaCantDet.Text)

        VELTEVIK_AccionActual = "Seleccionar"
        f2.ShowDialog()
        If Me.TxtEstadoAprobado.Text = aEstadoAprobado(1) Then '1-Aprobado
            Me.TxtEstadoAprobado.Text = aEstadoAprobado(0) '0-No Aprobado
            Me.ButtonAprobado.Enabled = False
            If Mid(Me.ComboModoTrato.Text, 1, 2) = "FP" Then
                Borra_Aprobadores(aTipoDocAprobadores(29), Val(Me.TxtIdTCabeza.Text))
            Else
                Borra_Aprobadores(Me.LblTipoTrato.Text, Val(Me.TxtIdTCabeza.Text))
            End If
            Grabar()
        End If
    End Sub
    ''' <summary>
    ''' Shows the current user's name in TxtDigita. If the user is not found, the field is left
    ''' unchanged.
    ''' </summary>
    Private Sub Llena_Solicita()
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @Cliente,@Usuario")
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cm.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader()
        If dr.Read() Then
            Me.TxtDigita.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
        End If
        dr.Close()
        Cierra_Coneccion()

    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim rp As New ReportDocument
        Dim f3 As New FormInformes

        rp.Load(VELTEVIK_RutaInformes & "\Imp_Trato.rpt")

        rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim mTabla As Table
        Dim mConexion As New ConnectionInfo
        Dim mInfoTabla As TableLogOnInfo

        ' Each report table is given the configured server, database and login, and its location
        ' is rewritten to database.dbo.table, so the report reads from the configured database.
        For Each mTabla In rp.Database.Tables
            mConexion.ServerName = VELTEVIK_Conn_ftp
            mConexion.DatabaseName = VELTEVIK_Conn_bdatos
            mConexion.UserID = VELTEVIK_Conn_usuario
            mConexion.Password = VELTEVIK_Conn_clave
            mInfoTabla = mTabla.LogOnInfo
            mInfoTabla.ConnectionInfo = mConexion
            mTabla.ApplyLogOnInfo(mInfoTabla)
            mTabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            mTabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & mTabla.Name
        Next

        ' These parameters restrict the report to the current cliente, empresa and trato header.
        rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rp.SetParameterValue("@IdTCabeza", Me.TxtIdTCabeza.Text)
        f3.CrystalReportViewer1.ReportSource = rp
        f3.ShowDialog()
        f3.Dispose()
        rp.Close()
        rp.Dispose()
    End Sub
    ''' <summary>
    ''' The header id is appended as a number; Val turns empty text into 0. The balance is detail
    ''' quantity minus the quantity assigned to persons, so 10.5 and 8 give 2.50.
    ''' </summary>
    Private Sub Suma_Cantidades()
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_tratocabeza_Suma " & Val(Me.TxtIdTCabeza.Text))
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader()
        If dr.Read() Then
            Me.TxtSumaCantDet.Text = IIf(System.DBNull.Value.Equals(dr.Item("SumaCantDet")), 0, dr.Item("SumaCantDet"))
            Me.TxtSumaCantDetPer.Text = IIf(System.DBNull.Value.Equals(dr.Item("SumaCantDetPer")), 0, dr.Item("SumaCantDetPer"))
            Me.TxtSaldoCant.Text = Me.TxtSumaCantDet.Text - Me.TxtSumaCantDetPer.Text
            Me.TxtTotalUbic.Text = IIf(System.DBNull.Value.Equals(dr.Item("TotalUbic")), 0, dr.Item("TotalUbic"))
            Me.TxtTotalPer.Text = IIf(System.DBNull.Value.Equals(dr.Item("TotalPer")), 0, dr.Item("TotalPer"))
            Me.TxtTotalLlss.Text = IIf(System.DBNull.Value.Equals(dr.Item("TotalLlss")), 0, dr.Item("TotalLlss"))
            Me.TxtSumaCantDet.Text = CDbl(Me.TxtSumaCantDet.Text).ToString("N4")
            Me.TxtSumaCantDetPer.Text = CDbl(Me.TxtSumaCantDetPer.Text).ToString("N4")
            Me.TxtSaldoCant.Text = CDbl(Me.TxtSaldoCant.Text).ToString("N2")
            Me.TxtTotalUbic.Text = CDbl(Me.TxtTotalUbic.Text).ToString("N2")
            Me.TxtTotalPer.Text = CDbl(Me.TxtTotalPer.Text).ToString("N2")
            Me.TxtTotalLlss.Text = CDbl(Me.TxtTotalLlss.Text).ToString("N2")
        Else
            Me.TxtSumaCantDet.Text = 0
            Me.TxtSumaCantDetPer.Text = 0
            Me.TxtSaldoCant.Text = 0
            Me.TxtTotalUbic.Text = 0
            Me.TxtTotalPer.Text = 0
            Me.TxtTotalLlss.Text = 0
        End If
        dr.Close()
        Cierra_Coneccion()
        ' The warning appears when either the quantities or the money totals differ by more than 1
        ' after rounding. For example, totals of 100 and 100.8 raise no warning, but 100 and 101.5
        ' do.
        If Math.Abs(((CDbl(Me.TxtSumaCantDet.Text).ToString("N4")) - CDbl(CDbl(Me.TxtSumaCantDetPer.Text).ToString("N4")))) > 1 _
            Or Math.Abs(((CDbl(Me.TxtTotalUbic.Text).ToString("N2")) - CDbl(CDbl(Me.TxtTotalPer.Text).ToString("N2")))) > 1 Then
            Me.LblAvisoSaldo.Text = "ERROR. Totales no son iguales."
        Else
            Me.LblAvisoSaldo.Text = ""
        End If
        ' Each test reads as (text = 0) = False, that is, the quantity is not zero. Once any
        ' quantity is distributed, the area/partida, resource and unit type are locked so the
        ' basis of the distributed amounts cannot change.
        If Me.TxtSumaCantDet.Text = 0 = False Or Me.TxtSumaCantDetPer.Text = 0 = False Then
            Me.ButtonAyudaAreaPartida.Enabled = False
            Me.ButtonAyudaRecurso.Enabled = False
            Me.ComboTipoUnidad.Enabled = False
        Else
            Me.ButtonAyudaAreaPartida.Enabled = True
            Me.ButtonAyudaRecurso.Enabled = True
            Me.ComboTipoUnidad.Enabled = True
        End If
    End Sub
    Private Sub ButtonDistribuirCantPer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDistribuirCantPer.Click
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        ' The procedure does the distribution in the database, and Llena_Campos then reloads the
        ' form so it shows the result.
        cm.CommandText = String.Format("exec TORVEREX_tratocabeza_DistribuirCant " & Val(TxtIdTCabeza.Text))
        cm.Connection = Conn
        cm.ExecuteNonQuery()
        Cierra_Coneccion()

        Llena_Campos()
    End Sub
    ''' <summary>
    ''' The three inputs of the price conversion recalculate it when they lose focus.
    ''' </summary>
    Private Sub ComboTipoUnidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoUnidad.LostFocus
        Calcula_Unidad()
    End Sub

    Private Sub TxtPrecioPpto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioPpto.LostFocus
        Calcula_Unidad()
    End Sub

    Private Sub TxtCantRecurso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantRecurso.LostFocus
        Calcula_Unidad()
    End Sub
    Private Sub ButtonInicPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInicPartida.Click
        ' This local budget id hides the form-level one and stays 0 if the obra row is not found.
        Dim wppto As Int64
        If VELTEVIK_Obra = "" = False Then
            Abre_Coneccion(False)
            Dim cm As New SqlCommand
            cm.CommandText = String.Format("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra")
            cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
            cm.Connection = Conn
            Dim dr As SqlDataReader = cm.ExecuteReader()
            If dr.Read() Then
                wppto = IIf(System.DBNull.Value.Equals(dr.Item("IdPptoTrabajo")), 0, dr.Item("IdPptoTrabajo"))
            End If
            dr.Close()
            Cierra_Coneccion()
        Else
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        Dim f2 As New FormEInicioPartida
        VELTEVIK_AccionActual = "Editar"
        ' This dialog takes the area in LlaveActual3 and the partida in LlaveActual2, unlike the
        ' multiple-location dialog, which takes the area in LlaveActual.
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_LlaveActual3 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = TxtIdDet.Text
        f2.ShowDialog()
        ' Afterwards only the area/partida quantities are reloaded. The price and the unit
        ' conversion are not recalculated here.
        Llena_AreaPartida()

    End Sub

End Class
