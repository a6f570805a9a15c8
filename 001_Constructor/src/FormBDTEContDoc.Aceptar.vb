' Code-behind for a form that lists received tax documents and lets the user accept, acknowledge
' receipt of, or reject the selected one. On load it copies the current action and key from shared
' globals, runs the search routines and attaches tooltips to the action buttons. The accept
' buttons first set XTipoAceptacion and then call Aceptar, which reads that value, shows the
' acceptance panel and fills the registration date and the year/month combos from the selected
' grid row. The two colouring routines shade rows by their day counts. Option Compare Text makes
' every string comparison here case-insensitive, including "ACD", "Si" and "Pendiente".
Option Compare Text

Imports System.Xml

Partial Public Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

#Region "DECLARACION DE VARIABLES Y OBJETOS"
#End Region

#Region "CODIGO DE FORMULARIO"


    ''' <summary>
    ''' Runs ClearMemory on every close, whether the user or code closes the form.
    ''' </summary>
    Private Sub FormBContDoc_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The globals must be copied and KeyBuscar reset before the search routines run, because those
    ''' routines are called right after.
    ''' </summary>
    Private Sub FormBContDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        wtipolibro = VELTEVIK_LlaveActual
        KeyBuscar = 0


        Inicia_campos()

        Inicia_Usuario()

        Buscar()

        BuscarSII()
        Dim textoTooptip As New ToolTip
        textoTooptip.SetToolTip(Button6, "Descartar se utilizara cuando el documento ya exista en el libro auxiliar.")

        Dim tooltpdesm As New ToolTip
        tooltpdesm.SetToolTip(btn_desm, "Descartará todos los documentos Pendientes en Pantalla ya existentes en Contabilidad.")

        Dim ttddm As New ToolTip
        ttddm.SetToolTip(btn_descarteMasivo, "Descartará todos los documentos Pendientes en Pantalla.")

        Dim tooltpAceptacion As New ToolTip
        tooltpAceptacion.SetToolTip(Btnaceptar, "Acepta Contenido del Documento, NO Otorga Recibo de Mercaderías o Servicios, por lo tanto, NO da derecho a crédito Fiscal en módulo Documentos podra acusar recibo")
        Dim tooltpERM As New ToolTip
        tooltpERM.SetToolTip(ButtonReciboMerca, "Otorga Recibo de Mercaderías o Servicios, por lo tanto, da derecho a crédito Fiscal")
        Dim tooltpRchz As New ToolTip
        tooltpRchz.SetToolTip(BtnRechazar, "RCD: Reclamo al Contenido del Documento,RFP: Reclamo por Falta Parcial de Mercaderías o RFT: Reclamo por Falta Total de Mercaderías")

    End Sub

    ''' <summary>
    ''' XTipoAceptacion has to be set before Aceptar is called, since Aceptar picks the button
    ''' caption and colour from it; only this path shows RadioContabilidad.
    ''' </summary>
    Private Sub ButtonReciboMerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReciboMerca.Click
        XTipoAceptacion = "ERM"
        RadioContabilidad.Visible = True

        Aceptar()
    End Sub

    ''' <summary>
    ''' Same flow as the receipt button, but with "ACD" and RadioContabilidad hidden.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnaceptar.Click
        XTipoAceptacion = "ACD"
        RadioContabilidad.Visible = False

        Aceptar()
    End Sub

    ''' <summary>
    ''' Resets the acceptance panel, then works out the registration date and the period combos from
    ''' the row of the grid's current cell; nothing more happens if no cell is current or it is not
    ''' selected.
    ''' </summary>
    Private Sub Aceptar()

        If XTipoAceptacion = "ACD" Then
            btngrabardoc.Text = "ACD: Acepta Contenido del Documento"
            btngrabardoc.BackColor = Color.PaleGoldenrod
        Else
            btngrabardoc.Text = "ERM: Otorga Recibo de Mercaderías o Serv."
            btngrabardoc.BackColor = Color.PaleGreen
        End If

        PanelAcepta.Visible = True
        PanelRchz.Visible = False
        RadioButton1.Checked = False
        RadioContabilidad.Checked = False
        ComboObra.Enabled = False
        ComboObra.Text = ""
        cb_anook.Text = ""
        cb_mesok.Text = ""

        cb_anook.Enabled = True
        cb_mesok.Enabled = True
        LBLFREGISTRO.Text = ""
        LBLFRSII.Text = ""


        LBLFREGISTRO.Text = ""

        ' The date labels and combos stay cleared when this is false.
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then
                Dim mes_fechas As New Hashtable
                Dim Mtipodoc As String = DGVBuscar.Item("TipoDte", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim Mndoc As String = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim mrut As String = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim file_id As String = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim msgFecha As String = DGVBuscar.Item("Fchemis", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim mfechaSII As String = DGVBuscar.Item("fechasii", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                ' The date logic only runs for electronic documents outside the HOGARES client;
                ' otherwise the combos take the year and month of VELTEVIK_Periodo.
                If xEsFElect = "Si" And VELTEVIK_Cliente <> "HOGARES" Then
                    ' Mtipodoc is a string here and is converted for the numeric comparison; only
                    ' types 33 and 34 have their received XML checked for a payment form.
                    If Mtipodoc = 33 Or Mtipodoc = 34 Then

                        Dim xmlRecepcion As XmlDocument = ClaseFacturador.DTE_ObtenerXmlRecepcion(file_id)
                        Dim mxml As XmlDocument = ClaseFacturador.DTE_LeerDTERecepcion(xmlRecepcion, Mtipodoc, Mndoc, mrut)

                        Dim mns As New XmlNamespaceManager(mxml.NameTable)
                        mns.AddNamespace("r", "http://www.sii.cl/SiiDte")
                        Dim medio_pago As String
                        If Not mxml.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FmaPago", mns) Is Nothing Then
                            medio_pago = mxml.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FmaPago", mns).InnerText

                            ' For a FmaPago of "1", both labels get the emission date and the
                            ' combos are locked to its year and month; Exit Sub skips the web date
                            ' lookup.
                            If medio_pago = "1" Then 'Contado
                                LBLFRSII.Text = DateTime.Parse(msgFecha)
                                LBLFREGISTRO.Text = LBLFRSII.Text
                                cb_anook.Text = Microsoft.VisualBasic.Year(CDate(msgFecha))
                                cb_mesok.Text = Microsoft.VisualBasic.Month(CDate(msgFecha))
                                cb_anook.Enabled = False
                                cb_mesok.Enabled = False
                                Exit Sub
                            End If
                        End If

                    End If
                    Try

                        ' Any failure in the lookup or in the date handling below lands in the
                        ' Catch, which falls back to the emission date.
                        mes_fechas = ClaseFacturador.DTE_OBTENERFECHAS(mrut, Mtipodoc, Mndoc)
                        LBLFRSII.Text = mes_fechas.Item("FECHARECIBESII").ToString
                        'pregunto si fecha sii está vacia(dte del dia) y si fechasii de base de datos está llena(Pendiente), es porque el webservice aun no trae fecha sii
                        If LBLFRSII.Text = "" And mfechaSII <> "" Then
                            'para que no dé error, tomo la del base de datos, de tal manera que aquí se tenga una fecha
                            LBLFRSII.Text = mfechaSII

                        End If

                        ' With no SII date from either source, the period comes from the emission
                        ' date and the combos stay editable.
                        If LBLFRSII.Text = "" Then
                            cb_anook.Text = Microsoft.VisualBasic.Year(CDate(msgFecha))
                            cb_mesok.Text = Microsoft.VisualBasic.Month(CDate(msgFecha))
                            Exit Sub
                        Else
                            ' If the returned table has no deadline, it is taken as the SII date
                            ' plus 8 days; for example, an SII date of the 10th gives the 18th.
                            If mes_fechas.Item("FECHAMAXACUSE") = "" Then
                                mes_fechas.Item("FECHAMAXACUSE") = DateAdd(DateInterval.Day, 8, Convert.ToDateTime(LBLFRSII.Text))
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        cb_anook.Text = Microsoft.VisualBasic.Year(CDate(msgFecha))
                        cb_mesok.Text = Microsoft.VisualBasic.Month(CDate(msgFecha))
                        Exit Sub

                    End Try
                    ' Documents on or after the fixed cutoff are registered on the earlier of
                    ' FECHADIA and FECHAMAXACUSE. With a deadline of the 18th, a FECHADIA of the
                    ' 20th gives the 18th and a FECHADIA of the 15th gives the 15th.
                    If Convert.ToDateTime(LBLFRSII.Text) >= CDate("01-08-2017") Then

                        'esto se hace cuando la fecha actual es MAYOR que la max fecha de acuse
                        If Convert.ToDateTime(mes_fechas.Item("FECHADIA")) > Convert.ToDateTime(mes_fechas.Item("FECHAMAXACUSE")) Then

                            LBLFREGISTRO.Text = mes_fechas.Item("FECHAMAXACUSE").ToString
                        Else

                            LBLFREGISTRO.Text = mes_fechas.Item("FECHADIA").ToString
                        End If
                        cb_anook.Text = Microsoft.VisualBasic.Year(DateTime.Parse(LBLFREGISTRO.Text))
                        cb_mesok.Text = Microsoft.VisualBasic.Month(DateTime.Parse(LBLFREGISTRO.Text))
                    Else
                        ' Older documents keep the SII date as the registration date, but their
                        ' combos take the period from VELTEVIK_Periodo.
                        LBLFREGISTRO.Text = LBLFRSII.Text
                        cb_anook.Text = Microsoft.VisualBasic.Year(VELTEVIK_Periodo)
                        cb_mesok.Text = Microsoft.VisualBasic.Month(VELTEVIK_Periodo)
                    End If
                Else
                    cb_anook.Text = Microsoft.VisualBasic.Year(VELTEVIK_Periodo)
                    cb_mesok.Text = Microsoft.VisualBasic.Month(VELTEVIK_Periodo)
                End If

            Else

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Swaps the acceptance panel for the rejection panel and clears any earlier rejection reason.
    ''' </summary>
    Private Sub BtnRechazar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRechazar.Click
        PanelRchz.Visible = True
        PanelAcepta.Visible = False
        txtmtvrchz.Text = ""
    End Sub

    ''' <summary>
    ''' Only rows whose EstadoCont is "Pendiente" are coloured. For types 33, 34 and 43, diasr equal
    ''' to 8 turns the row light yellow and above 8 turns it salmon; with 9 it turns salmon.
    ''' </summary>
    Private Sub aplicarcolor1()
        If DGVBuscar.RowCount > 0 Then
            For Each DataGridRow As DataGridViewRow In DGVBuscar.Rows
                If DataGridRow.Cells("EstadoCont").Value.ToString = "Pendiente" Then
                    ' Val returns 0 for non-numeric text, so a bad type value matches none of the
                    ' codes and the row is not coloured.
                    Dim cod As Integer = CInt(Val(DataGridRow.Cells("TipoDte").Value.ToString))
                    If cod.Equals(33) Or cod.Equals(34) Or cod.Equals(43) Then
                        If Val(DataGridRow.Cells("diasr").Value.ToString) = 8 Then
                            DataGridRow.DefaultCellStyle.BackColor = Color.LightYellow
                        End If
                        If Val(DataGridRow.Cells("diasr").Value.ToString) > 8 Then
                            DataGridRow.DefaultCellStyle.BackColor = Color.Salmon
                        End If
                    End If
                    ' A blank SII date marks only that cell, even when the row was not coloured.
                    If (DataGridRow.Cells("fechasii").Value.ToString) = "" Then
                        DataGridRow.Cells("fechasii").Style.BackColor = Color.Salmon
                    End If

                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Same day rule as aplicarcolor1, but on DGVBuscar1, using tipodoc2 and DIAST. Every row is
    ''' checked, because there is no status filter or SII date check.
    ''' </summary>
    Private Sub aplicarcolor2()
        If DGVBuscar1.RowCount > 0 Then
            For Each DataGridRow As DataGridViewRow In DGVBuscar1.Rows

                Dim cod As Integer = CInt(Val(DataGridRow.Cells("tipodoc2").Value.ToString))
                If cod.Equals(33) Or cod.Equals(34) Or cod.Equals(43) Then
                    If Val(DataGridRow.Cells("DIAST").Value.ToString) = 8 Then
                        DataGridRow.DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                    If Val(DataGridRow.Cells("DIAST").Value.ToString) > 8 Then
                        DataGridRow.DefaultCellStyle.BackColor = Color.Salmon
                    End If
                End If

            Next
        End If
    End Sub

#End Region


End Class
