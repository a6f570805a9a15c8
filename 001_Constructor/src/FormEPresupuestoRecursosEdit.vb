' Edits one resource line of the analysis of a budget item and saves it with
' TORVEREX_obrapresupanalisis_Grabar. Load takes the analysis Id, item and budget from the
' VELTEVIK_ globals and clears the boxes. Only for a non-zero Id does Llena_Campos read the stored
' line, keyed by client, company, budget, item and Id together. The resource is picked through
' FormBRecursos, ValorTotal is recomputed from quantity and unit price, and a successful save
' closes the form.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' One resource of the analysis of an item of a budget (table ObraPresupAnalisis). VELTEVIK_AccionActual is
''' "Nuevo" or "Editar", VELTEVIK_LlaveActual the IdAnalisis (0 for a new line), VELTEVIK_LlaveActual2 the
''' item (Partida) and VELTEVIK_LlaveActual3 the IdPpto.
''' </summary>
Public Class FormEPresupuestoRecursosEdit
    ''' <summary>
    ''' Lets the form restore VELTEVIK_AccionActual after the resource lookup changes it.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormEPresupuestoRecursosEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPresupuestoRecursosEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val turns a missing key into 0, which marks a new line for the check below.
        TxtIdAnalisis.Text = Val(VELTEVIK_LlaveActual & "")
        TxtPartida.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdPpto.Text = Val(VELTEVIK_LlaveActual3 & "")
        For Each Caja As TextBox In New TextBox() {TxtIdAnalisis, TxtPartida, TxtIdPpto, TxtNombre, TxtUnidad, TxtValorTotal}
            Caja.Enabled = False
        Next
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtTipoCosto.Text = ""
        TxtCantidad.Text = 0
        TxtPUnitario.Text = 0
        TxtValorTotal.Text = 0
        TxtComentario.Text = ""
        ' Existing lines are read back; a new line keeps the empty and zero defaults.
        If Val(TxtIdAnalisis.Text) <> 0 Then
            Llena_Campos()
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        ' Unlike the sub-analysis form, this read passes the budget, item, client and company
        ' along with the Id.
        Dim cmd As New SqlCommand("exec TORVEREX_obrapresupanalisis_editar @Cliente,@Empresa,@IdPpto,@Partida,@IdAnalisis", Conn)
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        cmd.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        cmd.Parameters.AddWithValue("@IdAnalisis", Val(TxtIdAnalisis.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' If no row comes back, the defaults set in Load stay on screen.
        If dr.Read Then
            TxtIdRec.Text = Campo(dr, "IdRec")
            TxtNombre.Text = Campo(dr, "Nombre")
            TxtUnidad.Text = Campo(dr, "Unidad")
            TxtTipoCosto.Text = Campo(dr, "TipoCosto")
            TxtCantidad.Text = Val(Campo(dr, "Cantidad"))
            TxtPUnitario.Text = Val(Campo(dr, "PUnitario"))
            TxtValorTotal.Text = Val(Campo(dr, "ValorTotal"))
            TxtComentario.Text = Campo(dr, "Comentario")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim f As New FormBRecursos
        ' Cleared so an unchanged empty value after the dialog means nothing was chosen.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        If VELTEVIK_varstr1 <> "" Then
            TxtIdRec.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
            TxtUnidad.Text = VELTEVIK_varstr3
            TxtTipoCosto.Text = VELTEVIK_varstr4
        End If
    End Sub

    Private Sub Calcula_Total()
        ' Each box counts as 0 when not numeric, and the result is rounded to 4 decimals. For
        ' example, 3 × 2.12345 = 6.37035 becomes 6.3704 or 6.3703, depending on how Math.Round
        ' treats that midpoint in binary.
        TxtValorTotal.Text = Math.Round(CDbl(IIf(IsNumeric(TxtCantidad.Text), TxtCantidad.Text, 0)) * CDbl(IIf(IsNumeric(TxtPUnitario.Text), TxtPUnitario.Text, 0)), 4)
    End Sub

    Private Sub Montos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.Leave, TxtPUnitario.Leave
        Calcula_Total()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A resource code is the only required input.
        If TxtIdRec.Text.Trim = "" Then
            MsgBox("Debe seleccionar Recurso.")
            Return
        End If
        ' Brings the total in line with quantity and price before they are sent.
        Calcula_Total()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_obrapresupanalisis_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' 0 for a new line; otherwise the Id that was loaded.
            cmd.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = Val(TxtIdAnalisis.Text)
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
            cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
            cmd.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text.Trim
            cmd.Parameters.Add("@TipoCosto", SqlDbType.VarChar, 20).Value = TxtTipoCosto.Text
            cmd.Parameters.Add("@Cantidad", SqlDbType.Float).Value = CDbl(IIf(IsNumeric(TxtCantidad.Text), TxtCantidad.Text, 0))
            cmd.Parameters.Add("@PUnitario", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtPUnitario.Text), TxtPUnitario.Text, 0))
            cmd.Parameters.Add("@ValorTotal", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtValorTotal.Text), TxtValorTotal.Text, 0))
            cmd.Parameters.Add("@Comentario", SqlDbType.VarChar, 50).Value = TxtComentario.Text
            ' The procedure reports the saved line's Id here.
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdAnalisisAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdAnalisis.Text = prmAct.Value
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
