''' <summary>
''' Start of the main program: the working folders, the connection settings as FormLeeConeccion
''' reads them (FormLeeConeccion itself when none are stored), the sign-in (FormAcceso) and the
''' company and work (FormParametros) as ButtonUsuario_Click shows them, then the menu.
''' </summary>
Module Inicio

    Public Sub Main()
        Application.EnableVisualStyles()
        ConfiguracionInicial()

        If My.Settings.TORVEREX_DireccionBD = "" Then
            Dim fcon As New FormLeeConeccion
            fcon.ShowDialog()
        End If
        Lee_Coneccion()

        Dim f As New FormAcceso
        If f.ShowDialog() <> DialogResult.OK Then Return
        f.Close()
        Dim fparam As New FormParametros
        If fparam.ShowDialog() <> DialogResult.OK Then Return
        fparam.Close()

        Application.Run(New FormMenuPpal)
    End Sub

    ''' <summary>
    ''' The connection settings as FormLeeConeccion reads them, and the connection strings as
    ''' autenticarsistema builds them.
    ''' </summary>
    Public Sub Lee_Coneccion()
        VELTEVIK_Conn_ftp = decrypt(My.Settings.TORVEREX_DireccionBD)
        VELTEVIK_Conn_bdatos = decrypt(My.Settings.TORVEREX_NombreBD)
        VELTEVIK_Conn_usuario = decrypt(My.Settings.TORVEREX_UsuarioBD)
        VELTEVIK_Conn_clave = decrypt(My.Settings.TORVEREX_ClaveBD)
        VELTEVIK_Coneccion = "Data Source=" & VELTEVIK_Conn_ftp & "; Initial Catalog=" & VELTEVIK_Conn_bdatos & "; Persist Security Info=True; User ID=" & VELTEVIK_Conn_usuario & "; Password=" & VELTEVIK_Conn_clave
        VELTEVIK_ConexionAdm = "Data Source=" & VELTEVIK_Conn_ftp & "; Initial Catalog=Administracion; Persist Security Info=True; User ID=" & VELTEVIK_Conn_usuario & "; Password=" & VELTEVIK_Conn_clave
        VELTEVIK_ConexionSOPORTE = VELTEVIK_ConexionAdm
    End Sub

End Module
