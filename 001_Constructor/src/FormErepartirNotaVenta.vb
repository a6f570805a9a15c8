' Splits one document detail line's quantity across up to six sales orders and saves the split. On
' load it reads the header and line keys from shared globals, loads the document header to get its
' class, and then loads the detail line. The line's quantity becomes both the proposed amount and
' the balance still to assign. Each Repartir click moves an amount from the balance into the first
' free slot, tagged with the chosen sales order, and each Elimina button puts its slot's amount
' back. Saving is allowed only at zero balance; it writes one split per nonzero slot and deletes
' the original line in a single transaction.
Option Compare Text
Option Explicit On
Imports System.Data.SqlClient

''' <summary>
''' Six fixed groups of slot text boxes hold the split, and no list stands behind them. A seventh
''' slot would need new controls plus matching code in Inicia_campos, the Elimina handlers,
''' ButtonRepartir_Click and Grabar.
''' </summary>
Public Class FormErepartirNotaVenta

    ''' <summary>
    ''' Copy of VELTEVIK_AccionActual taken at load. The shared global is set to Seleccionar when
    ''' the order picker opens, so this field keeps the action the form was opened with.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' This field and the next four are filled by Llena_Cabeza from the header row. A null IdPer or
    ''' Cambio becomes 0 and a null text column becomes an empty string.
    ''' </summary>
    Public wcambio As Long
    Public widper As Long
    Public wclasedoc As String
    Public wtipodoc As String
    Public westadoaprobado As String
    Public wopcion As Integer

    Private Sub FormErepartirNotaVenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 are read here, before the sales-order picker
        ' overwrites VELTEVIK_LlaveActual. From here on the text boxes hold the keys.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDetalle.Text = VELTEVIK_LlaveActual
        TxtIdCabeza.Text = VELTEVIK_LlaveActual2
        ' The header is loaded first because Llena_Campos sends wclasedoc. Inicia_campos then
        ' blanks every box before Llena_Campos fills the line values, and it leaves the header
        ' fields alone.
        Llena_Cabeza()
        Inicia_campos()
        Llena_Campos()
        ' After Llena_Campos the balance equals the line quantity, so saving starts disabled
        ' unless that quantity is zero. If no detail row was found, the 0 from Inicia_campos
        ' remains and the button is enabled.
        ButtonGrabar.Enabled = (CDbl(TxtSaldo.Text) = 0)
    End Sub

    ''' <summary>
    ''' Sets the empty state. The selected order, quantity and balance become 0, and each slot gets
    ''' amount 0 and an empty id box, which Repartir reads as free.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtCantidad.Text = 0
        TxtCantidadAct.Text = 0
        TxtSaldo.Text = 0
        TxtNumNV.Text = 0
        TxtDescripcionOC.Text = ""
        txtIdNV.Text = 0
        TxtCantidad1.Text = 0
        txtIdNV1.Text = ""
        txtNroNV1.Text = ""
        txtDescripcion1.Text = ""
        TxtCantidad2.Text = 0
        txtIdNV2.Text = ""
        txtNroNV2.Text = ""
        txtDescripcion2.Text = ""

        TxtCantidad3.Text = 0
        txtIdNV3.Text = ""
        txtNroNV3.Text = ""
        txtDescripcion3.Text = ""
        TxtCantidad4.Text = 0
        txtIdNV4.Text = ""
        txtNroNV4.Text = ""
        txtDescripcion4.Text = ""

        TxtCantidad5.Text = 0
        txtIdNV5.Text = ""
        txtNroVN5.Text = ""
        txtDescripcion5.Text = ""
        TxtCantidad6.Text = 0
        txtIdNV6.Text = ""
        txtNroNV6.Text = ""
        txtDescripcion6.Text = ""
        wopcion = 0

    End Sub

    ''' <summary>
    ''' Returns the slot's amount to the balance and frees the slot for the next Repartir. For
    ''' example, a slot holding 30 with balance 0 leaves balance 30. Repartir is re-enabled because
    ''' filling slot 6 disables it. The save button is not changed here, and ButtonGrabar_Click
    ''' checks the balance again.
    ''' </summary>
    Private Sub ButtonElimina1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina1.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad1.Text)
        ButtonRepartir.Enabled = True
        TxtCantidad1.Text = 0
        txtIdNV1.Text = ""
        txtNroNV1.Text = ""
        txtDescripcion1.Text = ""
    End Sub
    Private Sub ButtonElimina2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina2.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad2.Text)
        ButtonRepartir.Enabled = True
        TxtCantidad2.Text = 0
        txtIdNV2.Text = ""
        txtNroNV2.Text = ""
        txtDescripcion2.Text = ""
    End Sub
    Private Sub ButtonElimina3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina3.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad3.Text)
        ButtonRepartir.Enabled = True
        TxtCantidad3.Text = 0
        txtIdNV3.Text = ""
        txtNroNV3.Text = ""
        txtDescripcion3.Text = ""
    End Sub
    Private Sub ButtonElimina4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina4.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad4.Text)
        ButtonRepartir.Enabled = True
        TxtCantidad4.Text = 0
        txtIdNV4.Text = ""
        txtNroNV4.Text = ""
        txtDescripcion4.Text = ""
    End Sub
    Private Sub ButtonElimina5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina5.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad5.Text)
        ButtonRepartir.Enabled = True
        TxtCantidad5.Text = 0
        txtIdNV5.Text = ""
        txtNroVN5.Text = ""
        txtDescripcion5.Text = ""
    End Sub
    ''' <summary>
    ''' Slot 6 holds the whole balance that remained when it was filled, so clearing it reopens
    ''' exactly that amount.
    ''' </summary>
    Private Sub ButtonElimina6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina6.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad6.Text)
        ButtonRepartir.Enabled = True
        TxtCantidad6.Text = 0
        txtIdNV6.Text = ""
        txtNroNV6.Text = ""
        txtDescripcion6.Text = ""
    End Sub

    ''' <summary>
    ''' Checks the selected order and amount against the balance, then assigns the amount to the
    ''' lowest-numbered free slot and subtracts it. For example, with quantity 100, assigning 30 and
    ''' then 50 fills slots 1 and 2 and leaves 20. Assigning 20 more fills slot 3, brings the
    ''' balance to 0 and enables saving.
    ''' </summary>
    Private Sub ButtonRepartir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepartir.Click

        ' OrElse skips CDbl when the box is empty. CargaNotaVenta leaves it empty for a blank or 0
        ' entry, and sets it to 0 when the order is not found.
        If TxtNumNV.Text = "" OrElse CDbl(TxtNumNV.Text) = 0 Then
            MsgBox("Debe especificar Nota de venta")
            Exit Sub
        End If
        ' TxtCantidadAct starts as the whole line quantity and is not changed by assigning a slot.
        ' Repeated clicks therefore offer the same amount until the user edits it.
        If Not IsNumeric(TxtCantidadAct.Text) Then
            MsgBox("Debe especificar Cantidad valida")
            Exit Sub
        End If

        If CDbl(TxtCantidadAct.Text) = 0 Then
            MsgBox("Debe especificar Cantidad distinta de 0")
            Exit Sub
        End If

        ' The amount may equal the balance but not exceed it. For example, a balance of 20 rejects
        ' 25 and accepts 20.
        If CDbl(TxtCantidadAct.Text) > CDbl(TxtSaldo.Text) Then
            MsgBox("Cantidad no puede ser mayor que Saldo.")
            Exit Sub
        End If

        wopcion = wopcion + 1
        ' A slot counts as free when its id box is empty. The amount is stored through CDbl, which
        ' drops the N2 grouping, and the balance is reduced with Decimal arithmetic.
        If txtIdNV1.Text = "" Then
            TxtCantidad1.Text = CDbl(TxtCantidadAct.Text)
            txtIdNV1.Text = txtIdNV.Text
            txtNroNV1.Text = TxtNumNV.Text
            txtDescripcion1.Text = TxtDescripcionOC.Text
            TxtSaldo.Text = CDec(TxtSaldo.Text) - CDec(TxtCantidad1.Text)
        Else
            If txtIdNV2.Text = "" Then
                TxtCantidad2.Text = CDbl(TxtCantidadAct.Text)
                txtIdNV2.Text = txtIdNV.Text
                txtNroNV2.Text = TxtNumNV.Text
                txtDescripcion2.Text = TxtDescripcionOC.Text
                TxtSaldo.Text = CDec(TxtSaldo.Text) - CDec(TxtCantidad2.Text)
            Else
                If txtIdNV3.Text = "" Then
                    TxtCantidad3.Text = CDbl(TxtCantidadAct.Text)
                    txtIdNV3.Text = txtIdNV.Text
                    txtNroNV3.Text = TxtNumNV.Text
                    txtDescripcion3.Text = TxtDescripcionOC.Text
                    TxtSaldo.Text = CDec(TxtSaldo.Text) - CDec(TxtCantidad3.Text)
                Else
                    If txtIdNV4.Text = "" Then
                        TxtCantidad4.Text = CDbl(TxtCantidadAct.Text)
                        txtIdNV4.Text = txtIdNV.Text
                        txtNroNV4.Text = TxtNumNV.Text
                        txtDescripcion4.Text = TxtDescripcionOC.Text
                        TxtSaldo.Text = CDec(TxtSaldo.Text) - CDec(TxtCantidad4.Text)
                    Else
                        If txtIdNV5.Text = "" Then
                            TxtCantidad5.Text = CDbl(TxtCantidadAct.Text)
                            txtIdNV5.Text = txtIdNV.Text
                            txtNroVN5.Text = TxtNumNV.Text
                            txtDescripcion5.Text = TxtDescripcionOC.Text
                            TxtSaldo.Text = CDec(TxtSaldo.Text) - CDec(TxtCantidad5.Text)
                        Else
                            If txtIdNV6.Text = "" Then
                                ' The sixth slot ignores the typed amount and takes the entire
                                ' remaining balance. For example, a balance of 40 with 10 typed
                                ' puts 40 in slot 6, leaving a zero balance.
                                If CDbl(TxtSaldo.Text) <> 0 Then
                                    MsgBox("A esta Area/Partida se sumara el saldo pendiente de repartir. Si necesita mas areas/partidas para repartir, repita el proceso con esta ultima que acumulara el saldo.")
                                End If
                                TxtCantidad6.Text = CDbl(TxtSaldo.Text)
                                txtIdNV6.Text = txtIdNV.Text
                                txtNroNV6.Text = TxtNumNV.Text
                                txtDescripcion6.Text = TxtDescripcionOC.Text
                                ' Repartir stays disabled after the sixth slot is filled, until a
                                ' slot is cleared.
                                ButtonRepartir.Enabled = False
                                TxtSaldo.Text = CDec(TxtSaldo.Text) - CDec(TxtCantidad6.Text)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The text is converted to a number for this comparison, so a formatted value such as 0.00
        ' counts as zero.
        If TxtSaldo.Text = 0 Then
            ButtonGrabar.Enabled = True
        Else
            ButtonGrabar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Resets the return globals before opening the picker modally. The three boxes then receive
    ''' whatever the picker leaves in them, starting from 0, empty and 0.
    ''' </summary>
    Private Sub ButtonAyudaNotaVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaNotaVenta.Click
        Dim pForm As New FormVNotaVentaB()
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = ""
        VELTEVIK_AccionActual = "Seleccionar"

        pForm.ShowDialog()

        ' The picker returns the sales-order number in VELTEVIK_varnum2, the description in VELTEVIK_varstr3
        ' and the id in VELTEVIK_varnum1.
        TxtNumNV.Text = VELTEVIK_varnum2
        TxtDescripcionOC.Text = VELTEVIK_varstr3
        txtIdNV.Text = VELTEVIK_varnum1
    End Sub

    ''' <summary>
    ''' Reads the detail line by id and class and uses only the first row. Its quantity fills three
    ''' boxes in N2 format: the line total, the proposed amount and the balance. For example, 1234.5
    ''' becomes 1,234.50 under a culture using those separators. When no row comes back, the
    ''' Inicia_campos values stay.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)

        Dim sqlEdit As New SqlCommand
        sqlEdit.CommandText = String.Format("exec TORVEREX_compdocdetalle_editar @IdDetalle,@ClaseDoc")
        sqlEdit.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        sqlEdit.Parameters.AddWithValue("@ClaseDoc", If(wclasedoc, ""))
        sqlEdit.Connection = Conn
        Dim drEdit As SqlDataReader
        drEdit = sqlEdit.ExecuteReader()

        If drEdit.Read Then
            TxtIdRec.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("IdRec")), "", drEdit.Item("IdRec"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("Nombre")), "", drEdit.Item("Nombre"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("Unidad")), "", drEdit.Item("Unidad"))
            TxtUniEmbalaje.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("UniEmbalaje")), "", drEdit.Item("UniEmbalaje"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("Cantidad")), "", drEdit.Item("Cantidad"))
            TxtCantidadAct.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtSaldo.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtCantidadAct.Text = CDbl(TxtCantidadAct.Text).ToString("N2")

        End If
        drEdit.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Reads the header for the shared client, company and header id, and uses only the first row.
    ''' A missing header shows a message, but loading continues with the w fields left at their
    ''' defaults.
    ''' </summary>
    Private Sub Llena_Cabeza()
        Abre_Coneccion(False)
        Dim sqlEdit As New SqlCommand
        sqlEdit.CommandText = String.Format("exec TORVEREX_compdoccabeza_editar @Cliente,@Empresa,@IdCabeza")
        sqlEdit.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        sqlEdit.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        sqlEdit.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        sqlEdit.Connection = Conn
        Dim drEdit As SqlDataReader
        drEdit = sqlEdit.ExecuteReader()

        If drEdit.Read Then
            wtipodoc = IIf(System.DBNull.Value.Equals(drEdit.Item("TipoDoc")), "", drEdit.Item("TipoDoc"))
            widper = IIf(System.DBNull.Value.Equals(drEdit.Item("IdPer")), "0", drEdit.Item("IdPer"))
            wcambio = IIf(System.DBNull.Value.Equals(drEdit.Item("Cambio")), "0", drEdit.Item("Cambio"))
            westadoaprobado = IIf(System.DBNull.Value.Equals(drEdit.Item("EstadoAprobado")), "", drEdit.Item("EstadoAprobado"))
            wclasedoc = IIf(System.DBNull.Value.Equals(drEdit.Item("ClaseDoc")), "", drEdit.Item("ClaseDoc"))
        Else
            MsgBox("Error. No encontro Datos del documento.")
        End If
        drEdit.Close()
        Cierra_Coneccion()
    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If CDbl(TxtSaldo.Text) <> 0 Then
            MsgBox("Saldo debe ser igual a 0")
            Exit Sub
        End If

        Grabar()

    End Sub

    ''' <summary>
    ''' Runs everything in one transaction on the shared connection. There is one repartirgraba call
    ''' per nonzero slot, in order from 1 to 6, then the deletion of the original line, the commit,
    ''' and closing the form. Any exception rolls back, closes the connection and shows the full
    ''' exception text, and the slots keep their values so the user can retry.
    ''' </summary>
    Private Sub Grabar()
        Dim tran As SqlTransaction = Nothing
        Try
            Abre_Coneccion(False)
            tran = Conn.BeginTransaction()

            Dim cmd As SqlCommand

            ' Replaces non-numeric slot amounts with 0 so the CDbl tests below cannot fail on
            ' text. A zero slot is then skipped.
            If Not IsNumeric(TxtCantidad1.Text) Then
                TxtCantidad1.Text = 0
            End If
            If Not IsNumeric(TxtCantidad2.Text) Then
                TxtCantidad2.Text = 0
            End If
            If Not IsNumeric(TxtCantidad3.Text) Then
                TxtCantidad3.Text = 0
            End If
            If Not IsNumeric(TxtCantidad4.Text) Then
                TxtCantidad4.Text = 0
            End If
            If Not IsNumeric(TxtCantidad5.Text) Then
                TxtCantidad5.Text = 0
            End If
            If Not IsNumeric(TxtCantidad6.Text) Then
                TxtCantidad6.Text = 0
            End If

            If CDbl(TxtCantidad1.Text) <> 0 Then

                ' Each call sends the original line id, the slot amount as Money, the slot's order
                ' id and TxtIdDet1. Val turns an empty or non-numeric detail id into 0.
                ' CommandTimeout is measured in seconds.
                cmd = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                cmd.Transaction = tran
                Dim _IdDetalle1 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                _IdDetalle1.Value = Val(TxtIdDetalle.Text)
                cmd.Parameters.Add(_IdDetalle1)

                Dim _Cantidad1 As New SqlParameter("@cantidad", SqlDbType.Money)
                _Cantidad1.Value = TxtCantidad1.Text
                cmd.Parameters.Add(_Cantidad1)

                Dim _IdNventa1 As New SqlParameter("@IdNventa", SqlDbType.BigInt)
                _IdNventa1.Value = (txtIdNV1.Text)
                cmd.Parameters.Add(_IdNventa1)

                Dim _IdDet1 As New SqlParameter("@IdDet", SqlDbType.BigInt)
                _IdDet1.Value = Val(TxtIdDet1.Text)
                cmd.Parameters.Add(_IdDet1)

                cmd.ExecuteNonQuery()
            End If

            ' Slots 2 to 6 repeat this call with their own boxes. A new SqlCommand is built for
            ' each one so that parameters do not pile up on one command.
            If CDbl(TxtCantidad2.Text) <> 0 Then
                cmd = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                cmd.Transaction = tran
                Dim _IdDetalle2 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                _IdDetalle2.Value = Val(TxtIdDetalle.Text)
                cmd.Parameters.Add(_IdDetalle2)

                Dim _Cantidad2 As New SqlParameter("@cantidad", SqlDbType.Money)
                _Cantidad2.Value = TxtCantidad2.Text
                cmd.Parameters.Add(_Cantidad2)

                Dim _IdNventa2 As New SqlParameter("@IdNventa", SqlDbType.BigInt)
                _IdNventa2.Value = (txtIdNV2.Text)
                cmd.Parameters.Add(_IdNventa2)

                Dim _IdDet2 As New SqlParameter("@IdDet", SqlDbType.BigInt)
                _IdDet2.Value = Val(TxtIdDet2.Text)
                cmd.Parameters.Add(_IdDet2)

                cmd.ExecuteNonQuery()
            End If

            If CDbl(TxtCantidad3.Text) <> 0 Then
                cmd = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                cmd.Transaction = tran
                Dim _IdDetalle3 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                _IdDetalle3.Value = Val(TxtIdDetalle.Text)
                cmd.Parameters.Add(_IdDetalle3)

                Dim _Cantidad3 As New SqlParameter("@cantidad", SqlDbType.Money)
                _Cantidad3.Value = TxtCantidad3.Text
                cmd.Parameters.Add(_Cantidad3)

                Dim _IdNventa3 As New SqlParameter("@IdNventa", SqlDbType.BigInt)
                _IdNventa3.Value = (txtIdNV3.Text)
                cmd.Parameters.Add(_IdNventa3)

                Dim _IdDet3 As New SqlParameter("@IdDet", SqlDbType.BigInt)
                _IdDet3.Value = Val(TxtIdDet3.Text)
                cmd.Parameters.Add(_IdDet3)

                cmd.ExecuteNonQuery()
            End If

            If CDbl(TxtCantidad4.Text) <> 0 Then
                cmd = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                cmd.Transaction = tran
                Dim _IdDetalle4 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                _IdDetalle4.Value = Val(TxtIdDetalle.Text)
                cmd.Parameters.Add(_IdDetalle4)

                Dim _Cantidad4 As New SqlParameter("@cantidad", SqlDbType.Money)
                _Cantidad4.Value = TxtCantidad4.Text
                cmd.Parameters.Add(_Cantidad4)

                Dim _IdNventa4 As New SqlParameter("@IdNventa", SqlDbType.BigInt)
                _IdNventa4.Value = (txtIdNV4.Text)
                cmd.Parameters.Add(_IdNventa4)

                Dim _IdDet4 As New SqlParameter("@IdDet", SqlDbType.BigInt)
                _IdDet4.Value = Val(TxtIdDet4.Text)
                cmd.Parameters.Add(_IdDet4)

                cmd.ExecuteNonQuery()
            End If

            If CDbl(TxtCantidad5.Text) <> 0 Then
                cmd = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                cmd.Transaction = tran
                Dim _IdDetalle5 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                _IdDetalle5.Value = Val(TxtIdDetalle.Text)
                cmd.Parameters.Add(_IdDetalle5)

                Dim _Cantidad5 As New SqlParameter("@cantidad", SqlDbType.Money)
                _Cantidad5.Value = TxtCantidad5.Text
                cmd.Parameters.Add(_Cantidad5)

                Dim _IdNventa5 As New SqlParameter("@IdNventa", SqlDbType.BigInt)
                _IdNventa5.Value = (txtIdNV5.Text)
                cmd.Parameters.Add(_IdNventa5)

                Dim _IdDet5 As New SqlParameter("@IdDet", SqlDbType.BigInt)
                _IdDet5.Value = Val(TxtIdDet5.Text)
                cmd.Parameters.Add(_IdDet5)

                cmd.ExecuteNonQuery()
            End If

            If CDbl(TxtCantidad6.Text) <> 0 Then
                cmd = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 15000

                cmd.Transaction = tran
                Dim _IdDetalle6 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                _IdDetalle6.Value = Val(TxtIdDetalle.Text)
                cmd.Parameters.Add(_IdDetalle6)

                Dim _Cantidad6 As New SqlParameter("@cantidad", SqlDbType.Money)
                _Cantidad6.Value = TxtCantidad6.Text
                cmd.Parameters.Add(_Cantidad6)

                Dim _IdNventa6 As New SqlParameter("@IdNventa", SqlDbType.BigInt)
                _IdNventa6.Value = (txtIdNV6.Text)
                cmd.Parameters.Add(_IdNventa6)

                Dim _IdDet6 As New SqlParameter("@IdDet", SqlDbType.BigInt)
                _IdDet6.Value = Val(TxtIdDet6.Text)
                cmd.Parameters.Add(_IdDet6)

                cmd.ExecuteNonQuery()
            End If

            ' The original line is deleted only after every split call has returned. An exception
            ' jumps to the Catch, so the deletion is skipped and the form stays open. Splits
            ' already written are rolled back.
            Dim sqlbor As New SqlCommand
            ' The deletion must carry tran, because SqlClient rejects a command on a connection
            ' that has an open local transaction unless the command is enlisted in it.
            sqlbor.CommandText = String.Format("exec TORVEREX_compdocdetalle_repartirborra @IdDetalle")
            sqlbor.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
            sqlbor.Connection = Conn
            sqlbor.Transaction = tran
            sqlbor.ExecuteNonQuery()

            ' Commit comes before the connection is closed, because closing with the transaction
            ' still pending would roll it back.
            tran.Commit()
            Cierra_Coneccion()

            Me.Close()
        Catch ex As Exception
            ' SqlTransaction.Connection becomes Nothing after Commit or Rollback, so an exception
            ' raised after the commit does not try to complete the transaction again. tran is
            ' Nothing when opening the connection failed.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
            Cierra_Coneccion()
            MsgBox(ex.ToString())
        End Try

    End Sub
    Private Sub TxtNumNV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNumNV.LostFocus
        CargaNotaVenta()

    End Sub
    ''' <summary>
    ''' Resolves a typed order number to its id and description, scoped by the shared client,
    ''' company and VELTEVIK_Obra values, and uses the first row returned. If the number is not
    ''' found, it becomes 0 and the other two boxes are cleared. A blank or 0 entry empties all
    ''' three boxes, so Repartir then asks for an order.
    ''' </summary>
    Private Sub CargaNotaVenta()
        If TxtNumNV.Text <> "" And TxtNumNV.Text <> "0" Then
            Abre_Coneccion(False)
            Dim sqlEdit As New SqlCommand
            ' The search uses a date range up to the start of next year and the 'Pendiente' filter.
            ' Orders outside them are reported as not existing.
            sqlEdit.CommandText = String.Format("exec TORVEREX_VentaOCCabeza_buscar @Cliente,@Empresa,@Obra,'01/01/2000',@Hasta,'','','Pendiente','','',@NumNV,''")
            sqlEdit.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            sqlEdit.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            sqlEdit.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
            sqlEdit.Parameters.AddWithValue("@NumNV", TxtNumNV.Text)
            ' @Hasta is January 1 of the current year plus one, sent as text. 01/01 reads the same
            ' in day/month and month/day order.
            sqlEdit.Parameters.AddWithValue("@Hasta", "01/01/" & CStr(Date.Today.Year + 1))
            sqlEdit.Connection = Conn
            Dim drEdit As SqlDataReader
            drEdit = sqlEdit.ExecuteReader()

            If drEdit.Read Then
                txtIdNV.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("IdOCabeza")), 0, drEdit.Item("IdOCabeza"))
                ' The typed text is replaced by the number the database holds.
                TxtNumNV.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("NroOCObra")), 0, drEdit.Item("NroOCObra"))
                TxtDescripcionOC.Text = IIf(System.DBNull.Value.Equals(drEdit.Item("Descripcion")), "", drEdit.Item("Descripcion"))
            Else

                MsgBox("Nota de venta no Existe")
                TxtNumNV.Text = 0
                TxtDescripcionOC.Text = ""
                txtIdNV.Text = ""

            End If

            drEdit.Close()
            Cierra_Coneccion()
        Else
            TxtNumNV.Text = ""
            TxtDescripcionOC.Text = ""
            txtIdNV.Text = ""
        End If
    End Sub
End Class
