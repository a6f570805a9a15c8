' Shows and maintains one stored image, either a user's or company's signature or a country's
' flag, chosen by the module text and key read from globals on load. Llena_Campos fetches the
' current bytes through a stored procedure and decodes them into the picture box. ButtonCapturar
' reads a file the user picks and hands it to Grabar, which sends its bytes to the matching save
' procedure; the picture changes only if that save succeeds. ButtonBorrar sends a database null
' through the same save procedures. Loading, saving and clearing all use the global Conn, which
' each one opens and closes, with the country case switching to Abre_Coneccion_ADM.
Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO

Public Class FormECapturaImagen
    ''' <summary>
    ''' Path of the file picked in ButtonCapturar, set just before Grabar reads it.
    ''' </summary>
    Public wArchivoImagen As String
    Public wmodulo As String
    ''' <summary>
    ''' Untyped key whose meaning depends on wmodulo: a user, a company or a country code. It is
    ''' always turned into text with &amp; "", so Nothing is sent as an empty string.
    ''' </summary>
    Public wclave

    Private Sub FormECapturaImagen_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEUsuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both keys come from globals when the form loads, so the caller must set VELTEVIK_LlaveActual
        ' and VELTEVIK_LlaveActual2 before showing the form. Under Option Compare Text, the "Usuario",
        ' "Empresa" and "Pais" tests ignore case.
        Me.wmodulo = VELTEVIK_LlaveActual
        Me.wclave = VELTEVIK_LlaveActual2

        Call Llena_Campos()
    End Sub

    ''' <summary>
    ''' Queries the stored image for the current module and key, and shows it only when a row comes
    ''' back with a non-null image column. If there is no row or the column is null, the picture box
    ''' keeps whatever it already held.
    ''' </summary>
    Private Sub Llena_Campos()
        Try
            Call Abre_Coneccion(False)
            Dim cmd As SqlClient.SqlCommand
            Dim dr As SqlClient.SqlDataReader
            If Me.wmodulo = "Usuario" Then
                cmd = New SqlClient.SqlCommand
                cmd.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @Cliente, @Clave")
                cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                cmd.Parameters.AddWithValue("@Clave", CStr(Me.wclave & ""))
                cmd.Connection = Conn
                dr = cmd.ExecuteReader
                If dr.Read Then
                    If Not (DBNull.Value.Equals(dr.Item("FirmaDigital"))) Then
                        Dim Imagen() As Byte = IIf(DBNull.Value.Equals(dr.Item("FirmaDigital")), "", dr.Item("FirmaDigital"))
                        ' The stream stays open because a Bitmap built from a stream needs that
                        ' stream for as long as the image is used.
                        Dim ms As New IO.MemoryStream(Imagen)
                        Dim bm As New Bitmap(ms)
                        PictureFirmaDigital.Image = bm
                    End If
                End If
                dr.Close()
                Call Cierra_Coneccion()
            ElseIf Me.wmodulo = "Empresa" Then
                cmd = New SqlClient.SqlCommand
                cmd.CommandText = String.Format("exec TORVEREX_mempresas_Editar @Cliente, @Clave, ''")
                cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                cmd.Parameters.AddWithValue("@Clave", CStr(Me.wclave & ""))
                cmd.Connection = Conn
                dr = cmd.ExecuteReader
                If dr.Read Then
                    If Not (DBNull.Value.Equals(dr.Item("FirmaDigital"))) Then
                        Dim Imagen() As Byte = IIf(DBNull.Value.Equals(dr.Item("FirmaDigital")), PictureFirmaDigital.Image, dr.Item("FirmaDigital"))
                        Dim ms As New IO.MemoryStream(Imagen)
                        Dim bm As New Bitmap(ms)
                        PictureFirmaDigital.Image = bm
                    End If
                End If
                dr.Close()
                Call Cierra_Coneccion()
            ElseIf Me.wmodulo = "Pais" Then
                ' Country flags are read through the connection that Abre_Coneccion_ADM opens, so
                ' the connection opened at the top of the method is closed first and the command
                ' then uses Conn.
                Call Cierra_Coneccion()
                Call Abre_Coneccion_ADM()
                cmd = New SqlClient.SqlCommand
                cmd.CommandText = String.Format("exec TORVEREX_MPais_Editar @Clave")
                cmd.Parameters.AddWithValue("@Clave", CStr(Me.wclave & ""))
                cmd.Connection = Conn
                dr = cmd.ExecuteReader
                If dr.Read Then
                    If Not (DBNull.Value.Equals(dr.Item("Bandera"))) Then
                        Dim Imagen() As Byte = IIf(DBNull.Value.Equals(dr.Item("Bandera")), PictureFirmaDigital.Image, dr.Item("Bandera"))
                        Dim ms As New IO.MemoryStream(Imagen)
                        Dim bm As New Bitmap(ms)
                        PictureFirmaDigital.Image = bm
                    End If
                End If
                dr.Close()
                Call Cierra_Coneccion()
            End If
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the bytes have been sent, or False after showing the error. It reads the
    ''' whole file into memory first, so a missing or locked file fails before any database call is
    ''' made.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            Call Abre_Coneccion(False)
            Dim fs As New FileStream(Me.wArchivoImagen, FileMode.Open, FileAccess.Read)
            Dim fi As New FileInfo(Me.wArchivoImagen)

            Dim Tamano As Long = fi.Length
            ' Convert.ToInt32 throws OverflowException for files past Int32.MaxValue bytes, which
            ' reaches the Catch below and returns False.
            Dim numBytes As Long = Convert.ToInt32(Tamano)
            ' The upper bound is numBytes - 1, so the array holds exactly numBytes bytes. For
            ' example, a 2048-byte file gives indices 0 through 2047, and an empty file gives an
            ' empty array.
            Dim dato(numBytes - 1) As Byte
            fs.Read(dato, 0, numBytes)
            fs.Close()
            If Me.wmodulo = "Usuario" Then
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_admin_usuarios_GrabarFirma", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                ' With a declared Size, a longer value is cut to 10 characters when sent. The key
                ' parameter below is likewise limited to 20.
                Dim prm1 As New SqlClient.SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
                prm2.Value = Me.wclave
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlClient.SqlParameter("@FirmaDigital", SqlDbType.Image)
                prm3.Value = dato
                cmd.Parameters.Add(prm3)

                ' Runs the save procedure. No result rows are used.
                cmd.ExecuteReader()
                Call Cierra_Coneccion()
            ElseIf Me.wmodulo = "Empresa" Then
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_mempresas_GrabarFirma", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prm1 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 20)
                prm2.Value = Me.wclave
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlClient.SqlParameter("@FirmaDigital", SqlDbType.Image)
                prm3.Value = dato
                cmd.Parameters.Add(prm3)

                cmd.ExecuteReader()
                Call Cierra_Coneccion()
            ElseIf Me.wmodulo = "Pais" Then
                ' Flags are written through the ADM connection, as in Llena_Campos.
                Call Cierra_Coneccion()
                Call Abre_Coneccion_ADM()
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_MPais_GrabarImagenBandera", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prm2 As New SqlClient.SqlParameter("@CodPais", SqlDbType.VarChar, 5)
                prm2.Value = Me.wclave
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlClient.SqlParameter("@Imagen", SqlDbType.Image)
                prm3.Value = dato
                cmd.Parameters.Add(prm3)

                cmd.ExecuteReader()
                Call Cierra_Coneccion()
            End If
            ' Also reached when wmodulo matches none of the three modules. In that case nothing is
            ' written, but the caller still shows the picked file.
            Return True
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    Private Sub ButtonCapturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCapturar.Click
        If ofdArchivo.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.wArchivoImagen = ofdArchivo.FileName
            ' The picture is replaced only after the save succeeds, so the form never shows an
            ' image the database rejected.
            If Grabar() Then
                ' The old image is disposed first so its GDI+ resources are freed rather than left
                ' to the garbage collector.
                If PictureFirmaDigital.Image IsNot Nothing Then PictureFirmaDigital.Image.Dispose()
                ' Image.FromFile keeps the file open while the image exists, which is why the
                ' previous image is disposed above.
                PictureFirmaDigital.Image = Image.FromFile(ofdArchivo.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Usuario, Empresa and Pais each send a clearing command before the picture is cleared
    ''' below.
    ''' </summary>
    Private Sub ButtonBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBorrar.Click
        Try
            Call Abre_Coneccion(False)
            If Me.wmodulo = "Usuario" Then
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_admin_usuarios_GrabarFirma", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prm1 As New SqlClient.SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
                prm2.Value = Me.wclave
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlClient.SqlParameter("@FirmaDigital", SqlDbType.Image)
                ' SqlInt32.Null is sent as a database NULL, so the same save procedure that stores
                ' an image also clears it.
                prm3.Value = SqlTypes.SqlInt32.Null
                cmd.Parameters.Add(prm3)

                cmd.ExecuteReader()
                Call Cierra_Coneccion()
            ElseIf Me.wmodulo = "Empresa" Then
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_mempresas_GrabarFirma", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prm1 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 20)
                prm2.Value = Me.wclave
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlClient.SqlParameter("@FirmaDigital", SqlDbType.Image)
                prm3.Value = SqlTypes.SqlInt32.Null
                cmd.Parameters.Add(prm3)

                cmd.ExecuteReader()
                Call Cierra_Coneccion()
            ElseIf Me.wmodulo = "Pais" Then
                ' Flags are cleared through the ADM connection, as Grabar writes them.
                Call Cierra_Coneccion()
                Call Abre_Coneccion_ADM()
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_MPais_GrabarImagenBandera", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prm2 As New SqlClient.SqlParameter("@CodPais", SqlDbType.VarChar, 5)
                prm2.Value = Me.wclave
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlClient.SqlParameter("@Imagen", SqlDbType.Image)
                prm3.Value = SqlTypes.SqlInt32.Null
                cmd.Parameters.Add(prm3)

                cmd.ExecuteReader()
                Call Cierra_Coneccion()
            Else
                ' For any other module, the connection opened above is closed and no command runs.
                Call Cierra_Coneccion()
            End If
            ' The picture is cleared only if no exception occurred. After a failure, the old image
            ' stays in view.
            PictureFirmaDigital.Image = Nothing
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FAyuda As New FormAAyuda
        ' This overwrites the same global that FormEUsuarios_Load reads as the module, so a caller
        ' must set it again before opening this form another time.
        VELTEVIK_LlaveActual = "FormECapturaImagen"
        FAyuda.Show()
    End Sub
End Class
