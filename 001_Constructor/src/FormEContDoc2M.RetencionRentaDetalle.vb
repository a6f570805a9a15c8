' Two form routines that fetch figures from SQL Server stored procedures over the shared Conn,
' opening it with Abre_Coneccion and closing it with Cierra_Coneccion. ISR writes the retention
' returned by TORVEREX_RemImpUnicoPE_Calcular, and the resulting amount payable, into the footer
' boxes. Llena_Detalle loads the document's detail rows into DGVClases, optionally moves to a
' searched row, then calls SumaIvas and Chequea_Total. Text compare mode makes every string = here
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form

    Private Sub ISR()
        ' For any other country nothing runs, so the retention boxes keep whatever they already
        ' held.
        If VELTEVIK_Pais = "Guatemala" Then
            Dim rdr As SqlDataReader = Nothing
            Try
                ' Because of text compare mode, "s" or "SI" also match; any other flag zeroes both
                ' retention boxes without touching the database.
                If objTipoDoc.ZRetIR = "S" Or objTipoDoc.ZRetIR = "Si" Then

                    Call Abre_Coneccion(False)

                    Dim COMANDO As New SqlClient.SqlCommand
                    COMANDO.CommandText = "exec TORVEREX_RemImpUnicoPE_Calcular @Cliente, @Empresa, @Anio, @Mes, @Neto, @TipoDoc"
                    COMANDO.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                    COMANDO.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                    COMANDO.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
                    COMANDO.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
                    ' CDec throws on empty or non-numeric net text after the connection is open;
                    ' the Catch then closes it and zeroes the boxes.
                    COMANDO.Parameters.AddWithValue("@Neto", CDec(txtNetoPie.Text))
                    COMANDO.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
                    COMANDO.Connection = Conn
                    rdr = COMANDO.ExecuteReader()


                    If rdr.Read() Then
                        ' A NULL Valor shows as 0, and both boxes always receive the same value.
                        txtRetImpRenta.Text = IIf(DBNull.Value.Equals(rdr("Valor")), 0, rdr("Valor"))
                        txtRetImpRentaPie.Text = IIf(DBNull.Value.Equals(rdr("Valor")), 0, rdr("Valor"))
                        ' Payable is the footer total minus the retention, e.g. 1120 - 56 = 1064;
                        ' the no-row branch leaves this box unchanged.
                        txtapagarpie.Text = CDec(txtTotalPie.Text) - CDec(txtRetImpRenta.Text)
                    Else
                        txtRetImpRenta.Text = 0
                        txtRetImpRentaPie.Text = 0
                    End If
                    rdr.Close()
                    Call Cierra_Coneccion()

                Else
                    txtRetImpRenta.Text = 0
                    txtRetImpRentaPie.Text = 0
                End If
            Catch ex As Exception
                ' The cleanup mirrors the success path, so a failure midway does not leave the
                ' shared reader or connection open.
                If rdr IsNot Nothing AndAlso Not rdr.IsClosed Then rdr.Close()
                If Conn IsNot Nothing AndAlso Conn.State <> System.Data.ConnectionState.Closed Then Call Cierra_Coneccion()
                MsgBox(ex.ToString)
                txtRetImpRenta.Text = 0
                txtRetImpRentaPie.Text = 0
            End Try
        End If
    End Sub
    Private Sub Llena_Detalle()
        Call Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_contlibrodetalle_buscar @Cliente, @Empresa, @Llave, @Anio", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Llave", VELTEVIK_LlaveActual)
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        Dim binding As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        binding.DataSource = dt
        ' The grid binds straight to the DataTable here; the connection can close next because
        ' Find searches the in-memory rows.
        DGVClases.DataSource = binding.DataSource
        Call Cierra_Coneccion()

        If KeyBuscar <> Nothing Then
            ' Find returns -1 when no row has that IdLibroDetalle, and the scroll below is skipped
            ' in that case.
            Dim drv As Integer = binding.Find("IdLibroDetalle", KeyBuscar)
            binding.Position = drv
            ' Rebinding to the BindingSource lets the grid's current row follow Position.
            DGVClases.DataSource = binding
            If drv >= 0 Then
                DGVClases.FirstDisplayedScrollingRowIndex = drv
            End If
        End If
        ' These run on every load, after the grid holds the fresh rows.
        SumaIvas()
        Chequea_Total()
    End Sub
End Class
