' Keeps one purchase document on a Windows form: its header fields, its lines in DGVRecursos, its
' approval round and, for the electronic types, the electronic tax document built from it. Most
' actions follow one pattern: check the on-screen fields, write to SQL Server through the shared
' Conn that Abre_Coneccion opens and Cierra_Coneccion closes, log a note with Graba_Notas, then
' reload with Llena_Campos and Llena_Detalle. Child dialogs get their context through the shared
' VELTEVIK_ values, which are set before ShowDialog and read back after it. Sending runs the
' checks in ButtonEnviar_Click, saves through Boton_Grabar and then runs Enviar, which records
' approvers, advances the state, creates the FE_DocCabeza row and fixes the tax period. Stamping,
' checking and mailing the electronic document all need that row's id in TxtIdDTECabeza.
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Math
Imports System.Net.Mail

Imports Newtonsoft.Json
Imports System.Data.Common


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineaExenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoRecupera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelISRAPagar As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtApagar As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Either "Nuevo" or "Editar". ButtonNuevo, ButtonEditar, ButtonGrabar and Enviar set it, and
    ''' ComboTipoDoc_SelectedIndexChanged reads it to decide whether to unlock fields for a new
    ''' document.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' IdDetalle of the line to select again after Llena_Detalle reloads the grid. ButtonRecEditar
    ''' sets it to the edited line, and ButtonRecBorrar resets it to 0 because the deleted line no
    ''' longer exists.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Public so that the line-edit dialog can raise it. After the dialog closes, the caller logs a
    ''' "Modif.Rec." note when it is set and then clears it, so each dialog starts from False.
    ''' </summary>
    Public WModif_Detalle As Boolean

    ''' <summary>
    ''' Document type passed to Borra_Aprobadores when splitting a line moves the approval state
    ''' back to pending.
    ''' </summary>
    Public wtdoc As String
    Public wDesde As String
    ''' <summary>
    ''' Tax year and month that GrabarAnoMes sends. A caller must assign both before calling it,
    ''' because GrabarAnoMes reads these fields rather than taking arguments.
    ''' </summary>
    Public xano, xmes As Long
    ''' <summary>
    ''' Untyped tolerance used in two ways. ComparaCalculos applies it as an absolute amount through
    ''' Val, while ButtonEnviar_Click applies it as a percentage of the rounded line sum.
    ''' </summary>
    Public xRangoTolerancia
    ''' <summary>
    ''' Contact address that btnenviardtemail_Click mails the printed electronic document to. When
    ''' it is empty, sending stops before any PDF is built.
    ''' </summary>
    Public xEMail As String
    ''' <summary>
    ''' When it equals "True" (and xEsFElect is "Si"), Enviar asks the electronic-document service
    ''' for the reception dates and derives the tax period from them. VB names are not
    ''' case-sensitive, so VARDTEARM in Enviar is this same field.
    ''' </summary>
    Public vardtearm As String
    ''' <summary>
    ''' "Si" turns on the electronic-document path: the DTE data check before sending, the state
    ''' guard in Enviar, the creation of FE_DocCabeza and the tax-period lookup.
    ''' </summary>
    Public xEsFElect As String

    'Datos Originales del Registro
    Public ZOpBodega As String
    Public zOpGasto As String
    ''' <summary>
    ''' Type settings that llenaDetalleDoc reads through ZIva and ZLibro to choose the tax
    ''' percentage. It must be filled before the totals are computed.
    ''' </summary>
    Dim objTipoDoc As TipoDoc

    Public zCReferencia As String
    Public zCDTE As String
    Public zEsGuia As String
    Public zConRetencion As String
    Public zOperacion As String
    Public zLibro As String
    Public zEsPidenumero As String
    Public zCodDoc As String

    ''' <summary>
    ''' Reloads DGVRecursos from TORVEREX_compdocdetalle_buscar for the current header id, filtered
    ''' by client and company. The grid is first bound to the bare table. Only when a line is to be
    ''' reselected is it rebound to the BindingSource, so that the position found by IdDetalle
    ''' becomes the grid's current row.
    ''' </summary>
    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        Dim DgvAdapter As New SqlDataAdapter("exec TORVEREX_compdocdetalle_buscar @Cliente, @Empresa, @IdCabeza", Conn)
        DgvAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DgvAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DgvAdapter.SelectCommand.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        Dim BindSource As New BindingSource
        Dim TablaDetalle As New DataTable
        DgvAdapter.Fill(TablaDetalle)
        BindSource.DataSource = TablaDetalle
        DGVRecursos.DataSource = BindSource.DataSource
        Cierra_Coneccion()

        ' KeyBuscar is a Long, and comparing it with Nothing compares with 0, so this block runs
        ' only when a line id was stored.
        If KeyBuscar <> Nothing Then

            Dim indice As Integer

            ' Find returns -1 when the id is not in the reloaded table. In that case no scrolling
            ' is attempted.
            indice = BindSource.Find("IdDetalle", KeyBuscar)
            BindSource.Position = indice

            DGVRecursos.DataSource = BindSource

            If indice >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = indice
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the Folio of the linked FE_DocCabeza row into NroDoc of this header, then reloads the
    ''' form so TxtNroDoc shows it. The id passes through Val before being concatenated, so the
    ''' statement only ever receives a number.
    ''' </summary>
    Private Sub Actualiza_NroDoc_DocCabeza()

        Try

            Call Abre_Coneccion(False)
            Dim oComando As New SqlClient.SqlCommand

            oComando.CommandText = String.Format("update CompDocCabeza set NroDoc =b.Folio from CompDocCabeza a inner join FE_DocCabeza b on a.IdCabeza=b.IdCabeza where a.IdCabeza=" & Val(Me.TxtIdCabeza.Text))
            oComando.Connection = Conn
            oComando.ExecuteNonQuery()
            Call Cierra_Coneccion()

            Call Llena_Campos()

        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Fills TxtDocCanc with the document linked to this one. For a guide ("GDp.Compra") that is
    ''' the document that cancels it, found through TORVEREX_compdocdetalle_editardoc. For any other
    ''' type it is a document whose IdRef points back here. Only the first row returned is shown.
    ''' </summary>
    Private Sub Llena_DocCanc()
        Dim ocmd As SqlClient.SqlCommand
        Dim ord As SqlClient.SqlDataReader


        Abre_Coneccion(False)

        If ComboTipoDoc.Text = "GDp.Compra" Then
            LblGuia.Text = "Documentos que cancelan la guía"
            ocmd = New SqlClient.SqlCommand
            ocmd.CommandText = String.Format("exec TORVEREX_compdocdetalle_editardoc @IdCabeza")
            ocmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            ocmd.Connection = Conn
            ord = ocmd.ExecuteReader

            ' A null type or number in the reader is shown as "0", so the text always has the form
            ' type / number, for example "FC / 1520".
            If ord.Read Then
                TxtDocCanc.Text = IIf((ord("TipoDoc").Equals(DBNull.Value)), "0", ord("TipoDoc")) & " / " & IIf((ord("NroDoc").Equals(DBNull.Value)), "0", ord("NroDoc"))
            Else
                TxtDocCanc.Text = ""
                ' When no document cancels the guide, a guide in state aEstadoDoc(2) is put back
                ' to aEstadoDoc(1), and that state is written at once through GRABAR_CAMPO rather
                ' than waiting for the next save.
                If TxtEstadoDoc.Text = aEstadoDoc(2) Then   'Doc Anulado
                    TxtEstadoDoc.Text = aEstadoDoc(1)  'Estado Terminado
                    GRABAR_CAMPO("EstadoDoc", TxtEstadoDoc.Text, TxtIdCabeza.Text)
                End If
            End If
            ord.Close()

        Else
            LblGuia.Text = "Nota de crédito que referencioa al Documentos"
            ocmd = New SqlClient.SqlCommand
            ocmd.CommandText = String.Format("select * from compdoccabeza where IdRef=@IdCabeza")
            ocmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            ocmd.Connection = Conn
            ord = ocmd.ExecuteReader
            If ord.Read Then
                ' The shown text also carries the linked document's total, for example "NC / 88 /
                ' Total $1190"; nulls fall back to "" for the type and "0" for the number and
                ' total.
                TxtDocCanc.Text = IIf((ord("TipoDoc").Equals(DBNull.Value)), "", ord("TipoDoc")) & " / " & IIf((ord("NroDoc").Equals(DBNull.Value)), "0", ord("NroDoc")) & " / Total $" & IIf((ord("Total").Equals(DBNull.Value)), "0", ord("Total"))
            Else
                TxtDocCanc.Text = ""
            End If
            ord.Close()
        End If

        
        Cierra_Coneccion()

        ButtonVerGuia.Visible = True
    End Sub

    ''' <summary>
    ''' Lists in LabelNCr every document whose IdRef is this header, as one string built in SQL.
    ''' </summary>
    Private Sub Verifica_Centralizacion_NCr()
        Abre_Coneccion()
        Dim cmdC As New SqlCommand
        ' COALESCE starts the list from an empty string, so the first entry gets no separator. Two
        ' referencing documents NC/15 and NC/22 give "NC/15 - NC/22". With no match the variable
        ' stays NULL, the select still returns one row, and the reader's empty text leaves
        ' LabelNCr unchanged.
        cmdC.CommandText = String.Format("DECLARE @valores VARCHAR(1000) " & _
                                         "SELECT @valores= COALESCE(@valores + ' - ', '') + TipoDoc + '/'+ ltrim(rtrim(NroDoc)) " & _
                                         "FROM compdoccabeza where idref=@IdRef " & _
                                         " select @valores as NroDoc")
        cmdC.Parameters.AddWithValue("@IdRef", TxtIdCabeza.Text)
        cmdC.Connection = Conn
        Dim drC As SqlDataReader = cmdC.ExecuteReader
        If drC.Read Then
            If Not (drC("NroDoc").ToString = "") Then
                LabelNCr.Text = "Doct. con Nota de Crédito: " & drC("NroDoc")
            End If
        Else
            LabelNCr.Text = ""
        End If
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Fills the detail-side totals (the Det fields) from the stored lines of the document: lines
    ''' marked LineaExenta "Si" go to the exempt total, the rest to the net, and the line taxes
    ''' (ImpuestoValor) to the specific tax. The IVA of the net uses the same percentage as
    ''' Calcula_TotalesDETALLE.
    ''' </summary>
    Private Sub llenaDetalleDoc()
        ' Running sums over all stored lines. Each nullable column falls back to 0, so a line
        ' missing a value adds nothing rather than failing.
        Dim xNeto, xExento, xEspecifico, xPorc As Double
        Dim xFormato As String = "N" & VELTEVIK_DecimalesMoneda
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("select SubTot, LineaExenta, ImpuestoValor from compdocdetalle where IdCabeza = @IdCabeza", Conn)
            Cmd.Parameters.AddWithValue("@IdCabeza", Val(TxtIdCabeza.Text))
            Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()
            While Reader.Read
                ' Only the exact text "Si" counts as exempt. A null, blank or any other value
                ' sends the subtotal to the net.
                If IIf(DBNull.Value.Equals(Reader("LineaExenta")), "", Reader("LineaExenta")) = "Si" Then
                    xExento = xExento + IIf(DBNull.Value.Equals(Reader("SubTot")), 0, Reader("SubTot"))
                Else
                    xNeto = xNeto + IIf(DBNull.Value.Equals(Reader("SubTot")), 0, Reader("SubTot"))
                End If
                xEspecifico = xEspecifico + IIf(DBNull.Value.Equals(Reader("ImpuestoValor")), 0, Reader("ImpuestoValor"))
            End While
            Reader.Close()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' And binds tighter than Or. So the percentage is 0 for an LCO book, or for an LC book
        ' without IVA. An LH book uses the RETENCION option, and every other case uses the IVA
        ' option.
        If objTipoDoc.ZIva = "No" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCO" Then xPorc = 0 Else If objTipoDoc.ZLibro = "LH" Then xPorc = Val(Lee_Opciones("RETENCION")) Else xPorc = Val(Lee_Opciones("IVA"))

        TxtNetoDet.Text = xNeto.ToString(xFormato)
        TxtExento_Det.Text = xExento.ToString(xFormato)
        TxtEspecifico_Det.Text = xEspecifico.ToString(xFormato)
        ' The detail sum and the purchase subtotal are both net plus exempt. The specific tax is
        ' added only in TxtSubTotalDet. Example: net 1000, exempt 200 and specific 50 give a sum
        ' of 1200 and a subtotal of 1250.
        TxtSumaDet.Text = (xNeto + xExento).ToString(xFormato)
        TxtSubTotalCompraDet.Text = (xNeto + xExento).ToString(xFormato)
        TxtSubTotalDet.Text = (xNeto + xExento + xEspecifico).ToString(xFormato)
        ' With a net of 1000 and a percentage of 19, the detail IVA shown is 190, formatted with
        ' the company's currency decimals.
        TxtIVADet.Text = (xNeto * xPorc / 100).ToString(xFormato)
    End Sub

    ''' <summary>
    ''' Compares the header amounts with the totals of the lines (llenaDetalleDoc). A difference
    ''' larger than xRangoTolerancia shows in LblTotales and marks the detail field in red. With
    ''' Iva False the IVA is left out of the comparison.
    ''' </summary>
    Private Sub ComparaCalculos(ByVal Iva As Boolean)
        Dim xDescuadre As String = ""
        ' The two arrays are paired by position: net, exempt, specific, IVA. The IVA is last, so
        ' stopping the loop at index 3 is enough to leave it out.
        Dim xCabeza() As TextBox = {TxtNeto, TxtExento, TxtEspecifico, TxtIva}
        Dim xDetalle() As TextBox = {TxtNetoDet, TxtExento_Det, TxtEspecifico_Det, TxtIVADet}
        For i As Integer = 0 To xCabeza.Length - 1
            If i = 3 And Not Iva Then Exit For
            ' Thousands separators are removed before Val, because Val stops at the first comma. A
            ' field that is not numeric counts as 0.
            Dim xValorCab As Double = IIf(IsNumeric(xCabeza(i).Text), Val(Replace(xCabeza(i).Text, ",", "")), 0)
            Dim xValorDet As Double = IIf(IsNumeric(xDetalle(i).Text), Val(Replace(xDetalle(i).Text, ",", "")), 0)
            ' With a tolerance of 1, a header net of 1000 and a detail net of 1002.5, the gap of
            ' 2.5 marks the field red and adds " Neto: 1,000.00 // 1,002.50". The label name comes
            ' from the header box name without its first three letters.
            If Math.Abs(xValorCab - xValorDet) > Val(xRangoTolerancia) Then
                xDetalle(i).ForeColor = Color.Red
                xDescuadre = xDescuadre & " " & xCabeza(i).Name.Substring(3) & ": " & xValorCab.ToString("N2") & " // " & xValorDet.ToString("N2")
            Else
                xDetalle(i).ForeColor = Color.Black
            End If
        Next
        If xDescuadre <> "" Then
            LblTotales.Text = "Totales NO coinciden." & xDescuadre
            LblTotales.Visible = True
        Else
            LblTotales.Text = ""
            LblTotales.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Recalculates the header: the purchase subtotal (sums less advances and discounts), then the
    ''' taxes and total as Calcula_TotalesDETALLE does (n = 1 recomputes the IVA from the net), and
    ''' the subtotal of net, exempt and specific amounts.
    ''' </summary>
    Private Sub Calcula_TotalesCABEZA(ByVal n As Integer)
        ' Blank or non-numeric entries are turned into 0 first so that the CDbl calls below do not
        ' throw.
        If IsNumeric(TxtSumasCab.Text) = False Then TxtSumasCab.Text = 0
        If IsNumeric(TxtAnticipos.Text) = False Then TxtAnticipos.Text = 0
        If IsNumeric(TxtDescuentos.Text) = False Then TxtDescuentos.Text = 0
        ' Sums 1000, advances 100 and discounts 50 give a purchase subtotal of 850.00.
        TxtSubTotalCompra.Text = (CDbl(TxtSumasCab.Text) - CDbl(TxtAnticipos.Text) - CDbl(TxtDescuentos.Text)).ToString("N2")
        ' Runs before TxtSubTotal is built, because that subtotal reads the net, exempt and
        ' specific fields this call may rewrite.
        Calcula_TotalesDETALLE(n)
        TxtSubTotal.Text = (CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtExento2.Text) + CDbl(TxtEspecifico.Text) + CDbl(TxtEspecifico2.Text)).ToString("N2")
        ' The three inputs are reformatted only after every calculation has read them.
        TxtSumasCab.Text = CDbl(TxtSumasCab.Text).ToString("N2")
        TxtAnticipos.Text = CDbl(TxtAnticipos.Text).ToString("N2")
        TxtDescuentos.Text = CDbl(TxtDescuentos.Text).ToString("N2")
    End Sub

    ''' <summary>
    ''' Shows the day's value of the document currency when it is not the system currency, as the
    ''' sales document does, using the document date.
    ''' </summary>
    Private Sub Llena_ConvMoneda()
        ' The rate is looked up only for a filled currency other than the system one. Otherwise
        ' the rate is 0 and the label and box are hidden.
        If TxtMoneda.Text <> VELTEVIK_Moneda And TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As New System.Data.SqlClient.SqlCommand("exec TORVEREX_mconversionmoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha", Conn)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            cmd.Parameters.AddWithValue("@Fecha", DTPFechaDoc.Value)
            Dim miComando As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If miComando.Read Then
                ' A missing row or a null ValorPesos shows 0 while the label stays visible, which
                ' makes a missing rate for that date easy to spot.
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
    ''' The document class the radio buttons show, as Grabar sends it.
    ''' </summary>
    Private Function Clase_Doc() As String
        ' The index into aClaseDoc does not follow the button order: CPU maps to 3 and EP to 2. ""
        ' comes back when no class button is checked, which Boton_Grabar refuses before saving.
        If RadioButtonOC.Checked Then Return aClaseDoc(0)
        If RadioButtonGD.Checked Then Return aClaseDoc(1)
        If RadioButtonCPU.Checked Then Return aClaseDoc(3)
        If RadioButtonEP.Checked Then Return aClaseDoc(2)
        If RadioButtonAEP.Checked Then Return aClaseDoc(4)
        If RadioButtonREP.Checked Then Return aClaseDoc(5)
        If RadioButtonMaq.Checked Then Return aClaseDoc(6)
        Return ""
    End Function

    ''' <summary>
    ''' Starts a new document for the selected site (obra). Id 0 marks the record as new for
    ''' Llena_Campos and Llena_Detalle, which then load with that id.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        TxtIdCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Llena_Detalle()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoDoc.Text = aEstadoDoc(3) Then
            MsgBox("Documento Anulado. No se puede Modificar.")
            Exit Sub
        End If
        ' A document posted to accounting or approved keeps its amounts.
        Dim xBloqueado As Boolean = (Val(TxtIdLibroCabeza.Text) <> 0 Or TxtEstadoAprobado.Text = aEstadoAprobado(2))
        ' The supplier can still be changed on a document posted to accounting; only approval
        ' locks it.
        ButtonAyudaPersona.Enabled = (TxtEstadoAprobado.Text <> aEstadoAprobado(2))
        TxtRut.Enabled = (TxtEstadoAprobado.Text <> aEstadoAprobado(2))
        TxtTotalDoc.ReadOnly = xBloqueado
        TxtCambio.ReadOnly = xBloqueado
        TxtExento.ReadOnly = xBloqueado
        TxtEspecifico.ReadOnly = xBloqueado
        TxtIva.ReadOnly = xBloqueado
        TxtIvaRet.ReadOnly = xBloqueado
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' A document with number 0 skips the duplicate check. The note and the switch to edit mode
    ''' happen only when Boton_Grabar reports a saved document with an id.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If ComboTipoDoc.Text = "" Then
            MsgBox("Debe especificar Tipo de documento.")
            Exit Sub
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe especificar Proveedor.")
            Exit Sub
        End If
        ' The same number of the same type and supplier may be stored only once.
        If Val(TxtNroDoc.Text) <> 0 AndAlso Busca_NroDoc(ComboTipoDoc.Text, Val(TxtNroDoc.Text), TxtRut.Text, Val(TxtIdCabeza.Text)) <> "" Then
            MsgBox("Nº de documento ya fue ingresado para este Proveedor.")
            Exit Sub
        End If
        If Boton_Grabar() Then
            Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Grabar", "Graba " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            MOD_AccionActual = "Editar"
            Activa_Campos(3)
        End If
    End Sub

    ''' <summary>
    ''' Refused while the document is posted to accounting or approved. The stored procedure also
    ''' receives the class, type, user and date. The note is written after the delete, using the id
    ''' still held in TxtIdCabeza, and then the form closes.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim oComm As New SqlCommand("TORVEREX_compdoccabeza_Eliminar", Conn)
            oComm.CommandType = CommandType.StoredProcedure
            oComm.Parameters.AddWithValue("@IdCabeza", Val(TxtIdCabeza.Text))
            oComm.Parameters.AddWithValue("@clasedoc", Clase_Doc())
            oComm.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
            oComm.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
            oComm.Parameters.AddWithValue("@fecha", VELTEVIK_Fecha)
            oComm.ExecuteNonQuery()
            Cierra_Coneccion()
            Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Eliminar", "Elimina " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the document: amounts to zero, state Anulada, saved through Grabar and noted.
    ''' </summary>
    Private Sub ButtonAnular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnular.Click
        ' Only posting to accounting blocks cancelling; an approved document can still be
        ' cancelled here.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Anular ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The amounts are zeroed on the form before Grabar, so the stored cancelled document
        ' carries zero amounts.
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtIvaCredito.Text = 0
        TxtTotal.Text = 0
        TxtTotalDoc.Text = 0
        TxtEstadoDoc.Text = aEstadoDoc(3)
        Grabar(ComboTipoDoc.Text)
        ' The state change is logged in the state history as well as in the notes, and then the
        ' form reloads from the database.
        Graba_Estados("Doc.Compra", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Anular", "Anula " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Opens the line dialog for a new line of this header. The shared keys carry action "Nuevo",
    ''' line id 0, the header id and the document class. Suma, Llena_Campos and Llena_Detalle then
    ''' run whether or not anything changed, so the totals always follow the stored lines.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim D As New FormECompraDocEdit1M
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdCabeza.Text
        VELTEVIK_LlaveActual3 = Clase_Doc()
        D.ShowDialog()
        If WModif_Detalle Then
            Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        Suma()
        Llena_Campos()
        Llena_Detalle()
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' Lines are stored against IdCabeza, so the header must exist first.
        If Val(TxtIdCabeza.Text) = 0 Then
            MsgBox("Debe grabar el documento antes de agregar lineas.")
            Exit Sub
        End If
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Edits the selected line in the same dialog that Nueva_Linea uses. KeyBuscar holds the line
    ''' id, so Llena_Detalle reselects that line after the reload.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim D As New FormECompraDocEdit1M
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
            KeyBuscar = DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual2 = TxtIdCabeza.Text
            VELTEVIK_LlaveActual3 = Clase_Doc()
            D.ShowDialog()
            If WModif_Detalle Then
                Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
                WModif_Detalle = False
            End If
            Suma()
            Llena_Campos()
            Llena_Detalle()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' An approved document's lines cannot be removed. If the stored procedure fails, its error is
    ''' shown, but the note and the reload still run.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Try
                Abre_Coneccion(False)
                Dim oComm As New SqlCommand("TORVEREX_compdocdetalle_Eliminar", Conn)
                oComm.CommandType = CommandType.StoredProcedure
                oComm.Parameters.AddWithValue("@IdDetalle", DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value)
                oComm.Parameters.AddWithValue("@clasedoc", Clase_Doc())
                oComm.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
                oComm.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
                oComm.Parameters.AddWithValue("@fecha", VELTEVIK_Fecha)
                oComm.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Rec.", "Elimina Recurso de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            KeyBuscar = 0
            Suma()
            Llena_Campos()
            Llena_Detalle()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the audit notes of this document, keyed by "Doc.Compra" and the header id.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Wk As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Wk.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the attachments of this document under the same "Doc.Compra" key.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Wk As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        Wk.ShowDialog()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        VELTEVIK_LlaveActual = Me.Name
        Ayuda.Show()
    End Sub

    ''' <summary>
    ''' Shows the accounting lines of this document; the header id is the key the dialog receives.
    ''' </summary>
    Private Sub ButtonVerContab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerContab.Click
        Dim vform As New FormECompraDocCta
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdCabeza.Text)
        vform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the guide, order or machinery document a line comes from (its IdGuia).
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick, ButtonVerGuia.Click
        ' Handles both the grid double-click and ButtonVerGuia. Concatenating "" turns a null
        ' IdGuia into "", so Val gives 0 and the line is reported as having no guide. Otherwise a
        ' second instance of this same form opens in edit mode on the guide's id.
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            If Val(DGVRecursos.Item("IdGuia", DGVRecursos.CurrentCell.RowIndex).Value & "") = 0 Then
                MsgBox("Linea sin Guia.")
                Exit Sub
            End If
            Dim vform As New FormECompraDocM
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVRecursos.Item("IdGuia", DGVRecursos.CurrentCell.RowIndex).Value
            vform.ShowDialog()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Fills the type list of the renumbering panel with the display texts of the main type list
    ''' and preloads the current type and number.
    ''' </summary>
    Private Sub ButtonEditarNroDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarNroDoc.Click
        ComboTipoDocNro.Items.Clear()
        For Each xItem As Object In ComboTipoDoc.Items
            ComboTipoDocNro.Items.Add(ComboTipoDoc.GetItemText(xItem))
        Next
        ComboTipoDocNro.Text = ComboTipoDoc.Text
        TxtNroDocNro.Text = TxtNroDoc.Text
        PanelEditarNro.Visible = True
    End Sub

    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the new type and number of the document, refusing a number already stored for the
    ''' same supplier.
    ''' </summary>
    Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click
        If Val(TxtNroDocNro.Text) = 0 Then
            MsgBox("Debe Agregar Nº de documento.")
            Exit Sub
        End If
        If ComboTipoDocNro.Text = "" Then
            MsgBox("Debe Agregar Tipo de documento.")
            Exit Sub
        End If
        ' Busca_NroDoc receives the current header id, which lets this document keep its own
        ' number. A non-empty result means another document of that type from the same supplier
        ' already holds it.
        If Busca_NroDoc(ComboTipoDocNro.Text, Val(TxtNroDocNro.Text), TxtRut.Text, Val(TxtIdCabeza.Text)) <> "" Then
            MsgBox("Nº de documento ya fue ingresado para este Proveedor.")
            Exit Sub
        End If
        ' The form fields are updated first because Grabar saves what the form holds. Val drops
        ' anything that is not a number, so "0015" is stored as 15.
        TxtNroDoc.Text = Val(TxtNroDocNro.Text)
        ComboTipoDoc.Text = ComboTipoDocNro.Text
        Grabar(ComboTipoDocNro.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Nro", "Cambia a " & ComboTipoDocNro.Text & " Nº" & TxtNroDocNro.Text & " Obra:" & TxtObra.Text)
        PanelEditarNro.Visible = False
        Llena_Campos()
    End Sub

    Private Sub ButtonEditarMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarMoneda.Click
        TxtNuevaMoneda.Text = TxtMoneda.Text
        TxtNuevoCambio.Text = TxtCambio.Text
        PanelCambioMoneda.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PanelCambioMoneda.Visible = False
    End Sub

    ''' <summary>
    ''' The currency search of the change-of-currency panel: the chosen code goes to TxtNuevaMoneda.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Reuses the currency search button, which writes into TxtMoneda. The chosen code and
        ' TxtCambio are copied to the panel fields, and TxtMoneda is put back to its earlier
        ' value, so the document keeps its currency until the panel is saved.
        Dim xMoneda As String = TxtMoneda.Text
        ButtonAyudaMoneda.PerformClick()
        If TxtMoneda.Text <> xMoneda Then
            TxtNuevaMoneda.Text = TxtMoneda.Text
            TxtNuevoCambio.Text = TxtCambio.Text
            TxtMoneda.Text = xMoneda
        End If
    End Sub

    ''' <summary>
    ''' Saves the document with the currency and exchange rate of the panel.
    ''' </summary>
    Private Sub ButtonGrabarNuevaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNuevaMoneda.Click
        ' Both a currency and a non-zero rate are needed. They are copied to the main fields
        ' before Grabar, because Grabar saves what the form holds.
        If TxtNuevaMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If
        If Val(TxtNuevoCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If
        TxtMoneda.Text = TxtNuevaMoneda.Text
        TxtCambio.Text = TxtNuevoCambio.Text
        Grabar(ComboTipoDoc.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Moneda", "Cambia Moneda a " & TxtMoneda.Text & " cambio " & TxtCambio.Text & ". " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text)
        PanelCambioMoneda.Visible = False
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Updates the accumulated purchase figures of the chosen line
    ''' (TORVEREX_Documentos_ActualizaAcumulados, as the purchase order does) and reloads.
    ''' </summary>
    Private Sub ButtonActCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActCompra.Click
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            Abre_Coneccion(False)
            ' Runs on the selected line's IdDetalle; a failure is shown and the form reloads
            ' anyway.
            Dim com As New SqlCommand("TORVEREX_Documentos_ActualizaAcumulados", Conn)
            com.CommandType = CommandType.StoredProcedure
            com.Parameters.AddWithValue("@Tipo", "Doc.Compra")
            com.Parameters.AddWithValue("@id", DGVRecursos.Item("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value)
            Try
                com.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            Llena_Campos()
            Llena_Detalle()
        Else
            MsgBox("Debe seleccionar registro.")
        End If
    End Sub

    Private Sub ComboTipoDoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.SelectedIndexChanged
        ' Changing the type resets the fields that depend on it, and for a new document unlocks
        ' them again.
        Inicia_campos2()
        If MOD_AccionActual = "Nuevo" Then Activa_Campos(11)
    End Sub

    ''' <summary>
    ''' Checks what a purchase document needs before it is saved, saves it through Grabar, sums its
    ''' lines and reloads it. Returns True when the document was saved and has an id.
    ''' </summary>
    Private Function Boton_Grabar() As Boolean
        ' Every check returns before Grabar, so nothing is written unless all of them pass.
        If TxtEstadoDoc.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Return False
        End If
        If TxtFormaPago.Text = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Return False
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Return False
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Return False
        End If
        If RadioButtonOC.Checked = False And RadioButtonGD.Checked = False And RadioButtonCPU.Checked = False And RadioButtonEP.Checked = False And RadioButtonAEP.Checked = False And RadioButtonREP.Checked = False And RadioButtonMaq.Checked = False Then
            MsgBox("Debe especificar Clase de documento valida.")
            Return False
        End If
        ' Non-numeric totals are stored as 0 so that Grabar receives numbers.
        If Not IsNumeric(TxtTotalDoc.Text) Then TxtTotalDoc.Text = 0
        If Not IsNumeric(TxtSumaDet.Text) Then TxtSumaDet.Text = 0
        Grabar(ComboTipoDoc.Text)
        ' Grabar is expected to leave the stored id in TxtIdCabeza. If it is still 0, the save did
        ' not produce a record, and the lines are not summed.
        If Val(TxtIdCabeza.Text) = 0 Then Return False
        Suma()
        Llena_Campos()
        Return True
    End Function

    ''' <summary>
    ''' True when the referenced document (type and number of the reference, same supplier) is
    ''' stored; its id is then put in TxtIdRef.
    ''' </summary>
    Private Function Chequea_NroRef() As Boolean
        Dim xExiste As Boolean = False
        Abre_Coneccion(False)
        ' The number is compared through Val, so a reference typed with leading zeros still
        ' matches. When several rows match, the reader gives the id of the first one.
        Dim Cmd As New SqlCommand("select IdCabeza from compdoccabeza where Cliente = @Cliente and Empresa = @Empresa and TipoDoc = @TipoDoc and NroDoc = @NroDoc and IdPer = @IdPer", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@TipoDoc", ComboTipoRef.Text)
        Cmd.Parameters.AddWithValue("@NroDoc", Val(TxtNroRef.Text))
        Cmd.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
        Dim Reader As SqlDataReader = Cmd.ExecuteReader
        If Reader.Read Then
            TxtIdRef.Text = Reader("IdCabeza")
            xExiste = True
        End If
        Reader.Close()
        Cierra_Coneccion()
        Return xExiste
    End Function

    ''' <summary>
    ''' Checks the data an electronic document needs: the supplier's tax id and name, a total
    ''' above zero and at least one line. Says what is missing and returns False.
    ''' </summary>
    Private Function Chequea_Datos_DTE(ByVal vIdCabeza As String) As Boolean
        If TxtRut.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe especificar el Proveedor del Documento Electrónico.")
            Return False
        End If
        ' OrElse keeps CDbl from running on text that is not numeric.
        If Not IsNumeric(TxtTotal.Text) OrElse CDbl(TxtTotal.Text) <= 0 Then
            MsgBox("Documento Electrónico sin Total.")
            Return False
        End If
        Dim xLineas As Long
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("select count(*) Cant from compdocdetalle where IdCabeza = @IdCabeza", Conn)
        Cmd.Parameters.AddWithValue("@IdCabeza", Val(vIdCabeza))
        ' Concatenating "" turns a null result into "" before Val, so an odd scalar reads as no
        ' lines.
        xLineas = Val(Cmd.ExecuteScalar() & "")
        Cierra_Coneccion()
        If xLineas = 0 Then
            MsgBox("Documento Electrónico sin Detalle.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Creates the electronic document header (FE_DocCabeza) of this purchase document through
    ''' TORVEREX_FE_DocCabeza_Grabar, as pending, and shows its id and state.
    ''' </summary>
    Private Sub CREA_DOC_ELECTRONICO(ByVal vIdCabeza As String)
        Try
            ' Loads the settings of the document type; VELTEVIK_CodigoDoc, sent as the DTE type,
            ' is read from them.
            LlenaVariables_TipoDoc(ComboTipoDoc.Text)
            Abre_Coneccion(False)
            Dim oComd As New SqlCommand("TORVEREX_FE_DocCabeza_Grabar", Conn)
            oComd.CommandType = CommandType.StoredProcedure
            ' An empty TxtIdDTECabeza gives 0, which asks the procedure to create the row. A
            ' non-zero id refers to an existing row.
            oComd.Parameters.AddWithValue("@idDTECabeza", Val(TxtIdDTECabeza.Text))
            oComd.Parameters.AddWithValue("@idCabeza", Val(vIdCabeza))
            oComd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            oComd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            oComd.Parameters.AddWithValue("@TipoDTE", Val(VELTEVIK_CodigoDoc))
            oComd.Parameters.AddWithValue("@FchEmis", DTPFechaDoc.Value.ToString("yyyy-MM-dd"))
            oComd.Parameters.AddWithValue("@RUTRecep", TxtRut.Text)
            oComd.Parameters.AddWithValue("@RznSocRecep", TxtNombre.Text)
            ' CDec throws on non-numeric amounts. The catch below then shows the message, and no
            ' id or state is set on the form.
            oComd.Parameters.AddWithValue("@MntNeto", CDec(TxtNeto.Text))
            oComd.Parameters.AddWithValue("@MntExe", CDec(TxtExento.Text))
            oComd.Parameters.AddWithValue("@IVA", CDec(TxtIva.Text))
            oComd.Parameters.AddWithValue("@MntTotal", CDec(TxtTotal.Text))
            oComd.Parameters.AddWithValue("@ESTADOSII", aEstadoDTE(0))
            Dim P_Id As New SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            P_Id.Direction = ParameterDirection.Output
            oComd.Parameters.Add(P_Id)
            ' ExecuteScalar has closed its reader by the time it returns, so the output parameter
            ' can be read next. It wins when it has a value; otherwise the scalar result is used.
            Dim xId As Object = oComd.ExecuteScalar()
            Cierra_Coneccion()
            If Not IsDBNull(P_Id.Value) AndAlso P_Id.Value IsNot Nothing Then xId = P_Id.Value
            TxtIdDTECabeza.Text = Val(xId & "")
            ' The electronic document starts in the first DTE state, the one btn_dtetimbrar_Click
            ' and btn_verificasii_Click treat as not yet sent.
            TxtEstadoDTE.Text = aEstadoDTE(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks for sending in order. First come the state, payment, currency, rate and
    ''' class fields. Then come the totals: net plus exempt against the line sum, specific, exempt
    ''' and the accounting total. After that, the referenced document for the types that need one.
    ''' Only then does it save through Boton_Grabar and run Enviar.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        If TxtEstadoDoc.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If

        If TxtFormaPago.Text = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Exit Sub
        End If

        If TxtMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If

        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If

        If RadioButtonOC.Checked = False And RadioButtonGD.Checked = False And RadioButtonCPU.Checked = False And RadioButtonEP.Checked = False And RadioButtonAEP.Checked = False And RadioButtonREP.Checked = False And RadioButtonMaq.Checked = False Then
            MsgBox("Debe especificar Clase de documento valida.")
            Exit Sub
        End If

        If IsNumeric(TxtSumaDet.Text) = True And IsNumeric(TxtNeto.Text) = True And IsNumeric(TxtExento.Text) = True Then
            ' The allowed gap is a percentage of the rounded line sum. With a sum of 10000 and a
            ' tolerance of 1, up to 100 is accepted, so a net of 9950 with no exempt passes.
            If Math.Abs(CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) - CDbl(TxtSumaDet.Text)) > (Math.Round(CDbl(TxtSumaDet.Text)) * xRangoTolerancia) / 100 Then
                MsgBox("Documento descuadrado. No se puede enviar.")
                Exit Sub
            End If

            If Verifica_Especifico() = False Then
                MsgBox("Valor Imp.Especifico NO coincide.")
                Exit Sub
            End If

            If Verifica_Exento() = False Then
                MsgBox("Valor Exento NO coincide.")
                Exit Sub
            End If


            If Verifica_Centralizacion() = False Then
                MsgBox("Valor Total de Centralizacion NO coincide.")
                Exit Sub
            End If

        Else
            MsgBox("Total es un valor No valido.")
            Exit Sub
        End If


        ' For these four types the referenced document must already be stored. Chequea_NroRef also
        ' puts its id into TxtIdRef before Grabar runs.
        If (ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10)) And Chequea_NroRef() = False Then
            MsgBox("Documento de referencia NO existe. Debe crearlo antes de Enviar.")
            Exit Sub
        End If

        If Boton_Grabar() = True Then
            If xEsFElect = "Si" Then
                ' For the three types that become electronic documents, the supplier, total and
                ' lines are checked once more after saving. Other types go straight to Enviar.
                If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                    If Chequea_Datos_DTE(TxtIdCabeza.Text) = True Then
                        Enviar()
                    End If
                Else
                    Enviar()
                End If
            Else
                Enviar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the document for approval and completes what follows: approvers and mails, the
    ''' approval and document states, the electronic document row and the tax period. An approved
    ''' document is refused before anything is written. After a refusal on the electronic state it
    ''' stops without a message other than that one.
    ''' </summary>
    Private Sub Enviar()
        Dim xclase As String
        Dim xacuserecibo As Boolean = False

        If xEsFElect = "Si" Then
            If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                ' Only an electronic document that is empty, pending or in the third DTE state may
                ' be sent again. Any other state means the tax service already holds it.
                If TxtEstadoDTE.Text <> aEstadoDTE(0) And TxtEstadoDTE.Text <> aEstadoDTE(3) And TxtEstadoDTE.Text <> "" Then
                    MsgBox("Documento Electrónico procesado. No se puede Modificar.")
                    Exit Sub
                End If
            End If
        End If

        xclase = ""
        ' Picks the approver class from the document type. Types not listed fall to
        ' aTipoDocAprobadores(3).
        If ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10) Or ComboTipoDoc.Text = aTipoDoc(18) Then
            xclase = aTipoDocAprobadores(4)
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Then
            xclase = aTipoDocAprobadores(5)
        ElseIf ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            xclase = aTipoDocAprobadores(6)
        ElseIf ComboTipoDoc.Text = aTipoDoc(17) Then
            xclase = aTipoDocAprobadores(13)
        Else
            xclase = aTipoDocAprobadores(3)
        End If


        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then

            'graba aprobadores
            Graba_Aprobadores(TxtObra.Text, xclase, Val(TxtIdCabeza.Text), CDbl(TxtTotal.Text))


            'Envia email a aprobadores
            'si se envia email, cambia estado aprobado
            Envia_Email_Aprobadores(TxtObra.Text, xclase, ComboTipoDoc.Text, TxtNroDoc.Text, Val(TxtIdCabeza.Text))


            ' The state starts as sent and becomes approved when Llena_EstadoAprobado, for the
            ' current site and class, already reports approval.
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            If Llena_EstadoAprobado(VELTEVIK_Obra, xclase) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If


            ButtonAprobado.Enabled = True

            'solo para EVROLIN si esta todo ok, se aprueba automaticamente
            If VELTEVIK_Cliente = "EVROLIN" Then
                ' For one client code, estado de pago documents and the three electronic types are
                ' approved at once, with the approvers stored as having approved.
                If RadioButtonEP.Checked Or RadioButtonAEP.Checked Or RadioButtonREP.Checked Or ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                    Graba_AprobadoresAprobado(TxtObra.Text, xclase, Val(TxtIdCabeza.Text), CDbl(TxtTotal.Text))
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                End If
            End If
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' Only a document still in its first state moves on to the next one, and the change is
        ' logged in the state history.
        If TxtEstadoDoc.Text = aEstadoDoc(0) Then 'Ingresado
            TxtEstadoDoc.Text = aEstadoDoc(1)
            Graba_Estados("Doc.Compra", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        End If

        Suma()

        ' Both states are written field by field, so they persist even though Grabar is not called
        ' here.
        GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
        GRABAR_CAMPO("EstadoDoc", TxtEstadoDoc.Text, TxtIdCabeza.Text)

        If xEsFElect = "Si" Then
            If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                CREA_DOC_ELECTRONICO(TxtIdCabeza.Text)
            End If
        End If

        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Enviar", "Envia Mail Aprobadores de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)

        Dim axano As String
        Dim axmes As String
        Dim axtip As String
        Dim adato As Hashtable
        Dim axfecha As String
        Dim xfecha As String
        'rescata datos SII
        If xEsFElect = "Si" And VARDTEARM = "True" Then
            If TxtAno.Text = "" And TxtMes.Text = "" Then
                axtip = ClaseFacturador.AURAobtener_TipoDocto(ComboTipoDoc.Text)
                adato = New Hashtable
                Dim xcampo1 As String = TxtRut.Text
                Dim xcampo2 As String = TxtNroDoc.Text

                axano = Year(VELTEVIK_Periodo)
                axmes = Month(VELTEVIK_Periodo)

                Try
                    ' The service returns reception dates in a Hashtable. If any call in this
                    ' block throws, the error is not shown, the period fields stay empty, and the
                    ' fallback after the block sets the period from the document date.
                    adato = ClaseFacturador.DTE_OBTENERFECHAS(xcampo1, axtip, xcampo2)
                    axfecha = adato.Item("FECHARECIBESII").ToString


                    ' For these three type codes, a reception date on or after a fixed cutoff sets
                    ' the period to the earlier of FECHADIA and FECHAMAXACUSE. For example, a
                    ' current day of the 20th and a last acuse day of the 8th give the month of
                    ' the 8th. Earlier receptions keep the working period.
                    If axtip.Equals("33") Or axtip.Equals("34") Or axtip.Equals("43") Then

                        If axfecha <> "" Then
                            If Convert.ToDateTime(axfecha) >= "01-08-2017" Then
                                If Convert.ToDateTime(adato.Item("FECHADIA")) > Convert.ToDateTime(adato.Item("FECHAMAXACUSE")) Then
                                    xfecha = adato.Item("FECHAMAXACUSE").ToString
                                Else
                                    xfecha = adato.Item("FECHADIA").ToString
                                End If
                                axano = Year(DateTime.Parse(xfecha))
                                axmes = Month(DateTime.Parse(xfecha))
                            Else
                                xfecha = axfecha
                                axano = Year(VELTEVIK_Periodo)
                                axmes = Month(VELTEVIK_Periodo)
                            End If

                            xano = axano
                            xmes = axmes

                            GrabarAnoMes(ComboTipoDoc.Text)
                            TxtAno.Text = xano
                            TxtMes.Text = xmes
                        End If
                        'pasa a estado de acuse de recibo ERM y queda enviado
                        ClaseFacturador.DTE_ACEPTACIONRECLAMODTE(xcampo1, axtip, xcampo2, "ERM")  'acepta contenido del doc
                        xacuserecibo = True
                    Else
                        ' Other electronic types take their period from the document date.
                        xano = Year(DTPFechaDoc.Value)
                        xmes = Month(DTPFechaDoc.Value)
                        GrabarAnoMes(ComboTipoDoc.Text)
                        TxtAno.Text = xano
                        TxtMes.Text = xmes
                    End If

                    If xfecha = "" Then
                        xfecha = Year(DTPFechaDoc.Value)
                    End If

                Catch ex As Exception

                End Try

            End If

        End If

        ' Falls back to the document date whenever no period was set above, for example for
        ' non-electronic documents.
        If TxtAno.Text = "" And TxtMes.Text = "" Then
            xano = Year(DTPFechaDoc.Value)
            xmes = Month(DTPFechaDoc.Value)
            GrabarAnoMes(ComboTipoDoc.Text)
            TxtAno.Text = xano
            TxtMes.Text = xmes
        End If


        Llena_Campos()
        Llena_Detalle()
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado." & IIf(xacuserecibo = True, "Acuse de Recibo de Marcaderia o Servicio enviado al SII", ""))
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas

        ' The picker returns its choice through the shared VELTEVIK_ values. Clearing them first means
        ' closing without a choice yields 0 and empty text.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut.Text

        f.ShowDialog()

        ' Read back right after the dialog. VELTEVIK_varstr3, the payment terms, is taken from the
        ' picker too.
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtFormaPago.Text = VELTEVIK_varstr3

        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        'Despliega contactos asociados a persona
        If BUSCA_SUCURSAL(TxtIdPer.Text) = True Then
            TxtIdAtencion.Text = VELTEVIK_varnum1
            TxtAtencion.Text = VELTEVIK_varstr1
            TxtSucursal.Text = VELTEVIK_varnum2
            TxtNombreSucursal.Text = VELTEVIK_varstr2
        Else
            TxtIdAtencion.Text = 0
            TxtAtencion.Text = ""
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Picks a contact of the current supplier. The dialog returns the contact id, branch id and
    ''' contact name in the shared values. The branch name is then read through
    ''' TORVEREX_mpersucursales_editar. A zero or missing branch leaves the branch as 0 with no
    ''' name.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim f As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""

        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtIdAtencion.Text = VELTEVIK_varnum1
        TxtSucursal.Text = VELTEVIK_varnum2
        TxtAtencion.Text = VELTEVIK_varstr1

        If Val(TxtSucursal.Text) <> 0 Then

            Abre_Coneccion(False)
            'SELECCION DE REGISTRO A DESPLEGAR
            Dim sqlComm As New SqlCommand()
            sqlComm.CommandText = String.Format("exec TORVEREX_mpersucursales_editar @IdSucursal")
            sqlComm.Parameters.AddWithValue("@IdSucursal", CLng(Val(TxtSucursal.Text)))
            sqlComm.Connection = Conn
            Dim dreader As SqlDataReader = sqlComm.ExecuteReader()


            If dreader.Read() Then
                TxtNombreSucursal.Text = IIf(System.DBNull.Value.Equals(dreader("Descripcion")), "", dreader("Descripcion"))
            Else
                TxtSucursal.Text = 0
                TxtNombreSucursal.Text = ""
            End If
            dreader.Close()
            Cierra_Coneccion()

        Else
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Glosa list 12 holds the currencies. calcularcambio runs after the new code is in TxtMoneda.
    ''' For type aTipoDoc(17) the rate is then forced to 1.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12 'Moneda
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtMoneda.Text = VELTEVIK_varstr1


        calcularcambio()

        If ComboTipoDoc.Text = aTipoDoc(17) Then 'Cta. Cte.Finan
            TxtCambio.Text = 1
        End If


    End Sub

    ''' <summary>
    ''' Glosa list 13 holds the payment terms; the chosen text fills TxtFormaPago.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = 13 'Forma de Pago
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtFormaPago.Text = VELTEVIK_varstr1
        Dim xiva As Single = VELTEVIK_varnum1

    End Sub

    ''' <summary>
    ''' Glosa list 16 holds the locations; an empty choice clears TxtUbicDocto.
    ''' </summary>
    Private Sub ButtonAyudaUbic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbic.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 16 'Ubicacion
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtUbicDocto.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Opens the state history of this document, keyed by header id and number.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim FormE As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)
        FormE.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim FormE As New FormEEstadosAprob
        Dim xTipoDoc As String
        xTipoDoc = ""
        ' Maps the type to the approver class the approval dialog works with. This mapping lists
        ' more types than the one in Enviar, and a type not listed passes "".
        If ComboTipoDoc.Text = aTipoDoc(0) Or ComboTipoDoc.Text = aTipoDoc(2) Or ComboTipoDoc.Text = aTipoDoc(3) Or ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(6) Or ComboTipoDoc.Text = aTipoDoc(8) Or ComboTipoDoc.Text = aTipoDoc(9) Or ComboTipoDoc.Text = aTipoDoc(11) Or ComboTipoDoc.Text = aTipoDoc(39) Or ComboTipoDoc.Text = aTipoDoc(40) Or ComboTipoDoc.Text = aTipoDoc(46) Then
            xTipoDoc = aTipoDocAprobadores(3)   'OC
        ElseIf ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10) Or ComboTipoDoc.Text = aTipoDoc(18) Then
            xTipoDoc = aTipoDocAprobadores(4)   'SC
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Or ComboTipoDoc.Text = aTipoDoc(41) Then
            xTipoDoc = aTipoDocAprobadores(5)   'Pago
        ElseIf ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            xTipoDoc = aTipoDocAprobadores(6)      'Factura Proveedor Honorarios y Sesion
        ElseIf ComboTipoDoc.Text = aTipoDoc(17) Then
            xTipoDoc = aTipoDocAprobadores(13)      'Nota de Ventas
        End If
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xTipoDoc
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)
        ' The dialog receives "No" when the document is Terminado and "Si" otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoDoc.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        FormE.ShowDialog()
        ' VELTEVIK_varstr1 is cleared before the dialog, so a nonempty value means the dialog
        ' returned a state. The field is saved and a note logged only when that state differs.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
                Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the split dialog for the selected line. Splitting can change the amounts, so a
    ''' document already sent for approval returns to pending: the approvers stored for it are
    ''' removed, the approve button is disabled, and the state is saved. The round can then start
    ''' again from ButtonEnviar.
    ''' </summary>
    Private Sub ButtonRepartirLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepartirLinea.Click
        Dim xForm As New FormECompraDocRepartir

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Rows(DGVRecursos.CurrentCell.RowIndex).Cells("IdDetalle").Value
                VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
                xForm.ShowDialog()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)     'Pendiente
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(wtdoc, Val(TxtIdCabeza.Text))
                    GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Builds a preview of the electronic document: it builds the DTE with folio "0", validates it
    ''' and generates a PDF. Each stage has its own message and returns the cursor to normal on
    ''' failure. States 1, 2 and 4 are refused, so only a pending or rejected document is previewed.
    ''' </summary>
    Private Sub btn_dtevalidaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_dtevalidaver.Click

        If (Val(TxtIdDTECabeza.Text = 0)) Then
            MsgBox("No es posible Validar Documento. Debe Grabar")
            Exit Sub

        End If

        If TxtEstadoDTE.Text = aEstadoDTE(1) Or TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then

            MsgBox("Solo Puede Previsualizar si el DTE esta Pendiente o Rechazada")
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        Dim aDTEGenerado As String = ""
        Dim aDTEXml As String = ""

        Try
            aDTEGenerado = ClaseFacturador.contruirdte("0", TxtIdDTECabeza.Text)
        Catch ex As Exception
            MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            aDTEXml = ClaseFacturador.DTE_validar(aDTEGenerado)

        Catch ex As Exception

            MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try

            Dim aNombreArchivo As String = ClaseFacturador.GeneraPDF("", "", 0, aDTEXml, 1, True, TxtDescripcion.Text)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Stamps and sends the electronic document. VERIFICA_ESTADO must first confirm the form
    ''' matches FE_DocCabeza. A folio is requested only while the document has no number, and it is
    ''' stored on FE_DocCabeza and in TxtNroDoc. The DTE is then built, validated, generated, given
    ''' its visto bueno and sent. The returned track id and the sent state are stored, and the
    ''' number is saved on the header.
    ''' </summary>
    Private Sub btn_dtetimbrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_dtetimbrar.Click

        Dim aFolio As String = ""
        Dim iIdTipoDoc As Long

        If Val(TxtIdDTECabeza.Text = 0) Then
            MsgBox("No es posible Validar Documento. Debe Enviar para Aprobacion")
            Exit Sub
        End If

        If VERIFICA_ESTADO() = False Then
            Exit Sub

        End If

        If Me.ComboTipoDoc.Text = aTipoDoc(5) Then

            iIdTipoDoc = 46

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(7) Then
            'Credito 

            iIdTipoDoc = 61

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(39) Then
            'Debito

            iIdTipoDoc = 56
        Else

            ' Types outside the three electronic ones leave without any message.
            iIdTipoDoc = 0
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        If Val(TxtNroDoc.Text) < 1 Then

            Try
                aFolio = ClaseFacturador.obtenerfolio(iIdTipoDoc)
            Catch ex As Exception
                MsgBox("Error Folio : " & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' An empty or "0" folio means none could be taken, so nothing is written and sending
            ' stops.
            If aFolio = "" Or aFolio = "0" Then
                MsgBox("No es posible obtener folio (Folios No Disponibles/Archivo CAF No Vigente)")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Try

                Call Abre_Coneccion(False)
                Dim oComando As New SqlClient.SqlCommand

                oComando.CommandText = String.Format("update FE_DocCabeza set Folio = @Folio where cliente = @Cliente and  empresa = @Empresa and iddtecabeza = @IdDTECabeza")
                oComando.Parameters.AddWithValue("@Folio", aFolio)
                oComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                oComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                oComando.Parameters.AddWithValue("@IdDTECabeza", Me.TxtIdDTECabeza.Text)
                oComando.Connection = Conn
                oComando.ExecuteNonQuery()
                Me.TxtNroDoc.Text = aFolio
                Call Cierra_Coneccion()

            Catch ex As Exception
                MsgBox(ex.ToString)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

        End If

        Dim aDTEGenerado As String = ""
        Dim aDTEXml As String = ""

        Try
            ' Built with the stored or newly taken folio, so the preview build (folio "0") and the
            ' real build differ only in this argument.
            aDTEGenerado = ClaseFacturador.contruirdte(Me.TxtNroDoc.Text, Me.TxtIdDTECabeza.Text)
        Catch ex As Exception
            MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            aDTEXml = ClaseFacturador.DTE_validar(aDTEGenerado)

        Catch ex As Exception

            MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try

            Dim IdDTECabeza = ClaseFacturador.DTE_Generar(aDTEGenerado)

            ClaseFacturador.DTE_VistoBueno(iIdTipoDoc, Me.TxtNroDoc.Text)

        Catch ex As Exception
            MsgBox("No es posible generar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try

            Dim aTrackId As String = ""
            aTrackId = ClaseFacturador.DTE_ENVIAR(iIdTipoDoc, Me.TxtNroDoc.Text)

            ClaseFacturador.Actualiza_EstadoDTE(aEstadoDTE(1), aTrackId, Me.TxtIdDTECabeza.Text)

            Me.TxtEstadoDTE.Text = aEstadoDTE(1)

            GRABAR_CAMPO("NroDoc", Me.TxtNroDoc.Text, Me.TxtIdCabeza.Text)

            Llena_Campos()
            Activa_Campos(3)

            MsgBox("DTE Enviado Correctamente al SII")

        Catch ex As Exception
            MsgBox("No es posible generar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Asks the tax service for the result of a sent document. The track id is read from
    ''' TORVEREX_FEVentadoccabeza_Editar. The reply code is mapped to a DTE state: OK to 2, RP to 4,
    ''' RC to 3, and codes starting RSC, RFR or RCT back to 0, with the code shown. An empty or
    ''' unknown code is thrown, so it ends in the "still in review" message without changing
    ''' anything.
    ''' </summary>
    Private Sub btn_verificasii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_verificasii.Click

        If Me.TxtEstadoDTE.Text = aEstadoDTE(0) Then
            MsgBox("Primero Debe Enviar Documento al SII")
            Exit Sub
        End If

        If Me.TxtEstadoDTE.Text = aEstadoDTE(4) Or Me.TxtEstadoDTE.Text = aEstadoDTE(2) Then
            MsgBox("Documento Terminado")
            Exit Sub
        End If


        Dim aTrackId As String

        Me.Cursor = Cursors.WaitCursor

        Call Abre_Coneccion(False)
        Dim oComando As New SqlClient.SqlCommand

        Dim dr As SqlClient.SqlDataReader

        aTrackId = ""
        oComando.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza")
        oComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        oComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        oComando.Parameters.AddWithValue("@IdDTECabeza", Me.TxtIdDTECabeza.Text)
        oComando.Connection = Conn

        dr = oComando.ExecuteReader
        If dr.Read Then

            aTrackId = IIf(System.DBNull.Value.Equals(dr("TRACKID")), "", dr("TRACKID"))

        End If
        dr.Close()

        Call Cierra_Coneccion()

        If aTrackId = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("No se encontro Identificador de Documento")
            Exit Sub

        End If


        Dim aRespuestaCodigo As String = ""
        Dim iEstadoIP As String = ""

        Try

            aRespuestaCodigo = ClaseFacturador.DTE_VERIFICAR(aTrackId)

            If aRespuestaCodigo = "" Then
                Throw New System.Exception("")
            End If

            Select Case aRespuestaCodigo

                Case "OK"
                    iEstadoIP = aEstadoDTE(2)

                Case "RP"
                    iEstadoIP = aEstadoDTE(4)

                Case "RC"
                    iEstadoIP = aEstadoDTE(3)

                Case Else
                    If aRespuestaCodigo.StartsWith("RSC") Or aRespuestaCodigo.StartsWith("RFR") Or aRespuestaCodigo.StartsWith("RCT") Then
                        iEstadoIP = aEstadoDTE(0)
                    Else
                        Throw New System.Exception("")
                    End If

            End Select

            If iEstadoIP = aEstadoDTE(0) Then
                MsgBox(aRespuestaCodigo)
            End If

            ' The new state is stored with the same track id, and the document is saved and
            ' reloaded so the form shows it.
            ClaseFacturador.Actualiza_EstadoDTE(iEstadoIP, aTrackId, Me.TxtIdDTECabeza.Text)

            Me.Cursor = Cursors.Default
            Grabar(Me.ComboTipoDoc.Text)
            Llena_Campos()
            Activa_Campos(3)

        Catch ex As Exception

            MsgBox("El Documento aun encuentra en Revision del SII : " & ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Mails the printed electronic document to the contact in xEMail, with a copy to the user when
    ''' the user has an address. It needs confirmation, a contact address, a document already
    ''' accepted by the tax service (not state 0, 1 or 3) and issuer data from the company
    ''' parameters. The sender account, SMTP host and password come from Lee_Opciones.
    ''' </summary>
    Private Sub btnenviardtemail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnenviardtemail.Click

        Dim xEnviarMail As String = ""
        Dim iIdTipoDoc As Long


        If Me.ComboTipoDoc.Text = aTipoDoc(5) Then

            iIdTipoDoc = 46

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(7) Then
            'Credito 

            iIdTipoDoc = 61

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(39) Then
            'Debito

            iIdTipoDoc = 56
        Else

            iIdTipoDoc = 0
        End If

        If MsgBox("¿ Esta Seguro de Enviar DTE Impreso al Proveedor?", MsgBoxStyle.YesNo) = vbNo Then

            Exit Sub
        End If

        If xEMail = "" Then
            MsgBox("No es posible Enviar Correo ya que contacto no tiene correo Asociado")
            Exit Sub
        End If

        If (Me.TxtEstadoDTE.Text = aEstadoDTE(0)) Or (Me.TxtEstadoDTE.Text = aEstadoDTE(1)) Or (Me.TxtEstadoDTE.Text = aEstadoDTE(3)) Then
            MsgBox("No es posible Enviar Documento Mientras No sea validado por el SII")
            Exit Sub
        End If

        Dim xNombre As String = ""
        Dim xEmailUsuario As String = ""
        Dim xFono As String = ""

        Dim dt As New DataTable

        ' The values are built into the statement text, so single quotes are doubled first. With
        ' several rows, the last row's name, mail and phone are used.
        dt = TRAERDATOS_GENERICO("exec TORVEREX_admin_usuarios_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Usuario, "'", "''") & "'")

        For Each dw As DataRow In dt.Rows
            xNombre = dw("Nombre").ToString
            xEmailUsuario = dw("Email").ToString
            xFono = dw("Fono").ToString
        Next

        Dim dtparam As DataTable

        Dim xEmisorRut As String
        Dim xEmisorRazonSocial As String
        Dim xEmisorGiro As String
        Dim xEmisorComuna As String
        Dim xEmisorEmail As String
        Dim xEmisorFonos As String

        dtparam = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa()

        If dtparam.Rows.Count > 0 Then
            xEmisorRut = dtparam.Rows(0)("rut").ToString.ToUpper
            xEmisorRazonSocial = dtparam.Rows(0)("RazonSocial").ToString.ToUpper
            xEmisorGiro = dtparam.Rows(0)("Giro").ToString.ToUpper
            xEmisorComuna = dtparam.Rows(0)("comuna").ToString.ToUpper
            xEmisorEmail = dtparam.Rows(0)("Email").ToString.ToUpper
            xEmisorFonos = dtparam.Rows(0)("Fonos").ToString.ToUpper

        Else
            MsgBox("No Existen Datos de Emisor")
            Exit Sub

        End If


        Dim aNombrePDF As String = ""
        Dim aSubject As String = ""
        Dim aBody As String = ""

        Dim aIdTipoDTE As String = iIdTipoDoc
        Dim aNroDoc As String = TxtNroDoc.Text
        ' The cedible checkbox becomes 1 or 0 for GeneraPDF; the same flag is used when printing.
        Dim iMailCedible As String = IIf(chkmailcedible.Checked = True, 1, 0)

        Try

            Me.Cursor = Cursors.WaitCursor

            ' If the PDF cannot be generated, the method returns before any mail is sent.
            aNombrePDF = ClaseFacturador.GeneraPDF(aIdTipoDTE, aNroDoc, iMailCedible, "", 1, False, TxtDescripcion.Text)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim aLeeEmail = Lee_Opciones("CorreoSaliente")
            Dim aLeeSmtp = Lee_Opciones("SMTPSaliente")
            Dim aLeeClave = Lee_Opciones("ClaveSaliente")

            aBody = "<b>Estimado(s) " & Me.TxtNombre.Text.Trim() & "</b><br>"
            aBody = aBody & "<b>Atención :" & Me.TxtAtencion.Text.Trim() & "</b><br><br>"
            aBody = aBody & "<b>Emisor :" & xEmisorRazonSocial.Trim() & "</b><br><br>"
            aBody = aBody & "Envio Documento Electronico Ajunto : " & Me.ComboTipoDoc.Text & " Nro." & Me.TxtNroDoc.Text.Trim() & "Para su proceso.<br><br>"
            aBody = aBody & " Favor Confirmar Recepción de documento al Correo : <b>" & xEmailUsuario & "</b><br><br>"
            aBody = aBody & "Atentamente.<br><br>"
            aBody = aBody & "<b>" & xNombre & "</b><br>"
            aBody = aBody & "<b>E-Mail : " & xEmailUsuario & "</b><br>"
            aBody = aBody & "<b>Telefono :" & xFono & "</b><br>"

            Envia_Correo(aLeeEmail, aLeeSmtp, aLeeClave, Me.xEMail, xEmisorRazonSocial & " " & Me.ComboTipoDoc.Text & " " & Me.TxtNroDoc.Text.Trim(), aBody, aNombrePDF)

            If xEmailUsuario.Trim() <> "" Then
                Envia_Correo(aLeeEmail, aLeeSmtp, aLeeClave, xEmailUsuario, "COPIA - " & xEmisorRazonSocial & " " & Me.ComboTipoDoc.Text & " " & Me.TxtNroDoc.Text.Trim(), aBody, aNombrePDF)
            End If

            MsgBox("Se envio Documento Electronico a Contacto")

        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prints the electronic document through GeneraPDF. A number below 1 means no folio was ever
    ''' taken, so there is nothing to print. Types outside the three electronic ones are passed as
    ''' "0".
    ''' </summary>
    Private Sub ButtonImprimirDTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimirDTE.Click

        If Val(TxtNroDoc.Text) < 1 Then
            MsgBox("No es posible Imprimir Documento Sin Enviar a SII")
            Exit Sub

        End If

        Dim aIdTipoDTE As String
        Dim aNroDoc As String = TxtNroDoc.Text
        Dim iMailCedible As String = IIf(chkmailcedible.Checked = True, 1, 0)

        If Me.ComboTipoDoc.Text = aTipoDoc(5) Then
            aIdTipoDTE = "46"

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(7) Then
            'Credito 
            aIdTipoDTE = "61"

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(39) Then
            'Debito
            aIdTipoDTE = 56
        Else
            aIdTipoDTE = "0"

        End If


        Try

            Me.Cursor = Cursors.WaitCursor

            Dim aNombreArchivo As String = ClaseFacturador.GeneraPDF(aIdTipoDTE, aNroDoc, iMailCedible, "", 1, True, TxtDescripcion.Text)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Marks the document with state aEstadoDoc(2), saves it, reloads it, and logs the change in
    ''' both the state history and the notes.
    ''' </summary>
    Private Sub ButtonTerminarGuia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminarGuia.Click

        TxtEstadoDoc.Text = aEstadoDoc(2)
        Grabar(Me.ComboTipoDoc.Text)
        Llena_Campos()

        Graba_Estados("Doc.Compra", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Termina", "Da por terminada " & Me.ComboTipoDoc.Text & " Nº" & Me.TxtNroDoc.Text & " Obra:" & Me.TxtObra.Text)

    End Sub

    ''' <summary>
    ''' Finds a received electronic document by type code, number and supplier id, then downloads
    ''' its PDF. When several rows match, the id of the last one is used. An empty result shows a
    ''' message and stops.
    ''' </summary>
    Private Sub btnverdte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnverdte.Click

        Dim dt As New DataTable

        Dim xtipodocto As String = ClaseFacturador.AURAobtener_TipoDocto(Me.ComboTipoDoc.Text)
        Dim xnrodocto As String = Me.TxtNroDoc.Text.Trim
        Dim xrut As String = Me.TxtRut.Text.Trim
        Dim aDocumentoId As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try
            dt = ClaseFacturador.DTE_DAOObtenerRecepciones("", xtipodocto, xnrodocto, xrut, "", "")

            If Not dt Is Nothing And dt.Rows.Count > 0 Then
                For Each dw As DataRow In dt.Rows
                    aDocumentoId = dw("id").ToString
                Next

            Else
                MsgBox("Documento no se encuentra Disponible")
                Exit Sub
            End If

            ClaseFacturador.DescargarPDFGenerico(aDocumentoId, "")

        Catch ex As Exception
            MsgBox("No es Posible Ver Documento :" & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Stores the tax year and month held in xano and xmes on the header through
    ''' TORVEREX_compdoccabeza_GrabarAnoMes. CommandTimeout is in seconds, so 15000 allows a long
    ''' run.
    ''' </summary>
    Private Sub GrabarAnoMes(ByVal vTipoDoc As String)
        Try
            Abre_Coneccion()

            Dim cmdGrabarAnoMes As New SqlCommand("TORVEREX_compdoccabeza_GrabarAnoMes", Conn)
            cmdGrabarAnoMes.CommandType = CommandType.StoredProcedure
            cmdGrabarAnoMes.CommandTimeout = 15000

            Dim parIdCabeza As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            parIdCabeza.Value = Val(TxtIdCabeza.Text)
            cmdGrabarAnoMes.Parameters.Add(parIdCabeza)

            Dim parAno As New SqlParameter("@ano", SqlDbType.BigInt)
            parAno.Value = xano
            cmdGrabarAnoMes.Parameters.Add(parAno)

            Dim parMes As New SqlParameter("@mes", SqlDbType.BigInt)
            parMes.Value = xmes
            cmdGrabarAnoMes.Parameters.Add(parMes)

            Dim drBoleta As SqlDataReader = cmdGrabarAnoMes.ExecuteReader

            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the FE_DocCabeza row's folio and state equal TxtNroDoc and
    ''' TxtEstadoDTE. On a difference, the form takes the stored folio and state, the folio is saved
    ''' as NroDoc, and False stops the caller so the user sees the refreshed values first. A missing
    ''' row also returns False.
    ''' </summary>
    Private Function VERIFICA_ESTADO() As Boolean

        Call Abre_Coneccion(False)
        Dim oComando As New SqlClient.SqlCommand

        oComando.CommandText = String.Format("select * from FE_DocCabeza where idDTEcabeza = @IdDTECabeza")
        oComando.Parameters.AddWithValue("@IdDTECabeza", Me.TxtIdDTECabeza.Text)
        oComando.Connection = Conn

        Dim dr As SqlClient.SqlDataReader = oComando.ExecuteReader

        If dr.Read Then
            If dr("Folio") <> Val(Me.TxtNroDoc.Text) Or dr("ESTADOSII") <> Me.TxtEstadoDTE.Text Then
                Me.TxtNroDoc.Text = dr("Folio")
                Me.TxtEstadoDTE.Text = dr("ESTADOSII")
                GRABAR_CAMPO("NroDoc", Me.TxtNroDoc.Text, TxtIdCabeza.Text)
                Return False
            Else
                Return True
            End If
        Else
            Return False

        End If


    End Function

    ''' <summary>
    ''' Checks that the accounting lines (compdocdetallecta) add up to the line sum plus the
    ''' specific tax. All values are rounded to whole units first, and any remaining difference
    ''' fails.
    ''' </summary>
    Private Function Verifica_Centralizacion() As Boolean
        Dim xSQLSelect As String
        Dim cmd As SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader

        ' isnull turns an empty sum into 0, and an aggregate always returns one row, so the Else
        ' branch below is reached only if the reader returns nothing.
        xSQLSelect = "select isnull(sum(valor),0) Sumacta from compdocdetallecta where IdCabeza = @IdCabeza"

        Abre_Coneccion(False)
        cmd = New SqlClient.SqlCommand
        cmd.CommandText = String.Format(xSQLSelect)
        cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        rs = cmd.ExecuteReader
        If rs.Read Then
            ' Example: a line sum of 1000.4 rounds to 1000 and a specific tax of 50.6 rounds to
            ' 51, giving 1051. Accounting lines summing to 1050.7 also round to 1051, so the check
            ' passes. Accounting lines summing to 1049 fail.
            If Math.Abs((Math.Round(CDbl(TxtSumaDet.Text), 0) + Math.Round(CDbl(TxtEspecifico.Text), 0)) - Math.Round(IIf((rs("Sumacta").Equals(DBNull.Value)), 0, rs("Sumacta")), 0)) > 0 Then
                Verifica_Centralizacion = False
            Else
                Verifica_Centralizacion = True
            End If
        Else
            Verifica_Centralizacion = True
        End If
        rs.Close()
        Cierra_Coneccion()
    End Function

End Class
