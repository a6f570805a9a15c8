' Edits one component line of a resource's recipe. The calling form passes the action, the parent
' resource and the component key through the shared VELTEVIK_ globals before it opens this dialog.
' In edit mode the line is read back through a stored procedure. The total is always recomputed as
' quantity times price, and saving writes the line through a second procedure. The form closes
' only when that save succeeds.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormERecReceta

    ''' <summary>
    ''' Copied from the global at load, so this form keeps its mode even after ButtonAyudaRec sets
    ''' the global to "Seleccionar".
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormERecReceta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERecReceta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VELTEVIK_LlaveActual: component resource (empty when new); LlaveActual2/3: the resource the recipe belongs to.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending an empty string turns a Nothing global into "", so the text boxes never
        ' receive Nothing.
        TxtIdRecOrigen.Text = VELTEVIK_LlaveActual2 & ""
        TxtNombreOrigen.Text = VELTEVIK_LlaveActual3 & ""
        TxtIdRec.Text = VELTEVIK_LlaveActual & ""
        ' Starting at "0" keeps Calcula_Total working on numbers before the user types anything.
        TxtCantidad.Text = "0"
        TxtPrecio.Text = "0"
        TxtTotal.Text = "0"
        ' Under Option Compare Text "editar" also matches. An empty key falls through to new-line
        ' behaviour even in edit mode. The key is locked and the picker disabled so an edited line
        ' cannot be moved to another component.
        If MOD_AccionActual = "Editar" And TxtIdRec.Text <> "" Then
            TxtIdRec.ReadOnly = True
            ButtonAyudaRec.Enabled = False
            Llena_Campos()
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim Cmd As New SqlCommand
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Cmd.CommandText = "exec TORVEREX_mrecrecetas_Editar @cliente, @empresa, @idrecOrigen, @IdRec"
        Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@idrecOrigen", TxtIdRecOrigen.Text)
        Cmd.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        Cmd.Connection = Conn
        dr = Cmd.ExecuteReader()
        ' If no row comes back, the fields keep their zero and empty defaults.
        If dr.Read() Then
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))
            ' A NULL quantity or price becomes 0 so Calcula_Total still gets numbers.
            TxtCantidad.Text = IIf(DBNull.Value.Equals(dr.Item("Cantidad")), 0, dr.Item("Cantidad"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(dr.Item("Precio")), 0, dr.Item("Precio"))
            TxtComentario.Text = IIf(DBNull.Value.Equals(dr.Item("Comentario")), "", dr.Item("Comentario"))
        End If
        dr.Close()
        Cierra_Coneccion()
        Calcula_Total()
    End Sub

    Private Sub ButtonAyudaRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRec.Click
        Dim F As New FormBRecursos
        ' The return globals are cleared first, so an empty VELTEVIK_varstr1 after the dialog
        ' means nothing was picked and the current fields are left as they were.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtIdRec.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
            TxtUnidad.Text = VELTEVIK_varstr3
        End If
    End Sub

    Private Sub TxtIdRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdRec.LostFocus
        ' In edit mode the key box is read-only, so the name and unit loaded by Llena_Campos are
        ' not looked up again.
        If TxtIdRec.ReadOnly Or Trim(TxtIdRec.Text) = "" Then Exit Sub
        TxtNombre.Text = Nombre_de_Recurso(Trim(TxtIdRec.Text))
        TxtUnidad.Text = Busca_Unidad(Trim(TxtIdRec.Text))
    End Sub

    ''' <summary>
    ''' One handler serves both boxes, so leaving either quantity or price refreshes the total.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus, TxtPrecio.LostFocus
        Calcula_Total()
    End Sub

    Private Sub Calcula_Total()
        ' Non-numeric input is reset to "0" rather than rejected. For example, "abc" times 5 gives
        ' 0, while 3 times 1.5 gives 4.5.
        If Not IsNumeric(TxtCantidad.Text) Then TxtCantidad.Text = "0"
        If Not IsNumeric(TxtPrecio.Text) Then TxtPrecio.Text = "0"
        TxtTotal.Text = CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Trim(TxtIdRec.Text) = "" Then
            MsgBox("Debe seleccionar el recurso.")
            Exit Sub
        End If
        ' The comparison ignores surrounding spaces and, under Option Compare Text, case, so "ab1"
        ' and "AB1 " count as the same resource.
        If Trim(TxtIdRec.Text) = Trim(TxtIdRecOrigen.Text) Then
            MsgBox("Un recurso no puede ser parte de su propia receta.")
            Exit Sub
        End If
        ' Recomputing here guarantees that the three values converted with CDbl below are numeric
        ' and that Total equals Cantidad times Precio.
        Calcula_Total()
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_mrecrecetas_Grabar @cliente,@empresa,@idrecOrigen,@IdRec,@Cantidad,@Precio,@Total,@Comentario"
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@idrecOrigen", Trim(TxtIdRecOrigen.Text))
            Cmd.Parameters.AddWithValue("@IdRec", Trim(TxtIdRec.Text))
            Cmd.Parameters.AddWithValue("@Cantidad", CDbl(TxtCantidad.Text))
            Cmd.Parameters.AddWithValue("@Precio", CDbl(TxtPrecio.Text))
            Cmd.Parameters.AddWithValue("@Total", CDbl(TxtTotal.Text))
            Cmd.Parameters.AddWithValue("@Comentario", Trim(TxtComentario.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()
        Me.Close()
    End Sub
End Class
