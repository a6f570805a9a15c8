' Handles printing a sales document through Crystal Reports, the state, approval,
' line-distribution, accounting and guide dialogs, and keeping the header amounts (net, exempt,
' specific tax, VAT, retained VAT, total) consistent. Before opening a dialog, each handler writes
' its keys into the shared VELTEVIK_AccionActual and VELTEVIK_LlaveActual to VELTEVIK_LlaveActual5
' globals for the opened form to read. Results come back through VELTEVIK_varstr1 or
' WModif_Detalle. Every database read opens the shared Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion around a single reader. Option Compare Text makes string =, <> and InStr
' comparisons here case-insensitive, so "exento" matches "Exent".
Option Compare Text
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic

Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim ReportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ReportDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FormRep As FormInformes
        FormRep = New FormInformes

        Dim ReportDocVta As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ReportDocVta = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FormRepVta As FormInformes
        FormRepVta = New FormInformes
        ' Documents in the LVO book print with the receipt layout, and one VELTEVIK_Cliente value has
        ' its own variant. All other types use the general layout.
        If Lee_TipoDoc(ComboTipoDoc.Text, "Libro") = "LVO" Then
            If VELTEVIK_Cliente = "LAMAR" Then
                ReportDocVta.Load(VELTEVIK_RutaInformes & "\Imp_BoletaVentaLamar.rpt")
            Else
                ReportDocVta.Load(VELTEVIK_RutaInformes & "\Imp_BoletaVenta.rpt")
            End If
        Else
            ReportDocVta.Load(VELTEVIK_RutaInformes & "\Imp_DocVenta.rpt")
        End If
        ReportDocVta.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        ' One ConnectionInfo object is refilled with the same values on each pass and applied to
        ' every table in the report.
        Dim cnInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim tabLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' Rewriting each table's Location as database.dbo.table makes the report read from the
        ' configured database instead of the one saved in the .rpt file.
        For Each tabla In ReportDocVta.Database.Tables
            With cnInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            tabLogonInfo = tabla.LogOnInfo
            tabLogonInfo.ConnectionInfo = cnInfo
            tabla.ApplyLogOnInfo(tabLogonInfo)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            'con esa linea, me sirve con cualquier servidor, en cualquier equipo del cliente
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next
        ReportDocVta.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        ReportDocVta.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ReportDocVta.SetParameterValue("@IdCabeza", TxtIdCabeza.Text)
        ' @TotalPalabras is always sent empty from here.
        ReportDocVta.SetParameterValue("@TotalPalabras", "")
        FormRepVta.CrystalReportViewer1.ReportSource = ReportDocVta
        FormRepVta.ShowDialog()
    End Sub


    ''' <summary>
    ''' Val turns non-numeric id or number text into 0 before it is handed to the state dialog.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim vform As FormEEstados
        vform = New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)
        vform.ShowDialog()
    End Sub


    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        ' Refreshes objTipoDoc from dtParDoc for the selected type, so the book and flag checks
        ' below use the current combo value.
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        Dim vform As FormEEstadosAprob
        vform = New FormEEstadosAprob
        Dim estadoa As String = ""
        ' And binds tighter than Or, so the second test reads (LVO And not a settlement) Or LVX;
        ' of these branches, only the LVG guide case changes anything, by disabling TxtCambio.
        If objTipoDoc.ZLibro = "LV" And objTipoDoc.ZOperacion = "R" Then
        ElseIf objTipoDoc.ZLibro = "LVO" And objTipoDoc.ZEsLiquidacion = "No" Or objTipoDoc.ZLibro = "LVX" Then
        ElseIf objTipoDoc.ZLibro = "LVG" And objTipoDoc.ZEsGuia = "Si" Then
            TxtCambio.Enabled = False
        Else
        End If
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = ComboTipoDoc.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)
        ' Tells the approval dialog "No" when the document is Terminado, otherwise "Si".
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoDoc.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' VELTEVIK_varstr1 is cleared first, so a non-empty value afterwards means the dialog returned
        ' a state.
        VELTEVIK_varstr1 = ""
        vform.ShowDialog()
        ' The state is saved only when the dialog returned one and it differs from the current
        ' value; the note is written only if Grabar reported success through bGrabadoOk.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar(ComboTipoDoc.Text)
                If Not bGrabadoOk Then
                    Exit Sub
                End If
                Graba_Notas("Doc.venta", Val(TxtIdCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Hands the selected row's IdDetalle and the header id to the distribution dialog; both a
    ''' missing current cell and an unselected one give the same message.
    ''' </summary>
    Private Sub ButtonRepartirLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepartirLinea.Click
        Dim vform As FormECompraDocRepartir
        vform = New FormECompraDocRepartir
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                ' FILA SELECCIONADA
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
                vform.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    ''' <summary>
    ''' Resets any non-numeric amount box to 0 so the CDbl calls cannot throw, then checks net
    ''' against sum and, only if that passes, the specific tax against the detail lines.
    ''' </summary>
    Private Sub Verifica_Totales()
        If Not IsNumeric(TxtSuma.Text) Then
            TxtSuma.Text = 0
        End If
        If Not IsNumeric(TxtNeto.Text) Then
            TxtNeto.Text = 0
        End If
        If Not IsNumeric(TxtExento.Text) Then
            TxtExento.Text = 0
        End If
        If Not IsNumeric(TxtEspecifico.Text) Then
            TxtEspecifico.Text = 0
        End If
        ' The allowed gap is xRangoTolerancia percent of the rounded sum; e.g. net 10,000, sum
        ' 10,040 and tolerance 1 give a gap of 40 against a limit of 100.4, so it passes. With a
        ' sum of 0 any nonzero gap fails.
        If Math.Abs(Math.Round(CDbl(TxtNeto.Text)) - Math.Round(CDbl(TxtSuma.Text))) > Math.Round(CDbl(TxtSuma.Text)) * xRangoTolerancia / 100 Then
            LblTotales.Text = "Totales NO coinciden. " & Math.Round(CDbl(TxtNeto.Text)) & " // " & Math.Round(CDbl(TxtSuma.Text))
        Else
            If Verifica_Especifico() = True Then
                LblTotales.Text = ""
            Else
                LblTotales.Text = "Valor Imp.Especifico NO coincide."
            End If
        End If
    End Sub


    ''' <summary>
    ''' Compares the header's specific-tax box with the total ImpuestoValor of this header's detail
    ''' lines, using the same percentage tolerance, taken here from the box value.
    ''' </summary>
    Private Function Verifica_Especifico() As Boolean
        Dim consulta_sql As String
        ' An aggregate without GROUP BY returns one row even with no detail lines, and isnull
        ' turns an empty sum into 0, so the no-row branch below returns True.
        consulta_sql = "select isnull(sum(ImpuestoValor),0) SumaImp from ventadocdetalle where IdCabeza = @IdCabeza"
        Abre_Coneccion(False)
        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.CommandText = String.Format(consulta_sql)
        cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        Dim miComando As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If miComando.Read Then
            ' E.g. box 5,000, detail sum 5,030, tolerance 1: the gap of 30 is within 50, so True.
            ' With the box at 0, the limit is 0 and any detail tax gives False.
            If Math.Abs(Math.Round(CDbl(TxtEspecifico.Text)) - IIf(System.DBNull.Value.Equals(miComando.Item("SumaImp")) = True, 0, miComando.Item("SumaImp"))) > Math.Round(CDbl(TxtEspecifico.Text)) * xRangoTolerancia / 100 Then
                Verifica_Especifico = False
            Else
                Verifica_Especifico = True
            End If
        Else
            Verifica_Especifico = True
        End If
        miComando.Close()
        Cierra_Coneccion()
        Return Verifica_Especifico
    End Function


    ''' <summary>
    ''' With RadioButton2, opens the line editor in new mode and logs a note if it reported changes.
    ''' Otherwise the product picker opens only for a document that isn't by value, isn't sent to
    ''' accounting, and isn't approved.
    ''' </summary>
    Private Sub ButtonLlenarOCMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarOCMult.Click
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If RadioButton2.Checked = True Then
            Dim vform0 As FormVentaDocEdit1
            vform0 = New FormVentaDocEdit1
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = TxtIdCabeza.Text
            vform0.ShowDialog()
            If WModif_Detalle = True Then
                Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
                ' The flag is cleared after logging so a later call doesn't log the same change
                ' again.
                WModif_Detalle = False
            End If
        Else
            Dim vform As FormVentaNVProductosDoc
            vform = New FormVentaNVProductosDoc
            If RadioButton3.Checked = True Then
                MsgBox("Documento por valor. Debe ingresar recursos con Boton Nuevo.")
                Exit Sub
            Else
                If Val(TxtIdLibroCabeza.Text) <> 0 Then
                    MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
                    Exit Sub
                Else
                    If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                        MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
                        Exit Sub
                    Else
                        VELTEVIK_AccionActual = "Seleccionar"
                        VELTEVIK_LlaveActual = TxtIdCabeza.Text
                        VELTEVIK_LlaveActual2 = TxtIdPer.Text
                        VELTEVIK_LlaveActual3 = TxtCambio.Text
                        ' LV return operations and the LVX book may pick from all products; other
                        ' types are limited to pending ones.
                        If (objTipoDoc.ZLibro = "LV" And objTipoDoc.ZOperacion = "R") Or objTipoDoc.ZLibro = "LVX" Then
                            VELTEVIK_LlaveActual4 = "Todos"
                        Else
                            VELTEVIK_LlaveActual4 = "Pendientes"
                        End If
                        VELTEVIK_LlaveActual5 = TxtMoneda.Text
                    End If
                End If
            End If
            ' Reached only when none of the checks above left the sub.
            vform.ShowDialog()
        End If
        ' After either dialog, totals, the detail grid and the header fields are reloaded from the
        ' saved data.
        Suma()
        Llena_Detalle()
        Llena_Campos()
        ' A document in state aEstadoAprobado(1) whose lines were touched goes back to
        ' aEstadoAprobado(0): the approve button is disabled, its approvers are deleted and the
        ' field is saved.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            Borra_Aprobadores(wtdoc, Val(TxtIdCabeza.Text))
            GRABAR_CAMPOV("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
        End If
    End Sub


    ''' <summary>
    ''' Only for "GDp.Venta" documents, looks up the linked document through the stored procedure
    ''' and shows it as "TipoDoc / NroDoc", with "0" for null parts.
    ''' </summary>
    Private Sub Llena_DocCanc()
        If ComboTipoDoc.Text = "GDp.Venta" Then
            Abre_Coneccion(False)
            Dim cmd As New System.Data.SqlClient.SqlCommand
            Dim consulta_sql As String
            consulta_sql = "exec TORVEREX_Ventadocdetalle_editardoc @IdCabeza"
            cmd.CommandText = String.Format(consulta_sql)
            cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            cmd.Connection = Conn
            Dim miComando As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If miComando.Read Then
                TxtDocCanc.Text = IIf(System.DBNull.Value.Equals(miComando.Item("TipoDoc")) = True, "0", miComando.Item("TipoDoc")) & " / " & IIf(System.DBNull.Value.Equals(miComando.Item("NroDoc")) = True, "0", miComando.Item("NroDoc"))
            Else
                ' With no linked document, a document in state aEstadoDoc(2) is moved back to
                ' aEstadoDoc(1) and saved.
                TxtDocCanc.Text = ""
                If TxtEstadoDoc.Text = aEstadoDoc(2) Then
                    TxtEstadoDoc.Text = aEstadoDoc(1)
                    Grabar(ComboTipoDoc.Text)
                End If
            End If
            miComando.Close()
            Cierra_Coneccion()
        End If
        ' Outside the If, so the guide button is shown for every document type.
        ButtonVerGuia.Visible = True
    End Sub
    ''' <summary>
    ''' n = 1 (from the total box) recomputes VAT from the total. Any other n keeps the typed VAT
    ''' and only recomputes net and sum.
    ''' </summary>
    Private Sub Calcula_Totales(ByVal n As Integer)
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If Not IsNumeric(TxtNeto.Text) Then
            TxtNeto.Text = 0
        End If
        If Not IsNumeric(TxtExento.Text) Then
            TxtExento.Text = 0
        End If
        If Not IsNumeric(TxtEspecifico.Text) Then
            TxtEspecifico.Text = 0
        End If
        If Not IsNumeric(TxtIva.Text) Then
            TxtIva.Text = 0
        End If
        If Not IsNumeric(TxtIvaRet.Text) Then
            TxtIvaRet.Text = 0
        End If
        If n = 1 Then
            Dim xIva As Double
            ' VAT is taken as 0 for LVO types that have no VAT, are not CDTE and ask for a number;
            ' all others use the IVA option.
            If objTipoDoc.ZIva = "No" And objTipoDoc.ZLibro = "LVO" And objTipoDoc.ZCDTE = "No" And objTipoDoc.ZSolicitaNumero = "Si" Then
                xIva = 0
            Else
                xIva = Lee_Opciones("IVA")
            End If
            If InStr(ComboTipoDoc.Text, "Exent") = 0 Then
                ' Extracts VAT contained in a gross total; e.g. total 119,000 with the option at
                ' 19 gives 119,000 / 1.19 = 100,000, so VAT 19,000. Types whose name contains
                ' "Exent" keep the current VAT.
                TxtIva.Text = CDbl(TxtTotal.Text) - CDbl(TxtTotal.Text) / (1 + xIva / 100)
            End If
        End If
        ' Net = total − exempt − specific − VAT + retained VAT. Continuing the example with the
        ' others at 0: 119,000 − 19,000 = 100,000, and sum = 100,000 + exempt.
        TxtNeto.Text = CDbl(TxtTotal.Text) - CDbl(TxtExento.Text) - CDbl(TxtEspecifico.Text) - CDbl(TxtIva.Text) + CDbl(TxtIvaRet.Text)
        TxtSuma.Text = CDbl(TxtNeto.Text) + CDbl(TxtExento.Text)

        ' "N0" rounds each amount to whole units with group separators in the current culture,
        ' which CDbl reads back on the next recalculation.
        TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N0")
        TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N0")
        TxtExento.Text = CDbl(TxtExento.Text).ToString("N0")
        TxtIva.Text = CDbl(TxtIva.Text).ToString("N0")
        TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N0")
        TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N0")
        TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N0")
    End Sub


    ''' <summary>
    ''' Leaving an exempt, specific, VAT or retained-VAT box recalculates without touching VAT; only
    ''' leaving the total box recomputes it.
    ''' </summary>
    Private Sub TxtExento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExento.LostFocus
        Calcula_Totales(0)
    End Sub


    Private Sub TxtEspecifico_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEspecifico.LostFocus
        Calcula_Totales(0)
    End Sub


    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        Calcula_Totales(0)
    End Sub


    Private Sub TxtIvaRet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaRet.LostFocus
        Calcula_Totales(0)
    End Sub


    Private Sub TxtTotal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotal.LostFocus
        Calcula_Totales(1)
    End Sub


    ''' <summary>
    ''' For a currency other than VELTEVIK_Moneda, fetches its ValorPesos for the emission date and
    ''' shows it with a label. A missing rate shows 0, and the local or an empty currency hides both
    ''' controls and sets the value to 0.
    ''' </summary>
    Private Sub Llena_ConvMoneda()
        If TxtMoneda.Text <> VELTEVIK_Moneda And TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As New System.Data.SqlClient.SqlCommand
            Dim consulta_sql As String
            consulta_sql = "exec TORVEREX_mconversionmoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha"
            cmd.CommandText = String.Format(consulta_sql)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            cmd.Parameters.AddWithValue("@Fecha", TxtFEmision.Text)
            cmd.Connection = Conn
            Dim miComando As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If miComando.Read Then
                TxtConvMoneda.Text = IIf(System.DBNull.Value.Equals(miComando.Item("ValorPesos")) = True, "0", miComando.Item("ValorPesos"))
            Else
                TxtConvMoneda.Text = 0
            End If
            miComando.Close()
            Cierra_Coneccion()
            LblConvMoneda.Text = "Valor " & Trim(TxtMoneda.Text) & " del dia"
            LblConvMoneda.Visible = True
            TxtConvMoneda.Visible = True
        Else
            TxtConvMoneda.Text = 0
            LblConvMoneda.Text = ""
            LblConvMoneda.Visible = False
            TxtConvMoneda.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Opens the accounting view for this header id.
    ''' </summary>
    Private Sub ButtonVerContab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerContab.Click
        Dim vform As FormVentasEDocCta
        vform = New FormVentasEDocCta
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdCabeza.Text)
        vform.ShowDialog()
    End Sub


    ''' <summary>
    ''' Fields are reset and enabled before a number is proposed, so the new type's settings apply.
    ''' </summary>
    Private Sub ComboTipoDoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.SelectedIndexChanged
        Inicia_campos2()
        Activa_Campos(11)
        ' When contador is 0 the type comes from wtdoc; otherwise it comes from the combo's
        ' text.
        If contador = 0 Then
            TxtNroDoc.Text = Propone_correlativo(wtdoc)
        Else
            TxtNroDoc.Text = Propone_correlativo(ComboTipoDoc.Text)
        End If
    End Sub


    ''' <summary>
    ''' Keeps a number already in TxtNroDoc; otherwise proposes one more than the highest NroDoc for
    ''' this client, company and type, e.g. 154 gives 155. With no documents yet, the null max
    ''' becomes 0, giving 1. TxtNroDoc must hold numeric text, since it is compared to 0 as a
    ''' number.
    ''' </summary>
    Private Function Propone_correlativo(ByVal vtipodoc As String) As Long
        If TxtNroDoc.Text <> 0 Then
            Propone_correlativo = TxtNroDoc.Text
        Else
            Abre_Coneccion(False)
            Dim cmd As New System.Data.SqlClient.SqlCommand
            Dim consulta_sql As String
            consulta_sql = "Select max(NroDoc) numero from ventaDOCCabeza where Cliente=@Cliente and Empresa=@Empresa and TipoDoc=@TipoDoc"
            cmd.CommandText = String.Format(consulta_sql)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' A Nothing type is sent as an empty string.
            cmd.Parameters.AddWithValue("@TipoDoc", If(vtipodoc, ""))
            cmd.Connection = Conn
            Dim miComando As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If miComando.Read Then
                Propone_correlativo = IIf(System.DBNull.Value.Equals(miComando.Item("numero")) = True, 0, miComando.Item("numero")) + 1
            Else
                Propone_correlativo = 1
            End If
            miComando.Close()
            Cierra_Coneccion()
        End If
    End Function


    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
    End Sub


    ''' <summary>
    ''' Validates in this order: nonzero number, then duplicates from Busca_NroDocV, then a
    ''' non-empty type. It then saves the number under the chosen type and closes the form.
    ''' </summary>
    Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click
        If Val(TxtNroDocNro.Text) = 0 Then
            MsgBox("Debe Agregar Nº de documento.")
            Exit Sub
        Else
            ' "empresa" means the number exists elsewhere in the company and may be reused after
            ' confirmation only when RepetirNroDoc is "Si". "obra" always blocks. A non-"empresa"
            ' result triggers a second lookup.
            If Busca_NroDocV(ComboTipoDocNro.Text, Val(TxtNroDocNro.Text)) = "empresa" Then
                If Lee_Opciones("RepetirNroDoc") = "Si" Then
                    If MsgBox("Nº de documento ya fue ingresado en otro(a) " & VELTEVIK_NombreCR.Trim & ".¿ Desea continuar ?", vbYesNo) = vbNo Then
                        Exit Sub
                    End If
                Else
                    MsgBox("Nº de documento ya fue ingresado en otro(a) " & VELTEVIK_NombreCR.Trim & ".")
                    Exit Sub
                End If
            ElseIf Busca_NroDocV(ComboTipoDocNro.Text, Val(TxtNroDocNro.Text)) = "obra" Then
                MsgBox("Nº de documento ya fue ingresado en mismo(a) " & VELTEVIK_NombreCR.Trim & ".")
                Exit Sub
            End If
        End If
        If ComboTipoDocNro.Text = "" Then
            MsgBox("Debe Agregar Tipo de documento.")
            Exit Sub
        End If
        TxtNroDoc.Text = Val(TxtNroDocNro.Text)
        Grabar(ComboTipoDocNro.Text)
        If Not bGrabadoOk Then
            Exit Sub
        End If
        PanelEditarNro.Visible = False
        MsgBox("Proceso Terminado")
        Me.Close()
    End Sub


    ''' <summary>
    ''' Shared by the grid double-click and ButtonVerGuia: opens another instance of this form in
    ''' edit mode on the selected row's IdGuia.
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick, ButtonVerGuia.Click
        Dim vform As FormVentaDocE
        vform = New FormVentaDocE
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                ' FILA SELECCIONADA
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdGuia", DGVRecursos.CurrentCell.RowIndex).Value
                vform.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


End Class
