' Duplicates the resource selected in the resources grid, together with its sub-analysis, inside
' the current budget line item by calling two stored procedures in turn. It also formats the
' numeric columns of both grids with decimal counts looked up by parameter name. GrabarRec runs
' first and stores the new resource id returned by the database in the shared field widrecnuevo.
' It then calls graba_subanalsis, which needs that id, and which finishes by recalculating with
' Suma and reloading with Llena_Campos. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEPartidasSub
    Inherits System.Windows.Forms.Form

#Region "OBRAS"

#Region "DGV RECURSOS"

    ''' <summary>
    ''' Entry point of the duplication; the resource to copy is taken from the row of the current
    ''' cell in DGVRecursos.
    ''' </summary>
    Private Sub GrabarRec()
        Try
            Abre_Coneccion(False)
            Dim cmdtemp As New SqlClient.SqlCommand("TORVEREX_mrecursos_Duplicar2", Conn)
            cmdtemp.CommandType = CommandType.StoredProcedure
            Dim sqlparam As SqlClient.SqlParameter
            sqlparam = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            sqlparam.Value = VELTEVIK_Cliente
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            sqlparam.Value = VELTEVIK_Empresa
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            ' If no cell is current, CurrentCell is Nothing, the Catch shows the exception and
            ' nothing is duplicated.
            sqlparam.Value = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
            cmdtemp.Parameters.Add(sqlparam)

            ' Output parameter that receives the id of the newly created resource from the
            ' procedure.
            sqlparam = New SqlClient.SqlParameter("@IdRecAct", SqlDbType.VarChar, 20)
            sqlparam.Direction = ParameterDirection.Output
            cmdtemp.Parameters.Add(sqlparam)

            cmdtemp.ExecuteReader()
            Cierra_Coneccion()

            ' sqlparam was last assigned the @IdRecAct parameter, so this reads the procedure's
            ' output value.
            widrecnuevo = sqlparam.Value
            ' Reached only when every step above succeeded; any exception skips the second
            ' procedure entirely.
            graba_subanalsis()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the analysis of the same current grid row into the budget and line item shown on the
    ''' form, attaching it to the resource id stored in widrecnuevo by GrabarRec.
    ''' </summary>
    Private Sub graba_subanalsis()
        Try

            Abre_Coneccion(False)
            Dim cmdtemp As New SqlClient.SqlCommand("TORVEREX_obrapresupanalisis_Duplicar", Conn)
            cmdtemp.CommandType = CommandType.StoredProcedure
            Dim sqlparam As SqlClient.SqlParameter

            sqlparam = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            sqlparam.Value = VELTEVIK_Cliente
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            sqlparam.Value = VELTEVIK_Empresa
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@idAnalisis", SqlDbType.BigInt)
            sqlparam.Value = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@IdPpto", SqlDbType.BigInt)
            ' Val reads the leading number of the text, so "12abc" gives 12 and non-numeric text
            ' gives 0.
            sqlparam.Value = Val(Me.TxtIdPpto.Text)
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            sqlparam.Value = Me.TxtPartida.Text
            cmdtemp.Parameters.Add(sqlparam)

            sqlparam = New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            sqlparam.Value = widrecnuevo
            cmdtemp.Parameters.Add(sqlparam)

            cmdtemp.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' These calls sit outside the Try, so the totals and fields are refreshed even when the
        ' procedure call failed.
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim fa As New FormAAyuda
        ' The key is set before Show, so it is already in place when the help form opens; the form
        ' is shown non-modally.
        VELTEVIK_LlaveActual = "FormEPartidasSub"
        fa.Show()
    End Sub
    ''' <summary>
    ''' Columns are chosen by fixed position, so reordering grid columns changes which decimal
    ''' setting applies. For each listed column the parameter value from NParammBuscar over dsN is
    ''' used as the decimal count of an "N" format; with 2, the value 1234.5 is shown as 1,234.50
    ''' where the culture groups with commas. Null or empty cells keep the default formatting, and
    ''' CDbl throws on non-numeric text.
    ''' </summary>
    Private Sub DGVRecursos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVRecursos.CellFormatting
        If e.ColumnIndex = 5 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDetCant_Cantidad", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 6 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                ' Columns 6 and 7 both use the unit-value decimals.
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDet_VUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 7 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDet_VUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 9 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDet_Porcent", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 10 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDet_PorcValor", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 11 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisis_ValorTotal", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Same scheme as the resources grid, with column 7 using the quantity decimals, column 8 the
    ''' unit-value decimals and column 9 the total-value decimals.
    ''' </summary>
    Private Sub DGVPartidas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVPartidas.CellFormatting

        If e.ColumnIndex = 7 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDetCant_Cantidad", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 8 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisisDet_VUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 9 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupAnalisis_ValorTotal", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

    End Sub


#End Region

End Class
