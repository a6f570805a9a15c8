' A modal dialog creates or edits a record that links a Word file to a usage and an origin, then
' copies the picked file into the Plantillas folder under DirectorioTrabajo. Desplegar stores the
' id, usage and origin in fields and shows the form. On load, Llena_Campos fills the boxes from
' RemContratoArchivos for that id. Saving checks the file, calls a stored procedure and copies the
' file only if the save succeeds. Each database step opens and closes the shared connection
' through Abre_Coneccion and Cierra_Coneccion.
Imports System.Data.SqlClient

Public Class FormVISubirFormatosEdit
    Dim MOD_AccionActual As String
    Dim miId As Integer
    Dim miUso As String
    Dim midesde As String
    Dim retorno As String = ""

    Function Desplegar(ByVal id As Integer, ByVal Uso As String, ByVal desde As String) As String
        miId = id
        miUso = Uso
        midesde = desde

        Me.ShowDialog()

        Return TxtId.Text
    End Function

    Private Sub FormERemInformes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        retorno = Archivo.FileName
        ClearMemory()
    End Sub


    Private Sub FormERemInformes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Llena_Campos()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A new record (miId 0) needs an existing file at the path in TxtArchivo. An edit may keep
        ' the stored name, which is only a file name and not a full path, so that check is
        ' skipped.
        If miId = 0 Then
            If Not System.IO.File.Exists(TxtArchivo.Text) Then
                MsgBox("No se pudo grabar.")
                Exit Sub
            End If
        End If
        ' The file is copied only after the database save reports success.
        If GRABAR() Then
            GuardarArchivo()
        End If
    End Sub

    Private Sub GuardarArchivo()
        ' Returns early when the picked path does not exist on disk, so an edit that keeps the
        ' stored file copies nothing.
        If System.IO.File.Exists(Archivo.FileName) = False Then Return
        If System.IO.Directory.Exists(DirectorioTrabajo & "/Plantillas/") = False Then
            System.IO.Directory.CreateDirectory(DirectorioTrabajo & "/Plantillas/")
        End If
        Try
            ' Overwrite is True, so a file with the same name already in Plantillas is replaced.
            ' The target name matches the @Archivo value sent for a new record.
            System.IO.File.Copy(Archivo.FileName, DirectorioTrabajo & "/Plantillas/" & Archivo.SafeFileName, True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function GRABAR() As Boolean
        Try
            Abre_Coneccion(False)

            ' The procedure gets @id as it stands (0 for a new record) and returns the record id
            ' through the @IdAct output parameter.
            Dim comm As SqlCommand = New SqlCommand("GPF_VISubirFormato_Insertar", Conn)
            comm.CommandType = CommandType.StoredProcedure


            Dim parId As SqlParameter = New SqlParameter("@id", SqlDbType.Int)
            parId.Value = Val(miId)
            comm.Parameters.Add(parId)

            Dim parcliente As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parcliente.Value = VELTEVIK_Cliente
            comm.Parameters.Add(parcliente)

            Dim parVeltevik_empresa As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parVeltevik_empresa.Value = VELTEVIK_Empresa
            comm.Parameters.Add(parVeltevik_empresa)

            Dim paruso As SqlParameter = New SqlParameter("@uso", SqlDbType.VarChar, 100)
            paruso.Value = miUso
            comm.Parameters.Add(paruso)


            Dim parRecPDF_CAR_Nombre As SqlParameter = New SqlParameter("@Archivo", SqlDbType.VarChar, 100)
            ' A new record (id 0) stores only the file name. An edit sends the file name of
            ' TxtArchivo.Text, the stored NombreArchivo unless the user picked another file.
            If Val(miId) = 0 Then
                parRecPDF_CAR_Nombre.Value = Archivo.SafeFileName
            Else
                parRecPDF_CAR_Nombre.Value = System.IO.Path.GetFileName(TxtArchivo.Text)
            End If

            Dim partip As SqlParameter = New SqlParameter("@tipo", SqlDbType.VarChar, 100)
            partip.Value = midesde
            comm.Parameters.Add(partip)

            ' Stored procedure parameters are matched by name, so adding @Archivo after @tipo is
            ' harmless.
            comm.Parameters.Add(parRecPDF_CAR_Nombre)

            Dim par As SqlParameter = New SqlParameter("@IdAct", SqlDbType.BigInt)
            par.Direction = ParameterDirection.Output
            comm.Parameters.Add(par)
            comm.ExecuteNonQuery()
            TxtId.Text = par.Value


            ' The Finally block still closes the connection. ButtonGrabar_Click then goes on to
            ' copy the file after this call returns.
            Me.Close()
            retorno = True
        Catch ex As Exception
            MsgBox(ex.ToString)
            retorno = False
        Finally
            Cierra_Coneccion()
        End Try

        ' retorno is a String field, so True or False is stored as text and converted back to
        ' Boolean on return.
        Return retorno

    End Function

    Private Sub Llena_Campos()
        Dim _SQLcommand As SqlCommand
        Dim _SQLDataReader As SqlDataReader
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim DR As DataRow
        Try
            Abre_Coneccion(False)

            _SQLcommand = New SqlCommand()
            ' When no row matches, for example with id 0, the text boxes keep their existing
            ' values.
            _SQLcommand.CommandText = "SELECT Id, Cliente,Empresa, NombreArchivo, uso from RemContratoArchivos where id=@id"
            _SQLcommand.Parameters.AddWithValue("@id", miId)
            _SQLcommand.Connection = Conn
            _SQLDataReader = _SQLcommand.ExecuteReader()
            If _SQLDataReader.Read Then
                Txtuso.Text = _SQLDataReader("Uso")
                TxtId.Text = _SQLDataReader("ID")
                TxtArchivo.Text = _SQLDataReader("NombreArchivo")

            End If
            If _SQLDataReader.IsClosed = False Then _SQLDataReader.Close()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub BT_Examinar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Examinar.Click
        ' Allows one .doc or .docx file. The full path goes into TxtArchivo, which
        ' ButtonGrabar_Click checks before saving a new record.
        Archivo.Filter = "Archivos Word|*.docx|Archivos Word 97|*.doc"
        Archivo.Multiselect = False
        If Archivo.ShowDialog() = DialogResult.OK Then
            TxtArchivo.Text = Archivo.FileName
        End If
    End Sub


End Class
