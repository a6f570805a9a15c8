' Handles the buttons and date fields of an accounting-document form: saving and voiding the
' document, opening the help and payment-term forms, recalculating the payment date, fetching the
' electronic document's PDF and opening the linked purchase document. Values pass to and from the
' forms it opens through shared globals such as VELTEVIK_LlaveActual, VELTEVIK_AccionActual,
' VELTEVIK_varstr1 and VELTEVIK_varnum1. These globals are set before ShowDialog and read after it
' returns. Database steps open the shared Conn with Abre_Coneccion and release it with
' Cierra_Coneccion around each command.
Option Compare Text
Imports System.Data
Imports System.Web
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form


    Private Sub ButtonGrabarRef_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabarRef.Click
        ' Val returns 0 for empty or non-numeric text, so a header without an id in
        ' TxtIdLibroCabeza blocks saving the reference document.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            Grabar()
            MsgBox("Se grabó exitosamente documento de referencia.")
        Else
            MsgBox("Debe Grabar Dabecera de documento.")
        End If
    End Sub


    Private Sub ButtonAnular_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAnular.Click
        ' Either the period status matching aEstadoPeriodo(1) or the booPeriodoLAuxiliar flag
        ' stops voiding before the confirmation is asked.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede anular")
            Exit Sub
        End If
        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If MsgBox("Esta acción eliminará la centralización del documento. ¿ Esta seguro de Anular ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try

            ' The stored procedure runs first, and the form is changed only after it returns, so
            ' an exception leaves the fields unchanged and shows the full exception text.
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contlibrocabeza_Anular", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim parIdLibroCabeza As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            parIdLibroCabeza.Value = Val(TxtIdLibroCabeza.Text)
            cmd.Parameters.Add(parIdLibroCabeza)

            cmd.ExecuteReader()
            Cierra_Coneccion()

            ' Every amount field is set to zero before Grabar, so the save that follows writes the
            ' voided document with no amounts.
            TxtTotalDoc.Text = 0
            TxtSuma.Text = 0
            TxtNeto.Text = 0
            TxtExento.Text = 0
            TxtIva.Text = 0
            TxtEspecifico.Text = 0
            TxtEspecificoRecu.Text = 0
            TxtIvaRet.Text = 0
            TxtTotal.Text = 0

            TxtIvaRecuperable.Text = 0
            TxtIvaUsoComun.Text = 0
            txtIvaNRMonto.Text = 0
            TxtIvaActivoFijo.Text = 0
            TxtCredConstruc.Text = 0
            TxtPorcIvaRet.Text = 0

            TxtEstadoCont.Text = "Anulada"

            Graba_Estados("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Estado", TxtEstadoCont.Text)

            ' The note text joins the document type, number and correlative, e.g. type Factura,
            ' number 123 and correlative 45 give "Anula Factura Nº123 NroCorr:45".
            Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Anula", "Anula " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " NroCorr:" & TxtNroCorr.Text)

            ' Grabar saves the zeroed, voided state, and Llena_Campos reloads the fields only
            ' after that save.
            Grabar()
            Llena_Campos()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub


    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' VELTEVIK_LlaveActual tells the help form which screen it is for before it is shown
        ' non-modally.
        VELTEVIK_LlaveActual = "FormEContDoc2"
        f.Show()
    End Sub

    Private Sub ButtonAyudaFormaPago_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        Dim dias As Single

        ' These globals are cleared before the dialog, so a dialog that leaves them unset gives an
        ' empty payment term and a day count of 0.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0

        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"

        ' After the modal dialog closes, the chosen text and its day count are read back from
        ' VELTEVIK_varstr1 and VELTEVIK_varnum1.
        f.ShowDialog()

        TxtFormaPago.Text = VELTEVIK_varstr1
        dias = VELTEVIK_varnum1
        DTPFechaPago.Value = CALCULA_FVENCE(DTPFEmision.Text, DTPFechaDoc.Value, DTPFechaVence.Value, dias)

    End Sub


    Private Sub DTPFechaVence_LostFocus(sender As System.Object, e As System.EventArgs) Handles DTPFechaVence.LostFocus
        ' Leaving the due date recalculates the payment date with a day count of 0.
        DTPFechaPago.Value = CALCULA_FVENCE(DTPFEmision.Text, DTPFechaDoc.Value, DTPFechaVence.Value, 0)
    End Sub


    Private Sub DTPFEmision_LostFocus(sender As System.Object, e As System.EventArgs) Handles DTPFEmision.LostFocus
        Dim dias As Single
        ' Here the day count comes from Dias_FVence on the current payment-term text, not from the
        ' picker globals.
        dias = Dias_FVence(TxtFormaPago.Text)
        DTPFechaPago.Value = CALCULA_FVENCE(DTPFEmision.Text, DTPFechaDoc.Value, DTPFechaVence.Value, dias)
    End Sub


    Private Sub btnverdte_Click(sender As System.Object, e As System.EventArgs) Handles btnverdte.Click

        '---------------------------------obtiene de la base el id assigne desde la nube 
        Dim dtDTE As New DataTable
        Dim dr As DataRow
        Dim tipodocA As String
        Dim tDoc As String
        Dim rutA As String
        Dim estado As String
        Dim fechaInicio As String
        Dim id_doc_dte As String

        ' The received documents are filtered by the type code for the combo's text, the trimmed
        ' number and the trimmed RUT, with empty strings for the other filters.
        tipodocA = ClaseFacturador.AURAobtener_TipoDocto(ComboTipoDoc.Text)
        tDoc = TxtNroDoc.Text.Trim
        rutA = TxtRut.Text.Trim
        estado = ""
        fechaInicio = ""
        id_doc_dte = ""

        Cursor = Cursors.WaitCursor

        Try
            dtDTE = ClaseFacturador.DTE_DAOObtenerRecepciones("", tipodocA, tDoc, rutA, estado, fechaInicio)

            If Not dtDTE Is Nothing AndAlso dtDTE.Rows.Count > 0 Then
                ' When several rows match, the loop keeps the id of the last one. On an empty
                ' table or Nothing, the handler shows a message and exits, and Finally still
                ' restores the cursor.
                For Each dr In dtDTE.Rows
                    id_doc_dte = dr("id").ToString
                Next
            Else
                MsgBox("Documento no se encuentra Disponible")
                Exit Sub
            End If

            ClaseFacturador.DescargarPDFGenerico(id_doc_dte, "")
        Catch ex As Exception
            MsgBox("No es Posible Ver Documento :" & ex.Message)
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Llena_TipoDoc()
        Dim dataDocs As DataSet = New DataSet
        Dim strsql As String
        Dim opcionDTE As String

        ' If(x, "") gives an empty string when the option is Nothing, so the parameter is never
        ' null. The client and user parameters are handled the same way.
        opcionDTE = If(CStr(Lee_Opciones("DigitaContDTE")), "")
        strsql = "exec TORVEREX_admin_tipodoc_buscar1 @Cliente, @Usuario, @DigitaContDTE"

        Dim dc1 As SqlDataAdapter

        Abre_Coneccion(False)
        dc1 = New SqlDataAdapter(strsql, Conn)
        dc1.SelectCommand.Parameters.AddWithValue("@Cliente", If(CStr(VELTEVIK_Cliente), ""))
        dc1.SelectCommand.Parameters.AddWithValue("@Usuario", If(CStr(VELTEVIK_Usuario), ""))
        dc1.SelectCommand.Parameters.AddWithValue("@DigitaContDTE", opcionDTE)
        dc1.Fill(dataDocs, "TipoDoc")

        ' Display and value both use the TipoDoc column, so the selected value is the type text
        ' that the other handlers read through ComboTipoDoc.Text.
        ComboTipoDoc.DataSource = dataDocs.Tables("TipoDoc")
        ComboTipoDoc.DisplayMember = "TipoDoc"
        ComboTipoDoc.ValueMember = "TipoDoc"

        Cierra_Coneccion()

    End Sub

    Private Sub ButtonVerCompra_Click(sender As System.Object, e As System.EventArgs) Handles ButtonVerCompra.Click
        Dim idCabeza As Long

        Abre_Coneccion(False)
        Dim m_resul As SqlDataReader = Nothing
        Try
            Dim myCommand As New SqlCommand()
            myCommand.CommandText = String.Format("Select * from compdoccabeza where idlibrocabeza=@IdLibroCabeza")
            myCommand.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
            myCommand.Connection = Conn
            m_resul = myCommand.ExecuteReader
            If m_resul.Read Then
                ' A DBNull IdCabeza gives "0", which becomes 0 in the Long. That matches the
                ' no-row case, and both lead to the "not imported" message.
                idCabeza = IIf(System.DBNull.Value.Equals(m_resul!IdCabeza), "0", m_resul!IdCabeza)
            Else
                idCabeza = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            If m_resul IsNot Nothing Then m_resul.Close()
            Cierra_Coneccion()
        End Try

        If idCabeza <> 0 Then

            ' VELTEVIK_Pais chooses between two purchase forms. Both open modally in edit mode,
            ' with the purchase header id in VELTEVIK_LlaveActual.
            If VELTEVIK_Pais = "Chile" Then
                Dim f As New FormECompraDoc

                ' These globals are overwritten right before the dialog, so this form's own
                ' VELTEVIK_LlaveActual no longer holds its key afterwards.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = idCabeza

                f.ShowDialog()
            Else
                Dim f As New FormECompraDocM

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = idCabeza

                f.ShowDialog()
            End If
        Else
            MsgBox("Documento no fue importado de compras.")
        End If

    End Sub

End Class
