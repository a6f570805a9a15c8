' Lets the user search the resource catalogue, tick several resources and give each one a quantity
' and unit price. Each ticked row is then written as a new analysis line through
' TORVEREX_obrapresupanalisis_Grabar with IdAnalisis 0. Load adds a tick column at the front of
' the grid and two editable columns at the end. Buscar binds a fresh search result and sets those
' two columns to 0, so a new search drops earlier ticks and amounts. Saving first validates every
' ticked row, then writes them one after another on one open connection, and closes the form only
' if the loop ends without an exception.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Adds several resources at once to the analysis of an item of a budget (ObraPresupAnalisis). The
''' resources are searched as in FormBRecursos; each checked one with a quantity becomes a line.
''' VELTEVIK_LlaveActual2 is the item (Partida) and VELTEVIK_LlaveActual3 the IdPpto.
''' </summary>
Public Class FormEPresupuestoRecursosEdit2
    Public MOD_AccionActual As String

    Private Sub FormEPresupuestoRecursosEdit2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPresupuestoRecursosEdit2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtPartida.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdPpto.Text = Val(VELTEVIK_LlaveActual3 & "")
        TxtPartida.Enabled = False
        TxtIdPpto.Enabled = False
        TxtIdRecB.Text = ""
        TxtNombreB.Text = ""
        ' The tick column is unbound, so its values live only in the grid rows and not in the
        ' search table.
        Dim ColSel As New DataGridViewCheckBoxColumn
        ColSel.Name = "Sel"
        ColSel.HeaderText = "Sel."
        DGVRecursos.Columns.Insert(0, ColSel)
        ' Quantity and unit price are unbound columns as well, added after the columns defined on
        ' the grid.
        For Each Nombre As String In New String() {"Cantidad", "PUnitario"}
            Dim Col As New DataGridViewTextBoxColumn
            Col.Name = Nombre
            Col.HeaderText = IIf(Nombre = "Cantidad", "Cantidad", "Precio Unitario")
            DGVRecursos.Columns.Add(Col)
        Next
        ' Every column except tick, quantity and price is read-only, so catalogue values cannot be
        ' changed before they are sent.
        For Each Columna As DataGridViewColumn In DGVRecursos.Columns
            Columna.ReadOnly = Not (Columna.Name = "Sel" Or Columna.Name = "Cantidad" Or Columna.Name = "PUnitario")
        Next
        ' With this off, binding a table shows only the columns already defined on the grid.
        DGVRecursos.AutoGenerateColumns = False
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_mrecursos_buscar @Cliente,@Empresa,@IdRec,@Nombre,@Clase,@NombreClase,@TipoCosto,@ConStock,@Vigente,@TipoUso", Conn)
        With da.SelectCommand.Parameters
            .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            .AddWithValue("@IdRec", TxtIdRecB.Text)
            .AddWithValue("@Nombre", TxtNombreB.Text)
            .AddWithValue("@Clase", "")
            .AddWithValue("@NombreClase", "")
            .AddWithValue("@TipoCosto", "")
            .AddWithValue("@ConStock", "")
            ' The search is limited to resources marked "Si" for Vigente; the other filters are
            ' passed empty.
            .AddWithValue("@Vigente", "Si")
            .AddWithValue("@TipoUso", "")
        End With
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVRecursos.DataSource = dt
        ' Each new result starts with quantity and price at 0 on every row.
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            Fila.Cells("Cantidad").Value = 0
            Fila.Cells("PUnitario").Value = 0
        Next
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Commits the cell being edited, so a tick or quantity typed just before clicking is
        ' counted.
        DGVRecursos.EndEdit()
        Dim Lista As New List(Of DataGridViewRow)
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            Dim Marcado As Object = Fila.Cells("Sel").Value
            ' A tick cell that was never touched can be Nothing or DBNull; both count as not
            ' ticked.
            If Marcado IsNot Nothing AndAlso Not DBNull.Value.Equals(Marcado) AndAlso CBool(Marcado) Then Lista.Add(Fila)
        Next
        If Lista.Count = 0 Then
            MsgBox("Debe marcar al menos un recurso.")
            Return
        End If
        ' All ticked rows are checked before anything is written. The first with quantity 0 stops
        ' the save, and so does non-numeric text, because Val("abc") is 0.
        For Each Fila As DataGridViewRow In Lista
            If Val(Fila.Cells("Cantidad").Value & "") = 0 Then
                MsgBox("Debe ingresar cantidad del recurso " & Fila.Cells("IdRec").Value & ".")
                Return
            End If
        Next
        Try
            Abre_Coneccion(False)
            For Each Fila As DataGridViewRow In Lista
                Dim Cantidad As Double = Val(Fila.Cells("Cantidad").Value & "")
                ' The price may be left at 0; that line is then saved with a total of 0.
                Dim PUnitario As Double = Val(Fila.Cells("PUnitario").Value & "")
                Dim cmd As New SqlCommand("TORVEREX_obrapresupanalisis_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Always 0, so every ticked row is sent as a new line.
                cmd.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                cmd.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
                cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
                cmd.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = Fila.Cells("IdRec").Value & ""
                cmd.Parameters.Add("@TipoCosto", SqlDbType.VarChar, 20).Value = Fila.Cells("TipoCosto").Value & ""
                cmd.Parameters.Add("@Cantidad", SqlDbType.Float).Value = Cantidad
                cmd.Parameters.Add("@PUnitario", SqlDbType.Money).Value = PUnitario
                ' The total is computed here rather than in the grid, rounded to 4 decimals: 3 ×
                ' 1.23456 = 3.70368 becomes 3.7037.
                cmd.Parameters.Add("@ValorTotal", SqlDbType.Money).Value = Math.Round(Cantidad * PUnitario, 4)
                cmd.Parameters.Add("@Comentario", SqlDbType.VarChar, 50).Value = ""
                ' The output Id is declared but its value is never read.
                cmd.Parameters.Add("@IdAnalisisAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
