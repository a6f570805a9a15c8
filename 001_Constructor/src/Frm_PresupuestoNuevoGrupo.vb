' Adds a "Grupo" line to a budget through a stored procedure and, when a reference detail is
' given, links the new line under it. Desplegar stores area, budget, reference and order, shows
' the form modally and returns whether the insert succeeded. ButtonGrabar_Click sends the
' description and code text boxes, reads the new identifiers back, then calls AsociarDetalle. Each
' method opens the shared Conn only if it is closed and closes it afterwards.
Imports System.Data.SqlClient
Public Class frm_PresupuestoNuevoGrupo
    Dim miIdRef As Integer
    Dim miIdPpto As Integer
    Dim miArea As String
    Dim miOrden As Double
    ''' <summary>
    ''' Starts False and only becomes True after the procedure executes, so a cancelled dialog
    ''' returns False.
    ''' </summary>
    Dim Retorno As Boolean

    Public Function Desplegar(ByVal Area As String, ByVal Idppto As Integer, ByVal IdRef As Integer, ByVal Orden As Double) As Boolean
        miIdRef = IdRef
        miArea = Area
        miIdPpto = Idppto
        miOrden = Orden
        Call Me.ShowDialog()

        Return Retorno
    End Function

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        Dim iddet As Integer = 0
        ' Receives @IdObraPresupDetaCT after the insert; this value, not iddet, becomes the child
        ' passed to AsociarDetalle.
        Dim idObraPresupDetaCT As Decimal = 0

        'formato4p
        Dim Escritura As New SqlCommand("TORVEREX_obrapresupdet_Grabar", Conn)
        Escritura.CommandType = System.Data.CommandType.StoredProcedure
        Escritura.Parameters.Add("@codigoarea", SqlDbType.VarChar, 10).Value = miArea
        Escritura.Parameters.Add("@idppto", SqlDbType.BigInt).Value = miIdPpto
        Escritura.Parameters.Add("@tipolinea", SqlDbType.VarChar, 20).Value = "Grupo"
        Escritura.Parameters.Add("@partida", SqlDbType.VarChar, 20).Value = ""
        Escritura.Parameters.Add("@descripcion", SqlDbType.VarChar, 50).Value = Me.TxtDescripcion.Text
        Escritura.Parameters.Add("@cantidad", SqlDbType.Money).Value = 0
        Escritura.Parameters.Add("@subtotal", SqlDbType.Money).Value = 0
        Escritura.Parameters.Add("@comentario", SqlDbType.VarChar, 50).Value = ""
        Escritura.Parameters.Add("@orden", SqlDbType.Money).Value = miOrden
        Escritura.Parameters.Add("@grupoubic", SqlDbType.VarChar, 10).Value = ""
        Escritura.Parameters.Add("@CodigoPU", SqlDbType.VarChar, 20).Value = Me.TxtCodigoPU.Text
        ' These two get no input value; the values the procedure assigns to them are read back
        ' after execution.
        Escritura.Parameters.Add("@IdDetAct", SqlDbType.Int).Direction = ParameterDirection.InputOutput
        Escritura.Parameters.Add("@IdObraPresupDetaCT", SqlDbType.BigInt).Direction = ParameterDirection.InputOutput

        Try
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Escritura.ExecuteNonQuery()
            iddet = Escritura.Parameters("@IdDetAct").Value
            idObraPresupDetaCT = Escritura.Parameters("@IdObraPresupDetaCT").Value
            Retorno = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Retorno = False
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

        ' Runs after the Finally has closed Conn, so AsociarDetalle reopens it; skipped when no
        ' reference id was given or the insert failed.
        If miIdRef <> 0 AndAlso Retorno Then Call AsociarDetalle(miIdRef, idObraPresupDetaCT)

    End Sub
    ''' <summary>
    ''' A failure here is only shown in a message box; Retorno stays True, so Desplegar still
    ''' reports success.
    ''' </summary>
    Private Sub AsociarDetalle(ByVal IDOrigen As Long, ByVal IDHijo As Long)


        'agrega lassoc requeridas
        Dim Escritura2 As New SqlCommand("LORVIBEX_obrapresupdet_AgregaGrupo", Conn)
        Escritura2.Parameters.Add("@Iddet", SqlDbType.Int).Value = IDHijo
        Escritura2.Parameters.Add("@idref", SqlDbType.Int).Value = IDOrigen
        Escritura2.Parameters.Add("@idppto", SqlDbType.Int).Value = miIdPpto
        Escritura2.CommandType = CommandType.StoredProcedure
        Try
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Escritura2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Sub

End Class
