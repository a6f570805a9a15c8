' Shows the document folders of the current work as a tree and manages the files attached to each
' folder. On load, MOD_AccionActual is copied, the fields are reset, editing is disabled for users
' without permission, and Buscar builds the tree. Each folder code adds two characters per level,
' so the code is also the node key. New codes come from TORVEREX_mobrasdocumentos_BuscarUltimo,
' which returns the highest code under a parent. Selecting a node fills TxtCodigo and TxtNombre,
' and Llena_Grilla then loads that folder's attachments. Files are stored under a name built from
' the work, "Doct.Obra" and the numeric code, which the upload, download and re-upload steps all
' rebuild the same way.
Option Compare Text

Public Class FormEObraDocumentos
    ''' <summary>
    ''' Holds the mode copied from VELTEVIK_AccionActual at load; Inicia_campos reads it to decide
    ''' whether ButtonSeleccionar is shown.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormEObraDocumentos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEObraDocumentos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must run before Inicia_campos, which reads MOD_AccionActual to set
        ' ButtonSeleccionar's visibility.
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim MiNode As TreeNode

        ' The confirmation comes before the selection check, so confirming with no node selected
        ' simply does nothing.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        ' GetNodeCount(True) counts all descendants, so only a leaf folder can be removed. A
        ' remaining child such as "0301" without its "03" row would make Buscar's Nodes.Item
        ' lookup return Nothing.
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            MiNode = TreeView1.SelectedNode
            If IsNothing(MiNode) Then Exit Sub
            ' The node Name is the folder code, because Buscar adds every node with its code as
            ' the key.
            TxtCodigo.Text = MiNode.Name
            Try
                Abre_Coneccion(False)
                Dim com As New SqlClient.SqlCommand("TORVEREX_mobrasdocumentos_Eliminar", Conn)
                com.CommandType = CommandType.StoredProcedure
                Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                pcliente.Value = VELTEVIK_Cliente
                com.Parameters.Add(pcliente)
                Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                pEmpresa.Value = VELTEVIK_Empresa
                com.Parameters.Add(pEmpresa)
                Dim pObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
                pObra.Value = VELTEVIK_Obra
                com.Parameters.Add(pObra)
                Dim pCodigo As New SqlClient.SqlParameter("@Codigo", SqlDbType.VarChar, 20)
                pCodigo.Value = TxtCodigo.Text
                com.Parameters.Add(pCodigo)
                com.ExecuteReader()
                Cierra_Coneccion()
                ' Buscar clears and rebuilds the whole tree from the database, so the deleted
                ' folder disappears from view.
                Buscar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.")
        End If
    End Sub

    ''' <summary>
    ''' Proposes the next top-level code and leaves it in TxtCodigo. Nothing is saved until
    ''' ButtonGrabar runs with a name typed in.
    ''' </summary>
    Private Sub ButtonNuevoRaiz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoRaiz.Click
        Try
            Abre_Coneccion(False)
            Dim com As New SqlClient.SqlCommand("TORVEREX_mobrasdocumentos_BuscarUltimo", Conn)
            com.CommandType = CommandType.StoredProcedure
            Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pcliente.Value = VELTEVIK_Cliente
            com.Parameters.Add(pcliente)
            Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pEmpresa.Value = VELTEVIK_Empresa
            com.Parameters.Add(pEmpresa)
            Dim pObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            pObra.Value = VELTEVIK_Obra
            com.Parameters.Add(pObra)
            Dim pPadre As New SqlClient.SqlParameter("@padre", SqlDbType.VarChar, 20)
            ' An empty parent asks the procedure for the highest top-level code, which it returns
            ' in @PadreMax.
            pPadre.Value = ""
            com.Parameters.Add(pPadre)
            Dim pPadreMax As New SqlClient.SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            pPadreMax.Direction = ParameterDirection.Output
            com.Parameters.Add(pPadreMax)

            com.ExecuteReader()
            Cierra_Coneccion()
            ' The output is incremented numerically, so leading zeros are lost. For example, "07"
            ' becomes 8, Str gives " 8" and Trim leaves "8". A DBNull (no folders yet) is treated
            ' as "0", giving "1".
            TxtCodigo.Text = Trim(Str(Val(IIf(DBNull.Value.Equals(pPadreMax.Value), "0", pPadreMax.Value) + 1)))
            ' Restores the two-character width of a top level: "8" becomes "08". Two-digit results
            ' such as "12" are kept as they are.
            TxtCodigo.Text = IIf(Len(TxtCodigo.Text) = 1, "0", "") & TxtCodigo.Text
            ' Inicia_campos clears TxtNombre. The user must then type the new folder's name before
            ' ButtonGrabar will save it.
            Inicia_campos()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevoRama_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoRama.Click
        ' TxtNombre is used as the test for a selected folder. Editar fills it from the selected
        ' node, and Inicia_campos (called by both New buttons) clears it.
        If TxtNombre.Text <> "" Then
            Try
                Abre_Coneccion(False)
                Dim com As New SqlClient.SqlCommand("TORVEREX_mobrasdocumentos_BuscarUltimo", Conn)
                com.CommandType = CommandType.StoredProcedure
                Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                pcliente.Value = VELTEVIK_Cliente
                com.Parameters.Add(pcliente)
                Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                pEmpresa.Value = VELTEVIK_Empresa
                com.Parameters.Add(pEmpresa)
                Dim pObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
                pObra.Value = VELTEVIK_Obra
                com.Parameters.Add(pObra)
                Dim pPadre As New SqlClient.SqlParameter("@padre", SqlDbType.VarChar, 20)
                ' The selected node's code is the parent. The child code will be this code plus
                ' two more characters.
                pPadre.Value = TreeView1.SelectedNode.Name
                com.Parameters.Add(pPadre)
                Dim pPadreMax As New SqlClient.SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
                pPadreMax.Direction = ParameterDirection.Output
                com.Parameters.Add(pPadreMax)

                com.ExecuteReader()
                Cierra_Coneccion()
                If DBNull.Value.Equals(pPadreMax.Value) Then
                    ' The parent has no children yet, so the first child is the parent code plus
                    ' "01": parent "03" gives "0301".
                    TxtCodigo.Text = TreeView1.SelectedNode.Name & "01"
                Else
                    ' Val drops the leading zero: a maximum of "0307" becomes 307 + 1 = 308,
                    ' giving "308".
                    TxtCodigo.Text = Trim(Str(Val(pPadreMax.Value) + 1))
                    ' If the result is shorter than the parent length plus 2, one "0" is prefixed.
                    ' With parent "03", "308" (3 characters, less than 4) becomes "0308".
                    TxtCodigo.Text = IIf(Len(TxtCodigo.Text) < Len(TreeView1.SelectedNode.Name) + 2, "0", "") & TxtCodigo.Text
                End If
                Inicia_campos()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Debe seleccionar carpeta donde creará subcarpeta")
        End If
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Sends whatever code and name are in the text boxes. They come either from a New button
        ' or from Editar after a node was selected. An empty name does nothing and shows no
        ' message.
        If TxtNombre.Text <> "" Then
            Try
                Abre_Coneccion(False)
                Dim com As New SqlClient.SqlCommand("TORVEREX_mobrasdocumentos_Grabar", Conn)
                com.CommandType = CommandType.StoredProcedure
                Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                pcliente.Value = VELTEVIK_Cliente
                com.Parameters.Add(pcliente)
                Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                pEmpresa.Value = VELTEVIK_Empresa
                com.Parameters.Add(pEmpresa)
                Dim pObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
                pObra.Value = VELTEVIK_Obra
                com.Parameters.Add(pObra)
                Dim pCodigo As New SqlClient.SqlParameter("@codigo", SqlDbType.VarChar, 20)
                pCodigo.Value = TxtCodigo.Text
                com.Parameters.Add(pCodigo)
                Dim pnombre As New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 30)
                pnombre.Value = TxtNombre.Text
                com.Parameters.Add(pnombre)

                com.ExecuteReader()
                Cierra_Coneccion()
                Buscar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected node into the edit fields and its attachments into the grid. Only the
    ''' "Seleccionar" mode closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim MiNode As TreeNode

        MiNode = TreeView1.SelectedNode
        If IsNothing(MiNode) Then Exit Sub
        TxtCodigo.Text = MiNode.Name
        TxtNombre.Text = MiNode.Text
        ' Llena_Grilla reads TxtCodigo, so the code must be set before this call.
        Llena_Grilla()
        If Param = "Seleccionar" Then
            VELTEVIK_varstr1 = TxtNombre.Text
            ' In "Seleccionar" mode the calling screen receives the folder name, not its code,
            ' through VELTEVIK_varstr1.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree. It has no Try block of its own, so a database or lookup error goes
    ''' to the caller's handler; during Load there is no such handler.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim command As New SqlClient.SqlCommand
        command.CommandText = String.Format("exec TORVEREX_mobrasdocumentos_buscar @cliente,@empresa,@obra")
        ' If() replaces a Nothing context value with an empty string before it is sent.
        command.Parameters.Add("@cliente", SqlDbType.VarChar).Value = If(VELTEVIK_Cliente, "")
        command.Parameters.Add("@empresa", SqlDbType.VarChar).Value = If(VELTEVIK_Empresa, "")
        command.Parameters.Add("@obra", SqlDbType.VarChar).Value = If(VELTEVIK_Obra, "")
        command.Connection = Conn
        Dim dataReader As SqlClient.SqlDataReader
        dataReader = command.ExecuteReader

        'Agregar resultados al treeview1
        TreeView1.Nodes.Clear()
        ' BeginUpdate suspends repainting while the nodes are added; EndUpdate below repaints
        ' once.
        TreeView1.BeginUpdate()

        ' Rows must come parent before child, because each deeper code finds its ancestors by key
        ' prefix. For example, "030102" looks up "03", then "0301", and is added under it; if
        ' "0301" were missing, Nodes.Item returns Nothing and .Nodes throws. Only codes of even
        ' length from 2 to 20 are placed; any other length is skipped silently.
        While dataReader.Read
            If Len(dataReader("Codigo")) = 2 Then
                TreeView1.Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 4 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 6 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 8 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 10 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Item(Mid(dataReader("Codigo"), 1, 8)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 12 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Item(Mid(dataReader("Codigo"), 1, 8)).Nodes.Item(Mid(dataReader("Codigo"), 1, 10)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 14 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Item(Mid(dataReader("Codigo"), 1, 8)).Nodes.Item(Mid(dataReader("Codigo"), 1, 10)).Nodes.Item(Mid(dataReader("Codigo"), 1, 12)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 16 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Item(Mid(dataReader("Codigo"), 1, 8)).Nodes.Item(Mid(dataReader("Codigo"), 1, 10)).Nodes.Item(Mid(dataReader("Codigo"), 1, 12)).Nodes.Item(Mid(dataReader("Codigo"), 1, 14)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 18 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Item(Mid(dataReader("Codigo"), 1, 8)).Nodes.Item(Mid(dataReader("Codigo"), 1, 10)).Nodes.Item(Mid(dataReader("Codigo"), 1, 12)).Nodes.Item(Mid(dataReader("Codigo"), 1, 14)).Nodes.Item(Mid(dataReader("Codigo"), 1, 16)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            ElseIf Len(dataReader("Codigo")) = 20 Then
                TreeView1.Nodes.Item(Mid(dataReader("Codigo"), 1, 2)).Nodes.Item(Mid(dataReader("Codigo"), 1, 4)).Nodes.Item(Mid(dataReader("Codigo"), 1, 6)).Nodes.Item(Mid(dataReader("Codigo"), 1, 8)).Nodes.Item(Mid(dataReader("Codigo"), 1, 10)).Nodes.Item(Mid(dataReader("Codigo"), 1, 12)).Nodes.Item(Mid(dataReader("Codigo"), 1, 14)).Nodes.Item(Mid(dataReader("Codigo"), 1, 16)).Nodes.Item(Mid(dataReader("Codigo"), 1, 18)).Nodes.Add(dataReader("Codigo"), dataReader("nombre"))
            End If
        End While
        TreeView1.EndUpdate()

        ' The reader is closed before Cierra_Coneccion releases the shared connection.
        dataReader.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Attachments are keyed by tipodoc "Doct.Obra" plus the work code and by the numeric value of
    ''' the folder code. The same key is used by ButtonDGVNueva when it registers a file.
    ''' </summary>
    Private Sub Llena_Grilla()
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_madjuntos_buscar @cliente,@empresa,@tipodoc,@numero", Conn)
        da.SelectCommand.Parameters.Add("@cliente", SqlDbType.VarChar).Value = If(VELTEVIK_Cliente, "")
        da.SelectCommand.Parameters.Add("@empresa", SqlDbType.VarChar).Value = If(VELTEVIK_Empresa, "")
        da.SelectCommand.Parameters.Add("@tipodoc", SqlDbType.VarChar).Value = "Doct.Obra" & VELTEVIK_Obra
        ' Val turns the code into a number, so "0308" is looked up as 308.
        da.SelectCommand.Parameters.Add("@numero", SqlDbType.Float).Value = Val(TxtCodigo.Text)
        da.Fill(ds, "Archivos")
        ' A new DataSet is filled on each call, so the grid is always rebound to fresh rows rather
        ' than appended to.
        DGVArchivos.DataSource = ds.Tables("Archivos")
        Cierra_Coneccion()
        DGVArchivos.Refresh()
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        ' Because of Option Compare Text, this comparison ignores case, as do the "Seleccionar"
        ' check in Editar and the backslash test in ButtonDGVNueva.
        If MOD_AccionActual = "Buscar" Then
            ButtonSeleccionar.Visible = False
        Else
            ButtonSeleccionar.Visible = True
        End If
        ' The window caption is copied to Label1, so both show the same heading.
        Me.Text = "Documentos de " & VELTEVIK_NombreCR.Trim
        Label1.Text = Me.Text
    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    ''' <summary>
    ''' Every selection calls Editar in "Editar" mode, which only fills the fields and grid. Only
    ''' ButtonSeleccionar returns the folder and closes the form.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Editar("Editar")
    End Sub

    Private Sub ButtonDGVBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDGVBorrar.Click
        If Not IsNothing(DGVArchivos.CurrentCell) Then
            ' A current cell must also be selected. Deletion uses the IdAdjunto column of that
            ' cell's row.
            If DGVArchivos.CurrentCell.Selected Then
                Try
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Abre_Coneccion(False)
                    Dim com As New SqlClient.SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
                    com.CommandType = CommandType.StoredProcedure
                    Dim pIdAdjunto As New SqlClient.SqlParameter("@idadjunto", SqlDbType.BigInt)
                    pIdAdjunto.Value = DGVArchivos.Item("IdAdjunto", DGVArchivos.CurrentCell.RowIndex).Value
                    com.Parameters.Add(pIdAdjunto)
                    com.ExecuteReader()
                    Cierra_Coneccion()
                    ' The grid is reloaded for the same TxtCodigo, so the removed row disappears.
                    Llena_Grilla()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                ' This leaves the method so that the message below only appears when no row is
                ' selected.
                Exit Sub
            End If
        End If
        MsgBox("Debe seleccionar un registro.")
    End Sub

    ''' <summary>
    ''' Uploads a chosen file under the stored name and then registers it against the current
    ''' folder. If the upload throws, the Catch is reached before the Grabar procedure runs, so no
    ''' record is added.
    ''' </summary>
    Private Sub ButtonDGVNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDGVNueva.Click
        Dim ch As DialogResult
        Dim i As Integer
        Dim largo As Integer
        Dim Archivo As String

        ch = ofdArchivo.ShowDialog()
        If ch = Windows.Forms.DialogResult.OK Then
            Try
                largo = Len(ofdArchivo.FileName)
                ' Scans from the end for the last backslash. For "C:\docs\plan.pdf", i stops at 8
                ' and Archivo becomes "plan.pdf". With no backslash, the loop ends with i = 0 and
                ' Mid returns the whole name.
                For i = largo To 1 Step -1
                    If Mid(ofdArchivo.FileName, i, 1) = "\" Then
                        Exit For
                    End If
                Next i
                Archivo = Mid(ofdArchivo.FileName, i + 1)
                ' The stored name is the work, "-Doct.Obra", the numeric code, a space and the
                ' file name. For work "OB1" and code "0308" this gives "OB1-Doct.Obra308
                ' plan.pdf". The double-click download and Sube_actual rebuild this exact string.
                Subir_Archivo(VELTEVIK_Obra & "-" & "Doct.Obra" & Val(TxtCodigo.Text) & " " & Archivo, ofdArchivo.FileName)
                Abre_Coneccion(False)
                Dim com As New SqlClient.SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
                com.CommandType = CommandType.StoredProcedure
                Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                pcliente.Value = VELTEVIK_Cliente
                com.Parameters.Add(pcliente)
                Dim pempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                pempresa.Value = VELTEVIK_Empresa
                com.Parameters.Add(pempresa)
                Dim pTipoDoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                pTipoDoc.Value = "Doct.Obra" & VELTEVIK_Obra
                com.Parameters.Add(pTipoDoc)
                Dim pnumero As New SqlClient.SqlParameter("@numero", SqlDbType.Float)
                ' Same numeric key that Llena_Grilla filters on, so the new row shows up in the
                ' grid reload below.
                pnumero.Value = Val(TxtCodigo.Text)
                com.Parameters.Add(pnumero)
                Dim pArchivo As New SqlClient.SqlParameter("@archivo", SqlDbType.VarChar, 200)
                ' Only the bare file name is recorded. The stored name is rebuilt from it when the
                ' file is later downloaded or re-uploaded.
                pArchivo.Value = Archivo
                com.Parameters.Add(pArchivo)
                com.ExecuteReader()
                Cierra_Coneccion()
                Llena_Grilla()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
    End Sub

    Private Sub Inicia_Usuario()
        ' When Valida_Usuario returns False for these arguments, the save, new, delete and
        ' attachment buttons and Panel1 are disabled. Browsing the tree and the handlers not
        ' listed here are left as they are.
        If Not Valida_Usuario("I2", 3) Then
            ButtonGrabar.Enabled = False
            ButtonNuevoRaiz.Enabled = False
            ButtonNuevoRama.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonDGVNueva.Enabled = False
            ButtonDGVBorrar.Enabled = False
            Panel1.Enabled = False
        End If
    End Sub

    Private Sub DGVArchivos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVArchivos.DoubleClick
        Dim Archivo, ArchivoDestino As String
        Dim fcdialog As New FolderBrowserDialog
        Dim OK As Boolean

        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected Then
                ' Rebuilds the stored name from the row's Archivo value, matching the name
                ' ButtonDGVNueva used when uploading.
                Archivo = VELTEVIK_Obra & "-" & "Doct.Obra" & Val(TxtCodigo.Text) & " " & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                ' The local copy goes into VELTEVIK_RutaTemporales under the plain file name.
                ' Sube_actual later reads that same path.
                ArchivoDestino = VELTEVIK_RutaTemporales & "/" & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                OK = Bajar_Archivo(Archivo, ArchivoDestino)
                If OK Then
                    ' Process.Start with a file path opens it in the application the shell
                    ' associates with its extension. It is only attempted when Bajar_Archivo
                    ' reports success.
                    System.Diagnostics.Process.Start(ArchivoDestino)
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Sube_actual()
        Dim Archivo, ArchivoDestino As String

        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected Then
                Try
                    ' This sends the copy left in VELTEVIK_RutaTemporales by a double-click back under
                    ' its stored name. Any changes made to the opened file replace the stored
                    ' file.
                    Archivo = VELTEVIK_Obra & "-" & "Doct.Obra" & Val(TxtCodigo.Text) & " " & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                    ' This must be the same path the double-click wrote, otherwise a different
                    ' local file would be uploaded.
                    ArchivoDestino = VELTEVIK_RutaTemporales & "/" & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                    Subir_Archivo(Archivo, ArchivoDestino)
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

    Private Sub ButtonSubir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSubir.Click
        Sube_actual()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Clase As New FormAAyuda
        ' The key is set before Show, so it is already in place when FormAAyuda is displayed.
        VELTEVIK_LlaveActual = "FormEObraDocumentos"
        Clase.Show()
    End Sub
End Class
