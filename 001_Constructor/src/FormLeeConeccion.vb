''' <summary>
''' Lets the user view and edit the database connection settings, which are stored encrypted in
''' My.Settings. On load, each stored value is decrypted into its textbox. Grabar encrypts the
''' textboxes, saves the settings, then decrypts them back into the VELTEVIK_Conn globals and builds
''' VELTEVIK_Coneccion from them. Priririx only copies the VELTEVIK_Torverex values into the
''' textboxes, and Salir ends the program.
''' </summary>
Public Class FormLeeConeccion
    ''' <summary>
    ''' VELTEVIK_Conn globals change only after Save; if any step throws, the exception text shows and
    ''' the dialog stays open.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Try
            My.Settings.TORVEREX_DireccionBD = encript(TxtDireccionIP.Text)
            My.Settings.TORVEREX_NombreBD = encript(TxtNombreBD.Text)
            My.Settings.TORVEREX_UsuarioBD = encript(TxtUsuarioBD.Text)
            My.Settings.TORVEREX_ClaveBD = encript(TxtClaveBD.Text)
            My.Settings.Save()

            ' The globals come from the settings just saved, not straight from the textboxes.
            VELTEVIK_Conn_ftp = decrypt(My.Settings.TORVEREX_DireccionBD)
            VELTEVIK_Conn_bdatos = decrypt(My.Settings.TORVEREX_NombreBD)
            VELTEVIK_Conn_usuario = decrypt(My.Settings.TORVEREX_UsuarioBD)
            VELTEVIK_Conn_clave = decrypt(My.Settings.TORVEREX_ClaveBD)
            ' With address srv1, catalog db1, user u and password p, this gives "Data Source=srv1;
            ' Initial Catalog=db1; Persist Security Info=True; User ID=u; Password=p".
            VELTEVIK_Coneccion = "Data Source=" & VELTEVIK_Conn_ftp & "; Initial Catalog=" & VELTEVIK_Conn_bdatos & "; Persist Security Info=True; User ID=" & VELTEVIK_Conn_usuario & "; Password=" & VELTEVIK_Conn_clave

            Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub FormLeeConeccion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cal As Encriptacion = New Encriptacion("PPP", "-"c)
        TxtDireccionIP.Text = decrypt(My.Settings.TORVEREX_DireccionBD)
        TxtNombreBD.Text = decrypt(My.Settings.TORVEREX_NombreBD)
        TxtUsuarioBD.Text = decrypt(My.Settings.TORVEREX_UsuarioBD)
        TxtClaveBD.Text = decrypt(My.Settings.TORVEREX_ClaveBD)
    End Sub

    Private Sub ButtonPriririx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPriririx.Click
        ' Nothing is stored until Grabar is clicked.
        TxtDireccionIP.Text = VELTEVIK_Torverex_ftp
        TxtNombreBD.Text = VELTEVIK_Torverex_bdatos
        TxtUsuarioBD.Text = VELTEVIK_Torverex_usuario
        TxtClaveBD.Text = VELTEVIK_Torverex_clave
    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this dialog.
    ''' </summary>
    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        End
    End Sub
End Class
