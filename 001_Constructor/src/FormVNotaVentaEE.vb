' A modal dialog for one line of a sales document that loads, recalculates, saves or deletes that
' line through stored procedures. Load takes its keys from globals and fills the fields only for
' an existing line. Calcula derives the subtotal from quantity, price and discount percentage. It
' runs when any of those boxes loses focus, after a product is picked, and again just before
' saving. Grabar validates the fields, sends the line, reads its id back and closes the dialog,
' while Eliminar deletes the line after confirmation and also closes.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVNotaVentaEE
    Public MOD_AccionActual As String

    Private Sub FormVNotaVentaEE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVNotaVentaEE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The line comes in VELTEVIK_LlaveActual (0 for a new one) and its document in VELTEVIK_LlaveActual2.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Concatenating "" turns Nothing into "", so Val gives 0 when the caller set no key.
        TxtIdODetalle.Text = Val(VELTEVIK_LlaveActual & "")
        TxtIdOCabeza.Text = Val(VELTEVIK_LlaveActual2 & "")
        ' Starting values for a new line, which Llena_Campos overwrites when the line already
        ' exists.
        TxtCantidad.Text = "1"
        TxtPrecio.Text = "0"
        TxtDescDet.Text = "0"
        TxtSubTot.Text = "0"
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        ' Line id 0 means a new line with nothing to load, so the defaults stay.
        If Val(TxtIdODetalle.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_Ventaocdetalle_editar @IdODetalle", Conn)
        Cmd.Parameters.AddWithValue("@IdODetalle", Val(TxtIdODetalle.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            If Rd.Read() Then
                TxtIdRec.Text = IIf(DBNull.Value.Equals(Rd("IdRec")), "", Rd("IdRec"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(Rd("Nombre")), "", Rd("Nombre"))
                TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(Rd("UniEmbalaje")), "", Rd("UniEmbalaje"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Rd("Notas")), "", Rd("Notas"))
                ' NULL numeric columns show as 0, and NULL text columns show as "".
                TxtCantidad.Text = IIf(DBNull.Value.Equals(Rd("Cantidad")), 0, Rd("Cantidad"))
                TxtPrecio.Text = IIf(DBNull.Value.Equals(Rd("Precio")), 0, Rd("Precio"))
                TxtDescDet.Text = IIf(DBNull.Value.Equals(Rd("DescDet")), 0, Rd("DescDet"))
                TxtSubTot.Text = IIf(DBNull.Value.Equals(Rd("SubTot")), 0, Rd("SubTot"))
            End If
            Rd.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Calcula()
        If IsNumeric(TxtCantidad.Text) And IsNumeric(TxtPrecio.Text) And IsNumeric(TxtDescDet.Text) Then
            ' For quantity 3, price 100 and discount 10 the result is 300 - 30 = 270, shown as
            ' "270.00" with the current culture's separators. Any non-numeric box leaves the
            ' previous subtotal untouched.
            TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100)).ToString("N2")
        End If
    End Sub

    Private Sub Grabar()
        If Trim(TxtNombre.Text) = "" Then
            MsgBox("Debe ingresar el producto.")
            Exit Sub
        End If
        ' This check comes first so that the CDbl conversions below cannot fail on typed text.
        If Not (IsNumeric(TxtCantidad.Text) And IsNumeric(TxtPrecio.Text) And IsNumeric(TxtDescDet.Text)) Then
            MsgBox("Cantidad, precio y descuento deben ser numéricos.")
            Exit Sub
        End If
        ' Recomputed here so the saved subtotal matches the fields even if no box lost focus.
        Calcula()
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_Ventaocdetalle_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim pId As New SqlParameter("@IdODetalle", SqlDbType.BigInt)
            ' Sends 0 for a new line. Whatever the procedure leaves in this parameter is copied
            ' back to TxtIdODetalle after execution.
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdODetalle.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@IdOCabeza", Val(TxtIdOCabeza.Text))
            Cmd.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@UniEmbalaje", TxtUniEmbalaje.Text)
            Cmd.Parameters.AddWithValue("@Factor", 1)
            Cmd.Parameters.AddWithValue("@Cantidad", CDbl(TxtCantidad.Text))
            Cmd.Parameters.AddWithValue("@Precio", CDbl(TxtPrecio.Text))
            Cmd.Parameters.AddWithValue("@DescDet", CDbl(TxtDescDet.Text))
            Cmd.Parameters.AddWithValue("@SubTot", CDbl(TxtSubTot.Text))
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@EstadoLinea", aEstadoDoc(1))
            Cmd.ExecuteNonQuery()
            TxtIdODetalle.Text = pId.Value
            MOD_AccionActual = "Editar"
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' On failure the connection is closed and the dialog stays open, so the user can
            ' correct the fields and retry.
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub Eliminar()
        ' A line that was never saved has nothing to delete.
        If Val(TxtIdODetalle.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina la línea?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_Ventaocdetalle_Eliminar @IdODetalle", Conn)
            Cmd.Parameters.AddWithValue("@IdODetalle", Val(TxtIdODetalle.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs whether or not the delete failed, so the dialog closes even after an error message.
        Cierra_Coneccion()
        Me.Close()
    End Sub

    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        ' The product list hands back code, name and unit in VELTEVIK_varstr1..3 and its price in VELTEVIK_varnum1.
        Dim f As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        ' This overwrites VELTEVIK_LlaveActual6, which the calling form sets as its freight flag
        ' before opening this dialog.
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' An empty code means nothing was picked, so the current fields are kept.
        If VELTEVIK_varstr1 = "" Then Exit Sub
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUniEmbalaje.Text = VELTEVIK_varstr3
        ' A returned price of 0 keeps the price already typed.
        If VELTEVIK_varnum1 <> 0 Then TxtPrecio.Text = VELTEVIK_varnum1
        Calcula()
    End Sub

    Private Sub Campos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus, TxtPrecio.LostFocus, TxtDescDet.LostFocus
        Calcula()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
