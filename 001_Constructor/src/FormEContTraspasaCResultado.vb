' Lets the user split one movement detail line's debit or credit amount across several result
' entries, each saved as a separate record under that line. On load the form takes the line keys
' from shared values, reads the line's totals, fills a grid with the existing splits and sums
' them. A save or delete refreshes the grid and the sums, and the label warns while the sums
' differ from the line totals. Closing the form while they still differ removes every split for
' the line. Option Compare Text makes the string comparisons of formatted totals case-insensitive.
Option Compare Text

Public Class FormEContTraspasaCResultado

    ''' <summary>
    ''' The check compares the N0-formatted texts written by Llena_Campos and suma_detalle, so both
    ''' sides must keep the same formatting for equal amounts to match.
    ''' </summary>
    Private Sub FormEContTraspasaCResultado_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TxtSumaDebe.Text <> TxtTotalDebe.Text Or TxtSumaHaber.Text <> TxtTotalHaber.Text Then
            ' An unbalanced split is not kept: closing with any difference discards all splits
            ' recorded for this line.
            borrar_traspaso()
        End If
    End Sub

    Private Sub FormEContTraspasaCResultado_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The keys come from the shared VELTEVIK_ values, so those must hold this line's values when
        ' the form loads.
        TxtIdMovtoDet.Text = VELTEVIK_LlaveActual
        TxtIdMovto.Text = VELTEVIK_LlaveActual2
        TxtMovto.Text = VELTEVIK_LlaveActual3

        ' Sums are reset here so that the first suma_detalle starts from zero if the procedure
        ' returns no row.
        inicia_campos()

        ' This first sum feeds the remainder shown in TxtDebe and TxtHaber by Llena_Campos. Its
        ' warning is computed before the totals are loaded, so the second call below recomputes
        ' it.
        suma_detalle()

        Llena_Campos()

        llena_detalle()

        suma_detalle()
    End Sub

    Private Sub inicia_campos()
        TxtCResultadoNew.Text = ""
        TxtGlosa.Text = ""
        TxtDebe.Text = 0
        TxtHaber.Text = 0
        TxtSumaDebe.Text = 0
        TxtSumaHaber.Text = 0
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        ' Val turns a non-numeric key into 0, so an empty key still produces a valid command.
        Cmd.CommandText = String.Format("exec TORVEREX_contmovtodetalle_editar " + CStr(Val(TxtIdMovtoDet.Text)))
        Cmd.Connection = Conn
        Dim Dr As SqlClient.SqlDataReader
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            ' Null columns fall back to an empty account, a result value of "0" and zero amounts.
            TxtCuenta.Text = IIf(DBNull.Value.Equals(Dr("Cuenta")) = True, "", Dr("Cuenta"))
            TxtCResultado.Text = IIf(DBNull.Value.Equals(Dr("CResultado")) = True, "0", Dr("CResultado"))
            TxtTotalDebe.Text = IIf(DBNull.Value.Equals(Dr("DEBE")) = True, 0, Dr("DEBE"))
            TxtTotalHaber.Text = IIf(DBNull.Value.Equals(Dr("HABER")) = True, 0, Dr("HABER"))
            ' N0 rounds to whole units and adds group separators, for example 150000.4 becomes
            ' "150,000".
            TxtTotalDebe.Text = CDbl(TxtTotalDebe.Text).ToString("N0")
            TxtTotalHaber.Text = CDbl(TxtTotalHaber.Text).ToString("N0")

            ' Val stops at the first group separator, so "150,000" gives 150. The test therefore
            ' only separates zero from non-zero: a line with no debit is split on its credit side,
            ' and any other line on its debit side.
            If Val(TxtTotalDebe.Text) = 0 Then
                TxtTotalDebe.ReadOnly() = True
                TxtTotalHaber.ReadOnly() = False
                TxtDebe.ReadOnly() = True
                TxtHaber.ReadOnly() = False
            Else
                TxtTotalDebe.ReadOnly() = False
                TxtTotalHaber.ReadOnly() = True
                TxtDebe.ReadOnly() = False
                TxtHaber.ReadOnly() = True
            End If

            ' Load runs suma_detalle first, so the entry field defaults to what is left of the line
            ' amount. For example, a total of 150,000 minus splits of 40,000 gives 110,000.
            TxtDebe.Text = (CDbl(TxtTotalDebe.Text) - CDbl(TxtSumaDebe.Text)).ToString("N0")
            TxtHaber.Text = (CDbl(TxtTotalHaber.Text) - CDbl(TxtSumaHaber.Text)).ToString("N0")
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub llena_detalle()
        Abre_Coneccion(False)
        Dim ssql As String
        ' Returns the splits already recorded for this line, and the grid shows them directly.
        ssql = "exec TORVEREX_contmovtodetalleCR_buscar " + CStr(Val(TxtIdMovtoDet.Text))
        Dim da As New SqlClient.SqlDataAdapter(ssql, Conn)
        Dim source As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        source.DataSource = dt
        DGVBuscar.DataSource = source.DataSource
        Cierra_Coneccion()
    End Sub

    Private Sub suma_detalle()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contmovtodetalleCR_Suma " + CStr(Val(TxtIdMovtoDet.Text)))
        Cmd.Connection = Conn
        Dim Dr As SqlClient.SqlDataReader
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            ' A missing sum is read as "0" before formatting, so a line with no splits shows zero
            ' sums.
            TxtSumaDebe.Text = IIf(DBNull.Value.Equals(Dr("TotalDebe")) = True, "0", Dr("TotalDebe"))
            TxtSumaHaber.Text = IIf(DBNull.Value.Equals(Dr("TotalHaber")) = True, "0", Dr("TotalHaber"))
            TxtSumaDebe.Text = CDbl(TxtSumaDebe.Text).ToString("N0")
            TxtSumaHaber.Text = CDbl(TxtSumaHaber.Text).ToString("N0")
        End If
        Dr.Close()
        Cierra_Coneccion()
        ' With a total of 150,000 and splits of 40,000, "40,000" differs from "150,000", so the
        ' warning is shown.
        If TxtSumaDebe.Text <> TxtTotalDebe.Text Or TxtSumaHaber.Text <> TxtTotalHaber.Text Then
            LblAviso.Text = "Totales NO coinciden"
        Else
            LblAviso.Text = ""
        End If
    End Sub

    Private Sub ButtonAyudaCResultado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim fg As New FormBGlosas2
        ' The picker returns its choice through the shared VELTEVIK_varstr1. Clearing it first
        ' means that closing the picker without choosing leaves the new result field empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        fg.ShowDialog()
        TxtCResultadoNew.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar.Click
        ' Non-numeric input is treated as 0, and a split where both sides are zero is rejected
        ' before any database work.
        If Not IsNumeric(TxtDebe.Text) Then TxtDebe.Text = 0
        If Not IsNumeric(TxtHaber.Text) Then TxtHaber.Text = 0

        If CDbl(TxtDebe.Text) = 0 And CDbl(TxtHaber.Text) = 0 Then
            MsgBox("Debe agregar valor distinto de 0.")
            Return
        End If

        Dim Cmd As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Try
            Abre_Coneccion(False)

            Cmd = New SqlClient.SqlCommand("TORVEREX_contmovtodetalleCR_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            Param1.Value = Val(TxtIdMovtoDet.Text)
            Cmd.Parameters.Add(Param1)

            Dim Param2 As New SqlClient.SqlParameter("@glosa", SqlDbType.VarChar, 50)
            Param2.Value = TxtGlosa.Text
            Cmd.Parameters.Add(Param2)

            Dim Param3 As New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            Param3.Value = TxtCResultadoNew.Text
            Cmd.Parameters.Add(Param3)

            Dim Param4 As New SqlClient.SqlParameter("@debe", SqlDbType.Money)
            ' CDbl parses the formatted text, group separators included, so a prefilled "110,000"
            ' is sent as 110000.
            Param4.Value = CDbl(TxtDebe.Text)
            Cmd.Parameters.Add(Param4)

            Dim Param5 As New SqlClient.SqlParameter("@haber", SqlDbType.Money)
            Param5.Value = CDbl(TxtHaber.Text)
            Cmd.Parameters.Add(Param5)

            Dr = Cmd.ExecuteReader

            Cierra_Coneccion()

            ' After a save the entry fields return to zero instead of the remaining amount, and
            ' the grid and sums are reloaded to update the warning.
            inicia_campos()

            llena_detalle()

            suma_detalle()

        Catch ex As Exception
            ' On failure the connection is closed and the error is shown, while the entered values
            ' stay in place for a retry.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonBorrar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBorrar.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' A current cell alone is not enough; it must also be selected, otherwise the same
            ' prompt as for no cell is shown.
            If DGVBuscar.CurrentCell.Selected Then
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return
                End If
                Abre_Coneccion(False)
                Dim Cmd = New SqlClient.SqlCommand("TORVEREX_contmovtodetalleCR_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure
                Dim Param1 As New SqlClient.SqlParameter("@IdMovtoDetCR", SqlDbType.BigInt)
                ' The key comes from the IdMovtoDetCR column of the current row, so the grid must
                ' contain that column.
                Param1.Value = DGVBuscar.Item("IdMovtoDetCR", DGVBuscar.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(Param1)
                Dim Dr As SqlClient.SqlDataReader
                Try
                    Dr = Cmd.ExecuteReader
                Catch ex As Exception
                    ' A failed delete is only reported, and the grid and sums are still reloaded
                    ' afterwards.
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()

                llena_detalle()

                suma_detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Runs the delete-all procedure with this line's key; it is called only from the closing
    ''' handler when the totals do not match.
    ''' </summary>
    Private Sub borrar_traspaso()

        Dim Cmd As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader

        Abre_Coneccion(False)

        Cmd = New SqlClient.SqlCommand("TORVEREX_contmovtodetalleCR_EliminarTodo", Conn)
        Cmd.CommandType = CommandType.StoredProcedure

        Dim Param1 As New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
        Param1.Value = Val(TxtIdMovtoDet.Text)
        Cmd.Parameters.Add(Param1)

        Try
            Dr = Cmd.ExecuteReader
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

    End Sub

End Class
