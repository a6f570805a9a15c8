' Edits the three signature lines and three titles printed in a company's footer, for the company
' whose key is shared when the form opens. On load the form copies the shared action and key,
' blanks the six text boxes, disables saving for users without permission and then fills the boxes
' from a stored procedure. Saving sends the client, the copied key and the six texts to another
' stored procedure and closes the form only if that succeeds. The help button overwrites the
' shared key, so everything after load relies on the copy. With Option Compare Text, string
' comparisons such as the empty-key test ignore case.
Option Compare Text

Public Class FormEEmpresasPieFirma
#Region " Declaracion de Variables Privadas "
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared without a type, so it holds whatever the shared key held at load; it is compared
    ''' and sent as a string.
    ''' </summary>
    Public MOD_LlaveActual

#End Region

    Private Sub FormEEmpresasPieFirma_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEEmpresasPieFirma_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the close that follows a successful save.
        ClearMemory()
    End Sub

    Private Sub FormEEmpresasPieFirma_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Take a copy of the shared action and key on load, because the help button later
        ' overwrites VELTEVIK_LlaveActual with the form name; reads and saves must keep using the
        ' company key captured here.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual

        ' Clearing first means that with an empty key or no matching row the boxes are left blank,
        ' not holding designer text.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        Me.TxtPFirmaBG1.Text = ""
        Me.TxtPFirmaBG2.Text = ""
        Me.TxtPFirmaBG3.Text = ""
        Me.TxtTituloBG1.Text = ""
        Me.TxtTituloBG2.Text = ""
        Me.TxtTituloBG3.Text = ""
    End Sub

    Private Sub Llena_Campos()
        Dim ConsultaSQL As SqlClient.SqlCommand
        Dim Datos_Registro As SqlClient.SqlDataReader = Nothing
        Dim RegistroDatos As New DataSet

        ' An empty key, and Nothing, which compares equal to "" here, skips the query, so the form
        ' opens blank but a save still sends that key.
        If MOD_LlaveActual <> "" Then

            Abre_Coneccion(False) ' Conectarse al servido SQL
            Try
            ConsultaSQL = New SqlClient.SqlCommand                             ' Declarar la nueva consulta
            ConsultaSQL.CommandText = "exec TORVEREX_mempresaspiefirma_editar @cliente, @empresa" ' Instruccion SQL
            ' A null client is sent as an empty string rather than as no value.
            ConsultaSQL.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            ConsultaSQL.Parameters.AddWithValue("@empresa", CStr(MOD_LlaveActual))
            ConsultaSQL.Connection = Conn                                      ' Asignar la consulta SQL a la coneccion de SQL Server
            Datos_Registro = ConsultaSQL.ExecuteReader                         ' Ejecutar consulta y llenar el datareader

            ' Only the first returned row is used; if there are none, the cleared boxes stay
            ' empty.
            If Datos_Registro.Read() = True Then
                ' A database NULL becomes an empty string, because assigning DBNull to Text would
                ' fail.
                Me.TxtPFirmaBG1.Text = IIf(System.DBNull.Value.Equals(Datos_Registro.Item("PFirmaBG1")), "", Datos_Registro.Item("PFirmaBG1"))
                Me.TxtPFirmaBG2.Text = IIf(System.DBNull.Value.Equals(Datos_Registro.Item("PFirmaBG2")), "", Datos_Registro.Item("PFirmaBG2"))
                Me.TxtPFirmaBG3.Text = IIf(System.DBNull.Value.Equals(Datos_Registro.Item("PFirmaBG3")), "", Datos_Registro.Item("PFirmaBG3"))
                Me.TxtTituloBG1.Text = IIf(System.DBNull.Value.Equals(Datos_Registro.Item("TituloBG1")), "", Datos_Registro.Item("TituloBG1"))
                Me.TxtTituloBG2.Text = IIf(System.DBNull.Value.Equals(Datos_Registro.Item("TituloBG2")), "", Datos_Registro.Item("TituloBG2"))
                Me.TxtTituloBG3.Text = IIf(System.DBNull.Value.Equals(Datos_Registro.Item("TituloBG3")), "", Datos_Registro.Item("TituloBG3"))
            End If
            Finally
                ' The reader is closed before the connection, and both are closed even if a column
                ' read throws.
                If Datos_Registro IsNot Nothing Then Datos_Registro.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonGrabar.Click
        Dim consultasql As SqlClient.SqlCommand

        Try
            Abre_Coneccion(False)

            consultasql = New SqlClient.SqlCommand("TORVEREX_mempresaspiefirma_Grabar", Conn)
            consultasql.CommandType = CommandType.StoredProcedure
            ' The sizes cap what is sent: 10 characters for the keys and 30 for each text; longer
            ' text is cut to that length.
            Dim parametro_campo01 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parametro_campo01.Value = VELTEVIK_Cliente
            consultasql.Parameters.Add(parametro_campo01)
            Dim parametro_campo02 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parametro_campo02.Value = MOD_LlaveActual
            consultasql.Parameters.Add(parametro_campo02)
            Dim parametro_campo03 As New SqlClient.SqlParameter("@PFirmaBG1", SqlDbType.VarChar, 30)
            parametro_campo03.Value = Me.TxtPFirmaBG1.Text
            consultasql.Parameters.Add(parametro_campo03)
            Dim parametro_campo04 As New SqlClient.SqlParameter("@PFirmaBG2", SqlDbType.VarChar, 30)
            parametro_campo04.Value = Me.TxtPFirmaBG2.Text
            consultasql.Parameters.Add(parametro_campo04)
            Dim parametro_campo05 As New SqlClient.SqlParameter("@PFirmaBG3", SqlDbType.VarChar, 30)
            parametro_campo05.Value = Me.TxtPFirmaBG3.Text
            consultasql.Parameters.Add(parametro_campo05)
            Dim parametro_campo06 As New SqlClient.SqlParameter("@TituloBG1", SqlDbType.VarChar, 30)
            parametro_campo06.Value = Me.TxtTituloBG1.Text
            consultasql.Parameters.Add(parametro_campo06)
            Dim parametro_campo07 As New SqlClient.SqlParameter("@TituloBG2", SqlDbType.VarChar, 30)
            parametro_campo07.Value = Me.TxtTituloBG2.Text
            consultasql.Parameters.Add(parametro_campo07)
            Dim parametro_campo08 As New SqlClient.SqlParameter("@TituloBG3", SqlDbType.VarChar, 30)
            parametro_campo08.Value = Me.TxtTituloBG3.Text
            consultasql.Parameters.Add(parametro_campo08)

            ' The procedure's result set is ignored; the reader is opened only to run the call and
            ' is closed at once.
            consultasql.ExecuteReader().Close()

            ' Reached only if the save raised no error; on an error the message is shown and the
            ' form stays open with the user's edits.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' If Valida_Usuario returns False for these arguments, the user can still view the values but
    ''' cannot save them.
    ''' </summary>
    Private Sub Inicia_Usuario()
        ' Validamos las propiedades del usuario
        If Valida_Usuario("A1", 3) = False Then ButtonGrabar.Enabled = False

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim OPC_frmAAyuda As New FormAAyuda

        ' Set before Show so the form name is already in the shared key when the help form opens;
        ' this form keeps using MOD_LlaveActual.
        VELTEVIK_LlaveActual = "FormEEmpresasPieFirma"

        OPC_frmAAyuda.Show()
    End Sub

End Class
