' Builds several detail lines for one saved purchase order in a grid and then stores them. On
' load, the order id comes from a shared global key and is locked, and the order's rate is fetched
' once through Busca_Cambio. Agregar opens the resource picker in selection mode and reads the
' chosen resource back from shared globals. Grabar checks every quantity first, then calls the
' save procedure once per row on one open connection, and closes the form only after the last row
' is stored.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Adds several lines to a purchase order at once (VELTEVIK_LlaveActual2 = IdOCabeza). Resources
''' are picked one by one into the grid, quantities and prices typed there, and Grabar saves each
''' row as a new line with TORVEREX_compocdetalle_Grabar.
''' </summary>
Public Class FormECompraOCEditMult
    Public MOD_AccionActual As String

    ''' <summary>
    ''' ClearMemory runs on every close, whether from Salir or after a successful save.
    ''' </summary>
    Private Sub FormECompraOCEditMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraOCEditMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" and applying Val turn a missing or non-numeric key into 0, which Grabar
        ' then refuses.
        TxtIdOCabeza.Text = Val(VELTEVIK_LlaveActual2 & "")
        TxtIdOCabeza.ReadOnly = True
        TxtCambio.ReadOnly = True
        ' Grabar parses this text with CDbl for every row, so it holds the Double returned here
        ' and stays read-only.
        TxtCambio.Text = Busca_Cambio(TxtIdOCabeza.Text)
        DGVLineas.AllowUserToAddRows = False
        DGVLineas.Columns("IdRec").ReadOnly = True
        DGVLineas.Columns("Nombre").ReadOnly = True
        DGVLineas.Columns("Unidad").ReadOnly = True
        ' Area and item per line only when the order works that way.
        Dim conDetalle As Boolean = (VELTEVIK_LlaveActual5 & "" = "True")
        DGVLineas.Columns("CodArea").Visible = conDetalle
        DGVLineas.Columns("CodPartida").Visible = conDetalle
    End Sub

    ' The order's rate (1 when it has none), which its lines take (FormECompraOCEdit too).
    Friend Shared Function Busca_Cambio(ByVal idOCabeza As String) As Double
        ' Starts at 1, so an order with no row or a NULL rate still gives a usable multiplier.
        Dim wcambio As Double = 1
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_compoccabeza_editar @Cliente, @Empresa, @IdOCabeza", Conn)
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdOCabeza", idOCabeza)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            If Not DBNull.Value.Equals(dr("Cambio")) Then wcambio = dr("Cambio")
        End If
        dr.Close()
        Cierra_Coneccion()
        ' A stored rate of 0 is also treated as 1, so PrecioPesos is never zeroed by the rate.
        If wcambio = 0 Then wcambio = 1
        Return wcambio
    End Function

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        Dim f1 As New FormBRecursos
        ' The picker returns the resource through these globals, so clearing them first lets an
        ' empty varstr1 mean nothing was chosen.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        If VELTEVIK_varstr1 = "" Then Exit Sub
        ' The packing unit starts as the resource's own unit with factor 1, as the request and agreement
        ' line editors fill it.
        DGVLineas.Rows.Add(VELTEVIK_varstr1, VELTEVIK_varstr2, VELTEVIK_varstr3, VELTEVIK_varstr3, 1, 0, 0, 0, "", "", "")
    End Sub

    Private Sub ButtonQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuitar.Click
        If IsNothing(DGVLineas.CurrentRow) Then Exit Sub
        DGVLineas.Rows.Remove(DGVLineas.CurrentRow)
    End Sub

    ''' <summary>
    ''' Returns v as a Double when IsNumeric accepts it, else vacio. For example, an empty Factor
    ''' cell with vacio 1 gives 1.
    ''' </summary>
    Private Function Numero(ByVal v As Object, ByVal vacio As Double) As Double
        If IsNumeric(v) Then Return CDbl(v)
        Return vacio
    End Function

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Stops before any query when the order id is 0.
        If Val(TxtIdOCabeza.Text) = 0 Then MsgBox("Debe grabar primero la Orden de Compra.") : Exit Sub
        ' Commits the cell still being typed, so its value is read below.
        DGVLineas.EndEdit()
        ' All quantities are checked before the connection opens. A row with quantity 0, a
        ' negative quantity or text stops the save with nothing written.
        For Each fila As DataGridViewRow In DGVLineas.Rows
            If Numero(fila.Cells("Cantidad").Value, 0) <= 0 Then
                MsgBox("Cantidad no válida para " & fila.Cells("Nombre").Value)
                Exit Sub
            End If
        Next
        Try
            Abre_Coneccion(False)
            For Each fila As DataGridViewRow In DGVLineas.Rows
                Dim cant As Double = Numero(fila.Cells("Cantidad").Value, 0)
                Dim prec As Double = Numero(fila.Cells("Precio").Value, 0)
                Dim desc As Double = Numero(fila.Cells("DescDet").Value, 0)
                Dim cmd As New SqlCommand("TORVEREX_compocdetalle_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@idocabeza", SqlDbType.BigInt).Value = Val(TxtIdOCabeza.Text)
                cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = fila.Cells("IdRec").Value & ""
                cmd.Parameters.Add("@uniembalaje", SqlDbType.VarChar, 20).Value = fila.Cells("UniEmbalaje").Value & ""
                cmd.Parameters.Add("@factor", SqlDbType.Money).Value = Numero(fila.Cells("Factor").Value, 1)
                cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = cant
                ' For example, price 10 at rate 950 stores 9500.
                cmd.Parameters.Add("@PrecioPesos", SqlDbType.Money).Value = prec * CDbl(TxtCambio.Text)
                cmd.Parameters.Add("@precio", SqlDbType.Money).Value = prec
                cmd.Parameters.Add("@descdet", SqlDbType.Money).Value = desc
                ' For example, quantity 3, price 10 and discount 5 give 3 × 10 × 0.95 = 28.50.
                cmd.Parameters.Add("@subtot", SqlDbType.Money).Value = Math.Round(cant * prec * (1 - desc / 100), 2)
                cmd.Parameters.Add("@notas", SqlDbType.VarChar, 60).Value = fila.Cells("Notas").Value & ""
                cmd.Parameters.Add("@EstadoLinea", SqlDbType.VarChar, 20).Value = aEstadoLinea(0)
                cmd.Parameters.Add("@IdSDetalle", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@IdSCotDetalle", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@CodArea", SqlDbType.VarChar, 15).Value = fila.Cells("CodArea").Value & ""
                cmd.Parameters.Add("@NomArea", SqlDbType.VarChar, 50).Value = ""
                cmd.Parameters.Add("@CodPartida", SqlDbType.VarChar, 20).Value = fila.Cells("CodPartida").Value & ""
                cmd.Parameters.Add("@NomPartida", SqlDbType.VarChar, 100).Value = ""
                Dim pAct As New SqlParameter("@IdODetalleAct", SqlDbType.BigInt)
                pAct.Direction = ParameterDirection.Output
                cmd.Parameters.Add(pAct)
                ' Each row is its own call. If a later row fails, rows already stored stay stored,
                ' the exception is shown, and the form stays open.
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
            ' Reached only when every row was saved.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
