' Shows a tree of intranet entries that comes from database stored procedures, lets the user add
' root or child entries, rename and delete them, and manages the files attached to the selected
' entry. Each entry code is built in two-character levels, so a code's prefixes name its ancestors
' and Buscar uses this to place every node. Selecting a node copies its code and name into the
' text boxes and reloads the attachment grid, and the edit and delete actions then read the code
' back from TxtCodigo. Every database action opens the shared Conn through Abre_Coneccion, runs
' one procedure, closes it, and then reloads the tree or the grid. Option Compare Text makes
' string comparisons such as MOD_AccionActual = "Buscar" case-insensitive.
Option Compare Text

Public Class FormEIntranet

    ''' <summary>
    ''' Mode copied once at load. When it equals "Buscar", the select button is hidden.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormEIntranet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEIntranet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global is copied before Inicia_campos runs, because Inicia_campos reads
        ' MOD_AccionActual to decide whether ButtonSeleccionar is shown.
        MOD_AccionActual = VELTEVIK_AccionActual

        Call Inicia_campos()
        ' Permissions are applied before the tree is filled, so buttons are already disabled for
        ' users who fail Valida_Usuario.
        Call Inicia_Usuario()
        Call Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim Pnode As TreeNode
        Pnode = TreeView1.SelectedNode()

        ' With no node selected there is no code to delete, so nothing is sent to the database.
        If IsNothing(Pnode) Then Exit Sub

        ' The node's Name is its full hierarchical code, which is the key the delete procedure
        ' receives.
        TxtCodigo.Text = Pnode.Name

        Try

            Call Abre_Coneccion(False)

            Dim Comm2 As New SqlClient.SqlCommand("TORVEREX_mintranet_Eliminar", Conn)
            Comm2.CommandType = CommandType.StoredProcedure

            Dim ParCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ParCliente.Value = VELTEVIK_Cliente
            Comm2.Parameters.Add(ParCliente)

            Dim ParEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            ParEmpresa.Value = VELTEVIK_Empresa
            Comm2.Parameters.Add(ParEmpresa)

            Dim ParIdioma As New SqlClient.SqlParameter("@Codigo", SqlDbType.VarChar, 20)
            ParIdioma.Value = TxtCodigo.Text
            Comm2.Parameters.Add(ParIdioma)


            ' ExecuteReader only runs the procedure here, and its result is never read.
            Comm2.ExecuteReader()

            Call Cierra_Coneccion()

            ' The tree is rebuilt from the database so that it shows what the procedure actually
            ' removed.
            Call Buscar()

        Catch ex As Exception
            ' The shared connection is closed on failure as well, so the next Abre_Coneccion
            ' starts from a closed state.
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Proposes the next free top-level code and leaves it in TxtCodigo. Nothing is stored until
    ''' Grabar is pressed.
    ''' </summary>
    Private Sub ButtonNuevoRaiz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoRaiz.Click

        Try
            Call Abre_Coneccion(False)

            Dim Comm As New SqlClient.SqlCommand("TORVEREX_mintranet_BuscarUltimo", Conn)
            Comm.CommandType = CommandType.StoredProcedure

            Dim ParCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ParCliente.Value = VELTEVIK_Cliente
            Comm.Parameters.Add(ParCliente)

            Dim ParEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            ParEmpresa.Value = VELTEVIK_Empresa
            Comm.Parameters.Add(ParEmpresa)

            Dim ParPadre As New SqlClient.SqlParameter("@padre", SqlDbType.VarChar, 20)
            ' An empty parent asks the procedure for the highest code at root level, returned in
            ' @PadreMax.
            ParPadre.Value = ""
            Comm.Parameters.Add(ParPadre)

            Dim ParPadreMAX As New SqlClient.SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            ParPadreMAX.Direction = ParameterDirection.Output
            Comm.Parameters.Add(ParPadreMAX)

            Comm.ExecuteReader()

            Call Cierra_Coneccion()

            ' A DBNull maximum becomes "0", so the first root is 0+1=1. Otherwise, for example,
            ' "07" becomes 7+1=8, Str gives " 8", and Trim gives "8".
            TxtCodigo.Text = Trim(Str(Val(IIf(System.DBNull.Value.Equals(ParPadreMAX.Value), "0", ParPadreMAX.Value) + 1)))
            ' Only a single digit is padded, so "8" becomes "08" while "12" stays "12", keeping
            ' root codes two characters long for Buscar.
            TxtCodigo.Text = IIf(Len(TxtCodigo.Text) = 1, "0", "") & TxtCodigo.Text

            ' This clears only TxtNombre, so the new code stays in TxtCodigo for Grabar to use.
            Call Inicia_campos()

        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Proposes the next child code under the selected node, again without saving until Grabar.
    ''' </summary>
    Private Sub ButtonNuevoRama_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoRama.Click

        Try
            Call Abre_Coneccion(False)

            Dim Comm As New SqlClient.SqlCommand("TORVEREX_mintranet_BuscarUltimo", Conn)
            Comm.CommandType = CommandType.StoredProcedure

            Dim ParCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ParCliente.Value = VELTEVIK_Cliente
            Comm.Parameters.Add(ParCliente)

            Dim ParEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            ParEmpresa.Value = VELTEVIK_Empresa
            Comm.Parameters.Add(ParEmpresa)

            Dim ParPadre As New SqlClient.SqlParameter("@padre", SqlDbType.VarChar, 20)
            ' With no node selected, SelectedNode is Nothing, and the resulting exception is shown
            ' by the Catch below.
            ParPadre.Value = TreeView1.SelectedNode.Name
            Comm.Parameters.Add(ParPadre)

            Dim ParPadreMAX As New SqlClient.SqlParameter("@PadreMax", SqlDbType.VarChar, 20)
            ParPadreMAX.Direction = ParameterDirection.Output
            Comm.Parameters.Add(ParPadreMAX)

            Comm.ExecuteReader()

            Call Cierra_Coneccion()

            If System.DBNull.Value.Equals(ParPadreMAX.Value) Then
                ' A parent with no children gets its first child by appending "01", for example
                ' "03" gives "0301".
                TxtCodigo.Text = TreeView1.SelectedNode.Name & "01"
            Else
                ' Val drops leading zeros. For example, a maximum of "0309" gives 309+1=310, and
                ' Str and Trim give "310".
                TxtCodigo.Text = Trim(Str(Val(ParPadreMAX.Value) + 1))
                ' If the result is shorter than the parent's length plus two, one "0" is
                ' prepended, so "310" under "03" (length 3 < 4) becomes "0310".
                TxtCodigo.Text = IIf(Len(TxtCodigo.Text) < Len(TreeView1.SelectedNode.Name) + 2, "0", "") & TxtCodigo.Text
            End If

            Call Inicia_campos()

        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Call Editar("Seleccionar")
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' An empty name skips the save silently, with no message.
        If TxtNombre.Text <> "" Then

            Try
                Call Abre_Coneccion(False)

                ' The code sent is either a code proposed by a Nuevo button or the selected node's
                ' code written by Editar, so the same call serves new and existing entries.
                Dim Comm As New SqlClient.SqlCommand("TORVEREX_mintranet_Grabar", Conn)
                Comm.CommandType = CommandType.StoredProcedure

                Dim ParCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                ParCliente.Value = VELTEVIK_Cliente
                Comm.Parameters.Add(ParCliente)

                Dim ParEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                ParEmpresa.Value = VELTEVIK_Empresa
                Comm.Parameters.Add(ParEmpresa)

                Dim ParCodigo As New SqlClient.SqlParameter("@codigo", SqlDbType.VarChar, 20)
                ParCodigo.Value = TxtCodigo.Text
                Comm.Parameters.Add(ParCodigo)

                Dim ParNombre As New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 30)
                ParNombre.Value = TxtNombre.Text
                Comm.Parameters.Add(ParNombre)

                Comm.ExecuteReader()

                Call Cierra_Coneccion()

                ' Reloading the tree makes a newly saved entry appear under its parent.
                Call Buscar()

            Catch ex As Exception
                Call Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Shared by tree selection ("Editar") and the select button ("Seleccionar"). Both load the
    ''' node into the fields and the grid, but only "Seleccionar" also publishes the name and closes
    ''' the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Pnode As TreeNode
        Pnode = TreeView1.SelectedNode()

        If IsNothing(Pnode) Then Exit Sub

        TxtCodigo.Text = Pnode.Name
        TxtNombre.Text = Pnode.Text

        ' The grid is reloaded for the new TxtCodigo, so attachments always match the selected
        ' entry.
        Call Llena_Grilla()

        If Param = "Seleccionar" Then
            ' The chosen name is handed back through the global VELTEVIK_varstr1 before the form
            ' closes.
            VELTEVIK_varstr1 = TxtNombre.Text
            Me.Close()
        End If

    End Sub

    Private Sub Buscar()

        Call Abre_Coneccion(False)

        Dim Comm As New SqlClient.SqlCommand()

        ' Runs the procedure as a text command with named placeholders, which are filled by the
        ' parameters added below.
        Comm.CommandText = "exec TORVEREX_mintranet_buscar @cliente, @empresa"
        Comm.Connection = Conn

        Dim ParCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
        ParCliente.Value = VELTEVIK_Cliente
        Comm.Parameters.Add(ParCliente)

        Dim ParEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
        ParEmpresa.Value = VELTEVIK_Empresa
        Comm.Parameters.Add(ParEmpresa)

        Dim DR As SqlClient.SqlDataReader = Nothing
        Try
        DR = Comm.ExecuteReader

        ' Clearing before the rows are read means each call rebuilds the whole tree rather than
        ' merging into it.
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()

        ' Each row's level is its code length divided by two. Its parent is found by looking up
        ' every shorter prefix by node key, so "030102" is added under "03" → "0301". This needs
        ' rows to arrive with parents before children, because a missing parent key makes
        ' Nodes(...) return Nothing and throw.
        Do While DR.Read()
            ' Codes whose length is odd or outside 2 to 20 match no branch and are silently
            ' skipped.
            If Len(DR("Codigo")) = 2 Then
                TreeView1.Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 4 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 6 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 8 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 10 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes(Mid(DR("Codigo"), 1, 8)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 12 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes(Mid(DR("Codigo"), 1, 8)).Nodes(Mid(DR("Codigo"), 1, 10)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 14 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes(Mid(DR("Codigo"), 1, 8)).Nodes(Mid(DR("Codigo"), 1, 10)).Nodes(Mid(DR("Codigo"), 1, 12)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 16 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes(Mid(DR("Codigo"), 1, 8)).Nodes(Mid(DR("Codigo"), 1, 10)).Nodes(Mid(DR("Codigo"), 1, 12)).Nodes(Mid(DR("Codigo"), 1, 14)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 18 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes(Mid(DR("Codigo"), 1, 8)).Nodes(Mid(DR("Codigo"), 1, 10)).Nodes(Mid(DR("Codigo"), 1, 12)).Nodes(Mid(DR("Codigo"), 1, 14)).Nodes(Mid(DR("Codigo"), 1, 16)).Nodes.Add(DR("Codigo"), DR("nombre"))

            ElseIf Len(DR("Codigo")) = 20 Then
                TreeView1.Nodes(Mid(DR("Codigo"), 1, 2)).Nodes(Mid(DR("Codigo"), 1, 4)).Nodes(Mid(DR("Codigo"), 1, 6)).Nodes(Mid(DR("Codigo"), 1, 8)).Nodes(Mid(DR("Codigo"), 1, 10)).Nodes(Mid(DR("Codigo"), 1, 12)).Nodes(Mid(DR("Codigo"), 1, 14)).Nodes(Mid(DR("Codigo"), 1, 16)).Nodes(Mid(DR("Codigo"), 1, 18)).Nodes.Add(DR("Codigo"), DR("nombre"))

            End If
        Loop

        Finally
            ' The Finally block runs even when a row fails. The Try has no Catch, so the exception
            ' still reaches the caller, such as Load, Grabar or Eliminar.
            TreeView1.EndUpdate()

            If Not IsNothing(DR) Then DR.Close()
            Call Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the attachments of type 'Intranet' whose number is the numeric value of TxtCodigo. For
    ''' example, "0301" is queried as 301.
    ''' </summary>
    Private Sub Llena_Grilla()

        Dim ds As New DataSet()
        Call Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_madjuntos_buscar @cliente, @empresa, 'Intranet', @numero", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@numero", Val(TxtCodigo.Text))
        da.Fill(ds, "Archivos")
        ' The grid is bound to the "Archivos" table, and the delete and open handlers read its
        ' IdAdjunto and Archivo columns.
        DGVArchivos.DataSource = ds.Tables("Archivos")
        Call Cierra_Coneccion()
        DGVArchivos.Refresh()


    End Sub

    Private Sub Inicia_campos()

        TxtNombre.Text = ""

        ' Because of Option Compare Text, "buscar" in any letter case also hides the button.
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


    ''' <summary>
    ''' Every selection change reloads the fields and the grid through Editar.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Call Editar("Editar")

    End Sub


    Private Sub ButtonDGVBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDGVBorrar.Click

        If Not IsNothing(DGVArchivos.CurrentCell) Then
            ' A current cell alone is not enough, because the cell must also be selected before
            ' anything is deleted.
            If DGVArchivos.CurrentCell.Selected = True Then
                Try
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                    Call Abre_Coneccion(False)

                    Dim Comm As New SqlClient.SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
                    Comm.CommandType = CommandType.StoredProcedure

                    Dim Par As New SqlClient.SqlParameter("@idadjunto", SqlDbType.BigInt)
                    ' The attachment id comes from the IdAdjunto column of the current row.
                    Par.Value = DGVArchivos("IdAdjunto", DGVArchivos.CurrentCell.RowIndex).Value
                    Comm.Parameters.Add(Par)

                    Comm.ExecuteReader()
                    Call Cierra_Coneccion()

                    Dim RutaDestino As String = ""
                    Dim RetornoLogico As Boolean = True
                    ' The stored file name is "Intranet", then the numeric code, a space, and the
                    ' file name, for example "Intranet301 a.pdf". It matches the name used for
                    ' upload and download.
                    RutaDestino = "Intranet" & Val(TxtCodigo.Text) & " " & DGVArchivos("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                    RetornoLogico = Borrar_Archivo(RutaDestino)

                    ' The grid is reloaded after the database row and the stored file are both
                    ' removed.
                    Call Llena_Grilla()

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
        Dim NombreArchivo As String
        If ofdArchivo.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim i As Integer
            ' Scans backwards for the last backslash. If there is none, the loop ends with i = 0
            ' and Mid from 1 keeps the whole name.
            For i = Len(ofdArchivo.FileName) To 1 Step -1
                If Mid(ofdArchivo.FileName, i, 1) = "\" Then
                    Exit For
                End If
            Next
            NombreArchivo = Mid(ofdArchivo.FileName, i + 1)

            Try

                ' The file is uploaded first and only then recorded in the database. If the upload
                ' throws, no row is written.
                Call Subir_Archivo("Intranet" & Val(TxtCodigo.Text) & " " & NombreArchivo, ofdArchivo.FileName)

                Call Abre_Coneccion(False)

                Dim Comm As New SqlClient.SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
                Comm.CommandType = CommandType.StoredProcedure

                Dim ParCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                ParCliente.Value = VELTEVIK_Cliente
                Comm.Parameters.Add(ParCliente)

                Dim ParEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                ParEmpresa.Value = VELTEVIK_Empresa
                Comm.Parameters.Add(ParEmpresa)

                Dim ParTipoDoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                ParTipoDoc.Value = "Intranet"
                Comm.Parameters.Add(ParTipoDoc)

                Dim ParNumero As New SqlClient.SqlParameter("@numero", SqlDbType.BigInt)
                ' The attachment number uses the same Val conversion as Llena_Grilla, so the new
                ' row appears in the grid for this entry.
                ParNumero.Value = Val(TxtCodigo.Text)
                Comm.Parameters.Add(ParNumero)

                Dim ParArchivo As New SqlClient.SqlParameter("@archivo", SqlDbType.VarChar, 200)
                ParArchivo.Value = NombreArchivo
                Comm.Parameters.Add(ParArchivo)

                Comm.ExecuteReader()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            ' The connection is closed after the Try, so it is closed both on success and after an
            ' error.
            Call Cierra_Coneccion()

            Call Llena_Grilla()

        End If

    End Sub

    Private Sub Inicia_Usuario()
        ' When the validation fails, every editing control is disabled and the form becomes
        ' browse-only, although selecting and opening files still work.
        If Not Valida_Usuario("K1", 3) Then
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
        Dim RetornoLogico As Boolean
        Dim fbd As New Windows.Forms.FolderBrowserDialog

        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected = True Then
                Dim OrigenW As String = "Intranet" & Val(TxtCodigo.Text) & " " & DGVArchivos("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                Dim DestinoW As String = VELTEVIK_RutaTemporales & "/" & DGVArchivos("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                RetornoLogico = Bajar_Archivo(OrigenW, DestinoW)
                If RetornoLogico = True Then
                    ' The file is opened through the shell, with its associated program, only when
                    ' the download reports success.
                    System.Diagnostics.Process.Start(DestinoW)
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Uploads the local temporary copy of the selected file back under its stored name, using the
    ''' same two paths the double-click download used.
    ''' </summary>
    Private Sub Sube_actual()
        If Not IsNothing(DGVArchivos.CurrentCell) Then
            If DGVArchivos.CurrentCell.Selected = True Then
                Try
                    Call Subir_Archivo("Intranet" & Val(TxtCodigo.Text) & " " & DGVArchivos("Archivo", DGVArchivos.CurrentCell.RowIndex).Value, VELTEVIK_RutaTemporales & "/" & DGVArchivos("Archivo", DGVArchivos.CurrentCell.RowIndex).Value)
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
        Call Sube_actual()
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim FormActualW As New FormAAyuda
        ' VELTEVIK_LlaveActual is set to this form's name before the help form is shown, without
        ' waiting for it to close.
        VELTEVIK_LlaveActual = "FormEIntranet"
        FormActualW.Show()

    End Sub

End Class
