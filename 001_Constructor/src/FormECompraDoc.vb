' Handles the purchase document screen: it validates the header, saves it through a stored
' procedure, and manages the document's lines, its number, its currency, its cancellation and its
' electronic-document header. The form's text boxes, combos and radio buttons hold the data: each
' save reads every field from them and writes results back into them. TxtIdCabeza is the key
' shared by every step. It is 0 until Grabar stores the header and receives the id from the
' procedure's output parameter. Lines can be added only once that id is nonzero. Child dialogs get
' their keys through global variables set just before ShowDialog. After each change the form runs
' Suma, Llena_Campos and Llena_Detalle in that order, so the totals are recomputed before the
' header and grid are reloaded.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control declared here has a handler in this file, and WithEvents is what lets the
    ''' Handles clauses below bind to them.
    ''' </summary>
    Friend WithEvents ButtonVerGuia As System.Windows.Forms.Button
    Friend WithEvents RadioButtonMaq As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditarMoneda As System.Windows.Forms.Button
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelCambioMoneda As System.Windows.Forms.Panel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarNuevaMoneda As System.Windows.Forms.Button
    Friend WithEvents TxtNuevaMoneda As System.Windows.Forms.TextBox
    Friend WithEvents TxtNuevoCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ButtonAnular As System.Windows.Forms.Button
    Friend WithEvents ButtonActCompra As System.Windows.Forms.Button
    Friend WithEvents LblNroRef As System.Windows.Forms.Label
    Friend WithEvents TxtNroRef As System.Windows.Forms.TextBox
    Friend WithEvents LblTipoRef As System.Windows.Forms.Label
    Friend WithEvents ComboTipoRef As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdRef As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DTPFEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents PanelFacElectronica As System.Windows.Forms.Panel
    Friend WithEvents btn_verificasii As System.Windows.Forms.Button
    Friend WithEvents TxtEstadoDTE As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btn_dtetimbrar As System.Windows.Forms.Button
    Friend WithEvents btn_dtevalidaver As System.Windows.Forms.Button
    Friend WithEvents TxtIdDTECabeza As System.Windows.Forms.TextBox
    Friend WithEvents btnenviardtemail As System.Windows.Forms.Button
    Friend WithEvents chkmailcedible As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonImprimirDTE As System.Windows.Forms.Button
    Friend WithEvents ButtonTerminarGuia As System.Windows.Forms.Button
    Friend WithEvents btnverdte As System.Windows.Forms.Button
    Friend WithEvents LabelNCr As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PanelParidadDoc As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtParidad As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnParidadAceptar As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LblIvaCredito As System.Windows.Forms.Label
    Friend WithEvents TxtIvaCredito As System.Windows.Forms.TextBox
    Friend WithEvents btnRepartirNV As System.Windows.Forms.Button

    ''' <summary>
    ''' Set to "Nuevo" by the new-document button and to "Editar" by the edit button and after a
    ''' successful save. ComboTipoDoc_SelectedIndexChanged reads it to apply the new-document field
    ''' layout only while creating.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' It has no As clause, so it is typed Object and can hold any key value.
    ''' </summary>
    Public MOD_LlaveActual

    ''' <summary>
    ''' Holds the id of the line last opened for editing. It is reset to 0 after a line is deleted.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' The form reads this flag after the line dialog closes. When it is True, an audit note is
    ''' written and the flag is cleared, so the next dialog starts from False.
    ''' </summary>
    Public WModif_Detalle As Boolean
    '..........................................................................
    'DE LA FACTURACION
    '..........................................................................
    Public wtdoc As String
    Public wDesde As String

    Public xano As Long
    Public xmes As Long
    ''' <summary>
    ''' It has no As clause, so it is typed Object.
    ''' </summary>
    Public xRangoTolerancia
    Public xEMail As String
    Public xEsFElect As String

    Public vardtearm As String


    Private Sub Grabar(ByVal vTipoDoc As String)
        Try

            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_compdoccabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so 15000 allows a little over four hours before the
            ' command is abandoned.
            Cmd.CommandTimeout = 15000
            Dim P_IdCabeza As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            ' Val turns an empty or non-numeric box into 0 instead of throwing. Val("12abc") gives
            ' 12. The id, number and key fields below all use it.
            P_IdCabeza.Value = Val(TxtIdCabeza.Text)
            Cmd.Parameters.Add(P_IdCabeza)
            Dim P_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            P_cliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(P_cliente)
            Dim P_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            P_empresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(P_empresa)
            Dim P_obra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            P_obra.Value = TxtObra.Text
            Cmd.Parameters.Add(P_obra)
            Dim P_nrocorr As New SqlParameter("@nrocorr", SqlDbType.BigInt)
            ' The running number is always sent as 0 from this form.
            P_nrocorr.Value = 0
            Cmd.Parameters.Add(P_nrocorr)
            Dim P_femision As New SqlParameter("@femision", SqlDbType.VarChar, 10)
            P_femision.Value = DTPFEmision.Value
            Cmd.Parameters.Add(P_femision)
            Dim P_fechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            P_fechavence.Value = DTPFechaVence.Value
            Cmd.Parameters.Add(P_fechavence)
            Dim P_solicita As New SqlParameter("@solicita", SqlDbType.VarChar, 20)
            P_solicita.Value = TxtSolicita.Text
            Cmd.Parameters.Add(P_solicita)
            Dim P_tipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            P_tipodoc.Value = vTipoDoc
            Cmd.Parameters.Add(P_tipodoc)
            Dim P_NroDoc As New SqlParameter("@NroDoc", SqlDbType.BigInt)
            P_NroDoc.Value = Val(TxtNroDoc.Text)
            Cmd.Parameters.Add(P_NroDoc)
            Dim P_tipoRef As New SqlParameter("@tipoRef", SqlDbType.VarChar, 20)
            ' The reference type and number come from the reference fields. The id comes from
            ' TxtIdRef, which Chequea_NroRef fills when the referenced document is found.
            P_tipoRef.Value = ComboTipoRef.Text
            Cmd.Parameters.Add(P_tipoRef)
            Dim P_NroRef As New SqlParameter("@NroRef", SqlDbType.BigInt)
            P_NroRef.Value = Val(TxtNroRef.Text)
            Cmd.Parameters.Add(P_NroRef)
            Dim P_IdRef As New SqlParameter("@IdRef", SqlDbType.BigInt)
            P_IdRef.Value = Val(TxtIdRef.Text)
            Cmd.Parameters.Add(P_IdRef)
            Dim P_FechaDoc As New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            P_FechaDoc.Value = DTPFechaDoc.Value
            Cmd.Parameters.Add(P_FechaDoc)
            Dim P_TotalDoc As New SqlParameter("@totaldoc", SqlDbType.Decimal)
            ' CDec throws on an empty or non-numeric box. That aborts the whole save into the
            ' Catch before anything is executed. Only @IVACredito falls back to 0 when blank.
            ' CDec reads the text with the current culture's decimal separator.
            P_TotalDoc.Precision = 18 : P_TotalDoc.Scale = 5 : P_TotalDoc.Value = CDec(TxtTotalDoc.Text)
            Cmd.Parameters.Add(P_TotalDoc)
            Dim P_Idper As New SqlParameter("@idper", SqlDbType.BigInt)
            P_Idper.Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add(P_Idper)
            Dim P_Rut As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            P_Rut.Value = TxtRut.Text
            Cmd.Parameters.Add(P_Rut)
            Dim P_sucursal As New SqlParameter("@sucursal", SqlDbType.BigInt)
            P_sucursal.Value = Val(TxtSucursal.Text)
            Cmd.Parameters.Add(P_sucursal)
            Dim P_idatencion As New SqlParameter("@idatencion", SqlDbType.BigInt)
            P_idatencion.Value = Val(TxtIdAtencion.Text)
            Cmd.Parameters.Add(P_idatencion)
            Dim P_descripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            P_descripcion.Value = TxtDescripcion.Text
            Cmd.Parameters.Add(P_descripcion)
            Dim P_EstadoDoc As New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            P_EstadoDoc.Value = TxtEstadoDoc.Text
            Cmd.Parameters.Add(P_EstadoDoc)
            Dim P_EstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            P_EstadoAprobado.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(P_EstadoAprobado)
            Dim P_FormaPago As New SqlParameter("@formapago", SqlDbType.VarChar, 40)
            P_FormaPago.Value = TxtFormaPago.Text
            Cmd.Parameters.Add(P_FormaPago)
            Dim P_moneda As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            P_moneda.Value = TxtMoneda.Text
            Cmd.Parameters.Add(P_moneda)
            Dim P_cambio As New SqlParameter("@cambio", SqlDbType.Decimal)
            P_cambio.Precision = 18 : P_cambio.Scale = 5 : P_cambio.Value = CDec(TxtCambio.Text)
            Cmd.Parameters.Add(P_cambio)
            Dim P_clasedoc As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            ' The document class follows the checked radio button. CPU maps to index 3 and EP to
            ' index 2, the same mapping Clase_Doc uses, so a change to one must be made in the
            ' other.
            If RadioButtonOC.Checked = True Then
                P_clasedoc.Value = aClaseDoc(0)
            Else
                If RadioButtonGD.Checked = True Then
                    P_clasedoc.Value = aClaseDoc(1)
                Else
                    If RadioButtonCPU.Checked = True Then
                        P_clasedoc.Value = aClaseDoc(3)
                    Else
                        If RadioButtonEP.Checked = True Then
                            P_clasedoc.Value = aClaseDoc(2)
                        Else
                            If RadioButtonAEP.Checked = True Then
                                P_clasedoc.Value = aClaseDoc(4)
                            Else
                                If RadioButtonREP.Checked = True Then
                                    P_clasedoc.Value = aClaseDoc(5)
                                Else
                                    If RadioButtonMaq.Checked = True Then
                                        P_clasedoc.Value = aClaseDoc(6)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Cmd.Parameters.Add(P_clasedoc)
            Dim P_ubicdocto As New SqlParameter("@ubicdocto", SqlDbType.VarChar, 20)
            P_ubicdocto.Value = TxtUbicDocto.Text
            Cmd.Parameters.Add(P_ubicdocto)
            Dim P_suma As New SqlParameter("@suma", SqlDbType.Decimal)
            P_suma.Precision = 18 : P_suma.Scale = 5 : P_suma.Value = CDec(TxtSuma.Text)
            Cmd.Parameters.Add(P_suma)
            Dim P_neto As New SqlParameter("@neto", SqlDbType.Decimal)
            P_neto.Precision = 18 : P_neto.Scale = 5 : P_neto.Value = CDec(TxtNeto.Text)
            Cmd.Parameters.Add(P_neto)
            Dim P_exento As New SqlParameter("@exento", SqlDbType.Decimal)
            P_exento.Precision = 18 : P_exento.Scale = 5 : P_exento.Value = CDec(TxtExento.Text)
            Cmd.Parameters.Add(P_exento)
            Dim P_iva As New SqlParameter("@iva", SqlDbType.Decimal)
            P_iva.Precision = 18 : P_iva.Scale = 5 : P_iva.Value = CDec(TxtIva.Text)
            Cmd.Parameters.Add(P_iva)
            Dim P_especifico As New SqlParameter("@especifico", SqlDbType.Decimal)
            P_especifico.Precision = 18 : P_especifico.Scale = 5 : P_especifico.Value = CDec(TxtEspecifico.Text)
            Cmd.Parameters.Add(P_especifico)
            Dim P_ivaret As New SqlParameter("@ivaret", SqlDbType.Decimal)
            P_ivaret.Precision = 18 : P_ivaret.Scale = 5 : P_ivaret.Value = CDec(TxtIvaRet.Text)
            Cmd.Parameters.Add(P_ivaret)
            Dim P_total As New SqlParameter("@total", SqlDbType.Decimal)
            P_total.Precision = 18 : P_total.Scale = 5 : P_total.Value = CDec(TxtTotal.Text)
            Cmd.Parameters.Add(P_total)
            Dim P_CambioAMonedaEmp As New SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
            P_CambioAMonedaEmp.Precision = 18 : P_CambioAMonedaEmp.Scale = 5 : P_CambioAMonedaEmp.Value = CDec(TxtCambioAMonedaEmp.Text)
            Cmd.Parameters.Add(P_CambioAMonedaEmp)
            Dim P_IdCabezaAct As New SqlParameter("@IdCabezaAct", SqlDbType.BigInt)
            ' The procedure returns the stored header id in this output parameter, and that value
            ' is written back to TxtIdCabeza.
            P_IdCabezaAct.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(P_IdCabezaAct)
            Dim P_IVACredito As New SqlParameter("@IVACredito", SqlDbType.Decimal)
            P_IVACredito.Precision = 18 : P_IVACredito.Scale = 5 : P_IVACredito.Value = CDec(If(TxtIvaCredito.Text <> "", TxtIvaCredito.Text, 0))
            Cmd.Parameters.Add(P_IVACredito)
            Cmd.ExecuteReader()
            Cierra_Coneccion()
            ' For a new document this replaces 0 with the stored id. Later saves, line edits and
            ' notes then use the real key.
            TxtIdCabeza.Text = P_IdCabezaAct.Value ' AQui se modifica 
            Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Checks what a purchase document needs before it is saved, saves it through Grabar, sums its
    ''' lines and reloads it. Returns True when the document was saved and has an id.
    ''' </summary>
    Private Function Boton_Grabar() As Boolean
        ' A document in the finished state (aEstadoDoc index 2) must have its state changed before
        ' it can be saved again.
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
        ' Val reads only a period as the decimal point, so "0,5" counts as 0 and is refused, while
        ' "0.5" passes.
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Return False
        End If
        ' At least one class radio button must be checked, so that Grabar has a class to send.
        If RadioButtonOC.Checked = False And RadioButtonGD.Checked = False And RadioButtonCPU.Checked = False And RadioButtonEP.Checked = False And RadioButtonAEP.Checked = False And RadioButtonREP.Checked = False And RadioButtonMaq.Checked = False Then
            MsgBox("Debe especificar Clase de documento valida.")
            Return False
        End If
        ' A non-numeric total or sum is replaced by 0 before Grabar, so that its CDec on these two
        ' boxes cannot throw. The other amount boxes are not covered by this step.
        If Not IsNumeric(TxtTotalDoc.Text) Then TxtTotalDoc.Text = 0
        If Not IsNumeric(TxtSuma.Text) Then TxtSuma.Text = 0
        ' The selected document type text is passed as the type parameter of the save.
        Grabar(ComboTipoDoc.Text)
        ' Grabar leaves the id as it was when it fails. This check therefore stops a new document,
        ' id 0, whose first save did not store anything.
        If Val(TxtIdCabeza.Text) = 0 Then Return False
        ' The line sums are run before the header is reloaded, so the reloaded fields show the
        ' recalculated totals.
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
        ' The lookup matches session client and company, reference type, reference number and
        ' supplier id. Only the first row read is used, and its id goes to TxtIdRef.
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
        ' The reader is closed before the connection is released.
        Reader.Close()
        Cierra_Coneccion()
        Return xExiste
    End Function

    ''' <summary>
    ''' Checks the data an electronic document needs: the supplier's tax id and name, a total
    ''' above zero and at least one line. Says what is missing and returns False.
    ''' </summary>
    Private Function Chequea_Datos_DTE(ByVal vIdCabeza As String) As Boolean
        ' Or evaluates both sides, which is harmless here because both are plain text comparisons.
        If TxtRut.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe especificar el Proveedor del Documento Electrónico.")
            Return False
        End If
        ' OrElse short-circuits, so CDbl runs only on text that IsNumeric already accepted. For
        ' example, "abc" stops at the first test and "-5" fails the second.
        If Not IsNumeric(TxtTotal.Text) OrElse CDbl(TxtTotal.Text) <= 0 Then
            MsgBox("Documento Electrónico sin Total.")
            Return False
        End If
        Dim xLineas As Long
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("select count(*) Cant from compdocdetalle where IdCabeza = @IdCabeza", Conn)
        Cmd.Parameters.AddWithValue("@IdCabeza", Val(vIdCabeza))
        ' Appending "" turns a Nothing or DBNull result into an empty string, and Val then gives
        ' 0, which is treated as no lines.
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
            ' This runs before the command is built. The document-type code sent as @TipoDTE is
            ' read afterwards from a global value.
            LlenaVariables_TipoDoc(ComboTipoDoc.Text)
            Abre_Coneccion(False)
            Dim oComd As New SqlCommand("TORVEREX_FE_DocCabeza_Grabar", Conn)
            oComd.CommandType = CommandType.StoredProcedure
            ' The current electronic header id is sent as it stands. It is 0 when the box is
            ' empty.
            oComd.Parameters.AddWithValue("@idDTECabeza", Val(TxtIdDTECabeza.Text))
            oComd.Parameters.AddWithValue("@idCabeza", Val(vIdCabeza))
            oComd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            oComd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            oComd.Parameters.AddWithValue("@TipoDTE", Val(VELTEVIK_CodigoDoc))
            ' The emission date is taken from the document date picker and sent as a yyyy-MM-dd
            ' string, not from DTPFEmision.
            oComd.Parameters.AddWithValue("@FchEmis", DTPFechaDoc.Value.ToString("yyyy-MM-dd"))
            oComd.Parameters.AddWithValue("@RUTRecep", TxtRut.Text)
            oComd.Parameters.AddWithValue("@RznSocRecep", TxtNombre.Text)
            ' These CDec conversions throw on an empty or non-numeric box. The Catch then shows
            ' the message and leaves the id and state boxes unchanged.
            oComd.Parameters.AddWithValue("@MntNeto", CDec(TxtNeto.Text))
            oComd.Parameters.AddWithValue("@MntExe", CDec(TxtExento.Text))
            oComd.Parameters.AddWithValue("@IVA", CDec(TxtIva.Text))
            oComd.Parameters.AddWithValue("@MntTotal", CDec(TxtTotal.Text))
            ' The new electronic header is stored with the first aEstadoDTE state, and the same
            ' state is shown in TxtEstadoDTE afterwards.
            oComd.Parameters.AddWithValue("@ESTADOSII", aEstadoDTE(0))
            Dim P_Id As New SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            P_Id.Direction = ParameterDirection.Output
            oComd.Parameters.Add(P_Id)
            ' ExecuteScalar reads the first column of any result set and also completes the
            ' command, so the output parameter is filled when it is checked below.
            Dim xId As Object = oComd.ExecuteScalar()
            Cierra_Coneccion()
            ' The output parameter takes precedence. The scalar result is used only when the
            ' output is null.
            If Not IsDBNull(P_Id.Value) AndAlso P_Id.Value IsNot Nothing Then xId = P_Id.Value
            ' Val with "" appended gives 0 when neither source returned an id.
            TxtIdDTECabeza.Text = Val(xId & "")
            TxtEstadoDTE.Text = aEstadoDTE(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the day's value of the document currency when it is not the system currency, as the
    ''' sales document does, using the document date.
    ''' </summary>
    Private Sub Llena_ConvMoneda()
        ' The conversion is looked up only for a non-empty currency different from the session
        ' currency. Otherwise the value is set to 0 and hidden.
        If TxtMoneda.Text <> VELTEVIK_Moneda And TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As New System.Data.SqlClient.SqlCommand("exec TORVEREX_mconversionmoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha", Conn)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' The rate is for the document date, not the emission date.
            cmd.Parameters.AddWithValue("@Fecha", DTPFechaDoc.Value)
            Dim miComando As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If miComando.Read Then
                ' A null ValorPesos shows "0". When the lookup returns no row at all, the else
                ' branch also sets 0, so a missing rate never leaves the previous value on screen.
                TxtConvMoneda.Text = IIf(System.DBNull.Value.Equals(miComando.Item("ValorPesos")) = True, "0", miComando.Item("ValorPesos"))
            Else
                TxtConvMoneda.Text = 0
            End If
            miComando.Close()
            Cierra_Coneccion()
            ' The label names the currency with surrounding spaces trimmed, for example "Valor USD
            ' del dia".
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
        ' The order of these tests matches the nested choice in Grabar, so the class sent to
        ' delete procedures is the same one a save would send. With no button checked it returns
        ' an empty string.
        If RadioButtonOC.Checked Then Return aClaseDoc(0)
        If RadioButtonGD.Checked Then Return aClaseDoc(1)
        If RadioButtonCPU.Checked Then Return aClaseDoc(3)
        If RadioButtonEP.Checked Then Return aClaseDoc(2)
        If RadioButtonAEP.Checked Then Return aClaseDoc(4)
        If RadioButtonREP.Checked Then Return aClaseDoc(5)
        If RadioButtonMaq.Checked Then Return aClaseDoc(6)
        Return ""
    End Function

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A new document needs an obra to be selected first.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        ' The id is set to 0 before the fields are initialised and reloaded, so the loaders treat
        ' the screen as a new, unsaved document.
        TxtIdCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Llena_Detalle()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' A cancelled document, in state aEstadoDoc index 3 as set by ButtonAnular, cannot be
        ' edited.
        If TxtEstadoDoc.Text = aEstadoDoc(3) Then
            MsgBox("Documento Anulado. No se puede Modificar.")
            Exit Sub
        End If
        ' A document posted to accounting or approved keeps its amounts.
        Dim xBloqueado As Boolean = (Val(TxtIdLibroCabeza.Text) <> 0 Or TxtEstadoAprobado.Text = aEstadoAprobado(2))
        ' The supplier can still be changed unless the document is approved, even when it has
        ' already been posted.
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

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If ComboTipoDoc.Text = "" Then
            MsgBox("Debe especificar Tipo de documento.")
            Exit Sub
        End If
        ' Val of an empty supplier id is 0, so a missing supplier is refused before any database
        ' call.
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe especificar Proveedor.")
            Exit Sub
        End If
        ' The same number of the same type and supplier may be stored only once.
        If Val(TxtNroDoc.Text) <> 0 AndAlso Busca_NroDoc(ComboTipoDoc.Text, Val(TxtNroDoc.Text), TxtRut.Text, Val(TxtIdCabeza.Text)) <> "" Then
            MsgBox("Nº de documento ya fue ingresado para este Proveedor.")
            Exit Sub
        End If
        ' The note is written only when Boton_Grabar reports a stored id. A refused or failed save
        ' therefore leaves no audit entry.
        If Boton_Grabar() Then
            Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Grabar", "Graba " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            MOD_AccionActual = "Editar"
            Activa_Campos(3)
        End If
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' A document posted to accounting has a nonzero TxtIdLibroCabeza and must be removed there
        ' first. An approved one must first be disapproved.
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
            ' The class and type are sent with the id, together with the session user and date, so
            ' the procedure receives them along with the key.
            oComm.Parameters.AddWithValue("@clasedoc", Clase_Doc())
            oComm.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
            oComm.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
            oComm.Parameters.AddWithValue("@fecha", VELTEVIK_Fecha)
            oComm.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The note uses the id still shown in the box after the delete, so it stays attached
            ' to the removed document's key. The form then closes.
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
        ' Only the accounting-posting check is made here. The approval state is not tested before
        ' cancelling.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Anular ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' All amounts are zeroed on screen before the save, because Grabar sends whatever the
        ' boxes hold.
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtIvaCredito.Text = 0
        TxtTotal.Text = 0
        TxtTotalDoc.Text = 0
        ' Index 3 is the cancelled state, which ButtonEditar_Click refuses to edit afterwards.
        TxtEstadoDoc.Text = aEstadoDoc(3)
        Grabar(ComboTipoDoc.Text)
        ' The state change is recorded and a note is written after the save, both using the same
        ' header id.
        Graba_Estados("Doc.Compra", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Anular", "Anula " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
        Llena_Campos()
    End Sub

    Private Sub Nueva_Linea()
        Dim D As New FormECompraDocEdit1
        ' The line dialog reads these global values: action "Nuevo", line key 0, the header id as
        ' the second key and the document class as the third.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdCabeza.Text
        VELTEVIK_LlaveActual3 = Clase_Doc()
        D.ShowDialog()
        If WModif_Detalle Then
            Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        ' The header is recalculated and reloaded whether or not the dialog changed anything.
        Suma()
        Llena_Campos()
        Llena_Detalle()
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' Lines need a stored header, so an id of 0 means the document must be saved first.
        If Val(TxtIdCabeza.Text) = 0 Then
            MsgBox("Debe grabar el documento antes de agregar lineas.")
            Exit Sub
        End If
        Nueva_Linea()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim D As New FormECompraDocEdit1
        ' A current cell that is not selected counts as no selection, so the user must actually
        ' highlight a row.
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            VELTEVIK_AccionActual = "Editar"
            ' The line id is taken from the IdDetalle column of the current row and used both as
            ' the dialog key and as KeyBuscar.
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

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        ' An approved document's lines cannot be deleted.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' A failed delete shows the exception, but the steps after End Try still run: the
            ' connection is closed, the note is written, and the screen is recalculated and
            ' reloaded.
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

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Wk As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        ' The "Doc.Compra" tag and header id are the same pair passed to Graba_Notas throughout
        ' this form.
        VELTEVIK_LlaveActual = "Doc.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Wk.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Wk As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        Wk.ShowDialog()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        ' The help window is given this form's Name as its key and is opened modeless.
        VELTEVIK_LlaveActual = Me.Name
        Ayuda.Show()
    End Sub

    Private Sub ButtonVerContab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerContab.Click
        Dim vform As New FormECompraDocCta
        VELTEVIK_AccionActual = "Editar"
        ' The accounting view of the document gets the header id as its key.
        VELTEVIK_LlaveActual = Val(TxtIdCabeza.Text)
        vform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the guide, order or machinery document a line comes from (its IdGuia).
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick, ButtonVerGuia.Click
        If IsNothing(DGVRecursos.CurrentCell) = False AndAlso DGVRecursos.CurrentCell.Selected Then
            ' Appending "" makes a DBNull IdGuia read as 0, which means the line has no source
            ' document.
            If Val(DGVRecursos.Item("IdGuia", DGVRecursos.CurrentCell.RowIndex).Value & "") = 0 Then
                MsgBox("Linea sin Guia.")
                Exit Sub
            End If
            ' A new instance of this same form is opened modally with IdGuia as its key, so the
            ' source document is shown on top of the current one.
            Dim vform As New FormECompraDoc
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVRecursos.Item("IdGuia", DGVRecursos.CurrentCell.RowIndex).Value
            vform.ShowDialog()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonEditarNroDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarNroDoc.Click
        ComboTipoDocNro.Items.Clear()
        ' The type list is copied as display text, so the panel combo offers the same choices as
        ' ComboTipoDoc.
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
        ' The new type and number are checked against the same supplier tax id and current header
        ' id before anything is changed.
        If Busca_NroDoc(ComboTipoDocNro.Text, Val(TxtNroDocNro.Text), TxtRut.Text, Val(TxtIdCabeza.Text)) <> "" Then
            MsgBox("Nº de documento ya fue ingresado para este Proveedor.")
            Exit Sub
        End If
        ' TxtNroDoc must be updated before Grabar, because Grabar reads the number from that box.
        ' The type, by contrast, is passed in as an argument.
        TxtNroDoc.Text = Val(TxtNroDocNro.Text)
        ' Setting the combo text to one of its items can change the selected index and raise
        ' SelectedIndexChanged, which runs Inicia_campos2 before the save.
        ComboTipoDoc.Text = ComboTipoDocNro.Text
        Grabar(ComboTipoDocNro.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Modif.Nro", "Cambia a " & ComboTipoDocNro.Text & " Nº" & TxtNroDocNro.Text & " Obra:" & TxtObra.Text)
        PanelEditarNro.Visible = False
        Llena_Campos()
    End Sub

    Private Sub ButtonEditarMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarMoneda.Click
        ' The panel opens with the current currency and rate so that they can be edited.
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
        ' The main currency search writes its result into TxtMoneda and TxtCambio. This handler
        ' compares the currency against the saved value to see whether a new one was chosen.
        Dim xMoneda As String = TxtMoneda.Text
        ButtonAyudaMoneda.PerformClick()
        If TxtMoneda.Text <> xMoneda Then
            ' A new choice is moved into the panel boxes and the main currency box is put back, so
            ' the header keeps its currency until the panel is saved.
            TxtNuevaMoneda.Text = TxtMoneda.Text
            TxtNuevoCambio.Text = TxtCambio.Text
            TxtMoneda.Text = xMoneda
        End If
    End Sub

    ''' <summary>
    ''' Saves the document with the currency and exchange rate of the panel.
    ''' </summary>
    Private Sub ButtonGrabarNuevaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNuevaMoneda.Click
        If TxtNuevaMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If
        ' The same Val rule as in Boton_Grabar applies: a comma decimal such as "0,5" reads as 0
        ' and is refused.
        If Val(TxtNuevoCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If
        ' The panel values are copied into the header boxes before Grabar, because Grabar reads
        ' the currency and rate from them.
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
            Dim com As New SqlCommand("TORVEREX_Documentos_ActualizaAcumulados", Conn)
            com.CommandType = CommandType.StoredProcedure
            com.Parameters.AddWithValue("@Tipo", "Doc.Compra")
            ' The key sent is the selected line's IdDetalle under the "Doc.Compra" tag. An
            ' exception is shown in a message box, and the screen is reloaded afterwards either
            ' way.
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
        Inicia_campos2()
        ' The new-document layout is applied only while creating. When editing, a type change only
        ' runs Inicia_campos2.
        If MOD_AccionActual = "Nuevo" Then Activa_Campos(11)
    End Sub

    ''' <summary>
    ''' Header amounts: with n = 1 the IVA is taken from the net at the company rate; the total is
    ''' net, exempt, specific tax and IVA, less the IVA credit and the IVA withheld.
    ''' </summary>
    Private Sub Calcula_Totales(ByVal n As Integer)
        ' Each non-numeric amount is first replaced by 0, so the CDbl conversions below cannot
        ' throw.
        If Not IsNumeric(TxtNeto.Text) Then TxtNeto.Text = 0
        If Not IsNumeric(TxtExento.Text) Then TxtExento.Text = 0
        If Not IsNumeric(TxtEspecifico.Text) Then TxtEspecifico.Text = 0
        If Not IsNumeric(TxtIva.Text) Then TxtIva.Text = 0
        If Not IsNumeric(TxtIvaRet.Text) Then TxtIvaRet.Text = 0
        If Not IsNumeric(TxtIvaCredito.Text) Then TxtIvaCredito.Text = 0
        ' With n = 1 the IVA is rebuilt from the net and the IVA option. With net 1000 and option
        ' 19 this gives 1000 * 19 / 100 = 190.
        If n = 1 Then TxtIva.Text = CDbl(TxtNeto.Text) * Val(Lee_Opciones("IVA")) / 100
        ' Worked example: net 1000, exempt 0, specific 0, IVA 190, IVA credit 0 and IVA withheld 0
        ' give a total of 1190. A credit of 50 would lower it to 1140.
        TxtTotal.Text = CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtEspecifico.Text) + CDbl(TxtIva.Text) - CDbl(TxtIvaCredito.Text) - CDbl(TxtIvaRet.Text)
        ' N2 formats with the current culture's group and decimal separators, for example 1,190.00
        ' in an English culture. CDbl and CDec read the value back under the same culture.
        TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
        TxtExento.Text = CDbl(TxtExento.Text).ToString("N2")
        TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N2")
        TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
        TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N2")
        TxtIvaCredito.Text = CDbl(TxtIvaCredito.Text).ToString("N2")
        TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
        Verifica_Totales()
    End Sub

    Private Sub TxtNeto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNeto.LostFocus
        ' Leaving the net box recomputes the IVA from it. The other amount boxes keep a typed IVA
        ' and only recompute the total.
        Calcula_Totales(1)
    End Sub

    Private Sub TxtExento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExento.LostFocus, TxtEspecifico.LostFocus, TxtIva.LostFocus, TxtIvaCredito.LostFocus, TxtIvaRet.LostFocus
        Calcula_Totales(0)
    End Sub

End Class
