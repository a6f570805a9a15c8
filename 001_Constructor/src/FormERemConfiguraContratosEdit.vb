' Edits one contract-file record of the RemContratoArchivos table in a modal dialog, and on save
' copies the chosen Word file into the Plantillas folder under the working directory. Desplegar
' stores the record id and use, shows the form, and returns whatever id is in TxtId after the
' dialog closes. Load fills the fields for that id, Examinar picks the file, and Grabar saves
' through a stored procedure and then copies the file. An id of zero means a new record.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Public Class FormERemConfiguraContratosEdit


    Private MOD_AccionActual As String
    ''' <summary>
    ''' Record id given to Desplegar; zero selects the new-record paths in ButtonGrabar_Click and
    ''' GRABAR.
    ''' </summary>
    Private miId As Integer
    Private miUso As String

    Public Function Desplegar(ByVal id As Integer, ByVal Uso As String) As String
        miId = id
        miUso = Uso
        Me.ShowDialog()
        Return TxtId.Text
    End Function
    ''' <summary>
    ''' Written by FormClosing and by GRABAR; it holds text, so GRABAR's True or False is stored as
    ''' a string and converted back to Boolean on return.
    ''' </summary>
    Private retorno As String = ""

    Private Sub FormERemInformes_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        retorno = Archivo.FileName
        ModuloConstructor.ClearMemory()
    End Sub
    Private Sub FormERemInformes_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        Llena_Campos()

    End Sub
    Private Sub ButtonGrabar_Click(sender As Object, e As System.EventArgs) Handles ButtonGrabar.Click
        ' A new record needs a file that exists on disk; an existing record can be saved without
        ' choosing a new file.
        If miId = 0 Then
            If Not File.Exists(TxtArchivo.Text) Then
                MsgBox("No se pudo grabar.")
                Exit Sub
            End If
        End If

        ' The file is copied only after the database save succeeds.
        If GRABAR() Then
            Call GuardarArchivo()
        End If

    End Sub
    Private Sub GuardarArchivo()
        'GUARDA EN DIRECTORIO 

        If Not File.Exists(Archivo.FileName) Then
            Exit Sub
        End If

        'DOCUMENTOS
        If Not Directory.Exists(DirectorioTrabajo & "/Plantillas/") Then
            Directory.CreateDirectory(DirectorioTrabajo & "/Plantillas/")
        End If

        Try
            ' A template with the same name already in Plantillas is kept; the copy runs only when
            ' no such file is there.
            If Not File.Exists(DirectorioTrabajo & "/Plantillas/" & Archivo.SafeFileName) Then
                File.Copy(Archivo.FileName, DirectorioTrabajo & "/Plantillas/" & Archivo.SafeFileName, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub
    Private Function GRABAR() As Boolean


        Try
            Abre_Coneccion(False)


            Dim SQL As New SqlCommand("TORVEREX_RemContratoArchivos_Grabar", conn)
            Dim meparam As SqlParameter

            SQL.CommandType = CommandType.StoredProcedure


            meparam = New SqlParameter("@id", SqlDbType.Int)
            meparam.Value = Val(miId)
            SQL.Parameters.Add(meparam)


            '****************************************************CAMPOS COMUNES PARA TODAS LAS PANTALLAS ********************************
            ' ESTE CAMPO VA PARA TODAS LAS TABLAS
            meparam = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            meparam.Value = VELTEVIK_Cliente
            SQL.Parameters.Add(meparam)

            meparam = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            meparam.Value = VELTEVIK_Empresa
            SQL.Parameters.Add(meparam)

            meparam = New SqlParameter("@uso", SqlDbType.VarChar, 100)
            meparam.Value = Me.miUso
            SQL.Parameters.Add(meparam)

            meparam = New SqlParameter("@Archivo", SqlDbType.VarChar, 100)
            ' New records take the name chosen in the dialog; existing ones take the name part of
            ' TxtArchivo, so C:\docs\contrato.docx gives contrato.docx.
            If Val(miId) = 0 Then

                meparam.Value = Archivo.SafeFileName

            Else
                meparam.Value = Path.GetFileName(TxtArchivo.Text)
            End If
            SQL.Parameters.Add(meparam)

            ' Output parameter for the record id; meparam still refers to it when TxtId is filled
            ' after the procedure runs.
            meparam = New SqlParameter("@IdAct", SqlDbType.BigInt)
            meparam.Direction = ParameterDirection.Output
            SQL.Parameters.Add(meparam)

            SQL.ExecuteNonQuery()

            TxtId.Text = meparam.Value
            Me.Close()

            retorno = True

        Catch ex As Exception
            MsgBox(ex.ToString)
            retorno = False

        Finally
            Cierra_Coneccion()
        End Try
        Return retorno
    End Function

    Private Sub Llena_Campos()

        Dim Sql As SqlCommand
        Dim dr As SqlDataReader
        Dim ds As New DataSet

        Try

            Abre_Coneccion(False)

            Sql = New SqlCommand

            Sql.CommandText = String.Format("SELECT Id, Cliente,Empresa, NombreArchivo, uso from RemContratoArchivos where id={0}", miId)

            Sql.Connection = conn
            dr = Sql.ExecuteReader

            ' Only the first matching row is read; with no match the fields keep their current
            ' contents.
            If dr.Read Then
                Txtuso.Text = dr("Uso")
                TxtId.Text = dr("ID")
                TxtArchivo.Text = dr("NombreArchivo")

            End If
            If Not dr.IsClosed Then dr.Close()


        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally
            Cierra_Coneccion()

        End Try


    End Sub
    Private Sub BT_Examinar_Click(sender As Object, e As System.EventArgs) Handles BT_Examinar.Click

        ' Limits the choice to Word .doc and .docx files; the full path goes into TxtArchivo for
        ' the existence check in ButtonGrabar_Click.
        Archivo.Filter = "Archivos Word 97-2003|*.doc|Archivos Word 2007|*.docx"

        Archivo.Multiselect = False
        If Archivo.ShowDialog() = DialogResult.OK Then
            TxtArchivo.Text = Archivo.FileName
        End If

    End Sub

End Class
