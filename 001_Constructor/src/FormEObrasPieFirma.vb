' Loads and saves the three signers and three titles of one site. Load blanks the six boxes and
' caps them at 30 characters to match the VarChar(30) parameters of
' TORVEREX_mobraspiefirma_Grabar. It disables saving when Valida_Usuario("A1", 3) returns False,
' then reads the stored values. A site with no saved block shows empty boxes, and a save sends all
' six values at once.
Option Compare Text
''' <summary>
''' Signature block of a site (VELTEVIK_LlaveActual = Obra), the site counterpart of
''' FormEEmpresasPieFirma: three signers with their titles.
''' </summary>
Public Class FormEObrasPieFirma
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the site code as a string because Load appends an empty string to
    ''' VELTEVIK_LlaveActual, so Nothing becomes an empty code.
    ''' </summary>
    Public MOD_LlaveActual

    Private Sub FormEObrasPieFirma_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEObrasPieFirma_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual & ""
        Me.Text = "Pie de Firma " & VELTEVIK_NombreCR.Trim & " " & MOD_LlaveActual
        For Each t As TextBox In New TextBox() {TxtPFirmaBG1, TxtPFirmaBG2, TxtPFirmaBG3, TxtTituloBG1, TxtTituloBG2, TxtTituloBG3}
            t.Text = ""
            t.MaxLength = 30
        Next
        If Valida_Usuario("A1", 3) = False Then ButtonGrabar.Enabled = False
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        ' With no site code there is nothing to look up, and the boxes stay blank.
        If MOD_LlaveActual = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_mobraspiefirma_Editar @cliente,@empresa,@obra", Conn)
            cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            cmd.Parameters.AddWithValue("@obra", CStr(MOD_LlaveActual))
            dr = cmd.ExecuteReader
            If dr.Read() Then
                ' Null columns are shown as empty text.
                TxtPFirmaBG1.Text = IIf(DBNull.Value.Equals(dr("PFirmaBG1")), "", dr("PFirmaBG1"))
                TxtPFirmaBG2.Text = IIf(DBNull.Value.Equals(dr("PFirmaBG2")), "", dr("PFirmaBG2"))
                TxtPFirmaBG3.Text = IIf(DBNull.Value.Equals(dr("PFirmaBG3")), "", dr("PFirmaBG3"))
                TxtTituloBG1.Text = IIf(DBNull.Value.Equals(dr("TituloBG1")), "", dr("TituloBG1"))
                TxtTituloBG2.Text = IIf(DBNull.Value.Equals(dr("TituloBG2")), "", dr("TituloBG2"))
                TxtTituloBG3.Text = IIf(DBNull.Value.Equals(dr("TituloBG3")), "", dr("TituloBG3"))
            End If
        Finally
            If dr IsNot Nothing Then dr.Close()
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonGrabar.Click
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mobraspiefirma_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            ' The key is sent as text of up to 10 characters, the same code that Llena_Campos
            ' reads back.
            cmd.Parameters.Add("@obra", SqlDbType.VarChar, 10).Value = CStr(MOD_LlaveActual)
            cmd.Parameters.Add("@PFirmaBG1", SqlDbType.VarChar, 30).Value = TxtPFirmaBG1.Text
            cmd.Parameters.Add("@PFirmaBG2", SqlDbType.VarChar, 30).Value = TxtPFirmaBG2.Text
            cmd.Parameters.Add("@PFirmaBG3", SqlDbType.VarChar, 30).Value = TxtPFirmaBG3.Text
            cmd.Parameters.Add("@TituloBG1", SqlDbType.VarChar, 30).Value = TxtTituloBG1.Text
            cmd.Parameters.Add("@TituloBG2", SqlDbType.VarChar, 30).Value = TxtTituloBG2.Text
            cmd.Parameters.Add("@TituloBG3", SqlDbType.VarChar, 30).Value = TxtTituloBG3.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The form closes only after a successful save; on an error the connection is closed
            ' and the entered text stays for another try.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
