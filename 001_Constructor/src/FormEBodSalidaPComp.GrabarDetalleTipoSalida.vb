' Option Compare Text makes every "=" string test in this class ignore case, so the stock option
' matches "permitir" as well as "Permitir". The class saves one detail line of a warehouse exit
' through a stored procedure. It reads the form's text boxes and the negative-stock option, then
' returns the procedure's quantities, price, total, warehouse and comment through ByRef strings.
' The caller gets either the procedure's values or zeros with an error comment. It also opens the
' help form.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEBodSalidaPComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only sIdRec is read. The procedure's figures come back through sCantPpto through sComentario
    ''' as strings. On any failure they become "0", an empty warehouse and a comment, so the caller
    ''' always receives text it can put in its grid.
    ''' </summary>
    Private Sub Grabar_Detalle_Tipo_Salida(ByRef sIdRec As String, _
                                           ByRef sResult As String, _
                                           ByRef sResp As String, _
                                           ByRef sCantPpto As String, _
                                           ByRef sCantEntregado As String, _
                                           ByRef sCantidad As String, _
                                           ByRef sPrecio As String, _
                                           ByRef sTotal As String, _
                                           ByRef sBodega As String, _
                                           ByRef sComentario As String)

        ' Conn is a shared connection. It is opened and closed around this call rather than kept
        ' open.
        Dim cmd As New SqlCommand("TORVEREX_bodega_salida_GrabaDetalle", Conn)
        Dim IntResTrans As Integer

        Dim strStockNegativoOpc As String
        Dim strStockNegativoPerm As String

        ' Maps the option to the "Si"/"No" flag sent as @IncluirCStock. An unknown or empty option
        ' keeps the default "Si".
        strStockNegativoOpc = Lee_Opciones("StockNegativo")


        'El procedimiento contempla el valor que debe asignársele a este parámetro a través de la opción Stock Negativo
        strStockNegativoPerm = "Si"
        If strStockNegativoOpc = "Permitir" Then
            strStockNegativoPerm = "Si"
        ElseIf strStockNegativoOpc = "Avisar" Then
            ' With "Avisar" the user decides on each save: answering No sends "No", and any other
            ' answer sends "Si".
            If MsgBox("Incluir recursos con stock negativo", vbYesNo) = vbNo Then
                strStockNegativoPerm = "No"
            Else
                strStockNegativoPerm = "Si"
            End If
        ElseIf strStockNegativoOpc = "No Permitir" Then
            strStockNegativoPerm = "No"
        End If


        Try

            ' The connection must be open before ExecuteNonQuery. Cierra_Coneccion in Finally
            ' closes it on every path.
            Abre_Coneccion(False)

            cmd.Connection = Conn

            cmd.CommandType = CommandType.StoredProcedure

            'Datos
            Dim prmEmpresa As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prmEmpresa)

            Dim prmCliente As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prmCliente)

            Dim prmIdBCabeza As New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            ' Val reads the leading number and ignores the rest, so "125abc" sends 125 and an
            ' empty box sends 0.
            prmIdBCabeza.Value = Val(TxtIdBCabeza.Text)
            cmd.Parameters.Add(prmIdBCabeza)

            Dim prmObra As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            prmObra.Value = TxtObra.Text
            cmd.Parameters.Add(prmObra)

            Dim prmCodigoArea As New SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
            prmCodigoArea.Value = TxtCodigoArea.Text
            cmd.Parameters.Add(prmCodigoArea)

            Dim prmPartida As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
            prmPartida.Value = TxtPartida.Text
            cmd.Parameters.Add(prmPartida)

            Dim prmIdDet As New SqlParameter("@IdDet", SqlDbType.BigInt)
            prmIdDet.Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add(prmIdDet)

            Dim prmGrupoUbic As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
            prmGrupoUbic.Value = TxtGrupoUbic.Text
            cmd.Parameters.Add(prmGrupoUbic)

            Dim prmUbicacion As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            prmUbicacion.Value = TxtUbicacion.Text
            cmd.Parameters.Add(prmUbicacion)

            Dim prmBodega As New SqlParameter("@Bodega", SqlDbType.VarChar, 20)
            prmBodega.Value = TxtBodega.Text
            cmd.Parameters.Add(prmBodega)

            Dim prmIncluirCStock As New SqlParameter("@IncluirCStock", SqlDbType.VarChar, 2)
            ' The column is VarChar(2), which fits the two-letter flags "Si" and "No".
            prmIncluirCStock.Value = strStockNegativoPerm
            cmd.Parameters.Add(prmIncluirCStock)

            ''Campos calculados y devueltos
            Dim prmIdRecApp As New SqlParameter("@IdRecApp", SqlDbType.VarChar, 20)
            ' This is the only input taken from the caller rather than from the form's controls.
            prmIdRecApp.Value = sIdRec
            cmd.Parameters.Add(prmIdRecApp)

            Dim prmResult As New SqlParameter("@Result", SqlDbType.Int)
            prmResult.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmResult)

            Dim prmResp As New SqlParameter("@Resp", SqlDbType.VarChar, 2000)
            prmResp.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmResp)

            Dim prmCantPptoOut As New SqlParameter("@CantPptoOut", SqlDbType.Decimal)
            prmCantPptoOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmCantPptoOut)

            Dim prmCantEntregadoOut As New SqlParameter("@CantEntregadoOut", SqlDbType.Decimal)
            prmCantEntregadoOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmCantEntregadoOut)

            Dim prmCantidadOut As New SqlParameter("@CantidadOut", SqlDbType.Decimal)
            prmCantidadOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmCantidadOut)

            Dim prmPrecioOut As New SqlParameter("@PrecioOut", SqlDbType.Money)
            prmPrecioOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmPrecioOut)

            Dim prmTotalOut As New SqlParameter("@TotalOut", SqlDbType.Money)
            prmTotalOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmTotalOut)

            Dim prmBodegaOut As New SqlParameter("@BodegaOut", SqlDbType.VarChar, 20)
            prmBodegaOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmBodegaOut)

            Dim prmComentarioOut As New SqlParameter("@ComentarioOut", SqlDbType.VarChar, 100)
            prmComentarioOut.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmComentarioOut)

            ' Output parameters are filled only after this call returns. Reading them earlier
            ' yields nothing.
            cmd.ExecuteNonQuery()

            'Para recibir los parametros de salida
            IntResTrans = Integer.Parse(cmd.Parameters("@Result").Value)
            ' The response text is captured before branching, so both the success and error paths
            ' can use it.
            Dim Msg As String = prmResp.Value.ToString

            ' A @Result of 0 means success. Any other value is treated as a rejection whose reason
            ' is in @Resp.
            If IntResTrans = 0 Then
                ' Decimal.Parse turns each output value into a Decimal, which is then stored back
                ' as a string. A database NULL here would throw and fall into the Catch block.
                sCantPpto = Decimal.Parse(cmd.Parameters("@CantPptoOut").Value)
                sCantEntregado = Decimal.Parse(cmd.Parameters("@CantEntregadoOut").Value)
                sCantidad = Decimal.Parse(cmd.Parameters("@CantidadOut").Value)
                sPrecio = Decimal.Parse(cmd.Parameters("@PrecioOut").Value)
                sTotal = Decimal.Parse(cmd.Parameters("@TotalOut").Value)
                sBodega = prmBodegaOut.Value.ToString
                sComentario = prmComentarioOut.Value.ToString


            Else
                ' Zeros and an empty warehouse let the caller show a line without valid figures.
                sCantPpto = "0"
                sCantEntregado = "0"
                sCantidad = "0"
                sPrecio = "0"
                sTotal = "0"
                sBodega = ""
                ' The comment carries the uppercased reason, so the rejected line stays marked
                ' after the message box closes.
                sComentario = Msg.Trim.ToUpper
                MessageBox.Show(Msg.Trim, "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Catch ex As Exception

            ' Any exception, whether from the connection, the procedure or parsing, resets the
            ' outputs the same way as a rejection. It uses a fixed comment instead of the server
            ' message.
            sCantPpto = "0"
            sCantEntregado = "0"
            sCantidad = "0"
            sPrecio = "0"
            sTotal = "0"
            sBodega = ""
            sComentario = "ERROR GRABA DETALLE"
            MessageBox.Show(ex.Message.ToString, "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Runs on success, rejection and exception alike, so the command is released and the
            ' shared connection is closed every time.
            cmd.Parameters.Clear()
            cmd.Dispose()

            Cierra_Coneccion()

        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim M As New FormAAyuda
        ' The form's name is stored in the shared key before the help window is shown.
        VELTEVIK_LlaveActual = "FormEBodSalidaPComp"
        M.Show()

    End Sub


End Class
