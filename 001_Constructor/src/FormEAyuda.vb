' Builds a tree of help folders from rows returned by a stored procedure and lets the user add,
' rename, delete and pick folders and manage the files attached to each one. Every folder code is
' a string of two-digit levels, so a code's length sets its depth, and each tree node is keyed by
' its code. Selecting a node copies its code into TxtCodigo, and every later database call reads
' the current folder from that box. Attachments are stored under the key "Ayuda" & Val(code) & " "
' & file name, and the upload, download and re-upload paths all build that key the same way.
' Option Compare Text makes every string comparison in the file case-insensitive, including the
' mode checks against "Buscar" and "Seleccionar".
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' This form edits the help folder tree for VELTEVIK_Cliente and VELTEVIK_Empresa and the files attached to
''' each folder. It can also return a chosen folder name.
''' </summary>
Public Class FormEAyuda

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load; Inicia_campos hides the select button only when
    ''' it equals "Buscar" (in any letter case).
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormEAyuda_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the close that Editar triggers in "Seleccionar" mode.
        ClearMemory()
    End Sub

    Private Sub FormEAyuda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mode must be set before Inicia_campos, which reads it to decide whether the select
        ' button is visible; Buscar then fills the tree.
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' The confirmation is asked before the selection is checked, so answering Yes with no node
        ' selected does nothing.
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        Dim Nodo As TreeNode
        Nodo = TreeView1.SelectedNode
        If IsNothing(Nodo) Then
            Exit Sub
        End If
        ' A node's Name is its folder code because Buscar keys every node by code, so this puts
        ' the selected code in the box that feeds @Codigo.
        TxtCodigo.Text = Nodo.Name

        Try
            Abre_Coneccion(False)
            Dim CMD As SqlCommand
            CMD = New SqlCommand("TORVEREX_mayuda_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par_cliente.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(par_cliente)

            Dim par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par_empresa.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(par_empresa)

            Dim par_codigo As New SqlParameter("@Codigo", SqlDbType.VarChar, 20)
            par_codigo.Value = TxtCodigo.Text
            CMD.Parameters.Add(par_codigo)

            CMD.ExecuteReader()
            Cierra_Coneccion()


            ' Rebuilding clears and reloads the whole tree, so the current selection is lost.
            Buscar()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub ButtonNuevoRaiz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoRaiz.Click
        Try
            Abre_Coneccion(False)
            Dim CMD As SqlCommand
            CMD = New SqlCommand("TORVEREX_mayuda_BuscarUltimo", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par_cliente.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(par_cliente)

            Dim par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par_empresa.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(par_empresa)

            Dim par_padre As New SqlParameter("@padre", SqlDbType.VarChar, 20)
            ' An empty parent asks for the highest existing top-level code.
            par_padre.Value = ""
            CMD.Parameters.Add(par_padre)

            Dim par_PadreMax As New SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            par_PadreMax.Direction = ParameterDirection.Output
            CMD.Parameters.Add(par_PadreMax)

            CMD.ExecuteReader()
            Cierra_Coneccion()

            ' A DBNull result becomes "0", so the first root gets 1. Otherwise, for example, "07"
            ' plus 1 gives 8, Str gives " 8" and Trim gives "8".
            TxtCodigo.Text = Trim(Str(Val(IIf(System.DBNull.Value.Equals(par_PadreMax.Value), "0", par_PadreMax.Value) + 1)))
            ' Pads a one-digit result back to the two-character root format, so "8" becomes "08".
            ' Results of 10 or more are left unchanged.
            TxtCodigo.Text = IIf(Len(TxtCodigo.Text) = 1, "0", "") & TxtCodigo.Text

            ' Only the name is cleared, so the new code stays in TxtCodigo and the next Grabar
            ' saves the new folder under it.
            Inicia_campos()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonNuevoRama_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoRama.Click
        Try
            Abre_Coneccion(False)
            Dim CMD As SqlCommand
            CMD = New SqlCommand("TORVEREX_mayuda_BuscarUltimo", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par_cliente.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(par_cliente)

            Dim par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par_empresa.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(par_empresa)

            Dim par_padre As New SqlParameter("@padre", SqlDbType.VarChar, 20)
            ' With no node selected, SelectedNode is Nothing, so this line throws and the Catch
            ' block shows the error.
            par_padre.Value = TreeView1.SelectedNode.Name
            CMD.Parameters.Add(par_padre)

            Dim par_PadreMax As New SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            par_PadreMax.Direction = ParameterDirection.Output
            CMD.Parameters.Add(par_PadreMax)

            CMD.ExecuteReader()
            Cierra_Coneccion()

            If System.DBNull.Value.Equals(par_PadreMax.Value) Then
                ' A parent with no children gets its first child by appending "01", so parent "03"
                ' gives "0301".
                TxtCodigo.Text = TreeView1.SelectedNode.Name & "01"
            Else
                ' The numeric conversion drops leading zeros, so last child "0305" becomes 305 + 1
                ' = "306".
                TxtCodigo.Text = Trim(Str(Val(par_PadreMax.Value) + 1))
                ' The result is one character shorter than the parent code plus two, so for parent
                ' "03" it is 3 < 4 and a "0" is restored, giving "0306".
                TxtCodigo.Text = IIf(Len(TxtCodigo.Text) < Len(TreeView1.SelectedNode.Name) + 2, "0", "") & TxtCodigo.Text
            End If

            Inicia_campos()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

   
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' An empty name ends the save silently, without a message.
        If TxtNombre.Text = "" Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim CMD As SqlCommand
            CMD = New SqlCommand("TORVEREX_mayuda_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par_cliente.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(par_cliente)

            Dim par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par_empresa.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(par_empresa)

            Dim par_Codigo As New SqlParameter("@codigo", SqlDbType.VarChar, 20)
            ' The same call serves codes prepared by the New buttons and codes loaded by selecting
            ' an existing node; the form sends only the code and the name.
            par_Codigo.Value = TxtCodigo.Text
            CMD.Parameters.Add(par_Codigo)

            Dim par_Nombre As New SqlParameter("@nombre", SqlDbType.VarChar, 30)
            par_Nombre.Value = TxtNombre.Text
            CMD.Parameters.Add(par_Nombre)

            CMD.ExecuteReader()
            Cierra_Coneccion()

            Buscar()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A node selection loads its code, name and attachments. Only the "Seleccionar" mode hands the
    ''' name back to the caller through VELTEVIK_varstr1 and closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Nodo As TreeNode
        Nodo = TreeView1.SelectedNode
        If IsNothing(Nodo) Then
            Exit Sub
        End If
        TxtCodigo.Text = Nodo.Name
        TxtNombre.Text = Nodo.Text
        ' Llena_Grilla reads TxtCodigo, so the code must be set on the line above before the grid
        ' is filled.
        Llena_Grilla()

        If Param = "Seleccionar" Then
            ' The name is stored before Close so the value is already in place when the caller
            ' resumes.
            VELTEVIK_varstr1 = TxtNombre.Text
            Me.Close()
        End If

    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim CMD As SqlCommand
        CMD = New SqlCommand
        CMD.CommandText = String.Format("exec TORVEREX_mayuda_buscar @cliente, @empresa")
        ' If() turns a Nothing value into an empty string; a parameter whose value is Nothing
        ' would not be sent to the server at all.
        CMD.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        CMD.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))

        CMD.Connection = Conn
        Dim dr As SqlDataReader = Nothing
        Try
        dr = CMD.ExecuteReader

        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()

        ' Parents are found by key, so each parent row must come before its children. For example,
        ' "030105" (length 6) is added under Nodes("03").Nodes("0301"). A missing parent key
        ' returns Nothing and the chained call throws, and codes that are not an even length from
        ' 2 to 20 are skipped.
        While dr.Read = True
            If Len(dr("Codigo")) = 2 Then
                TreeView1.Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 4 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 6 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 8 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 10 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes(Mid(dr("Codigo"), 1, 8)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 12 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes(Mid(dr("Codigo"), 1, 8)).Nodes(Mid(dr("Codigo"), 1, 10)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 14 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes(Mid(dr("Codigo"), 1, 8)).Nodes(Mid(dr("Codigo"), 1, 10)).Nodes(Mid(dr("Codigo"), 1, 12)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 16 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes(Mid(dr("Codigo"), 1, 8)).Nodes(Mid(dr("Codigo"), 1, 10)).Nodes(Mid(dr("Codigo"), 1, 12)).Nodes(Mid(dr("Codigo"), 1, 14)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 18 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes(Mid(dr("Codigo"), 1, 8)).Nodes(Mid(dr("Codigo"), 1, 10)).Nodes(Mid(dr("Codigo"), 1, 12)).Nodes(Mid(dr("Codigo"), 1, 14)).Nodes(Mid(dr("Codigo"), 1, 16)).Nodes.Add(dr("Codigo"), dr("nombre"))
            ElseIf Len(dr("Codigo")) = 20 Then
                TreeView1.Nodes(Mid(dr("Codigo"), 1, 2)).Nodes(Mid(dr("Codigo"), 1, 4)).Nodes(Mid(dr("Codigo"), 1, 6)).Nodes(Mid(dr("Codigo"), 1, 8)).Nodes(Mid(dr("Codigo"), 1, 10)).Nodes(Mid(dr("Codigo"), 1, 12)).Nodes(Mid(dr("Codigo"), 1, 14)).Nodes(Mid(dr("Codigo"), 1, 16)).Nodes(Mid(dr("Codigo"), 1, 18)).Nodes.Add(dr("Codigo"), dr("nombre"))
            End If
        End While

        Finally
            ' The Finally block ends the batch update and closes the reader and the connection
            ' even when a parent lookup throws; the exception still reaches the caller.
            TreeView1.EndUpdate()
            If Not IsNothing(dr) Then dr.Close()

            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub Llena_Grilla()
        Dim DS_Nuevo As New DataSet
        Abre_Coneccion(False)
        ' Val turns the code into a number before it is put into the command text, so "0306" is
        ' sent as 306. The fixed 'Ayuda' type matches the @tipodoc value that ButtonDGVNueva
        ' saves.
        Dim DA_Nuevo As New SqlDataAdapter("exec TORVEREX_madjuntos_buscar @cliente, @empresa, 'Ayuda'," & Val(TxtCodigo.Text), Conn)
        DA_Nuevo.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DA_Nuevo.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DA_Nuevo.Fill(DS_Nuevo, "Archivos")
        DGVArchivos.DataSource = DS_Nuevo.Tables("Archivos")
        Cierra_Coneccion()

        DGVArchivos.Refresh()
    End Sub
   
    Private Sub Inicia_campos()
        TxtNombre.Text = ""

        ' Because of Option Compare Text, "buscar" or "BUSCAR" also hides the button.
        If MOD_AccionActual = "Buscar" Then
            ButtonSeleccionar.Visible = False
        Else
            ButtonSeleccionar.Visible = True
        End If

    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Editar("Editar")
    End Sub

    Private Sub ButtonDGVBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDGVBorrar.Click
        ' Deleting needs a current cell that is also selected; otherwise the user is asked to
        ' select a record.
        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If (DGVArchivos.CurrentCell.Selected) Then
                Try
                    If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
                        Exit Sub
                    End If
                    Abre_Coneccion(False)
                    Dim CMD As SqlCommand
                    CMD = New SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure

                    Dim par_idadjunto As New SqlParameter("@idadjunto", SqlDbType.BigInt)
                    ' The attachment id is read from the "IdAdjunto" column of the current row, so
                    ' the grid's data must include that column.
                    par_idadjunto.Value = DGVArchivos.Item("IdAdjunto", DGVArchivos.CurrentCell.RowIndex).Value
                    CMD.Parameters.Add(par_idadjunto)

                    CMD.ExecuteReader()
                    Cierra_Coneccion()
                    ' The grid is reloaded so the deleted attachment disappears; the folder tree
                    ' is not rebuilt.
                    Llena_Grilla()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonDGVNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDGVNueva.Click
        If ofdArchivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim j, p As Integer
            Dim Archivo_Nombre As String
            p = Len(ofdArchivo.FileName)
            ' Scans backwards for the last backslash and stops at its position, or at 0 if there
            ' is none. For "C:\docs\a.pdf" it stops at 8, so Mid from 9 gives "a.pdf".
            For j = p To 1 Step -1
                If Mid(ofdArchivo.FileName, j, 1) = "\" Then Exit For
            Next j
            Archivo_Nombre = Mid(ofdArchivo.FileName, j + 1)

            Try
                ' The file is uploaded before its row is saved, so a failed upload skips the
                ' insert. Code "0306" with "a.pdf" gives the key "Ayuda306 a.pdf".
                Subir_Archivo("Ayuda" & Val(TxtCodigo.Text) & " " & Archivo_Nombre, ofdArchivo.FileName)

                Abre_Coneccion(False)


                Dim CMD As SqlCommand
                CMD = New SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
                CMD.CommandType = CommandType.StoredProcedure

                Dim par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                par_cliente.Value = VELTEVIK_Cliente
                CMD.Parameters.Add(par_cliente)

                Dim par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                par_empresa.Value = VELTEVIK_Empresa
                CMD.Parameters.Add(par_empresa)

                Dim par_tipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                par_tipodoc.Value = "Ayuda"
                CMD.Parameters.Add(par_tipodoc)

                Dim par_numero As New SqlParameter("@numero", SqlDbType.BigInt)
                ' Like the key above, the folder number uses Val, which matches the numeric lookup
                ' in Llena_Grilla.
                par_numero.Value = Val(TxtCodigo.Text)
                CMD.Parameters.Add(par_numero)

                Dim par_archivo As New SqlParameter("@archivo", SqlDbType.VarChar, 200)
                par_archivo.Value = Archivo_Nombre
                CMD.Parameters.Add(par_archivo)

                CMD.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            ' The connection is closed and the grid reloaded after the Try block, whether or not
            ' the upload and insert succeeded.
            Cierra_Coneccion()

            Llena_Grilla()
        End If
    End Sub


    Private Sub Inicia_Usuario()

    End Sub

    Private Sub DGVArchivos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVArchivos.DoubleClick
        Dim Resultado_Boleano As Boolean
        Dim fbdArchivos As New FolderBrowserDialog

        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If (DGVArchivos.CurrentCell.Selected) Then
                ' Convert.ToString turns a DBNull cell into an empty string, which
                ' Es_Nombre_Archivo then rejects.
                Dim Archivo_Nombre As String = Convert.ToString(DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value)
                ' This rejects empty names, "." and "..", and names with any character invalid in
                ' a file name, including both path separators. The target path therefore stays
                ' directly inside VELTEVIK_RutaTemporales.
                If Not Es_Nombre_Archivo(Archivo_Nombre) Then
                    MsgBox("Nombre de archivo no válido.")
                    Exit Sub
                End If
                ' Built the same way as the upload key, so it finds the file stored by
                ' ButtonDGVNueva or Sube_actual.
                Dim Archivo_Directorio As String = "Ayuda" & Val(TxtCodigo.Text) & " " & Archivo_Nombre
                ' Only the bare file name is used locally, so attachments with the same name in
                ' different folders are downloaded to the same temporary path.
                Dim Archivo_Donde As String = VELTEVIK_RutaTemporales & "/" & Archivo_Nombre
                Resultado_Boleano = Bajar_Archivo(Archivo_Directorio, Archivo_Donde)
                If Resultado_Boleano Then
                    ' The downloaded file opens in the application the shell associates with its
                    ' extension, and only when Bajar_Archivo returned True.
                    System.Diagnostics.Process.Start(Archivo_Donde)
                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' This re-uploads the copy in VELTEVIK_RutaTemporales under the same key, so changes made after
    ''' opening it by double-click replace the stored file. It relies on that earlier download, and
    ''' the attachment row itself is not touched.
    ''' </summary>
    Private Sub Sube_actual()
        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If (DGVArchivos.CurrentCell.Selected) Then

                Try
                    Dim Archivo_Nombre As String = Convert.ToString(DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value)
                    ' The same name check as on download keeps the path that is read for re-upload
                    ' inside VELTEVIK_RutaTemporales.
                    If Not Es_Nombre_Archivo(Archivo_Nombre) Then
                        MsgBox("Nombre de archivo no válido.")
                        Exit Sub
                    End If
                    ' Builds the same key and local path as the double-click download, so the
                    ' stored file is replaced by the local copy.
                    Subir_Archivo("Ayuda" & Val(TxtCodigo.Text) & " " & Archivo_Nombre, VELTEVIK_RutaTemporales & "/" & Archivo_Nombre)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Function Es_Nombre_Archivo(ByVal Nombre As String) As Boolean
        If String.IsNullOrEmpty(Nombre) Then Return False
        If Nombre.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 Then Return False
        ' "." and ".." pass the character test but refer to directories, so they are rejected
        ' separately.
        Return Nombre <> "." AndAlso Nombre <> ".."
    End Function

    Private Sub ButtonSubir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSubir.Click
        Sube_actual()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormA As New FormAAyuda

        ' This is set before Show, so it already holds this form's name when the help form opens;
        ' Show does not block.
        VELTEVIK_LlaveActual = "FormEAyuda"
        FormA.Show()

    End Sub

End Class
