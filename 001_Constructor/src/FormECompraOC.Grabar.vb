' Saves, duplicates and deletes purchase order headers through stored procedures, and opens the
' dialogs that add or edit order lines. ButtonGrabar_Click validates the form and then calls
' Grabar, which sends every header field in one call and writes the id and order number it gets
' back into TxtIdOCabeza and TxtNroOCObra. Callers treat an id that is still zero as a failed
' save. Each database call opens the shared Conn first and closes it afterwards. The line dialogs
' get their context through the shared VELTEVIK_ values and report back through WModif_Detalle.
' After a dialog closes, totals and the grid are reloaded and approval is reset. Option Compare
' Text makes every string comparison below ignore case, so "en digitacion" matches "En
' Digitacion".
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Newtonsoft
Imports Newtonsoft.Json

Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the supplier id is checked here. Form, currency, date and sales-note checks are done by
    ''' ButtonGrabar_Click, but ButtonDuplicar_Click calls this method without them.
    ''' </summary>
    Private Sub Grabar()
        ' Val returns 0 for empty or non-numeric text, so "" and "abc" are both rejected like an
        ' explicit 0.
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe especificar proveedor valido. Corrija y vuelva a intentar.")
            Exit Sub
        End If
        ' This runs before the parameters are built, so an approved order still in data entry is
        ' saved as "Pendiente" and the form shows the same value afterwards.
        If TxtEstadoOC.Text = "En Digitacion" And TxtEstadoAprobado.Text = "Aprobado" Then TxtEstadoOC.Text = "Pendiente"
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_compoccabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Prm1.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Prm1)
            Dim Prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm2.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(Prm2)
            Dim Prm3 As New SqlParameter("@idocabeza", SqlDbType.BigInt)
            ' A zero id is what ButtonNuevo_Click and ButtonDuplicar_Click leave before saving.
            ' The procedure's output @idocabezaAct then supplies the id the form keeps.
            Prm3.Value = Val(TxtIdOCabeza.Text)
            Cmd.Parameters.Add(Prm3)
            Dim Prm4 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            Prm4.Value = TxtObra.Text
            Cmd.Parameters.Add(Prm4)
            Dim Prm5 As New SqlParameter("@NroOCObra", SqlDbType.BigInt)
            Prm5.Value = Val(TxtNroOCObra.Text)
            Cmd.Parameters.Add(Prm5)
            Dim Prm6 As New SqlParameter("@femision", SqlDbType.VarChar, 10)
            Prm6.Value = DTPFEmision.Value
            Cmd.Parameters.Add(Prm6)
            Dim Prm7 As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            Prm7.Value = DTPFechaVence.Value
            Cmd.Parameters.Add(Prm7)
            Dim Prm8 As New SqlParameter("@solicita", SqlDbType.VarChar, 20)
            Prm8.Value = TxtSolicita.Text
            Cmd.Parameters.Add(Prm8)
            Dim Prm12 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Prm12.Value = TxtDescripcion.Text
            Cmd.Parameters.Add(Prm12)
            Dim Prm9 As New SqlParameter("@idper", SqlDbType.BigInt)
            Prm9.Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add(Prm9)
            Dim Prm10 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            Prm10.Value = TxtRut.Text
            Cmd.Parameters.Add(Prm10)
            Dim Prm22 As New SqlParameter("@idatencion", SqlDbType.BigInt)
            Prm22.Value = Val(TxtIdAtencion.Text)
            Cmd.Parameters.Add(Prm22)
            Dim Prm11 As New SqlParameter("@sucursal", SqlDbType.BigInt)
            Prm11.Value = Val(TxtSucursal.Text)
            Cmd.Parameters.Add(Prm11)
            Dim Prm13 As New SqlParameter("@formapago", SqlDbType.VarChar, 40)
            Prm13.Value = TxtFormaPago.Text
            Cmd.Parameters.Add(Prm13)
            Dim Prm17 As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            Prm17.Value = TxtMoneda.Text
            Cmd.Parameters.Add(Prm17)
            Dim Prm16 As New SqlParameter("@cambio", SqlDbType.Decimal)
            ' CDbl throws on empty or non-numeric text. That exception lands in the Catch below,
            ' so nothing is saved and the id text stays unchanged.
            Prm16.Value = CDbl(TxtCambio.Text)
            Cmd.Parameters.Add(Prm16)
            Dim Prm18 As New SqlParameter("@EstadoOC", SqlDbType.VarChar, 20)
            Prm18.Value = TxtEstadoOC.Text
            Cmd.Parameters.Add(Prm18)
            Dim Prm19 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Prm19.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(Prm19)
            Dim Prm20 As New SqlParameter("@suma", SqlDbType.Money)
            Prm20.Value = CDbl(TxtSuma.Text)
            Cmd.Parameters.Add(Prm20)
            Dim Prm30 As New SqlParameter("@neto", SqlDbType.Money)
            Prm30.Value = CDbl(TxtNeto.Text)
            Cmd.Parameters.Add(Prm30)
            Dim Prm31 As New SqlParameter("@exento", SqlDbType.Money)
            Prm31.Value = CDbl(TxtExento.Text)
            Cmd.Parameters.Add(Prm31)
            Dim Prm21 As New SqlParameter("@iva", SqlDbType.Money)
            Prm21.Value = CDbl(TxtIva.Text)
            Cmd.Parameters.Add(Prm21)
            Dim Prm23 As New SqlParameter("@total", SqlDbType.Money)
            Prm23.Value = CDbl(TxtTotal.Text)
            Cmd.Parameters.Add(Prm23)
            Dim Prm24 As New SqlParameter("@tipooc", SqlDbType.VarChar, 20)
            Prm24.Value = ComboTipoOC.Text
            Cmd.Parameters.Add(Prm24)
            Dim Prm25 As New SqlParameter("@notasoc", SqlDbType.VarChar, 2000)
            Prm25.Value = TxtNotasOC.Text
            Cmd.Parameters.Add(Prm25)
            Dim Prm26 As New SqlParameter("@TituloIva", SqlDbType.VarChar, 20)
            Prm26.Value = TxtTituloIva.Text
            Cmd.Parameters.Add(Prm26)
            Dim Prm27 As New SqlParameter("@ModoOC", SqlDbType.VarChar, 2)
            ' Only the first two characters of the mode text are sent; for example "FP ..."
            ' becomes "FP". This is the same prefix used to pick the approver document type
            ' elsewhere in this file.
            Prm27.Value = Mid(ComboModoOC.Text, 1, 2)
            Cmd.Parameters.Add(Prm27)
            Dim Prm28 As New SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
            Prm28.Value = CDbl(TxtCambioAMonedaEmp.Text)
            Cmd.Parameters.Add(Prm28)
            Dim Prm29 As New SqlParameter("@IdNVenta", SqlDbType.BigInt)
            Prm29.Value = Val(txtIdNV.Text)
            Cmd.Parameters.Add(Prm29)
            ' The check box is sent as the literal "Si" or "No" in a two-character field.
            If chkDetalleRecurso.Checked Then
                Dim Prm32 As New SqlParameter("@DetallarRecurso", SqlDbType.VarChar, 2)
                Prm32.Value = "Si"
                Cmd.Parameters.Add(Prm32)
            Else
                Dim Prm32 As New SqlParameter("@DetallarRecurso", SqlDbType.VarChar, 2)
                Prm32.Value = "No"
                Cmd.Parameters.Add(Prm32)
            End If
            Dim Prm33 As New SqlParameter("@EnviadoProv", SqlDbType.VarChar, 2)
            Prm33.Value = cboProveedor.Text
            Cmd.Parameters.Add(Prm33)
            ' These two output parameters have no value set. They are filled by the procedure with
            ' the resulting id and order number.
            Dim Prm35 As New SqlParameter("@idocabezaAct", SqlDbType.BigInt)
            Prm35.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(Prm35)
            Dim Prm36 As New SqlParameter("@NroOCObraAct", SqlDbType.BigInt)
            Prm36.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(Prm36)

            Dim Dr As SqlDataReader
            Dr = Cmd.ExecuteReader
            ' Output parameter values are only populated once the data reader is closed, so the
            ' reads below must come after Close.
            Dr.Close()
            Cierra_Coneccion()

            ' On a failed new save, execution jumps to Catch before these lines, so the id stays 0
            ' and callers stop.
            TxtIdOCabeza.Text = Prm35.Value
            TxtNroOCObra.Text = Prm36.Value
            ' The same method is called with 1 in ButtonNuevo_Click and 2 in ButtonEditar_Click.
            Activa_Campos(3)
        Catch ex As Exception
            ' The connection is closed only if it is still open. An exception thrown after
            ' Cierra_Coneccion therefore does not close it twice.
            If Conn IsNot Nothing AndAlso Conn.State <> ConnectionState.Closed Then Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the order with the portal procedure using the fixed type 'OC' and a trailing 0.
    ''' The arguments are positional, so their order must match the procedure's parameter order.
    ''' </summary>
    Public Sub InsertarDoc()
        Abre_Coneccion(False)
        Dim CmdA As New SqlCommand()
        CmdA.CommandText = String.Format("exec APortal_PPProveedores_InsertaDoc 'OC',@IdOCabeza,@Cliente,@Empresa,@Usuario,0")
        ' Val then CLng yields a Long, so AddWithValue infers a bigint parameter rather than a
        ' string.
        CmdA.Parameters.AddWithValue("@IdOCabeza", CLng(Val(TxtIdOCabeza.Text)))
        CmdA.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdA.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdA.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        CmdA.Connection = Conn
        Dim DRA As SqlDataReader = CmdA.ExecuteReader()
        DRA.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Terminated or approved documents are refused outright. The field checks after that each show
    ''' their own message and clear WOK, so a user can see several problems at once. The sales-note
    ''' check instead exits immediately.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonGrabar.Click
        Dim WOK As Boolean
        If TxtEstadoOC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        WOK = True

        ' Or evaluates both sides. A missing id or an empty RUT is enough to fail.
        If Val(TxtIdPer.Text) = 0 Or TxtRut.Text = "" Then
            MsgBox("Debe agregar Proveedor.")
            WOK = False
        End If
        If TxtFormaPago.Text = "" Then
            MsgBox("Debe agregar Forma de Pago.")
            WOK = False
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda.")
            WOK = False
        End If
        ' Only the exchange rate is tested with IsNumeric. The other amounts are converted by CDbl
        ' inside Grabar.
        If IsNumeric(TxtCambio.Text) = False Then
            MsgBox("Debe agregar Cambio de moneda valido.")
            WOK = False
        Else
        End If
        If Me.DTPFEmision.Value > Me.DTPFechaVence.Value Then
            MsgBox("Fecha Emisión NO puede ser mayor que Fecha Vence.")
            WOK = False
        End If
        ' The sales note is required only while the cost-center panel is visible and resource
        ' detail is not checked.
        If PnCCostos.Visible Then
            If chkDetalleRecurso.Checked = False And TxtNumNV.Text = "" Then
                MsgBox("Debe agregar nota de venta ")
                Exit Sub
            End If
        End If
        If WOK Then
            ' Saving a document in approval state 1 drops it back to state 0 and deletes its
            ' approvers, so the edited version must be approved again.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                ' Orders whose mode starts with "FP" keep their approvers under
                ' aTipoDocAprobadores(18). All others use "O.Compra".
                If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
                    Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
                Else
                    Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
                End If
            End If
            Grabar()
            ' Grabar reports failure only through a message box, so a zero id here is the signal
            ' to skip the logging below.
            If Val(TxtIdOCabeza.Text) = 0 Then Exit Sub
            ' Lee_FormaPago supplies the supplier's stored payment form. Under Option Compare
            ' Text, a difference only in letter case does not trigger the prompt.
            If TxtFormaPago.Text <> Lee_FormaPago() Then
                If MsgBox("Actualizar forma de pago en registro del proveedor", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Grabar_FormaPago()
                End If
            End If
            ' The first successful save of a new order logs its state and a creation note. It then
            ' switches to "Editar", so later saves log "Modifica" instead.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados("O.Compra", Val(TxtIdOCabeza.Text), "Estado", TxtEstadoOC.Text)
                Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Crea", "Crea Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Modifica", "Modifica Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    Private Sub ButtonDuplicar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonDuplicar.Click
        Dim WIdocabezaini As Long

        ' Option Strict Off lets the text convert to Long directly. An empty or non-numeric id
        ' raises an exception here, outside the Try.
        WIdocabezaini = TxtIdOCabeza.Text

        ' Zeroing the id and number makes Grabar create a new header from the current field
        ' values. The source id survives only in WIdocabezaini.
        TxtIdOCabeza.Text = 0
        TxtNroOCObra.Text = 0
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtEstadoOC.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        ' The new header must exist first because the duplicate procedure below needs its id.
        Grabar()
        If Val(TxtIdOCabeza.Text) = 0 Then Exit Sub
        Graba_Estados("O.Compra", Val(TxtIdOCabeza.Text), "Estado", TxtEstadoOC.Text)
        Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Crea", "Crea Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)

        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_compoccabeza_Duplicar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' The procedure receives the new id and the source id, for example 0-turned-new id 512
            ' and source 480. It is given no client or company values.
            Dim Prm1 As New SqlParameter("@IdOCabeza", SqlDbType.BigInt)
            Prm1.Value = Val(TxtIdOCabeza.Text)
            Cmd.Parameters.Add(Prm1)
            Dim Prm2 As New SqlParameter("@IdOCabezaIni", SqlDbType.BigInt)
            Prm2.Value = WIdocabezaini
            Cmd.Parameters.Add(Prm2)
            Dim Dr As SqlDataReader
            Dr = Cmd.ExecuteReader
            Dr.Close()
            Cierra_Coneccion()
            ' After the copy, totals, grid and fields are reloaded from the database for the new
            ' order.
            Suma()
            Llena_Detalle()
            Llena_Campos()
            MsgBox("La Orden de Compra ha sido duplicada.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonNuevo.Click
        ' A new order needs a selected Obra.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        ' The id is cleared before Inicia_campos and Llena_Campos, so the form refers to no stored
        ' order until Grabar assigns one.
        TxtIdOCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonEditar.Click
        ' These are the same terminated and approved guards used in ButtonGrabar_Click.
        If TxtEstadoOC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Activa_Campos(2)

    End Sub

    Private Sub ButtonEliminar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoOC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        ' Deletion is refused when the check procedure returns any row.
        If Chequea_Eliminar_OC() = False Then
            MsgBox("Documento con recursos comprados. No se puede eliminar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_compoccabeza_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@idocabeza", SqlDbType.BigInt)
            Prm1.Value = Val(TxtIdOCabeza.Text)
            Cmd.Parameters.Add(Prm1)
            Dim Prm2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Prm2.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Prm2)
            Dim Prm3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm3.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(Prm3)
            Dim Prm4 As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            Prm4.Value = VELTEVIK_Usuario
            Cmd.Parameters.Add(Prm4)
            Dim Prm5 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            Prm5.Value = VELTEVIK_Fecha
            Cmd.Parameters.Add(Prm5)
            Dim Dr As SqlDataReader
            Dr = Cmd.ExecuteReader
            Dr.Close()
            Cierra_Coneccion()
            ' The note is written after the delete, using the id, number and Obra still shown on
            ' the form. The form is then closed.
            Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Elimina", "Elimina Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)
            Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the check procedure returns no rows. The content of a returned row is
    ''' never read.
    ''' </summary>
    Private Function Chequea_Eliminar_OC() As Boolean
        Abre_Coneccion(False)
        Dim CmdA As New SqlCommand()
        CmdA.CommandText = String.Format("exec TORVEREX_compoccabeza_chequeaeliminar @Cliente,@Empresa,@IdOCabeza")
        CmdA.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdA.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdA.Parameters.AddWithValue("@IdOCabeza", CLng(Val(TxtIdOCabeza.Text)))
        CmdA.Connection = Conn

        Dim DRA As SqlDataReader = CmdA.ExecuteReader()
        If DRA.Read() Then
            Chequea_Eliminar_OC = False
        Else
            Chequea_Eliminar_OC = True
        End If
        DRA.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Context is passed to the line dialog through the shared VELTEVIK_ values. Key 0 with
    ''' "Seleccionar" means no existing line, and VELTEVIK_LlaveActual2 carries the order id.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim Forma As New FormECompraOCEditMult
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text
        ' The checked state is passed as a Boolean, and panel visibility is passed the same way
        ' just below.
        VELTEVIK_LlaveActual5 = chkDetalleRecurso.Checked
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = ""
        If PnDetalleRec.Visible Then
            VELTEVIK_LlaveActual8 = True
        Else
            VELTEVIK_LlaveActual8 = False
        End If
        Forma.ShowDialog()
        ' WModif_Detalle is read after the dialog closes and then cleared, so the next dialog
        ' starts from False.
        If WModif_Detalle Then
            Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Modif.Rec.", "Modifica Recursos Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        Suma()
        Llena_Detalle()
        Llena_Campos()
        ' Approval is reset and approvers are deleted after every trip through the dialog, even
        ' when WModif_Detalle was False.
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False

        If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
            Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
        Else
            Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
        End If
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Editing opens FormECompraOCEdit for a single line, unlike Nueva_Linea, which opens
    ''' FormECompraOCEditMult.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonRecEditar.Click
        Dim Forma As New FormECompraOCEdit
        VELTEVIK_LlaveActual5 = chkDetalleRecurso.Checked
        If PnDetalleRec.Visible Then
            VELTEVIK_LlaveActual8 = True
        Else
            VELTEVIK_LlaveActual8 = False
        End If
        ' A row is accepted only when there is a current cell and that cell is selected. Otherwise
        ' the same message is shown in both branches.
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                ' The IdODetalle of the current row is handed over twice, as VELTEVIK_LlaveActual
                ' and as KeyBuscar.
                VELTEVIK_LlaveActual = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text
                Forma.ShowDialog()
                If WModif_Detalle Then
                    Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Modif.Rec.", "Modifica Recursos Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Detalle()
                Llena_Campos()
                ' As in Nueva_Linea, any edit sends approval back to state 0 and removes the
                ' approvers for the order's mode.
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
                    Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
                Else
                    Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

End Class
