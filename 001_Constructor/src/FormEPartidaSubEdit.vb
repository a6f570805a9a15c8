' Fills a sub-item form from the shared VELTEVIK_ values, reads the stored line when an IdDet is
' given, and saves through TORVEREX_obrapresupdet_GrabarSub. The subtotal is recomputed as
' quantity times unit price when either box loses focus, after a price is picked, and once more
' just before saving. A new line takes its order and group from the caller, and an edited line
' keeps the stored ones. The id returned by the procedure is written back before the form closes.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' One sub-item of an item of a budget (table ObraPresupDet, line that belongs to another item).
''' VELTEVIK_LlaveActual is the IdDet (0 for a new line), VELTEVIK_LlaveActual2 the area, VELTEVIK_LlaveActual3 the
''' IdPpto, VELTEVIK_LlaveActual4 the sub-item code when editing and VELTEVIK_LlaveActual5 the item it belongs to.
''' </summary>
Public Class FormEPartidaSubEdit
    Public MOD_AccionActual As String
    Public MOD_Orden As Double
    Public MOD_GrupoUbic As String
    Public MOD_PartidaPertenece As String

    Private Sub FormEPartidaSubEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPartidaSubEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDet.Text = Val(VELTEVIK_LlaveActual & "")
        TxtCodigoArea.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdPpto.Text = Val(VELTEVIK_LlaveActual3 & "")
        ' A new line takes this order number, which puts it last in the area.
        MOD_Orden = Val(VELTEVIK_varnum1 & "")
        ' Copied into a field now because ButtonAyudaPartida reuses VELTEVIK_varstr1 and
        ' VELTEVIK_varnum1 for the picker's results, which would otherwise replace the caller's
        ' group and order.
        MOD_GrupoUbic = VELTEVIK_varstr1 & ""
        MOD_PartidaPertenece = VELTEVIK_LlaveActual5 & ""
        TxtPartidaPertenece.Text = MOD_PartidaPertenece
        ' Keys, subtotal and parent item are shown but cannot be edited; the subtotal's value
        ' comes from Calcula_Total or from the stored row.
        For Each Caja As TextBox In New TextBox() {TxtIdDet, TxtCodigoArea, TxtIdPpto, TxtSubTotal, TxtPartidaPertenece}
            Caja.Enabled = False
        Next
        ComboTipoLinea.Items.Clear()
        ComboTipoLinea.Items.Add("Partida")
        ComboTipoLinea.Items.Add("Titulo")
        ComboTipoLinea.SelectedIndex = 0
        TxtPartida.Text = ""
        TxtCodigoPU.Text = ""
        TxtDescripcion.Text = ""
        TxtUnidad.Text = ""
        TxtCantidad.Text = 0
        TxtPUnitario.Text = 0
        TxtSubTotal.Text = 0
        TxtComentario.Text = ""
        ' A zero IdDet is a new line and keeps the blank defaults set above.
        If Val(TxtIdDet.Text) <> 0 Then
            Llena_Campos()
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_obrapresupdet_editar @IdDet", Conn)
        cmd.Parameters.AddWithValue("@IdDet", Val(TxtIdDet.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            ' A blank stored type is shown as Partida.
            ComboTipoLinea.Text = IIf(Campo(dr, "TipoLinea") = "", "Partida", Campo(dr, "TipoLinea"))
            TxtPartida.Text = Campo(dr, "Partida")
            TxtCodigoPU.Text = Campo(dr, "CodigoPU")
            TxtDescripcion.Text = Campo(dr, "Descripcion")
            TxtUnidad.Text = Campo(dr, "Unidad")
            TxtCantidad.Text = Val(Campo(dr, "Cantidad"))
            TxtPUnitario.Text = Val(Campo(dr, "PUnitario"))
            TxtSubTotal.Text = Val(Campo(dr, "SubTotal"))
            TxtComentario.Text = Campo(dr, "Comentario")
            ' Editing keeps the line's stored order and group, replacing the values copied from
            ' the caller.
            MOD_Orden = Val(Campo(dr, "Orden"))
            MOD_GrupoUbic = Campo(dr, "GrupoUbic")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPartida.Click
        Dim f As New FormBPartida2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The current code is passed to FormBPartida2; an empty VELTEVIK_varstr1 afterwards means
        ' nothing was picked.
        VELTEVIK_LlaveActual = TxtPartida.Text
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        If VELTEVIK_varstr1 <> "" Then
            TxtPartida.Text = VELTEVIK_varstr1
            TxtDescripcion.Text = VELTEVIK_varstr2
            TxtUnidad.Text = VELTEVIK_varstr3
            TxtPUnitario.Text = Val(VELTEVIK_varnum1 & "")
            Calcula_Total()
        End If
    End Sub

    Private Sub Calcula_Total()
        ' A non-numeric quantity or price counts as 0, and the product is rounded to four
        ' decimals: quantity 2.5 and price 1234.56789 give 3086.419725, stored as 3086.4197.
        TxtSubTotal.Text = Math.Round(CDbl(IIf(IsNumeric(TxtCantidad.Text), TxtCantidad.Text, 0)) * CDbl(IIf(IsNumeric(TxtPUnitario.Text), TxtPUnitario.Text, 0)), 4)
    End Sub

    Private Sub Montos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.Leave, TxtPUnitario.Leave
        Calcula_Total()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Only a Partida line needs a code; a Titulo line can be saved with just a description.
        If ComboTipoLinea.Text = "Partida" And TxtPartida.Text.Trim = "" Then
            MsgBox("Debe ingresar Partida.")
            Return
        End If
        If TxtDescripcion.Text.Trim = "" Then
            MsgBox("Debe ingresar Descripcion.")
            Return
        End If
        ' Recomputed here so the saved subtotal matches quantity and price even when no Leave
        ' event fired after the last change.
        Calcula_Total()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_obrapresupdet_GrabarSub", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@iddet", SqlDbType.BigInt).Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add("@codigoarea", SqlDbType.VarChar, 10).Value = TxtCodigoArea.Text
            cmd.Parameters.Add("@idppto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
            cmd.Parameters.Add("@tipolinea", SqlDbType.VarChar, 20).Value = ComboTipoLinea.Text
            cmd.Parameters.Add("@partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text.Trim
            cmd.Parameters.Add("@descripcion", SqlDbType.VarChar, 50).Value = TxtDescripcion.Text.Trim
            ' A non-numeric quantity is sent as 0 instead of failing the conversion.
            cmd.Parameters.Add("@cantidad", SqlDbType.Decimal).Value = CDec(CDbl(IIf(IsNumeric(TxtCantidad.Text), TxtCantidad.Text, 0)))
            cmd.Parameters.Add("@subtotal", SqlDbType.Decimal).Value = CDec(CDbl(IIf(IsNumeric(TxtSubTotal.Text), TxtSubTotal.Text, 0)))
            cmd.Parameters.Add("@comentario", SqlDbType.VarChar, 50).Value = TxtComentario.Text
            cmd.Parameters.Add("@orden", SqlDbType.Decimal).Value = CDec(MOD_Orden)
            cmd.Parameters.Add("@idpptoFrom", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
            ' A zero IdDet marks an insert (NUEVA); any other value marks an update (EDITA) of
            ' that line.
            cmd.Parameters.Add("@tipoact", SqlDbType.VarChar, 10).Value = IIf(Val(TxtIdDet.Text) = 0, "NUEVA", "EDITA")
            cmd.Parameters.Add("@grupoubic", SqlDbType.VarChar, 10).Value = MOD_GrupoUbic
            cmd.Parameters.Add("@CodigoPU", SqlDbType.VarChar, 20).Value = TxtCodigoPU.Text
            cmd.Parameters.Add("@PartidaPertenece", SqlDbType.VarChar, 15).Value = MOD_PartidaPertenece
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdDetAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The @IdDetAct output holds the id of the saved line and can be read only after
            ' ExecuteNonQuery has run.
            TxtIdDet.Text = prmAct.Value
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
