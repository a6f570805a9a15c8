' Manages a sales note header from the form: validating and saving it, duplicating it, deleting
' it, creating it from a quotation, and opening detail-line dialogs. Each save, duplicate or
' delete opens the shared connection with Abre_Coneccion, runs one stored procedure whose
' parameters are read from the form's controls and VELTEVIK_ globals, and then calls
' Cierra_Coneccion. Grabar writes the new header id and number back into TxtIdOCabeza and
' TxtNroOCObra, and its callers test that id to tell whether the save worked. Detail dialogs get
' their context through shared globals such as VELTEVIK_LlaveActual2, and report changes back
' through WModif_Detalle. With Option Compare Text, string tests such as MOD_AccionActual =
' "Nuevo" or the approval-state checks ignore case.
Option Compare Text

Partial Public Class FormVNotaVentaE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends every header field to the save procedure and reads back the header id and the
    ''' per-branch number as output parameters. Numeric fields use Val, so an empty or non-numeric
    ''' box becomes 0 (for example "12abc" gives 12). Money fields use CType, so an empty or
    ''' non-numeric box raises an exception instead. Any exception is shown in a message box and
    ''' leaves TxtIdOCabeza unchanged.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Ventaoccabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prm1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prm1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prm1)

            Dim prm2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prm2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prm2)

            Dim prm As New SqlClient.SqlParameter("@idocabeza", SqlDbType.BigInt)
            ' An id of 0 is what ButtonNuevo_Click and ButtonDuplicar_Click send when a new header
            ' is wanted.
            prm.Value = Val(TxtIdOCabeza.Text)
            cmd.Parameters.Add(prm)

            Dim prm3a As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            prm3a.Value = VELTEVIK_Obra
            cmd.Parameters.Add(prm3a)

            Dim prm3 As New SqlClient.SqlParameter("@NroOCObra", SqlDbType.BigInt)
            prm3.Value = Val(TxtNroOCObra.Text)
            cmd.Parameters.Add(prm3)

            Dim prm4 As New SqlClient.SqlParameter("@femision", SqlDbType.VarChar, 10)
            ' The date is passed to a VarChar(10) parameter, so the stored text depends on how the
            ' DateTime is converted to a string.
            prm4.Value = DTPFEmision.Value
            cmd.Parameters.Add(prm4)

            Dim prm5 As New SqlClient.SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            prm5.Value = DTPFechaVence.Value
            cmd.Parameters.Add(prm5)

            Dim prm6 As New SqlClient.SqlParameter("@solicita", SqlDbType.VarChar, 20)
            prm6.Value = TxtSolicita.Text
            cmd.Parameters.Add(prm6)

            Dim prm6a As New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            prm6a.Value = TxtDescripcion.Text
            cmd.Parameters.Add(prm6a)

            Dim prm7 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            prm7.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(prm7)

            Dim prm7E As New SqlClient.SqlParameter("@rut", SqlDbType.VarChar, 30)
            prm7E.Value = TxtRut.Text
            cmd.Parameters.Add(prm7E)

            Dim prm8 As New SqlClient.SqlParameter("@idatencion", SqlDbType.BigInt)
            prm8.Value = Val(TxtIdAtencion.Text)
            cmd.Parameters.Add(prm8)

            Dim prm9 As New SqlClient.SqlParameter("@sucursal", SqlDbType.BigInt)
            prm9.Value = Val(TxtSucursal.Text)
            cmd.Parameters.Add(prm9)

            Dim prm11 As New SqlClient.SqlParameter("@formapago", SqlDbType.VarChar, 40)
            prm11.Value = TxtFormaPago.Text
            cmd.Parameters.Add(prm11)

            Dim prm12 As New SqlClient.SqlParameter("@moneda", SqlDbType.VarChar, 20)
            prm12.Value = TxtMoneda.Text
            cmd.Parameters.Add(prm12)

            Dim prm13 As New SqlClient.SqlParameter("@cambio", SqlDbType.Money)
            prm13.Value = CType(TxtCambio.Text, Double)
            cmd.Parameters.Add(prm13)

            Dim prm14 As New SqlClient.SqlParameter("@EstadoOC", SqlDbType.VarChar, 20)
            prm14.Value = TxtEstadoOC.Text
            cmd.Parameters.Add(prm14)

            Dim prm14A As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            prm14A.Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add(prm14A)

            Dim prm15 As New SqlClient.SqlParameter("@suma", SqlDbType.Money)
            prm15.Value = CType(TxtSuma.Text, Double)
            cmd.Parameters.Add(prm15)

            Dim prm16 As New SqlClient.SqlParameter("@neto", SqlDbType.Money)
            prm16.Value = CType(TxtNeto.Text, Double)
            cmd.Parameters.Add(prm16)

            Dim prm17 As New SqlClient.SqlParameter("@exento", SqlDbType.Money)
            prm17.Value = CType(TxtExento.Text, Double)
            cmd.Parameters.Add(prm17)

            Dim prm18 As New SqlClient.SqlParameter("@iva", SqlDbType.Money)
            prm18.Value = CType(TxtIva.Text, Double)
            cmd.Parameters.Add(prm18)

            Dim prm19 As New SqlClient.SqlParameter("@total", SqlDbType.Money)
            prm19.Value = CType(TxtTotal.Text, Double)
            cmd.Parameters.Add(prm19)

            Dim prm20 As New SqlClient.SqlParameter("@tipooc", SqlDbType.VarChar, 20)
            prm20.Value = ComboTipoOC.Text
            cmd.Parameters.Add(prm20)

            Dim prm21 As New SqlClient.SqlParameter("@notasoc", SqlDbType.VarChar, 2000)
            prm21.Value = TxtNotasOC.Text
            cmd.Parameters.Add(prm21)

            Dim prm22 As New SqlClient.SqlParameter("@TituloIva", SqlDbType.VarChar, 20)
            prm22.Value = TxtTituloIva.Text
            cmd.Parameters.Add(prm22)

            Dim prm23 As New SqlClient.SqlParameter("@ModoOC", SqlDbType.VarChar, 2)
            ' Only the first two characters of the combo text are sent. For example, a text that
            ' starts with "AB" sends "AB", matching the VarChar(2) size.
            prm23.Value = Mid(ComboModoOC.Text, 1, 2)
            cmd.Parameters.Add(prm23)

            Dim prm23a As New SqlClient.SqlParameter("@NroOCompra", SqlDbType.VarChar, 20)
            prm23a.Value = txtNroOC.Text
            cmd.Parameters.Add(prm23a)
            Dim prm23b As New SqlClient.SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
            prm23b.Value = txtCentroCosto.Text
            cmd.Parameters.Add(prm23b)

            Dim prm9b As New SqlClient.SqlParameter("@ComboTipoNV", SqlDbType.VarChar, 20)
            prm9b.Value = ComboTipoNV.Text
            cmd.Parameters.Add(prm9b)

            Dim prm9c As New SqlClient.SqlParameter("@MedioInf", SqlDbType.VarChar, 40)
            prm9c.Value = TxtMedioInf.Text
            cmd.Parameters.Add(prm9c)

            Dim prm9d As New SqlClient.SqlParameter("@DireDespacho", SqlDbType.BigInt)
            prm9d.Value = Val(txtNumDD.Text)
            cmd.Parameters.Add(prm9d)

            Dim prm9e As New SqlClient.SqlParameter("@flete", SqlDbType.Money)
            ' Unlike the other money fields, flete and CostoEsperado use Val, so an empty box
            ' saves 0 instead of raising an exception.
            prm9e.Value = Val(txtcabfleteunit.Text)
            cmd.Parameters.Add(prm9e)

            Dim prm9f As New SqlClient.SqlParameter("@CostoEsperado", SqlDbType.Money)
            prm9f.Value = Val(txtCostoEsperado.Text)
            cmd.Parameters.Add(prm9f)

            ' The two output parameters carry the id and number as assigned by the procedure, so a
            ' new header gets its real values here.
            Dim prm100 As New SqlClient.SqlParameter("@idocabezaAct", SqlDbType.BigInt)
            prm100.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prm100)

            Dim prm10 As New SqlClient.SqlParameter("@NroOCObraAct", SqlDbType.BigInt)
            prm10.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prm10)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            ' These output values are read only after the command has run and the connection
            ' helper has been called. Llena_Detalle then reloads the lines for the returned id,
            ' and Activa_Campos(3) puts the form into its post-save mode.
            TxtIdOCabeza.Text = prm100.Value
            TxtNroOCObra.Text = prm10.Value
            Llena_Detalle()
            Activa_Campos(3)


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Runs every validation before deciding, so the user sees one message for each missing field,
    ''' not just the first. Saving is refused outright while the document is in approval state
    ''' aEstadoAprobado(2).
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Dim W_Ok As Boolean = True

        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            W_Ok = False
        End If

        If TxtFormaPago.Text = "" Then
            MsgBox("Debe agregar Forma de Pago.")
            W_Ok = False
        End If


        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda.")
            W_Ok = False
        End If


        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar cambio de moneda.")
            W_Ok = False
        End If


        ' These three fields are required only while their panel is visible, so panel visibility
        ' decides which checks apply.
        If txtNombreDD.Text = "" And pnNombreDD.Visible = True Then
            MsgBox("Debe agregar Direccion de despacho.")
            W_Ok = False
        End If

        If txtNroOC.Text = "" And pnNroOC.Visible = True Then
            MsgBox("Debe agregar Orden de compra.")
            W_Ok = False
        End If

        If txtCentroCosto.Text = "" And PnCCostos.Visible = True Then
            MsgBox("Debe agregar Centro de costos.")
            W_Ok = False
        End If

        If W_Ok = True Then
            Grabar()
            ' An id still at 0 means Grabar failed for a new header, so no audit entries are
            ' written.
            If Val(TxtIdOCabeza.Text) = 0 Then
                Exit Sub
            End If
            ' If the saved payment term differs from what Lee_FormaPago returns, the user may also
            ' update it on the customer record.
            If TxtFormaPago.Text <> Lee_FormaPago() Then
                If MsgBox("Actualizar forma de pago en registro del Cliente", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Grabar_FormaPago()
                End If
            End If

            ' The first successful save of a new note records its initial status and a creation
            ' note. It then switches MOD_AccionActual to "Editar", so later saves log a
            ' modification note instead.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Estado", TxtEstadoOC.Text)
                Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Crea", "Crea Nota Venta Nº" + TxtNroOCObra.Text + " Obra:" + txtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Modifica", "Modifica Nota Venta Nº" + TxtNroOCObra.Text + " Obra:" + txtObra.Text)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies the current note into a new header, then has a stored procedure copy the content from
    ''' the original id (kDup) to the new one. The original id, number, dates and statuses are kept
    ''' in locals so the form can be restored if the save produces no header.
    ''' </summary>
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        Dim kDup As Long
        ' The text is converted implicitly to Long, so a non-numeric id raises an exception here,
        ' before anything is saved.
        kDup = TxtIdOCabeza.Text
        Dim kNroDup As String = TxtNroOCObra.Text
        Dim kEmisionDup As Date = DTPFEmision.Value, kVenceDup As Date = DTPFechaVence.Value
        Dim kEstadoDup As String = TxtEstadoOC.Text, kAprobadoDup As String = TxtEstadoAprobado.Text

        ' Zero id and number, as a new order uses, so the save produces a new header. Dates reset
        ' to VELTEVIK_Fecha and statuses to their first values.
        TxtIdOCabeza.Text = 0
        TxtNroOCObra.Text = 0
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtEstadoOC.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        Grabar()
        ' Because the id was zeroed first, a failed Grabar leaves 0 here. The form then gets back
        ' the original note's values and nothing is duplicated.
        If Val(TxtIdOCabeza.Text) = 0 Then
            TxtIdOCabeza.Text = kDup
            TxtNroOCObra.Text = kNroDup
            DTPFEmision.Value = kEmisionDup
            DTPFechaVence.Value = kVenceDup
            TxtEstadoOC.Text = kEstadoDup
            TxtEstadoAprobado.Text = kAprobadoDup
            Exit Sub
        End If


        ' The new header must exist before the duplicate procedure runs, because that procedure
        ' receives the new id in @IdOCabeza.
        Graba_Estados("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Estado", TxtEstadoOC.Text)
        Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Crea", "Crea Nota de Venta Nº" + TxtNroOCObra.Text + " Sucursal:" + txtObra.Text)

        Try
            Abre_Coneccion(False)

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Ventaoccabeza_Duplicar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prm As New SqlClient.SqlParameter("@IdOCabeza", SqlDbType.BigInt)
            prm.Value = Val(TxtIdOCabeza.Text)
            cmd.Parameters.Add(prm)

            Dim prm1 As New SqlClient.SqlParameter("@IdOCabezaIni", SqlDbType.BigInt)
            prm1.Value = kDup
            cmd.Parameters.Add(prm1)

            cmd.ExecuteReader()


            Cierra_Coneccion()

            ' Totals and grid are recomputed after the copy, so the form shows the new note with
            ' its copied content.
            Suma()
            Llena_Detalle()
            Llena_Campos()

            MsgBox("La Nota de Venta ha sido duplicada.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' A branch (VELTEVIK_Obra) must be selected first. The id is set to 0 before the fields are
    ''' initialised, so the next Grabar creates a new header, and MOD_AccionActual = "Nuevo" makes
    ''' that save write the creation audit entries.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Sucursal")
            Return
        End If

        TxtIdOCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub
    ''' <summary>
    ''' Editing uses mode 2 of Activa_Campos, while new notes use mode 1. Approved documents stay
    ''' locked in the same way as for saving.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Deletion has three gates in this order: approval state, no invoiced resources
    ''' (Chequea_Eliminar_OC), and user confirmation. Any of them ends the handler without touching
    ''' the database.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If Chequea_Eliminar_OC() = False Then
            MsgBox("Documento con recursos facturados. No se puede eliminar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)


            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Ventaoccabeza_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prm1 As New SqlClient.SqlParameter("@idocabeza", SqlDbType.BigInt)
            prm1.Value = Val(TxtIdOCabeza.Text)
            cmd.Parameters.Add(prm1)

            Dim prm2 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prm2.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prm2)

            Dim prm3 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prm3.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prm3)

            Dim prm4 As New SqlClient.SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            prm4.Value = VELTEVIK_Usuario
            cmd.Parameters.Add(prm4)

            ' The procedure also receives the current user and VELTEVIK_Fecha as text, alongside
            ' the key fields.
            Dim prm5 As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            prm5.Value = VELTEVIK_Fecha
            cmd.Parameters.Add(prm5)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            ' The audit note is written after the delete, using the id and number still shown on
            ' the form. The form then closes.
            Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Elimina", "Elimina Nota de Venta Nº" + TxtNroOCObra.Text + " obra:" + txtObra.Text)
            Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when the check procedure returns at least one row, and True when it returns
    ''' none. That row means the note has invoiced resources. This function has no Try block of its
    ''' own, so a database error goes to the calling click handler.
    ''' </summary>
    Private Function Chequea_Eliminar_OC() As Boolean
        Abre_Coneccion(False)
        Dim comandm As New SqlClient.SqlCommand
        comandm.CommandText = "exec TORVEREX_Ventaoccabeza_chequeaeliminar @cliente, @empresa, @idocabeza"
        comandm.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
        comandm.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
        comandm.Parameters.Add("@idocabeza", SqlDbType.BigInt).Value = Val(TxtIdOCabeza.Text)
        comandm.Connection = Conn

        Dim reader As SqlClient.SqlDataReader = comandm.ExecuteReader()
        If reader.Read() Then
            Chequea_Eliminar_OC = False
        Else
            Chequea_Eliminar_OC = True
        End If

        reader.Close()

        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Creates a header from quotation idcotizacion, with txtObra.Text as the destination branch.
    ''' Only the new id is read back, so TxtNroOCObra is not updated here, and the detail grid is
    ''' not reloaded.
    ''' </summary>
    Private Sub GrabarDesdeCotizacion(ByVal idcotizacion As Long)
        Try
            Abre_Coneccion(False)

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_VentaoccabezaDesdeCotizacion_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prm1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prm1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prm1)

            Dim prm2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prm2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prm2)

            Dim prm As New SqlClient.SqlParameter("@IdCotizacion", SqlDbType.BigInt)
            ' idcotizacion is already a Long, and Val passes it through as the same number.
            prm.Value = Val(idcotizacion)
            cmd.Parameters.Add(prm)

            Dim prm3 As New SqlClient.SqlParameter("@obradestino", SqlDbType.VarChar, 20)
            prm3.Value = txtObra.Text
            cmd.Parameters.Add(prm3)

            Dim prm4 As New SqlClient.SqlParameter("@idocabezaAct", SqlDbType.BigInt)
            prm4.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prm4)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            TxtIdOCabeza.Text = prm4.Value

            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail dialog to add a line. The dialog gets its context from globals: action
    ''' "Nuevo", line key 0 (no line yet), and the current header id in VELTEVIK_LlaveActual2. The
    ''' header must already be saved for its id to be meaningful.
    ''' </summary>
    Private Sub Nueva_Linea()

        Dim FMST As New FormVNotaVentaEE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text
        FMST.ShowDialog()
        ' WModif_Detalle is read after the modal dialog closes. When it is True, one audit note is
        ' logged and the flag is reset, so the next dialog starts clean.
        If WModif_Detalle = True Then
            Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Modif.Rec.", "Modifica Productos de Nota de Venta Nº" + TxtNroOCObra.Text + " Obra:" + txtObra.Text)
            WModif_Detalle = False
        End If
        ' The form always recomputes totals and reloads lines and fields, whether or not anything
        ' changed.
        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub
    ''' <summary>
    ''' Same flow as Nueva_Linea, but uses the resource-based dialog. It also passes in
    ''' VELTEVIK_LlaveActual6 whether the freight panel is visible.
    ''' </summary>
    Private Sub Nueva_LineaRec()
        Dim FMST As New FormVNotaVentaRECR
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text
        If pnflete.Visible = True Then
            VELTEVIK_LlaveActual6 = True
        Else
            VELTEVIK_LlaveActual6 = False
        End If

        FMST.ShowDialog()
        If WModif_Detalle = True Then
            Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Modif.Rec.", "Modifica Productos de Nota de Venta Nº" + TxtNroOCObra.Text + " Obra:" + txtObra.Text)
            WModif_Detalle = False
        End If
        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub
    Private Sub ButtonDesdeRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesdeRec.Click
        ' VELTEVIK_LlaveActual3 is set before the dialog opens, so the dialog can see it while it
        ' loads.
        VELTEVIK_LlaveActual3 = "DesdeRecursos"
        Nueva_LineaRec()
    End Sub
    ''' <summary>
    ''' Edits the selected grid line. The current row's IdODetalle is passed both as
    ''' VELTEVIK_LlaveActual and as KeyBuscar, with action "Editar". Both a current cell and its
    ''' selection are required; otherwise only a message is shown.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim FMST As New FormVNotaVentaEE

        If pnflete.Visible = True Then
            VELTEVIK_LlaveActual6 = True
        Else
            VELTEVIK_LlaveActual6 = False
        End If

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text

                FMST.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Modif.Rec.", "Modifica Nota de Venta Nº" + TxtNroOCObra.Text + " Obra:" + txtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Detalle()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
End Class
