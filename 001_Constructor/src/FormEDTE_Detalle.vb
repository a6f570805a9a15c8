' Drives a purchase-order window: it loads the order header and its detail lines into the
' DGVRecursos grid, saves, duplicates, finishes or deletes the order through stored procedures,
' and opens helper dialogs and Crystal Reports printouts. State passes to and from other forms
' through shared VELTEVIK_ values (action, keys, varstr and varnum slots), which are set just
' before each ShowDialog and read back after it. Each database step opens the shared Conn with
' Abre_Coneccion and closes it with Cierra_Coneccion before the next helper runs. After a change
' the form refreshes in the order Suma, Llena_Detalle, Llena_Campos, and KeyBuscar lets the grid
' return to the line the user was working on.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Because of Option Compare Text, every = and &lt;&gt; between strings in this class ignores case,
''' so a client code, an option value or a line status that differs only in capital letters still
''' matches.
''' </summary>
Public Class FormEDTE_Detalle
    ''' <summary>
    ''' The form's own copy of the action, kept apart from VELTEVIK_AccionActual, which other dialogs
    ''' overwrite.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' IdODetalle of the line to bring back into view after the grid is rebound; 0 means no search.
    ''' Load resets it to 0, and the line edit, delete, finish and received handlers set it from the
    ''' current row before their dialogs or calls.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Set True on load and set False after each line dialog or line deletion; inside this form it
    ''' is tested only right before being cleared.
    ''' </summary>
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' Filled in Inicia_campos from the "ComprasFP" option through Lee_Opciones, so it is read
    ''' again each time the fields are reset, including from ButtonNuevo_Click.
    ''' </summary>
    Public xcomprafp As String
    ''' <summary>
    ''' Holds the email column of the first row read by Llena_Campos; a DBNull email becomes an
    ''' empty string, and when no row comes back the previous value stays.
    ''' </summary>
    Public XMAILPROVEE As String
    ''' <summary>
    ''' True only when the last call to Grabar completed the save.
    ''' </summary>
    Private GrabarOk As Boolean

    ''' <summary>
    ''' Rebinds the grid each time the form becomes active again, which includes the moment a modal
    ''' dialog opened from here closes, so lines changed in that dialog show up even where the
    ''' handler does no refresh of its own.
    ''' </summary>
    Private Sub FormECompraOC_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()
    End Sub

    Private Sub FormECompraOC_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The action is copied from the shared VELTEVIK_AccionActual first, because the dialogs opened
    ''' later overwrite that shared value.
    ''' </summary>
    Private Sub FormECompraOC_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Cleared so the first grid fills done during load skip the find-and-scroll step in
        ' Llena_Detalle.
        KeyBuscar = 0
        WModif_Detalle = True
        ' Inicia_campos runs before Llena_Campos; through Llena_Solicita it already binds the grid
        ' once, and Llena_Campos binds it again at its end, so on load the grid is bound at least
        ' twice before Activated binds it once more.
        Inicia_campos()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Resets the header state: re-reads the ComprasFP option, runs calcularcambio, reloads the
    ''' requesting user's data (which also rebinds the grid) and fixes the grid to single whole-row
    ''' selection.
    ''' </summary>
    Private Sub Inicia_campos()
        xcomprafp = Lee_Opciones("ComprasFP")
        calcularcambio()
        Llena_Solicita()

        ' Whole-row, single selection keeps exactly one current row, which every line handler
        ' reads through CurrentCell.RowIndex.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Sets whether the header panel accepts input: 2 enables it, 3 disables it, and 1 or any other
    ''' value leaves it as it is. Grabar passes 3 after a successful save so the saved header can't
    ''' be edited further.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
        ElseIf n = 2 Then   'Edita
            PanelCabeza.Enabled = True
        ElseIf n = 3 Then   'Bloquea Todos
            PanelCabeza.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the header row, takes the supplier email from it, then closes the reader and the
    ''' connection before calling Llena_Detalle, so each step opens and closes Conn on its own
    ''' instead of sharing an open reader.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = Cmd.ExecuteReader
        If dr.Read Then
            ' IIf evaluates both of its arguments, so dr.Item("email") is read even when it is
            ' DBNull; only the choice of result depends on IsDBNull, and a DBNull becomes an empty
            ' string.
            XMAILPROVEE = IIf(IsDBNull(dr.Item("email")), "", dr.Item("email"))
        End If
        dr.Close()
        Cierra_Coneccion()

        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a new DataTable through a BindingSource and, when KeyBuscar is set,
    ''' moves to and scrolls to the line with that IdODetalle. It is called after nearly every
    ''' change, from Activated and from Llena_Campos, Llena_Solicita and Cant_Cotizados.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim x As New BindingSource
        Dim dt As New DataTable

        x.DataSource = dt
        ' The grid is bound straight to the table first and rebound to the BindingSource only when
        ' a line must be found, because setting Position moves the grid's current row only while
        ' the grid is bound through that source.
        DGVRecursos.DataSource = x.DataSource
        Cierra_Coneccion()

        If KeyBuscar <> 0 Then
            Dim PosFind As Integer
            ' Find returns the list index of the first row whose IdODetalle equals KeyBuscar, or
            ' -1 when none does, as after that line was deleted. Example: KeyBuscar 57 sitting in
            ' the fourth row gives PosFind 3.
            PosFind = x.Find("IdODetalle", KeyBuscar)
            x.Position = PosFind
            DGVRecursos.DataSource = x
            ' The scroll is skipped for -1, since FirstDisplayedScrollingRowIndex needs a valid
            ' row index.
            If PosFind >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = PosFind
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the order header through TORVEREX_compoccabeza_Grabar with client and company from the
    ''' session, reads back the header id and order number as output parameters, locks the header
    ''' panel and records success in GrabarOk.
    ''' </summary>
    Private Sub Grabar()
        ' Reset first so a failed call never leaves a True from an earlier save;
        ' ButtonDuplicar_Click and ButtonEnviar_Click read this flag right after calling Grabar.
        GrabarOk = False
        Try
            Abre_Coneccion(False)

            ' With CommandType.StoredProcedure the parameters below are matched to the procedure
            ' by name, so each @ name, SQL type and size must agree with the procedure's
            ' declaration; the order of the Add calls does not matter.
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_compoccabeza_Grabar", Conn)
            Dim prmCliente As SqlClient.SqlParameter
            Dim prmEmpresa As SqlClient.SqlParameter
            Dim prmIdOcabeza As SqlClient.SqlParameter
            Dim prmObra As SqlClient.SqlParameter
            Dim prmNroOCObra As SqlClient.SqlParameter
            Dim prmFemision As SqlClient.SqlParameter
            Dim prmFechaVence As SqlClient.SqlParameter
            Dim prmSolicita As SqlClient.SqlParameter
            Dim prmDescripcion As SqlClient.SqlParameter
            Dim prmIdPer As SqlClient.SqlParameter
            Dim prmRut As SqlClient.SqlParameter
            Dim prmIdContacto As SqlClient.SqlParameter
            Dim prmSucursal As SqlClient.SqlParameter
            Dim prmFormaPago As SqlClient.SqlParameter
            Dim prmMoneda As SqlClient.SqlParameter
            Dim prmCambio As SqlClient.SqlParameter
            Dim prmEstadoOC As SqlClient.SqlParameter
            Dim prmEstadoAprob As SqlClient.SqlParameter
            Dim prmSuma As SqlClient.SqlParameter
            Dim prmNeto As SqlClient.SqlParameter
            Dim prmExento As SqlClient.SqlParameter
            Dim prmIva As SqlClient.SqlParameter
            Dim prmTotal As SqlClient.SqlParameter
            Dim prmTipooc As SqlClient.SqlParameter
            Dim prmNotasOc As SqlClient.SqlParameter
            Dim prmTituloIva As SqlClient.SqlParameter
            Dim prmModoOC As SqlClient.SqlParameter
            Dim prmIdOcabezaAct As SqlClient.SqlParameter
            Dim prmNroOCObraAct As SqlClient.SqlParameter

            Cmd.CommandType = CommandType.StoredProcedure

            ' A string longer than the declared size of 10 is cut to that size when sent, so
            ' client and company codes must fit in 10 characters.
            prmCliente = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(prmCliente)

            prmEmpresa = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(prmEmpresa)

            prmIdOcabeza = New SqlClient.SqlParameter("@idocabeza", SqlDbType.BigInt)
            Cmd.Parameters.Add(prmIdOcabeza)

            prmObra = New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            Cmd.Parameters.Add(prmObra)

            prmNroOCObra = New SqlClient.SqlParameter("@NroOCObra", SqlDbType.BigInt)
            Cmd.Parameters.Add(prmNroOCObra)

            prmFemision = New SqlClient.SqlParameter("@femision", SqlDbType.VarChar, 10)
            Cmd.Parameters.Add(prmFemision)

            prmFechaVence = New SqlClient.SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            Cmd.Parameters.Add(prmFechaVence)

            prmSolicita = New SqlClient.SqlParameter("@solicita", SqlDbType.VarChar, 20)
            Cmd.Parameters.Add(prmSolicita)

            prmDescripcion = New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Cmd.Parameters.Add(prmDescripcion)

            prmIdPer = New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            Cmd.Parameters.Add(prmIdPer)

            prmRut = New SqlClient.SqlParameter("@rut", SqlDbType.VarChar, 30)
            Cmd.Parameters.Add(prmRut)

            prmIdContacto = New SqlClient.SqlParameter("@idatencion", SqlDbType.BigInt)
            Cmd.Parameters.Add(prmIdContacto)

            prmSucursal = New SqlClient.SqlParameter("@sucursal", SqlDbType.BigInt)

            Cmd.Parameters.Add(prmSucursal)

            prmFormaPago = New SqlClient.SqlParameter("@formapago", SqlDbType.VarChar, 40)
            Cmd.Parameters.Add(prmFormaPago)

            prmMoneda = New SqlClient.SqlParameter("@moneda", SqlDbType.VarChar, 20)
            Cmd.Parameters.Add(prmMoneda)

            ' SqlDbType.Money carries four decimal places, used here for the exchange rate and for
            ' all the amount parameters below.
            prmCambio = New SqlClient.SqlParameter("@cambio", SqlDbType.Money)
            Cmd.Parameters.Add(prmCambio)

            prmEstadoOC = New SqlClient.SqlParameter("@EstadoOC", SqlDbType.VarChar, 20)
            Cmd.Parameters.Add(prmEstadoOC)

            prmEstadoAprob = New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Cmd.Parameters.Add(prmEstadoAprob)

            prmSuma = New SqlClient.SqlParameter("@suma", SqlDbType.Money)
            Cmd.Parameters.Add(prmSuma)

            prmNeto = New SqlClient.SqlParameter("@neto", SqlDbType.Money)
            Cmd.Parameters.Add(prmNeto)

            prmExento = New SqlClient.SqlParameter("@exento", SqlDbType.Money)
            Cmd.Parameters.Add(prmExento)

            prmIva = New SqlClient.SqlParameter("@iva", SqlDbType.Money)
            Cmd.Parameters.Add(prmIva)

            prmTotal = New SqlClient.SqlParameter("@total", SqlDbType.Money)
            Cmd.Parameters.Add(prmTotal)

            prmTipooc = New SqlClient.SqlParameter("@tipooc", SqlDbType.VarChar, 20)
            Cmd.Parameters.Add(prmTipooc)

            ' @notasoc accepts up to 2000 characters, the largest text parameter in this call.
            prmNotasOc = New SqlClient.SqlParameter("@notasoc", SqlDbType.VarChar, 2000)
            Cmd.Parameters.Add(prmNotasOc)

            prmTituloIva = New SqlClient.SqlParameter("@TituloIva", SqlDbType.VarChar, 20)
            Cmd.Parameters.Add(prmTituloIva)

            prmModoOC = New SqlClient.SqlParameter("@ModoOC", SqlDbType.VarChar, 2)
            Cmd.Parameters.Add(prmModoOC)

            ' Output parameters: after execution their Value holds what the procedure assigns to
            ' @idocabezaAct and @NroOCObraAct.
            prmIdOcabezaAct = New SqlClient.SqlParameter("@idocabezaAct", SqlDbType.BigInt)
            prmIdOcabezaAct.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmIdOcabezaAct)

            prmNroOCObraAct = New SqlClient.SqlParameter("@NroOCObraAct", SqlDbType.BigInt)
            prmNroOCObraAct.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmNroOCObraAct)

            ' The reader returned here is not kept; the connection is closed right after, and only
            ' then does the header lock and GrabarOk become True, so any exception above skips
            ' both.
            Cmd.ExecuteReader()
            Cierra_Coneccion()

            Activa_Campos(3)
            GrabarOk = True
        Catch ex As Exception
            ' On failure the connection is closed, the full exception text is shown and GrabarOk
            ' stays False.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Resul As Boolean = True

        If Resul = True Then
            ' Grabar shows its own errors; this handler does not read GrabarOk afterwards.
            Grabar()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim IdOcabeza As Long

        ' The order is saved first and duplication goes on only when that save succeeded, so the
        ' copy is made from the stored state.
        Grabar()
        If Not GrabarOk Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_compoccabeza_Duplicar", Conn)
            Dim prmId As SqlClient.SqlParameter
            Dim prmKey As SqlClient.SqlParameter

            Cmd.CommandType = CommandType.StoredProcedure

            prmId = New SqlClient.SqlParameter("@IdOCabeza", SqlDbType.BigInt)
            Cmd.Parameters.Add(prmId)

            prmKey = New SqlClient.SqlParameter("@IdOCabezaIni", SqlDbType.BigInt)
            prmKey.Value = IdOcabeza
            Cmd.Parameters.Add(prmKey)

            Cmd.ExecuteReader()

            Cierra_Coneccion()

            ' After duplication the totals are recalculated, then grid and header are reloaded,
            ' the same refresh order used after other changes in this form.
            Suma()
            Llena_Detalle()
            Llena_Campos()

            MsgBox("La Orden de Compra ha sido duplicada.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new order needs a work site selected in the shared VELTEVIK_Obra.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            ' The form's own action switches to "Nuevo" before the fields are re-initialised and
            ' reloaded; Activa_Campos(1) then leaves the header panel's enabled state as it was.
            MOD_AccionActual = "Nuevo"
            Inicia_campos()
            Llena_Campos()
            Activa_Campos(1)
        End If
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Deletion is refused while Chequea_Eliminar_OC reports an approved document; the
        ' confirmation prompt comes only after that check passes.
        If Chequea_Eliminar_OC() = False Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            ' Besides the order id, the current client, company, user and session date are passed
            ' to the delete procedure.
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_compoccabeza_Eliminar", Conn)
            Dim prmId As SqlClient.SqlParameter
            Dim prmCliente As SqlClient.SqlParameter
            Dim prmEmpresa As SqlClient.SqlParameter
            Dim prmusuario As SqlClient.SqlParameter
            Dim prmfecha As SqlClient.SqlParameter

            Cmd.CommandType = CommandType.StoredProcedure

            prmId = New SqlClient.SqlParameter("@idocabeza", SqlDbType.BigInt)
            Cmd.Parameters.Add(prmId)

            prmCliente = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(prmCliente)

            prmEmpresa = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(prmEmpresa)

            prmusuario = New SqlClient.SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            prmusuario.Value = VELTEVIK_Usuario
            Cmd.Parameters.Add(prmusuario)

            prmfecha = New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            prmfecha.Value = VELTEVIK_Fecha
            Cmd.Parameters.Add(prmfecha)

            Cmd.ExecuteReader()

            Cierra_Coneccion()

            ' The form closes only when the call did not throw; on an error the message is shown
            ' and the form stays open.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when its query yields at least one row and True when it yields none;
    ''' ButtonEliminar_Click treats False as an approved document and stops.
    ''' </summary>
    Private Function Chequea_Eliminar_OC() As Boolean
        Dim Resul As Boolean

        Abre_Coneccion(False)

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = Cmd.ExecuteReader
        If dr.Read Then
            Resul = False
        Else
            Resul = True

        End If
        dr.Close()

        Cierra_Coneccion()
        Return Resul
    End Function

    ''' <summary>
    ''' Opens the line editor for a new line. The shared action and key are set just before
    ''' ShowDialog; the editor is modal, so they hold until it returns. After it closes, totals,
    ''' grid and header are refreshed in that order.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim F As New FormECompraOCEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0

        F.ShowDialog()

        ' Whatever its value before, WModif_Detalle is False after this block.
        If WModif_Detalle = True Then
            WModif_Detalle = False
        End If

        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub

    '(DETALLE)

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Nueva_Linea()

    End Sub

    ''' <summary>
    ''' Needs a current cell that is selected; a missing cell and an unselected one give the same
    ''' message. The line id goes both to the shared key for the editor and to KeyBuscar, so the
    ''' refresh afterwards scrolls back to the edited line.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormECompraOCEdit

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"

                VELTEVIK_LlaveActual = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                F.ShowDialog()

                If WModif_Detalle = True Then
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

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                ' A line that already has purchases can't be deleted: a nonzero purchased quantity
                ' or a nonzero purchased total blocks it. Or evaluates both cells, so CantCompra 0
                ' with TotalCompra 15000 still stops here.
                If DGVRecursos("CantCompra", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Or DGVRecursos("TotalCompra", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Then
                    MsgBox("Registro con Compras. Debe eliminarlas para continuar.")
                    Exit Sub
                End If

                ' KeyBuscar takes the id before deletion; once the line is gone, Find in
                ' Llena_Detalle returns -1 and the grid does not scroll.
                KeyBuscar = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
                    Exit Sub
                End If

                Abre_Coneccion(False)

                Dim Cmd As New SqlClient.SqlCommand("TORVEREX_compocdetalle_Eliminar", Conn)
                Dim prmId As SqlClient.SqlParameter
                Dim prmCliente As SqlClient.SqlParameter
                Dim prmEmpresa As SqlClient.SqlParameter
                Dim prmusuario As SqlClient.SqlParameter
                Dim prmfecha As SqlClient.SqlParameter

                Cmd.CommandType = CommandType.StoredProcedure

                prmId = New SqlClient.SqlParameter("@IdODetalle", SqlDbType.BigInt)
                prmId.Value = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(prmId)

                prmCliente = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prmCliente.Value = VELTEVIK_Cliente
                Cmd.Parameters.Add(prmCliente)

                prmEmpresa = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prmEmpresa.Value = VELTEVIK_Empresa
                Cmd.Parameters.Add(prmEmpresa)

                prmusuario = New SqlClient.SqlParameter("@Usuario", SqlDbType.VarChar, 20)
                prmusuario.Value = VELTEVIK_Usuario
                Cmd.Parameters.Add(prmusuario)

                prmfecha = New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
                prmfecha.Value = VELTEVIK_Fecha
                Cmd.Parameters.Add(prmfecha)

                ' An error from the procedure is shown but does not stop the method: the
                ' connection is still closed and the form still refreshes, so the grid then shows
                ' whether the line was removed.
                Try
                    Cmd.ExecuteReader()

                Catch ex As System.Exception
                    MsgBox(ex.ToString())
                End Try

                Cierra_Coneccion()

                If WModif_Detalle = True Then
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

    ''' <summary>
    ''' Opens FormEAuditoria in edit mode for the purchase-order document type; shared keys 3 and 4
    ''' are cleared so values left there by other dialogs are not carried in.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "O.Compra"
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens FormEAdjuntos in edit mode for the purchase-order document type; no refresh follows.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "O.Compra"
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the order and shows the completion message only when Grabar set GrabarOk; on failure
    ''' Grabar has already shown the error.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Grabar()
        If GrabarOk Then
            MsgBox("Proceso terminado.")
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared numeric and text slots and sets selection mode with the "Proveedor" key,
    ''' so values from an earlier selection do not remain in them.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
    End Sub

    ''' <summary>
    ''' Returns the FormaPago column of the first row read, or an empty string when no row comes
    ''' back or the column is DBNull.
    ''' </summary>
    Private Function Lee_FormaPago() As String
        Abre_Coneccion(False)

        Dim r As String
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = Cmd.ExecuteReader
        If dr.Read Then
            r = IIf(IsDBNull(dr.Item("FormaPago")), "", dr.Item("FormaPago"))
        Else
            r = ""
        End If
        dr.Close()

        Cierra_Coneccion()
        Return r
    End Function

    ''' <summary>
    ''' Runs its command with ExecuteNonQuery, which reads no rows, then closes the connection.
    ''' </summary>
    Private Sub Grabar_FormaPago()
        Abre_Coneccion(False)

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Cmd.ExecuteNonQuery()

        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr4 = ""
    End Sub

    ''' <summary>
    ''' Opens FormBGlosas in selection mode with key 12 and an empty varstr1, then runs
    ''' calcularcambio only after the dialog has closed, so whatever was chosen there is in place
    ''' first.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        calcularcambio()

    End Sub

    Private Sub calcularcambio()


    End Sub

    ''' <summary>
    ''' Opens FormBGlosas in selection mode with key 13; varnum1 is cleared before the dialog, so
    ''' the value copied into wnum afterwards is 0 unless the dialog set it.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBGlosas
        Dim wnum As Single

        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"

        F.ShowDialog()
        ' wnum is a Single, so the shared value is converted to single precision when assigned.
        wnum = VELTEVIK_varnum1
    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Runs the totals command on its own connection; errors are reported in a message box and not
    ''' rethrown, so callers go on with Llena_Detalle and Llena_Campos either way.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Conn
            Cmd.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Prints the order: picks a report file, points every table of the report at the configured
    ''' database, sets the client and company parameters and shows it in FormInformes.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim rReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rForm As New FormInformes
        Dim rImpresion As String
        Dim Wopcion As String = ""

        ' For two specific client codes the user picks between two company variants: Yes keeps the
        ' client code, No picks the alternate one. Any other client leaves Wopcion empty.
        If VELTEVIK_Cliente = "CYRILIX" Then
            If MsgBox("¿ Imprimir con EMPRESA CYRILIX ?", vbYesNo) = vbYes Then
                Wopcion = "CYRILIX"
            Else
                Wopcion = "BRIDALIX"
            End If
        ElseIf VELTEVIK_Cliente = "BRALERIX" Then
            If MsgBox("¿ Imprimir con EMPRESA BRALERIX ?", vbYesNo) = vbYes Then
                Wopcion = "BRALERIX"
            Else
                Wopcion = "PELROLIX"
            End If
        End If

        Try
            'cargar reporte
            rImpresion = Lee_Opciones("ImpOCompra")

            ' Each of the two alternates has a fixed report file; everything else, including an
            ' empty Wopcion, uses the ImpOCompra option plus "CF.rpt". Example: option value
            ' Imp_OCompra gives VELTEVIK_RutaInformes\Imp_OCompraCF.rpt.
            If Wopcion = "BRIDALIX" Then
                rReport.Load(VELTEVIK_RutaInformes & "\" & "Imp_OCompraCFBridalix.rpt")
            End If
            If Wopcion = "PELROLIX" Then
                rReport.Load(VELTEVIK_RutaInformes & "\" & "Imp_OCompraCFPelrolix.rpt")
            End If
            If Wopcion <> "BRIDALIX" And Wopcion <> "PELROLIX" Then
                rReport.Load(VELTEVIK_RutaInformes & "\" & rImpresion & "CF.rpt")
            End If
            ' Logon is set for the whole report first, then each table gets the same server,
            ' database and credentials, and its Location is rewritten to database.dbo.table so the
            ' tables are read from the configured database rather than the one recorded in the
            ' .rpt file.
            rReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim conexion As New CrystalDecisions.Shared.ConnectionInfo
            Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
            For Each tabla In rReport.Database.Tables
                Dim info As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
                '    '-- Provee el nombre del servidor,nombre de la Bse de Datos y la autentificacion
                conexion.ServerName = VELTEVIK_Conn_ftp
                conexion.DatabaseName = VELTEVIK_Conn_bdatos
                conexion.UserID = VELTEVIK_Conn_usuario
                conexion.Password = VELTEVIK_Conn_clave
                '    '-- Agrega conexion a la tabla
                info.ConnectionInfo = conexion
                '    '-- aplica la nueva informacion de conexion a la tabla
                tabla.ApplyLogOnInfo(info)
                '    '-- asigna el tipo de conexion
                tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                '-- asigna la ubicacion de la tabla
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name

            Next
            ' Parameter values are set before the report is handed to the viewer; a Crystal report
            ' with parameters left unset asks for them when shown.
            rReport.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rReport.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rForm.CrystalReportViewer1.ReportSource = rReport

            rForm.ShowDialog()

        Catch ex As Exception
            ' Load, logon and parameter errors are shown as a message only; when one happens
            ' before ShowDialog, no report window opens.
            MsgBox(ex.Message.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Opens FormEEstados in edit mode on the purchase-order document type; nothing is refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "O.Compra"
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' varstr1 is cleared before the approval dialog so that afterwards a non-empty value can only
    ''' have been set while that dialog was open.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_varstr1 = ""
        F.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then

        End If
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_admin_usuarios_Editar for the current client and user; If(x, "") turns a
    ''' Nothing value into an empty string so each parameter always has a value. It ends by
    ''' rebinding the grid.
    ''' </summary>
    Private Sub Llena_Solicita()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = "exec TORVEREX_admin_usuarios_Editar @Cliente, @Usuario"
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = Cmd.ExecuteReader
        If dr.Read Then
        End If
        dr.Close()

        Cierra_Coneccion()
        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Looks up the current work site to get its budget id, then opens the multi-select budget
    ''' dialog keyed by that id. A DBNull budget id becomes 0; when the site is not found the user
    ''' is told and the dialog is not opened.
    ''' </summary>
    Private Sub ButtonLlenarPptoMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim F As New FormBRecursosPresupuestoOCMult
        Dim WIdPptoTrabajo As Long

        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        Cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = Cmd.ExecuteReader
        If dr.Read Then
            WIdPptoTrabajo = IIf(IsDBNull(dr.Item("IdPptoTrabajo")), 0, dr.Item("IdPptoTrabajo"))
            ' Each branch closes the reader and the connection itself, because the Else branch
            ' leaves the method right after.
            dr.Close()
            Cierra_Coneccion()
        Else
            dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_LlaveActual = WIdPptoTrabajo
        VELTEVIK_AccionActual = "Seleccionar"

        F.ShowDialog()

        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Opens the selection dialog in "Seleccionar" mode, then refreshes totals, grid and header
    ''' once it closes.
    ''' </summary>
    Private Sub ButtonLlenarSRMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBCompraSRRecursosMultOC
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()

        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Same sequence as ButtonLlenarSRMult_Click, with FormBCompraSCRecursosMultOC as the selection
    ''' dialog.
    ''' </summary>
    Private Sub ButtonLlenarSCMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBCompraSCRecursosMultOC
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()

        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Toggles the selected line between finished and pending after a confirmation, then updates
    ''' document states and refreshes the form.
    ''' </summary>
    Private Sub ButtonRecTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                KeyBuscar = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                ' The line's current status only picks the confirmation text: equal to
                ' aEstadoLinea(0) asks to finish it, any other value asks to set it pending. Both
                ' answers lead to the same call with just the line id.
                If DGVRecursos("EstadoLinea", DGVRecursos.CurrentCell.RowIndex).Value = aEstadoLinea(0) Then
                    If MsgBox("¿ Esta seguro de dar por Terminada la linea ?", vbYesNo) = vbNo Then
                        Exit Sub
                    End If
                Else
                    If MsgBox("¿ Esta seguro de dejar Pendiente la linea ?", vbYesNo) = vbNo Then
                        Exit Sub
                    End If
                End If

                Abre_Coneccion(False)

                Dim Cmd As New SqlClient.SqlCommand("TORVEREX_compocdetalle_Terminar", Conn)
                Dim prmId As SqlClient.SqlParameter

                Cmd.CommandType = CommandType.StoredProcedure

                prmId = New SqlClient.SqlParameter("@IdODetalle", SqlDbType.BigInt)
                prmId.Value = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(prmId)

                Try
                    Cmd.ExecuteReader()
                Catch ex As System.Exception
                    MsgBox(ex.ToString())
                End Try

                Cierra_Coneccion()

                ' The id is read from the grid again here, before Llena_Detalle rebinds it, so the
                ' current row is still the one just processed.
                Actualiza_Estados("O.Compra", CLng(DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value))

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

    ''' <summary>
    ''' Finishes the whole order through TORVEREX_compoccabeza_Terminar with document type
    ''' "O.Compra", user and date; an error is shown but the connection is still closed and totals
    ''' and header are still refreshed.
    ''' </summary>
    Private Sub ButtonTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("TORVEREX_compoccabeza_Terminar", Conn)
        Dim prmCliente As SqlClient.SqlParameter
        Dim prmEmpresa As SqlClient.SqlParameter
        Dim prmDoc As SqlClient.SqlParameter
        Dim prmId As SqlClient.SqlParameter
        Dim prmusuario As SqlClient.SqlParameter
        Dim prmfecha As SqlClient.SqlParameter

        Cmd.CommandType = CommandType.StoredProcedure

        prmCliente = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
        prmCliente.Value = VELTEVIK_Cliente
        Cmd.Parameters.Add(prmCliente)

        prmEmpresa = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
        prmEmpresa.Value = VELTEVIK_Empresa
        Cmd.Parameters.Add(prmEmpresa)

        prmDoc = New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        prmDoc.Value = "O.Compra"
        Cmd.Parameters.Add(prmDoc)

        prmId = New SqlClient.SqlParameter("@IdOCabeza", SqlDbType.BigInt)
        Cmd.Parameters.Add(prmId)

        prmusuario = New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
        prmusuario.Value = VELTEVIK_Usuario
        Cmd.Parameters.Add(prmusuario)

        prmfecha = New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
        prmfecha.Value = VELTEVIK_Fecha
        Cmd.Parameters.Add(prmfecha)


        Try
            Cmd.ExecuteReader()

        Catch ex As System.Exception
            MsgBox(ex.ToString())
        End Try

        Cierra_Coneccion()
        Suma()

        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Passes the line id, name and IdRec in three shared keys to the received-items dialog;
    ''' KeyBuscar is set as well, so the next grid rebind, such as on reactivation, scrolls back to
    ''' this line.
    ''' </summary>
    Private Sub ButtonRecRecibidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBCompraOCRecursosRecibidos

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then

                VELTEVIK_LlaveActual = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVRecursos("Nombre", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value

                F.ShowDialog()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Opens FormBComprasOCAyu in "Buscar" mode; nothing is refreshed afterwards.
    ''' </summary>
    Private Sub ButtonCuadro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBComprasOCAyu
        VELTEVIK_AccionActual = "Buscar"
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the comparison report for the quotation behind the selected line, in up to three
    ''' windows depending on how many quotations Cant_Cotizados counts.
    ''' </summary>
    Private Sub ButtonCuadroComparativo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Cmd As SqlClient.SqlCommand
        Dim Cont As SqlClient.SqlDataReader
        Dim wSC As Long
        Dim WIdSCotCabeza As Long
        Dim WValido As Boolean = False


        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                Abre_Coneccion(False)

                Cmd = New SqlClient.SqlCommand
                ' First hop: from the order line to its quotation line; a missing row or a DBNull
                ' id gives 0.
                Cmd.CommandText = "select IdSCotDetalle from CompOCdetalle where IdODetalle=@IdODetalle"
                Cmd.Parameters.AddWithValue("@IdODetalle", DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value)
                Cmd.Connection = Conn
                Cont = Cmd.ExecuteReader
                If Cont.Read Then
                    wSC = IIf(IsDBNull(Cont.Item("IdSCotDetalle")), 0, Cont.Item("IdSCotDetalle"))
                Else
                    wSC = 0
                End If
                Cont.Close()

                Cmd = New SqlClient.SqlCommand
                ' Second hop: from the quotation line to its quotation header. Only a row found
                ' here sets WValido, so with wSC 0 the report runs only if a quotation line with
                ' id 0 exists.
                Cmd.CommandText = "select IdSCotCabeza from CompSCdetalle where IdSCotDetalle=@IdSCotDetalle"
                Cmd.Parameters.AddWithValue("@IdSCotDetalle", wSC)
                Cmd.Connection = Conn
                Cont = Cmd.ExecuteReader
                If Cont.Read Then
                    WIdSCotCabeza = IIf(IsDBNull(Cont.Item("IdSCotCabeza")), 0, Cont.Item("IdSCotCabeza"))
                    WValido = True
                Else
                    MsgBox("No encontro Cotización.")
                End If
                Cont.Close()
                Cierra_Coneccion()
            End If
        End If

        ' WValido stays False when no row is selected, so that case also ends in the not-available
        ' message.
        If WValido = True Then
            Dim rReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim rForm As New FormInformes
            Dim rImpresion As String

            'cargar reporte
            rImpresion = Lee_Opciones("ImpCuadroComparativo")

            ' The report file name is the ImpCuadroComparativo option plus ".rpt", loaded from
            ' VELTEVIK_RutaInformes.
            rReport.Load(VELTEVIK_RutaInformes & "\" & rImpresion & ".rpt")
            rReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim conexion As New CrystalDecisions.Shared.ConnectionInfo
            Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
            For Each tabla In rReport.Database.Tables
                Dim info As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
                '    '-- Provee el nombre del servidor,nombre de la Bse de Datos y la autentificacion
                conexion.ServerName = VELTEVIK_Conn_ftp
                conexion.DatabaseName = VELTEVIK_Conn_bdatos
                conexion.UserID = VELTEVIK_Conn_usuario
                conexion.Password = VELTEVIK_Conn_clave
                '    '-- Agrega conexion a la tabla
                info.ConnectionInfo = conexion
                '    '-- aplica la nueva informacion de conexion a la tabla
                tabla.ApplyLogOnInfo(info)
                '    '-- asigna el tipo de conexion
                tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                '-- asigna la ubicacion de la tabla
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name

            Next
            rReport.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rReport.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rReport.SetParameterValue("@IdSCotCabeza", WIdSCotCabeza)
            rForm.CrystalReportViewer1.ReportSource = rReport

            rForm.ShowDialog()

            ' Extra sheets follow the count: above 4 adds the extended report, above 8 adds the
            ' second extension too. Example: 6 gives two windows, 10 gives three, 4 gives only the
            ' main one.
            If Cant_Cotizados(WIdSCotCabeza) > 4 Then

                Dim rReport2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Dim rForm2 As New FormInformes


                rReport2.Load(VELTEVIK_RutaInformes & "\" & "Imp_CuadroComparativoExt.rpt")
                rReport2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Dim conexion2 As New CrystalDecisions.Shared.ConnectionInfo
                Dim tabla2 As CrystalDecisions.CrystalReports.Engine.Table
                For Each tabla2 In rReport2.Database.Tables
                    Dim info2 As CrystalDecisions.Shared.TableLogOnInfo = tabla2.LogOnInfo
                    '    '-- Provee el nombre del servidor,nombre de la Bse de Datos y la autentificacion
                    conexion2.ServerName = VELTEVIK_Conn_ftp
                    conexion2.DatabaseName = VELTEVIK_Conn_bdatos
                    conexion2.UserID = VELTEVIK_Conn_usuario
                    conexion2.Password = VELTEVIK_Conn_clave
                    '    '-- Agrega conexion a la tabla
                    info2.ConnectionInfo = conexion2
                    '    '-- aplica la nueva informacion de conexion a la tabla
                    tabla2.ApplyLogOnInfo(info2)
                    '    '-- asigna el tipo de conexion
                    tabla2.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    '-- asigna la ubicacion de la tabla
                    tabla2.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla2.Name

                Next
                rReport2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                rReport2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                rReport2.SetParameterValue("@IdSCotCabeza", WIdSCotCabeza)
                rForm2.CrystalReportViewer1.ReportSource = rReport2
                rForm2.ShowDialog()

                ' Cant_Cotizados runs again here, so the count is queried anew and the grid is
                ' rebound a second time.
                If Cant_Cotizados(WIdSCotCabeza) > 8 Then

                    Dim rReport3 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    Dim rForm3 As New FormInformes

                    rReport3.Load(VELTEVIK_RutaInformes & "\" & "Imp_CuadroComparativoExt2.rpt")
                    rReport3.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                    Dim conexion3 As New CrystalDecisions.Shared.ConnectionInfo
                    Dim tabla3 As CrystalDecisions.CrystalReports.Engine.Table
                    For Each tabla3 In rReport3.Database.Tables
                        Dim info3 As CrystalDecisions.Shared.TableLogOnInfo = tabla3.LogOnInfo
                        '    '-- Provee el nombre del servidor,nombre de la Bse de Datos y la autentificacion
                        conexion3.ServerName = VELTEVIK_Conn_ftp
                        conexion3.DatabaseName = VELTEVIK_Conn_bdatos
                        conexion3.UserID = VELTEVIK_Conn_usuario
                        conexion3.Password = VELTEVIK_Conn_clave
                        '    '-- Agrega conexion a la tabla
                        info3.ConnectionInfo = conexion3
                        '    '-- aplica la nueva informacion de conexion a la tabla
                        tabla3.ApplyLogOnInfo(info3)
                        '    '-- asigna el tipo de conexion
                        tabla3.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                        '-- asigna la ubicacion de la tabla
                        tabla3.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla3.Name

                    Next
                    rReport3.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                    rReport3.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                    rReport3.SetParameterValue("@IdSCotCabeza", WIdSCotCabeza)
                    rForm3.CrystalReportViewer1.ReportSource = rReport3

                    rForm3.ShowDialog()

                End If
            End If
        Else
            MsgBox("Cuadro comparativo No disponible.")
        End If

    End Sub

    ''' <summary>
    ''' Returns the Cantidad column from TORVEREX_compsccabezaprov_Contar for the given quotation
    ''' header, or 0 when no row or a DBNull comes back; it also rebinds the grid before returning.
    ''' </summary>
    Private Function Cant_Cotizados(ByVal wcot As Long) As Integer
        Dim r As Integer

        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = "exec TORVEREX_compsccabezaprov_Contar @Cliente, @Empresa, @Cot"
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@Cot", wcot)
        Cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = Cmd.ExecuteReader
        If dr.Read Then
            r = IIf(IsDBNull(dr.Item("Cantidad")), 0, dr.Item("Cantidad"))
        Else
            r = 0

        End If
        dr.Close()

        Cierra_Coneccion()
        Llena_Detalle()

        Return r
    End Function

    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim F As New FormBPersonasSucursal
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""


    End Sub

    ''' <summary>
    ''' Opens the history dialog in "Buscar" mode keyed by the selected line's IdRec, not by its
    ''' IdODetalle.
    ''' </summary>
    Private Sub btnverhisoco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormBCompraOCVerHist
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value

                F.ShowDialog()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub



    ''' <summary>
    ''' Prepares sending the order to the supplier: after confirmation it picks the company variant,
    ''' reads the sender's details, loads the order report with the same file rules as printing,
    ''' then reads the outgoing mail settings.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim wcorreo As String
        Dim wclave As String
        Dim wSMTP As String
        Dim WTexto As String = ""
        Dim winforme As String

        Dim wpie1 As String
        Dim wpie2 As String
        Dim wpie3 As String
        Dim C4 As DataRow
        Dim CotiMan As System.Data.DataTable

        Dim wOpcion As String = ""

        If MsgBox("¿ Esta Seguro de Enviar la Orden de Compra al Proveedor ?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' Same company choice as in ButtonImprimir_Click, with wording for sending instead of
        ' printing.
        If VELTEVIK_Cliente = "CYRILIX" Then
            If MsgBox("¿ Envia con EMPRESA CYRILIX ?", vbYesNo) = vbYes Then
                wOpcion = "CYRILIX"
            Else
                wOpcion = "BRIDALIX"
            End If
        ElseIf VELTEVIK_Cliente = "BRALERIX" Then
            If MsgBox("¿ Envia con EMPRESA BRALERIX ?", vbYesNo) = vbYes Then
                wOpcion = "BRALERIX"
            Else
                wOpcion = "PELROLIX"
            End If
        End If

        Dim wNombreEnvia As String = ""
        Dim wMailEnvia As String = ""
        Dim wFonoEnvia As String = ""

        ' Sender name, mail and phone are read only when a work site is set; otherwise they stay
        ' empty. With several rows returned, the loop keeps the last row's values.
        If VELTEVIK_Obra <> "" Then
            CotiMan = New System.Data.DataTable
            Abre_Coneccion(False)
            Dim CmdUsr As New SqlClient.SqlCommand("exec TORVEREX_admin_usuarios_Editar @Cliente, @Usuario", Conn)
            CmdUsr.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            CmdUsr.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
            Dim daUsr As New SqlClient.SqlDataAdapter(CmdUsr)
            daUsr.Fill(CotiMan)
            Cierra_Coneccion()
            For Each C4 In CotiMan.Rows
                wNombreEnvia = C4("Nombre").ToString
                wMailEnvia = C4("Email").ToString
                wFonoEnvia = C4("Fono").ToString
            Next
        End If

        wpie1 = ""
        wpie2 = ""
        wpie3 = ""

        Dim rImpresion As String

        Try
            Me.Cursor = Cursors.WaitCursor

            'cargar reporte

            rImpresion = Lee_Opciones("ImpOCompra")

            ' The default file is set first and replaced only for the two alternates, which yields
            ' the same choice as ButtonImprimir_Click.
            winforme = VELTEVIK_RutaInformes & "\" & rImpresion & "CF.rpt"
            If wOpcion = "BRIDALIX" Then
                winforme = VELTEVIK_RutaInformes & "\Imp_OCompraCFBridalix.rpt"

            ElseIf wOpcion = "PELROLIX" Then
                winforme = VELTEVIK_RutaInformes & "\Imp_OCompraCFPelrolix.rpt"

            End If

            Dim rr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rr.Load(winforme)

            rr.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim conex As New CrystalDecisions.Shared.ConnectionInfo
            Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
            For Each tabla In rr.Database.Tables
                Dim info As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
                '    '-- Provee el nombre del servidor,nombre de la Bse de Datos y la autentificacion
                conex.ServerName = VELTEVIK_Conn_ftp
                conex.DatabaseName = VELTEVIK_Conn_bdatos
                conex.UserID = VELTEVIK_Conn_usuario
                conex.Password = VELTEVIK_Conn_clave
                '    '-- Agrega conexion a la tabla
                info.ConnectionInfo = conex
                '    '-- aplica la nueva informacion de conexion a la tabla
                tabla.ApplyLogOnInfo(info)
                '    '-- asigna el tipo de conexion
                tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                '-- asigna la ubicacion de la tabla
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name

            Next
            rr.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rr.SetParameterValue("@Empresa", VELTEVIK_Empresa)

            ' Exit Sub inside Try still runs Finally, so the wait cursor is restored on this path
            ' as well.
            If WTexto = "" Then
                Exit Sub
            End If

            ' Outgoing mail account, server and password come from stored options through
            ' Lee_Opciones.
            wcorreo = Lee_Opciones("CorreoSaliente")
            wSMTP = Lee_Opciones("SMTPSaliente")
            wclave = Lee_Opciones("ClaveSaliente")

        Catch Ex As Exception
            MsgBox(Ex.Message.ToString())
        Finally
            ' Runs on success, on error and on the early exit, so the cursor never stays as the
            ' wait cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_Documentos_ActualizaAcumulados for the selected line with type "O.Compra",
    ''' then reloads the header, which also rebinds the grid.
    ''' </summary>
    Private Sub ButtonActCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then

                Abre_Coneccion(False)


                Dim Cmd As New SqlClient.SqlCommand("TORVEREX_Documentos_ActualizaAcumulados", Conn)
                Dim prmTipo As SqlClient.SqlParameter
                Dim prmId As SqlClient.SqlParameter

                Cmd.CommandType = CommandType.StoredProcedure

                ' @Tipo is VarChar(10); "O.Compra" has 8 characters, so it is sent whole.
                prmTipo = New SqlClient.SqlParameter("@Tipo", SqlDbType.VarChar, 10)
                prmTipo.Value = "O.Compra"
                Cmd.Parameters.Add(prmTipo)

                prmId = New SqlClient.SqlParameter("@id", SqlDbType.BigInt)
                prmId.Value = DGVRecursos("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(prmId)


                Try
                    Cmd.ExecuteReader()
                Catch ex As System.Exception
                    MsgBox(ex.ToString())
                End Try

                Cierra_Coneccion()

                Llena_Campos()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If


    End Sub


    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
