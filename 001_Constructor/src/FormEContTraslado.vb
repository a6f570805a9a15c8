' Lists the documents that TORVEREX_compdoccabeza_BuscarTraslado returns for a site, year, month
' and book (Compras or Ventas). The user ticks them in a checkbox column added at load, and each
' ticked one is sent to TORVEREX_compdoccabeza_Trasladar. Load fills the site list and sets
' defaults from the session values (VELTEVIK_*). ButtonBuscar fills the grid, ButtonTodos ticks
' every row, and ButtonTrasladar checks the month and the period before sending anything. Option
' Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Brings the purchase or sales documents entered at a site, and not yet in accounting, into the
''' auxiliary book of a month: each checked document becomes a book document
''' (TORVEREX_compdoccabeza_Trasladar).
''' </summary>
Public Class FormEContTraslado

    Private Sub FormEContTraslado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContTraslado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The site label takes the session's caption when one is set; otherwise the existing text
        ' stays.
        If VELTEVIK_NombreCR & "" <> "" Then LblComboObra.Text = VELTEVIK_NombreCR
        Llena_Obras()
        ' Set after Llena_Obras binds the list, so the binding does not replace the session's
        ' site.
        ComboObra.Text = VELTEVIK_Obra & ""
        ComboLibro.Items.Clear()
        ComboLibro.Items.Add("Compras")
        ComboLibro.Items.Add("Ventas")
        ComboLibro.SelectedIndex = 0
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtMes.Text = Month(VELTEVIK_Fecha)
        Dim ColSel As New DataGridViewCheckBoxColumn
        ColSel.Name = "Sel"
        ColSel.HeaderText = "Sel."
        ' The checkbox column goes in at position 0 and is the only editable one, because the loop
        ' below makes every other column read-only. AutoGenerateColumns is off, so a bound table
        ' fills only the columns already in the grid, including the IdCabeza column that the
        ' transfer reads.
        DGVBuscar.Columns.Insert(0, ColSel)
        For Each Columna As DataGridViewColumn In DGVBuscar.Columns
            Columna.ReadOnly = (Columna.Name <> "Sel")
        Next
        DGVBuscar.AutoGenerateColumns = False
        ' Without the H6 level 2 permission from Valida_Usuario, the user can still search and
        ' tick but cannot transfer.
        If Not Valida_Usuario("H6", 2) Then
            ButtonTrasladar.Enabled = False
        End If
    End Sub

    Private Sub Llena_Obras()
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_admin_usuariosempobras_Llena @Cliente,@Usuario,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Try
            da.Fill(ds, "obras")
            ComboObra.DataSource = ds.Tables("obras")
            ComboObra.DisplayMember = "Obra"
            ComboObra.ValueMember = "Obra"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' Year and month go through Val, so a blank or non-numeric box is sent as 0; the site and
        ' book are sent as their displayed text.
        Dim da As New SqlDataAdapter("exec TORVEREX_compdoccabeza_BuscarTraslado @Cliente,@Empresa,@Obra,@Ano,@Mes,@Libro", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", ComboObra.Text)
        da.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        da.SelectCommand.Parameters.AddWithValue("@Mes", Val(TxtMes.Text))
        da.SelectCommand.Parameters.AddWithValue("@Libro", ComboLibro.Text)
        Dim dt As New DataTable
        Try
            ' If the query fails, the empty table is still bound, which clears the grid.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTodos.Click
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            Fila.Cells("Sel").Value = True
        Next
    End Sub

    Private Sub ButtonTrasladar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrasladar.Click
        ' Commits a checkbox that is still being edited; otherwise the last click would not be in
        ' Value yet.
        DGVBuscar.EndEdit()
        Dim Lista As New List(Of DataGridViewRow)
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            Dim Marcado As Object = Fila.Cells("Sel").Value
            ' A checkbox cell that was never clicked holds Nothing or DBNull, so both count as
            ' unticked before CBool runs.
            If Marcado IsNot Nothing AndAlso Not DBNull.Value.Equals(Marcado) AndAlso CBool(Marcado) Then Lista.Add(Fila)
        Next
        If Lista.Count = 0 Then
            MsgBox("Debe marcar al menos un documento.")
            Return
        End If
        ' Val turns the text into a number: "13" gives 13 and "abc" gives 0, and both are rejected
        ' here.
        If Val(TxtMes.Text) < 1 Or Val(TxtMes.Text) > 12 Then
            MsgBox("Mes no valido.")
            Return
        End If
        ' When CHEQUEA_PERIODO returns False for this month and year, the transfer stops before
        ' any document is sent.
        If Not CHEQUEA_PERIODO(Val(TxtMes.Text), Val(TxtAno.Text)) Then
            MsgBox("Periodo cerrado.")
            Return
        End If
        Dim Cantidad As Integer = 0
        Try
            Abre_Coneccion(False)
            ' One stored-procedure call per ticked row, all on the same connection. The book, year
            ' and month come from the form and not from the row, so every ticked document goes to
            ' the same month.
            For Each Fila As DataGridViewRow In Lista
                Dim cmd As New SqlCommand("TORVEREX_compdoccabeza_Trasladar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdCabeza", SqlDbType.BigInt).Value = Fila.Cells("IdCabeza").Value
                cmd.Parameters.Add("@Libro", SqlDbType.VarChar, 20).Value = ComboLibro.Text
                cmd.Parameters.Add("@Ano", SqlDbType.Int).Value = Val(TxtAno.Text)
                cmd.Parameters.Add("@Mes", SqlDbType.Int).Value = Val(TxtMes.Text)
                cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
                cmd.Parameters.Add("@IdLibroCabezaAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                Cantidad += 1
            Next
        Catch ex As Exception
            ' An error stops the loop. Documents already sent stay transferred and Cantidad counts
            ' only those, so a failure on the third of five reports 2.
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        MsgBox("Documentos trasladados: " & Cantidad)
        ' Reloading rebinds the grid, which clears all ticks.
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
