' Lists, adds, removes and opens the files attached to one document, identified by a type and a
' number that the caller leaves in the VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 globals
' before the form loads. Each database step opens the shared Conn, through the support connection
' when the type is "Soporte" and the regular one otherwise, and closes it again with
' Cierra_Coneccion. After every insert or delete, Llena_Campos reloads the grid. The other methods
' read the grid columns IdAdjunto, Archivo, TipoDoc and NroDoc that this reload produces. On the
' server, each file is stored under the type, then the number, then a space, then the file name.
Option Compare Text
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Public Class FormEAdjuntos

    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Both flags are compared as text, so any casing of "Si" enables the buttons. Set them before
    ''' the form loads, because Inicia_campos reads them only once, during Load.
    ''' </summary>
    Public MOD_EDITA As String = "Si"
    Public MOD_ELIMINA As String = "Si"

    Private Sub FormEAdjuntos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormEAdjuntos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()

    End Sub
    Private Sub FormEAdjuntos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The keys are copied into the text boxes because every later query, file name and
        ' connection choice reads TxtTipoDoc and TxtNroDoc, not the globals.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtTipoDoc.Text = VELTEVIK_LlaveActual
        TxtNroDoc.Text = VELTEVIK_LlaveActual2
        Inicia_campos()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        If MOD_EDITA = "Si" Then
            ButtonSubir.Enabled = True
            ButtonGrabar.Enabled = True

        Else
            ButtonSubir.Enabled = False
            ButtonGrabar.Enabled = False
        End If
        If MOD_ELIMINA = "Si" Then
            ButtonEliminar.Enabled = True
        Else
            ButtonEliminar.Enabled = False
        End If
        ' With full-row, single selection, CurrentCell.RowIndex identifies exactly one attachment
        ' for the delete, download and upload handlers.
        Me.DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVRecursos.MultiSelect = False
    End Sub

    Private Sub Llena_Campos()

        If TxtTipoDoc.Text = "Soporte" Then
            Abre_Coneccion_Soporte()
        Else
            Abre_Coneccion(False)
        End If
        ' The procedure returns the rows whose columns the other handlers read by name. Appending
        ' "" to the client and company globals passes an empty string instead of Nothing.
        Dim da As New SqlDataAdapter("exec TORVEREX_madjuntos_buscar @cliente, @empresa, @tipodoc, @numero", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@tipodoc", TxtTipoDoc.Text)
        da.SelectCommand.Parameters.AddWithValue("@numero", TxtNroDoc.Text)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        bs.DataSource = dt
        ' The grid is bound directly to the filled table; the BindingSource only passes the table
        ' along.
        DGVRecursos.DataSource = bs.DataSource
        Cierra_Coneccion()
        DGVRecursos.Refresh()

    End Sub
    Private Sub Grabar()
        Dim Nombre As String
        If ofdArchivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim K As Integer
            ' The loop also works with forward slashes, which Path.GetFileName would not be needed
            ' for here.
            Dim Tope As Integer = Len(ofdArchivo.FileName)
            ' Scans back to the last "\" or "/". With "C:\docs\a.pdf" K stops at 8 and Nombre is
            ' "a.pdf"; with no separator K ends at 0 and the whole name is kept.
            For K = Tope To 1 Step -1
                If Mid(ofdArchivo.FileName, K, 1) = "\" Or Mid(ofdArchivo.FileName, K, 1) = "/" Then Exit For
            Next K
            Nombre = Mid(ofdArchivo.FileName, K + 1)

            Try
                'ACA se debe subir el archivo a la ruta del servidor
                Subir_Archivo(TxtTipoDoc.Text & TxtNroDoc.Text & " " & Nombre, ofdArchivo.FileName)
                If TxtTipoDoc.Text = "Soporte" Then
                    Abre_Coneccion_Soporte()
                Else
                    Abre_Coneccion(False)
                End If

                Dim cmd As New SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim parama1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                parama1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(parama1)

                Dim parama2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                parama2.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(parama2)

                Dim parama3 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                parama3.Value = TxtTipoDoc.Text
                cmd.Parameters.Add(parama3)

                Dim parama4 As New SqlParameter("@numero", SqlDbType.Int)
                ' Val keeps the leading digits, so "15" becomes 15 and "12x" becomes 12. The text
                ' box value itself is still used in the uploaded file's name.
                parama4.Value = Val(TxtNroDoc.Text)
                cmd.Parameters.Add(parama4)

                Dim parama5 As New SqlParameter("@archivo", SqlDbType.VarChar, 200)
                parama5.Value = Nombre
                cmd.Parameters.Add(parama5)

                cmd.ExecuteNonQuery()

            Catch ex As Exception

                MsgBox(ex.Message.ToString)
            End Try
            ' This runs whether or not the upload and insert succeeded, so the grid always shows
            ' the current database state.
            Cierra_Coneccion()
            Llena_Campos()

        End If

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Answering No stops here, before any selection check.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                If TxtTipoDoc.Text = "Soporte" Then
                    Abre_Coneccion_Soporte()
                Else
                    Abre_Coneccion(False)
                End If
                Dim cmd As New SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim parama1 As New SqlParameter("@idadjunto", SqlDbType.BigInt)
                ' The id comes from the row's IdAdjunto column. The row is still in the grid here,
                ' because the reload runs only after the file delete.
                parama1.Value = DGVRecursos.Item("IdAdjunto", DGVRecursos.CurrentCell.RowIndex).Value

                cmd.Parameters.Add(parama1)


                Try
                    cmd.ExecuteReader()

                    Dim nombre As String = ""
                    Dim vale As Boolean = True
                    ' The name is rebuilt with the same type-number-space-file convention used on
                    ' upload, so the delete targets the matching server copy.
                    nombre = TxtTipoDoc.Text & Val(TxtNroDoc.Text) & " " & DGVRecursos.Item("Archivo", DGVRecursos.CurrentCell.RowIndex).Value.ToString
                    vale = Borrar_Archivo(nombre)
                Catch ex As Exception

                    MsgBox(ex.ToString, MsgBoxStyle.OkOnly, Nothing)
                End Try
                Cierra_Coneccion()
                Llena_Campos()

            Else
                Call MsgBox("Debe seleccionar un registro.")
            End If
        Else
            Call MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick
        Dim DialogoExportar As New FolderBrowserDialog
        Dim resultado As Boolean
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then

                ' The server name uses the row's own TipoDoc and NroDoc columns, not the text
                ' boxes.
                Dim NombreArchivo As String = DGVRecursos.Item("TipoDoc", DGVRecursos.CurrentCell.RowIndex).Value & DGVRecursos.Item("NroDoc", DGVRecursos.CurrentCell.RowIndex).Value & " " & DGVRecursos.Item("Archivo", DGVRecursos.CurrentCell.RowIndex).Value

                Dim path As String = VELTEVIK_RutaTemporales & "/" & DGVRecursos.Item("Archivo", DGVRecursos.CurrentCell.RowIndex).Value

                ' The grid's file name could contain ".." or a rooted path. The check keeps the
                ' download target inside the temporary folder.
                If Not Dentro_Temporales(path) Then
                    Call MsgBox("Nombre de archivo no válido.")
                    Exit Sub
                End If

                resultado = Bajar_Archivo(NombreArchivo, path)
                If resultado Then
                    ' The file is opened only when the download reports success.
                    System.Diagnostics.Process.Start(path)
                End If
            Else
                Call MsgBox("Debe seleccionar un registro.")
            End If
        Else
            Call MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Sube_actual()
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                Try

                    ' The file is re-sent from the temporary folder, where the double-click
                    ' download put it, under the current row's server name.
                    Dim local As String = VELTEVIK_RutaTemporales & "/" & DGVRecursos.Item("Archivo", DGVRecursos.CurrentCell.RowIndex).Value
                    If Not Dentro_Temporales(local) Then
                        Call MsgBox("Nombre de archivo no válido.")
                        Exit Sub
                    End If
                    Subir_Archivo(TxtTipoDoc.Text & TxtNroDoc.Text & " " & DGVRecursos.Item("Archivo", DGVRecursos.CurrentCell.RowIndex).Value, local)
                    'ACA se debe subir el archivo a la ruta del servidor

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                Call MsgBox("Debe seleccionar un registro.")
            End If
        Else
            Call MsgBox("Debe seleccionar un registro.")

        End If

    End Sub

    ''' <summary>
    ''' Both paths are normalized with GetFullPath before comparing. For example, with the folder
    ''' "C:\tmp", the name "a.pdf" resolves to "C:\tmp\a.pdf" and passes. The name "..\b.exe"
    ''' resolves to "C:\b.exe" and fails. The length test rejects the folder itself, and invalid
    ''' paths end in the catch and return False.
    ''' </summary>
    Private Function Dentro_Temporales(ByVal ruta As String) As Boolean
        Try
            Dim baseDir As String = System.IO.Path.GetFullPath(VELTEVIK_RutaTemporales & "/")
            Dim completa As String = System.IO.Path.GetFullPath(ruta)
            Return completa.Length > baseDir.Length AndAlso completa.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub ButtonSubir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSubir.Click
        Sube_actual()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda

        ' The global key is replaced with this form's name, overwriting the document type that
        ' Load read from it.
        VELTEVIK_LlaveActual = "FormEAdjuntos"
        formulario.Show()
    End Sub

    Private Sub DGVRecursos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellContentClick

    End Sub

End Class
