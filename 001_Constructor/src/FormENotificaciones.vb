' Edits up to four approvers of one document type for a notification group and site, each with a
' Desde–Hasta range. Load takes the group and site from VELTEVIK_LlaveActual and
' VELTEVIK_LlaveActual2. In Editar mode it also fixes the document type and reads the saved row.
' The Usuario, Desde and Hasta helpers map the numbers 1 to 4 onto the matching text boxes, so
' reading, picking and saving all loop over the same slots, and ButtonGrabar writes all four slots
' in one call to TORVEREX_mnotificaciones_grabar.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormENotificaciones

    Public MOD_AccionActual As String
    ' Group of notifications (VELTEVIK_LlaveActual) and obra (VELTEVIK_LlaveActual2) given by FormBNotificaciones.
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object

    Private Sub FormENotificaciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormENotificaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        ComboTipoDoc.Items.Clear()
        ' Blank entries and repeats in aTipoDocAprobadores are skipped, so each type is listed
        ' once.
        For Each wtipo As String In aTipoDocAprobadores
            If wtipo <> "" AndAlso Not ComboTipoDoc.Items.Contains(wtipo) Then ComboTipoDoc.Items.Add(wtipo)
        Next
        If MOD_AccionActual = "Editar" Then
            ' The type must be set before Llena_Campos because it is the @tipodoc key of the read,
            ' and it is locked so a save cannot move the row to another type.
            ComboTipoDoc.Text = VELTEVIK_LlaveActual3 & ""
            ComboTipoDoc.Enabled = False
            Llena_Campos()
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim Cmd As New SqlCommand
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Cmd.CommandText = "exec TORVEREX_mnotificaciones_editar @cliente, @empresa, @obra, @llave, @tipodoc"
        Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@obra", If(MOD_LlaveActual2, ""))
        Cmd.Parameters.AddWithValue("@llave", MOD_LlaveActual)
        Cmd.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
        Cmd.Connection = Conn
        dr = Cmd.ExecuteReader()
        If dr.Read() Then
            For i As Integer = 1 To 4
                ' Null columns become an empty user or a 0 limit, so the boxes never receive
                ' DBNull.
                Usuario(i).Text = IIf(DBNull.Value.Equals(dr.Item("Usuario" & i)), "", dr.Item("Usuario" & i))
                Desde(i).Text = IIf(DBNull.Value.Equals(dr.Item("Desde" & i)), "0", dr.Item("Desde" & i))
                Hasta(i).Text = IIf(DBNull.Value.Equals(dr.Item("Hasta" & i)), "0", dr.Item("Hasta" & i))
            Next
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Function Usuario(ByVal n As Integer) As TextBox
        ' Me.Controls searches only controls placed directly on the form, so TxtUsuario1 to
        ' TxtUsuario4 must not sit inside a panel or group box; a name that is not found yields
        ' Nothing.
        Return CType(Me.Controls("TxtUsuario" & n), TextBox)
    End Function

    Private Function Desde(ByVal n As Integer) As TextBox
        Return CType(Me.Controls("TxtDesde" & n), TextBox)
    End Function

    Private Function Hasta(ByVal n As Integer) As TextBox
        Return CType(Me.Controls("TxtHasta" & n), TextBox)
    End Function

    Private Sub ButtonAyudaUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUsuario1.Click, ButtonAyudaUsuario2.Click, ButtonAyudaUsuario3.Click, ButtonAyudaUsuario4.Click
        Dim F As New FormBUsuarios
        ' The slot comes from the last character of the button's name, e.g. ButtonAyudaUsuario3
        ' gives 3 and fills TxtUsuario3; this only works for slots 1 to 9.
        Dim n As Integer = Val(Strings.Right(CType(sender, Button).Name, 1))
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        ' An empty VELTEVIK_varstr1 after the dialog means nothing was picked, so the box keeps
        ' its value.
        If VELTEVIK_varstr1 <> "" Then Usuario(n).Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If ComboTipoDoc.Text = "" Then
            MsgBox("Debe seleccionar el tipo de documento.")
            Exit Sub
        End If
        For i As Integer = 1 To 4
            ' Non-numeric limits are reset to 0 here so the CDbl calls below cannot fail on them.
            If Not IsNumeric(Desde(i).Text) Then Desde(i).Text = "0"
            If Not IsNumeric(Hasta(i).Text) Then Hasta(i).Text = "0"
        Next
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_mnotificaciones_grabar @cliente,@empresa,@obra,@llave,@tipodoc," & _
                "@Usuario1,@Desde1,@Hasta1,@Usuario2,@Desde2,@Hasta2,@Usuario3,@Desde3,@Hasta3,@Usuario4,@Desde4,@Hasta4"
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@obra", If(MOD_LlaveActual2, ""))
            Cmd.Parameters.AddWithValue("@llave", MOD_LlaveActual)
            Cmd.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
            For i As Integer = 1 To 4
                Cmd.Parameters.AddWithValue("@Usuario" & i, Trim(Usuario(i).Text))
                Cmd.Parameters.AddWithValue("@Desde" & i, CDbl(Desde(i).Text))
                Cmd.Parameters.AddWithValue("@Hasta" & i, CDbl(Hasta(i).Text))
            Next
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On an error the form stays open with the user's entries, and the connection is
            ' closed before leaving.
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()
        Me.Close()
    End Sub
End Class
