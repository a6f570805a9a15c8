' Maintains a per-client, per-company tree of technical specifications, plus the files attached to
' each entry. Every level of the tree adds two characters to a node's code, and that code is also
' the node's key. Load copies the current action, sets up the fields, disables editing for users
' who fail the permission check, and builds the tree with Buscar. Selecting a node loads its code,
' name and attachment grid, and the new-root and new-branch buttons work out the next free code.
' Saving or deleting calls a stored procedure and then rebuilds the tree. Option Compare Text
' makes the string comparisons below case-insensitive, including "Buscar", "Seleccionar" and "\".
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEEspTecnicas

    ''' <summary>
    ''' Read only by Inicia_campos, which hides the select button when the value is "Buscar".
    ''' </summary>
    Public MOD_AccionActual As String
    Private Sub FormEEspTecnicas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEEspTecnicas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The action is copied once at load. Later changes to VELTEVIK_AccionActual do not affect this
        ' screen.
        MOD_AccionActual = VELTEVIK_AccionActual

        ' Inicia_campos reads MOD_AccionActual, so it has to run after the copy above. Buscar runs
        ' last so the tree is filled once the buttons are set up.
        Inicia_campos()
        Inicia_Usuario()
        Buscar()

    End Sub
    ''' <summary>
    ''' Deletes the selected node only when it has no descendants. The confirmation comes first, so
    ''' the user is asked even when no node is selected.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        ' GetNodeCount(True) counts every descendant, not just direct children, so any node with
        ' children goes to the message in the Else branch.
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            Dim nodo As TreeNode
            nodo = TreeView1.SelectedNode
            If IsNothing(nodo) Then Exit Sub
            ' Reloads the code from the node so the delete uses the selected node's key even if
            ' the code box was edited by hand.
            TxtCodigo.Text = nodo.Name
            Try
                Abre_Coneccion(False)
                Dim Comm As New SqlCommand("TORVEREX_mesptecnicas_Eliminar", conn)
                Comm.CommandType = CommandType.StoredProcedure

                Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prmCliente.Value = VELTEVIK_Cliente
                Comm.Parameters.Add(prmCliente)

                Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prmEmpresa.Value = VELTEVIK_Empresa
                Comm.Parameters.Add(prmEmpresa)

                Dim prmCodigo As New SqlParameter("@Codigo", SqlDbType.VarChar, 20)
                prmCodigo.Value = TxtCodigo.Text
                Comm.Parameters.Add(prmCodigo)

                Dim dr As SqlDataReader
                ' The procedure runs during ExecuteReader and the reader is never read. The
                ' connection is closed before Buscar, which opens it again for its own query.
                dr = Comm.ExecuteReader()
                Cierra_Coneccion()
                Buscar()
            Catch ex As Exception
                Cierra_Coneccion()
                ' On failure the exception text is shown and the tree is not rebuilt.
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.")
        End If
    End Sub

    Private Sub ButtonNuevoRaiz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevoRaiz.Click
        Try

            Abre_Coneccion(False)
            Dim CommUltimo As New SqlCommand("TORVEREX_mesptecnicas_BuscarUltimo", conn)
            CommUltimo.CommandType = CommandType.StoredProcedure

            Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Cliente
            CommUltimo.Parameters.Add(prmCliente)

            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            CommUltimo.Parameters.Add(prmEmpresa)

            Dim prmPadre As New SqlParameter("@padre", SqlDbType.VarChar, 20)
            prmPadre.Value = ""
            CommUltimo.Parameters.Add(prmPadre)

            Dim prmPadreMax As New SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            prmPadreMax.Direction = ParameterDirection.Output
            CommUltimo.Parameters.Add(prmPadreMax)

            Dim drUltimo As SqlDataReader
            drUltimo = CommUltimo.ExecuteReader()
            Cierra_Coneccion()
            '
            TxtCodigo.Text = (Trim(Str(Val(IIf(DBNull.Value.Equals(prmPadreMax.Value), "0", prmPadreMax.Value) + 1))))

            ' Pads single-digit results to two characters, so "8" becomes "08", and an empty table
            ' gives "01". Results with two or more digits are left as they are.
            TxtCodigo.Text = IIf(Len(TxtCodigo.Text) = 1, "0", "") & TxtCodigo.Text

            ' The new code lives only in the text box until Grabar saves it with the name the user
            ' types next.
            Inicia_campos()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same as the new-root case, but the parent is the selected node. With nothing selected,
    ''' reading SelectedNode.Name throws, and the Catch shows the exception.
    ''' </summary>
    Private Sub ButtonNuevoRama_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevoRama.Click
        Try

            Abre_Coneccion(False)
            Dim CommUltimo As New SqlCommand("TORVEREX_mesptecnicas_BuscarUltimo", conn)
            CommUltimo.CommandType = CommandType.StoredProcedure

            Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Cliente
            CommUltimo.Parameters.Add(prmCliente)

            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            CommUltimo.Parameters.Add(prmEmpresa)

            Dim prmPadre As New SqlParameter("@padre", SqlDbType.VarChar, 20)
            prmPadre.Value = TreeView1.SelectedNode.Name
            CommUltimo.Parameters.Add(prmPadre)

            Dim prmPadreMax As New SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            prmPadreMax.Direction = ParameterDirection.Output
            CommUltimo.Parameters.Add(prmPadreMax)

            Dim drUltimo As SqlDataReader
            drUltimo = CommUltimo.ExecuteReader()
            Cierra_Coneccion()
            '
            If DBNull.Value.Equals(prmPadreMax.Value) Then
                ' For a parent with no children, "01" is appended, so parent "03" gets "0301".
                TxtCodigo.Text = TreeView1.SelectedNode.Name & "01"
            Else
                ' Otherwise the highest child code is taken as a number and incremented. Example:
                ' "0307" gives 308, which becomes "308" because Val drops the leading zero.
                TxtCodigo.Text = (Trim(Str(Val(prmPadreMax.Value) + 1)))

                ' Restores one dropped leading zero when the result is shorter than the parent
                ' code plus two characters. With parent "03", "308" becomes "0308".
                TxtCodigo.Text = IIf(Len(TxtCodigo.Text) < Len(TreeView1.SelectedNode.Name) + 2, "0", "") & TxtCodigo.Text
            End If
            Inicia_campos()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Runs only when a name is entered. It sends whatever code is in the text box, which is either
    ''' the selected node's code or the one proposed by a new button. The tree is then rebuilt so
    ''' the change shows.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtNombre.Text <> "" Then
            Try
                Abre_Coneccion(False)
                Dim Comm As New SqlCommand("TORVEREX_mesptecnicas_Grabar", conn)
                Comm.CommandType = CommandType.StoredProcedure

                Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prmCliente.Value = VELTEVIK_Cliente
                Comm.Parameters.Add(prmCliente)

                Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prmEmpresa.Value = VELTEVIK_Empresa
                Comm.Parameters.Add(prmEmpresa)

                Dim prmCodigo As New SqlParameter("@codigo", SqlDbType.VarChar, 20)
                prmCodigo.Value = TxtCodigo.Text
                Comm.Parameters.Add(prmCodigo)

                Dim prmNombre As New SqlParameter("@nombre", SqlDbType.VarChar, 30)
                prmNombre.Value = TxtNombre.Text
                Comm.Parameters.Add(prmNombre)

                Dim dr As SqlDataReader
                dr = Comm.ExecuteReader()
                Cierra_Coneccion()

                Buscar()
            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Called with "Editar" on every tree selection and with "Seleccionar" from the select button.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim nodo As TreeNode
        nodo = TreeView1.SelectedNode
        If IsNothing(nodo) Then Exit Sub
        TxtCodigo.Text = nodo.Name
        TxtNombre.Text = nodo.Text

        ' Llena_Grilla builds its query from TxtCodigo, so the code has to be set before this
        ' call.
        Llena_Grilla()

        ' In selection mode, the name and code are returned through VELTEVIK_varstr1 and VELTEVIK_varstr2
        ' before closing.
        If Param = "Seleccionar" Then
            VELTEVIK_varstr1 = TxtNombre.Text
            VELTEVIK_varstr2 = TxtCodigo.Text
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from the catalogue rows. A row's level comes from its code length:
    ''' 2, 4 and so on up to 20 characters. Each parent is found by key through the successive
    ''' two-character prefixes of the code. A row whose parent key has not been added yet makes the
    ''' lookup return Nothing, and the chained .Nodes call throws. Rows with any other length are
    ''' skipped silently.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_mesptecnicas_buscar @cliente, @empresa"

        Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        prmCliente.Value = VELTEVIK_Cliente
        cmd.Parameters.Add(prmCliente)

        Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        prmEmpresa.Value = VELTEVIK_Empresa
        cmd.Parameters.Add(prmEmpresa)

        cmd.Connection = conn
        Dim dr As SqlDataReader = Nothing
        Try
        dr = cmd.ExecuteReader
        ' The old nodes are cleared before BeginUpdate, and the Finally block always calls
        ' EndUpdate, even when reading a row throws.
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()
        Do While dr.Read
            ' Example: code "0103" has length 4, so it is added under the root node keyed "01".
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
        Loop
        Finally
            ' Buscar has no Catch, so errors reach the caller. Before that, the reader is closed
            ' ahead of the connection.
            TreeView1.EndUpdate()
            If Not IsNothing(dr) Then dr.Close()
            Cierra_Coneccion()
        End Try

    End Sub
    Private Sub Llena_Grilla()

        Dim dsTemporal As New System.Data.DataSet
        Abre_Coneccion(False)
        Dim adapterTemporal As New SqlDataAdapter("exec TORVEREX_madjuntos_buscar @cliente, @empresa, 'ETecnica'," & Val(TxtCodigo.Text), conn)

        Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        prmCliente.Value = VELTEVIK_Cliente
        adapterTemporal.SelectCommand.Parameters.Add(prmCliente)

        Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        prmEmpresa.Value = VELTEVIK_Empresa
        adapterTemporal.SelectCommand.Parameters.Add(prmEmpresa)

        adapterTemporal.Fill(dsTemporal, "Archivos")
        ' Each call binds a fresh DataSet, so the grid shows only the rows for the current code.
        DGVArchivos.DataSource = dsTemporal.Tables("Archivos")
        Cierra_Coneccion()
        DGVArchivos.Refresh()

    End Sub
    ''' <summary>
    ''' Clears only the name. The code is left alone so that a code proposed by the new buttons
    ''' survives this call.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""

        If MOD_AccionActual = "Buscar" Then
            ButtonSeleccionar.Visible = False
        Else
            ButtonSeleccionar.Visible = True
        End If
    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Editar("Editar")
    End Sub

    ''' <summary>
    ''' Deletes the attachment record identified by the IdAdjunto column of the current row. The
    ''' current cell must be selected. The grid is then reloaded from the database.
    ''' </summary>
    Private Sub ButtonDGVBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDGVBorrar.Click
        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected Then
                Try
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Abre_Coneccion(False)
                    Dim Comm As New SqlCommand("TORVEREX_madjuntos_Eliminar", conn)
                    Comm.CommandType = CommandType.StoredProcedure

                    Dim prmArchivo As New SqlParameter("@IdAdjunto", SqlDbType.BigInt)
                    prmArchivo.Value = DGVArchivos.Item("IdAdjunto", DGVArchivos.CurrentCell.RowIndex).Value
                    Comm.Parameters.Add(prmArchivo)

                    Dim dr As SqlDataReader
                    dr = Comm.ExecuteReader()
                    Cierra_Coneccion()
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

    Private Sub ButtonDGVNueva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDGVNueva.Click
        Dim I As Integer
        Dim Nombrearchivo As String

        If ofdArchivo.ShowDialog = Windows.Forms.DialogResult.OK Then
            For I = Len(ofdArchivo.FileName) To 1 Step -1
                If Mid(ofdArchivo.FileName, I, 1) = "\" Then
                    Exit For
                End If
            Next I
            Nombrearchivo = Mid(ofdArchivo.FileName, I + 1)
        Else
            Exit Sub
        End If
        Try
            'Aqui tenemos que subir el archivo
            Subir_Archivo("ETecnica" & Val(TxtCodigo.Text) & " " & Nombrearchivo, ofdArchivo.FileName)

            'Graba en la tabla de archivos
            Abre_Coneccion(False)
            ' The file is uploaded before the record is written. If the upload throws, no record
            ' is saved. If the record then fails, the file stays uploaded under a name like
            ' "ETecnica103 plano.pdf" for code "0103".
            Dim Comm As New SqlCommand("TORVEREX_madjuntos_Grabar", conn)
            Comm.CommandType = CommandType.StoredProcedure

            Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Cliente
            Comm.Parameters.Add(prmCliente)

            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            Comm.Parameters.Add(prmEmpresa)

            Dim prmTipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            prmTipodoc.Value = "ETecnica"
            Comm.Parameters.Add(prmTipodoc)

            ' Stored as the numeric form of the code, the same value Llena_Grilla searches by.
            Dim prmNumero As New SqlParameter("@numero", SqlDbType.BigInt)
            prmNumero.Value = Val(TxtCodigo.Text)
            Comm.Parameters.Add(prmNumero)

            Dim prmArchivo As New SqlParameter("@archivo", SqlDbType.VarChar, 200)
            prmArchivo.Value = Nombrearchivo
            Comm.Parameters.Add(prmArchivo)

            Dim dr As SqlDataReader
            dr = Comm.ExecuteReader()
            Cierra_Coneccion()
            Llena_Grilla()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' When Valida_Usuario returns False, every button that changes data is disabled, and so is
    ''' Panel1. Browsing, expanding, selecting and help still work.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Not Valida_Usuario("C4", 3) Then
            ButtonGrabar.Enabled = False
            ButtonNuevoRaiz.Enabled = False
            ButtonNuevoRama.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonDGVNueva.Enabled = False
            ButtonDGVBorrar.Enabled = False
            Panel1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Downloads the attachment into VELTEVIK_RutaTemporales and opens it with the application
    ''' associated with its type. Nothing is opened when Bajar_Archivo returns False.
    ''' </summary>
    Private Sub DGVArchivos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVArchivos.DoubleClick
        Dim Existe As Boolean
        Dim ArchivoRemoto As String
        Dim ArchivoLocal As String
        Dim MiFolder As New FolderBrowserDialog

        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected Then
                ' The remote name is built the same way as on upload: the prefix, the numeric
                ' code, a space and the stored file name.
                ArchivoRemoto = "ETecnica" & Val(TxtCodigo.Text) & " " & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                ' Ruta_Local returns Nothing for names it rejects, and the handler stops before
                ' any download.
                ArchivoLocal = Ruta_Local(DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value)
                If IsNothing(ArchivoLocal) Then Exit Sub
                Existe = Bajar_Archivo(ArchivoRemoto, ArchivoLocal)

                If Existe Then
                    Process.Start(ArchivoLocal)
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    ''' <summary>
    ''' Uploads the temporary copy of the selected attachment again under its same remote name, so a
    ''' file opened by double-click and then edited can be sent back.
    ''' </summary>
    Private Sub Sube_actual()
        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected Then
                Try
                    Dim ArchivoLocal As String = Ruta_Local(DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value)
                    If Not IsNothing(ArchivoLocal) Then
                        Subir_Archivo("ETecnica" & Val(TxtCodigo.Text) & " " & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value, ArchivoLocal)
                    End If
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

    ''' <summary>
    ''' Accepts only a single plain file name. Empty, ".", ".." and names containing invalid
    ''' file-name characters such as path separators return Nothing, so the result is always a file
    ''' directly inside VELTEVIK_RutaTemporales.
    ''' </summary>
    Private Function Ruta_Local(ByVal Archivo As Object) As String
        ' A DBNull cell converts to an empty string and is rejected along with the other invalid
        ' names.
        Dim Nombre As String = Convert.ToString(Archivo)
        If Nombre = "" OrElse Nombre = "." OrElse Nombre = ".." OrElse Nombre.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 Then
            Return Nothing
        End If
        ' Joins the temporary folder and the name with a forward slash.
        Return VELTEVIK_RutaTemporales & "/" & Nombre
    End Function

    Private Sub ButtonSubir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSubir.Click
    End Sub

    ''' <summary>
    ''' VELTEVIK_LlaveActual is set before Show, so it holds this form's name while the help form opens.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MiForm As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEEspTecnicas"
        MiForm.Show()
    End Sub
End Class
