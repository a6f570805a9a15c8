' Option Compare Text makes every string "=" here case-insensitive, so a stored control name such
' as "PNPAGOWP" still matches "pnpagowp". The class loads an area and partida name pair into two
' text boxes, and saves per-control visibility options for three form keys. Each save method
' fetches the control list for its key through Opciones_Control, then runs
' TORVEREX_opcionesControl_Grabar once per row. Rows whose name is recognised get a @Visible flag
' taken from a combo box; other rows are sent without one.
Option Compare Text

Partial Public Class FormOpciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtNombreArea and TxtNombrePartida from TORVEREX_CARGA_AREAPARTIDA, filtered by the
    ''' shared client, company and work values plus the detail id and area code. It calls
    ''' Abre_Coneccion(False) first and Cierra_Coneccion at the end, around its use of Conn.
    ''' </summary>
    Private Sub CargaAreaPartida(IdDet As Short, ByVal CodigoArea As String)
        Call Abre_Coneccion(False)
        Dim CmdBuscaDetalle As New SqlClient.SqlCommand
        CmdBuscaDetalle.CommandText = String.Format("exec TORVEREX_CARGA_AREAPARTIDA @Cliente,@Empresa,@Obra,@IdDet,@CodigoArea")
        ' If(x, "") turns a Nothing value into an empty string, so the parameter always carries a
        ' string value instead of no value.
        CmdBuscaDetalle.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CmdBuscaDetalle.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CmdBuscaDetalle.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        ' Widening the Short to Integer means AddWithValue infers an int parameter for @IdDet.
        CmdBuscaDetalle.Parameters.AddWithValue("@IdDet", CInt(IdDet))
        CmdBuscaDetalle.Parameters.AddWithValue("@CodigoArea", If(CodigoArea, ""))
        CmdBuscaDetalle.Connection = Conn

        Dim drD As SqlClient.SqlDataReader
        drD = CmdBuscaDetalle.ExecuteReader
        ' Only the first row of the result is used; any further rows are ignored.
        If drD.Read Then
            ' A NULL column becomes an empty string, so the text box never receives DBNull.
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(drD.Item("NombreArea")), "", drD.Item("NombreArea"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(drD.Item("NombrePartida")), "", drD.Item("NombrePartida"))
        Else
            ' No matching row clears both boxes, so names from an earlier lookup do not linger.
            TxtNombreArea.Text = ""
            TxtNombrePartida.Text = ""
        End If
        ' The reader is closed before Cierra_Coneccion is called.
        drD.Close()
        Call Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Saves the visibility options for the "FormVNotaVentaE" key, one procedure call per control
    ''' row. An empty table skips the loop, but Cierra_Coneccion is still called.
    ''' </summary>
    Private Sub GrabaOpcionesControl()
        Dim Todos = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, "FormVNotaVentaE")
        Dim pnfila As String
        For d = 0 To Todos.Tables(0).Rows.Count - 1
            ' The name is trimmed so that padding from a fixed-width column does not stop the
            ' matches below.
            pnfila = Todos.Tables(0).Rows(d).Item("Control").ToString.Trim
            Call Abre_Coneccion(False)
            ' A new command is built for every row, so parameters from an earlier row never carry
            ' over.
            Dim Cmdg As New SqlClient.SqlCommand("TORVEREX_opcionesControl_Grabar", Conn)
            Cmdg.CommandType = CommandType.StoredProcedure
            Dim pmsg As SqlClient.SqlParameter
            pmsg = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pmsg.Value = VELTEVIK_Cliente
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pmsg.Value = VELTEVIK_Empresa
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@Formulario", SqlDbType.VarChar, 30)
            pmsg.Value = "FormVNotaVentaE"
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@Control", SqlDbType.VarChar, 30)
            pmsg.Value = pnfila
            Cmdg.Parameters.Add(pmsg)
            'Combos
            If pnfila = "pnpagowp" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                ' The flag is 1 only when index 0 is selected. Index 2 gives "2" and therefore 0,
                ' and no selection (-1) gives "-1" and therefore 0.
                pmsg.Value = If(comboPago.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If
            If pnfila = "PnCCostos" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboRefCC.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If
            If pnfila = "pnNroOC" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboRefOc.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If
            If pnfila = "pnNombreDD" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboDD.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            If pnfila = "pnflete" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboFlete.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If


            ' "Desde" and "Hasta" read the same date combos that the other two methods use for
            ' pnDTPDesde and pnDTPHasta.
            If pnfila = "Desde" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(comboFDesde.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            If pnfila = "Hasta" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboFeHasta.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            ' A failure on one row shows the full exception text and moves on to the next row, so
            ' the other rows are still saved.
            Try
                Cmdg.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Next d
        ' Runs once, after every row has been sent.
        Call Cierra_Coneccion()
    End Sub

    Private Sub GrabaOpcionesControl2()
        Dim Todos = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, "FormVNotaVentaEE")
        Dim pnfila As String
        For d = 0 To Todos.Tables(0).Rows.Count - 1
            pnfila = Todos.Tables(0).Rows(d).Item("Control").ToString.Trim
            Call Abre_Coneccion(False)
            Dim Cmdg As New SqlClient.SqlCommand("TORVEREX_opcionesControl_Grabar", Conn)
            Cmdg.CommandType = CommandType.StoredProcedure
            Dim pmsg As SqlClient.SqlParameter
            pmsg = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pmsg.Value = VELTEVIK_Cliente
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pmsg.Value = VELTEVIK_Empresa
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@Formulario", SqlDbType.VarChar, 30)
            pmsg.Value = "FormVNotaVentaEE"
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@Control", SqlDbType.VarChar, 30)
            pmsg.Value = pnfila
            Cmdg.Parameters.Add(pmsg)
            'Combos


            If pnfila = "pnDTPDesde" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                ' The same index-0 rule applies here: index 0 gives 1, and any other index, or no
                ' selection, gives 0.
                pmsg.Value = If(comboFDesde.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            If pnfila = "pnDTPHasta" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboFeHasta.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            ' The expiry-date panel takes its flag from ComboVencimientoF.
            If pnfila = "pnDTPVencimiento" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboVencimientoF.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            Try
                Cmdg.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Next d
        Call Cierra_Coneccion()
    End Sub


    ''' <summary>
    ''' Same loop for the "FormVNotaVentaRECR" key, with the three date panels plus PnCantPartir.
    ''' </summary>
    Private Sub GrabaOpcionesControl3()
        Dim Todos = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, "FormVNotaVentaRECR")

        Dim pnfila As String
        For d = 0 To Todos.Tables(0).Rows.Count - 1
            pnfila = Todos.Tables(0).Rows(d).Item("Control").ToString.Trim
            Call Abre_Coneccion(False)
            Dim Cmdg As New SqlClient.SqlCommand("TORVEREX_opcionesControl_Grabar", Conn)
            Cmdg.CommandType = CommandType.StoredProcedure
            Dim pmsg As SqlClient.SqlParameter
            pmsg = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pmsg.Value = VELTEVIK_Cliente
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pmsg.Value = VELTEVIK_Empresa
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@Formulario", SqlDbType.VarChar, 30)
            pmsg.Value = "FormVNotaVentaRECR"
            Cmdg.Parameters.Add(pmsg)
            pmsg = New SqlClient.SqlParameter("@Control", SqlDbType.VarChar, 30)
            pmsg.Value = pnfila
            Cmdg.Parameters.Add(pmsg)
            'Combos


            If pnfila = "pnDTPDesde" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(comboFDesde.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            If pnfila = "pnDTPHasta" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboFeHasta.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If

            If pnfila = "pnDTPVencimiento" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboVencimientoF.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If
            ' PnCantPartir reads ComboVencimientoF, the same combo as pnDTPVencimiento, so both
            ' rows are saved with the same flag.
            If pnfila = "PnCantPartir" Then
                pmsg = New SqlClient.SqlParameter("@Visible", SqlDbType.Int)
                pmsg.Value = If(ComboVencimientoF.SelectedIndex.ToString <> "0", 0, 1)
                Cmdg.Parameters.Add(pmsg)
            End If


            ' Each row's error is reported separately and does not stop the loop.
            Try
                Cmdg.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Next d
        ' Called once after the loop, as in the other two save methods.
        Call Cierra_Coneccion()
    End Sub
End Class
