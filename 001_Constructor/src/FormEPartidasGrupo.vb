' Maintains a tree of group codes split into up to five fixed-width levels, whose widths are read
' from the options procedure on load. Buscar rebuilds the TreeView from every stored group, and
' selecting a node runs Editar, which fills the code, name and imputable fields from the database.
' Grabar checks a typed code, works out its level and parent code, and saves it only when that
' parent already exists. Eliminar removes leaf groups that are not in use. Text compare mode makes
' every string comparison here case-insensitive, including the zero-segment tests and the "Si"
' checks.
Option Compare Text

Public Class FormEPartidasGrupo

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Level count as read on load; the save path reads the level count again through Lee_Opciones
    ''' instead of using this field.
    ''' </summary>
    Public wniv As Integer
    ''' <summary>
    ''' wn1 to wn5 are the character widths of level segments one to five. Their sum is the full
    ''' code length used to cut codes from node text and to check typed codes. All stay zero when
    ''' the options query returns no row.
    ''' </summary>
    Public wn1 As Integer
    Public wn2 As Integer
    Public wn3 As Integer
    Public wn4 As Integer
    Public wn5 As Integer

    Private Sub FormEPartidasGrupo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The widths must be loaded before Buscar runs and before any node is selected, because every
    ''' code slice in the form depends on them.
    ''' </summary>
    Private Sub FormEPartidasGrupo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Abre_Coneccion(False)
        Dim M_SQL As New SqlClient.SqlCommand
        M_SQL.CommandText = "exec TORVEREX_opciones_editar @cliente, @empresa"
        M_SQL.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        M_SQL.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        M_SQL.Connection = Conn
        Dim liq_reader As SqlClient.SqlDataReader
        liq_reader = M_SQL.ExecuteReader()
        If liq_reader.Read Then
            ' A DBNull column becomes 0, so a level missing from the options counts as zero width.
            wniv = IIf(System.DBNull.Value.Equals(liq_reader.Item("ParCantNiveles")), 0, liq_reader.Item("ParCantNiveles"))
            wn1 = IIf(System.DBNull.Value.Equals(liq_reader.Item("ParCantNivel1")), 0, liq_reader.Item("ParCantNivel1"))
            wn2 = IIf(System.DBNull.Value.Equals(liq_reader.Item("ParCantNivel2")), 0, liq_reader.Item("ParCantNivel2"))
            wn3 = IIf(System.DBNull.Value.Equals(liq_reader.Item("ParCantNivel3")), 0, liq_reader.Item("ParCantNivel3"))
            wn4 = IIf(System.DBNull.Value.Equals(liq_reader.Item("ParCantNivel4")), 0, liq_reader.Item("ParCantNivel4"))
            wn5 = IIf(System.DBNull.Value.Equals(liq_reader.Item("ParCantNivel5")), 0, liq_reader.Item("ParCantNivel5"))
        End If
        liq_reader.Close()
        Cierra_Coneccion()

        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
        Inicia_Usuario()
        ComboImputable.Items.Add("Si")
        ComboImputable.Items.Add("No")
        ' Index 0 is "Si", so the imputable choice starts at "Si".
        ComboImputable.SelectedIndex = 0
        Buscar()

    End Sub

    Private Sub TreeView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Click

    End Sub

    ''' <summary>
    ''' Loads the selected node's data first, then unlocks the fields so the user can change them.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
        Activa_campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        Dim nodo As TreeNode
        Dim wrespuesta2 As String
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If IsNothing(TreeView1.SelectedNode) Then Exit Sub

        ' The in-use check runs on the selected node's code, before the leaf check
        ' below.
        wrespuesta2 = Control_Eliminacion("GrupoPartida", Mid(TreeView1.SelectedNode.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5))
        If wrespuesta2 = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
        End If

        ' Only leaf nodes are deleted. GetNodeCount(True) counts descendants at every depth, so
        ' any child blocks the delete.
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            nodo = TreeView1.SelectedNode

            If IsNothing(nodo) Then Exit Sub

            ' Node text is the code, then "/", then the name, so the first total-width characters
            ' are the code. With widths 1,2,2,0,0 and text "10200/Tools", the code is "10200".
            TxtGrupo.Text = Mid(nodo.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)

            Try

                Abre_Coneccion(False)
                Dim CMD As New SqlClient.SqlCommand("TORVEREX_mpartidasgrupo_Eliminar", Conn)
                CMD.CommandType = CommandType.StoredProcedure

                ' Parametros
                Dim PRC_pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                PRC_pcliente.Value = VELTEVIK_Cliente
                CMD.Parameters.Add(PRC_pcliente)
                Dim PRC_pempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                PRC_pempresa.Value = VELTEVIK_Empresa
                CMD.Parameters.Add(PRC_pempresa)
                Dim PRC_pgrupo As New SqlClient.SqlParameter("@Grupo", SqlDbType.VarChar, 10)
                PRC_pgrupo.Value = TxtGrupo.Text
                CMD.Parameters.Add(PRC_pgrupo)


                ' Ejecuta el comando
                CMD.ExecuteReader()
                Cierra_Coneccion()
                ' Rebuilding the whole tree removes the deleted node from view.
                Buscar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.")
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Clearing the fields also resets the imputable text to "Si" before the fields are
        ' unlocked for a new entry.
        Inicia_campos()
        Activa_campos(1)
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim wi As String
        ' The code must fill every level exactly. With widths 1,2,2,0,0, only five-character codes
        ' pass.
        If Len(TxtGrupo.Text) <> (wn1 + wn2 + wn3 + wn4 + wn5) Then
            MsgBox("Largo del codigo no coincide con definicion de este. Debe corregir para continuar.")
            Exit Sub
        End If

        ' The level is the first one after which every remaining segment is zeros. With widths
        ' 1,2,2,0,0 and code "10200", the tail after level 1 is "0200" (not zeros), and the tail
        ' after level 2 is "00", so wi = 2. For "10203", the level-3 test compares two empty
        ' strings and gives wi = 3. The zero literal holds ten characters, so codes are limited to
        ' ten in total.
        If Mid(TxtGrupo.Text, wn1 + 1, wn2 + wn3 + wn4 + wn5) = Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5) Then
            wi = 1
        ElseIf Mid(TxtGrupo.Text, wn1 + wn2 + 1, wn3 + wn4 + wn5) = Mid("0000000000", 1, wn3 + wn4 + wn5) Then
            wi = 2
        ElseIf Mid(TxtGrupo.Text, wn1 + wn2 + wn3 + 1, wn4 + wn5) = Mid("0000000000", 1, wn4 + wn5) Then
            wi = 3
        ElseIf Mid(TxtGrupo.Text, wn1 + wn2 + wn3 + wn4 + 1, wn5) = Mid("0000000000", 1, wn5) Then
            wi = 4
        Else
            wi = 5
        End If

        ' A group is imputable only when its level equals the configured level count. This
        ' overrides whatever the user picked in the combo.
        Dim nivel As String = Lee_Opciones("ParCantNiveles")
        If wi = nivel Then
            ComboImputable.Text = "Si"
        Else
            ComboImputable.Text = "No"
        End If

        Dim Wrabe As Boolean = False
        Dim existeup As Boolean = True
        Dim xnivelsup As String = ""
        ' Level-one codes have no parent, so they are saved without a parent lookup.
        If wi = 1 Then
            Wrabe = True
        ElseIf wi = 2 Then
            ' The parent code keeps the segments up to the previous level and pads the rest with
            ' zeros. For "10200", that gives "1" followed by "0000", which is "10000".
            xnivelsup = Mid(TxtGrupo.Text, 1, wn1) + Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5)
            ' The segment is compared with zeros of its full width; a zero parent segment means
            ' the previous level is blank.
            If Mid(TxtGrupo.Text, 1, wn1) = Mid("0000000000", 1, wn1) Then
                existeup = False
            End If
        ElseIf wi = 3 Then
            xnivelsup = Mid(TxtGrupo.Text, 1, wn1 + wn2) + Mid("0000000000", 1, wn3 + wn4 + wn5)
            If Mid(TxtGrupo.Text, wn1 + 1, wn2) = Mid("0000000000", 1, wn2) Then
                existeup = False
            End If
        ElseIf wi = 4 Then
            xnivelsup = Mid(TxtGrupo.Text, 1, wn1 + wn2 + wn3) + Mid("0000000000", 1, wn4 + wn5)
            If Mid(TxtGrupo.Text, wn1 + wn2 + 1, wn3) = Mid("0000000000", 1, wn3) Then
                existeup = False
            End If
        ElseIf wi = 5 Then
            xnivelsup = Mid(TxtGrupo.Text, 1, wn1 + wn2 + wn3 + wn4) + Mid("0000000000", 1, wn5)
            If Mid(TxtGrupo.Text, wn1 + wn2 + wn3 + 1, wn4) = Mid("0000000000", 1, wn4) Then
                existeup = False
            End If
        End If
        If existeup = False Then
            MsgBox("Grupo no valido. Debe crear primero el nivel anterior.")
            Exit Sub
        End If

        Abre_Coneccion(False)

        ' For levels two to five, a row returned by the edit procedure for the parent code proves
        ' that the parent exists. Without a row nothing is saved, but the tree is still refreshed
        ' and the fields are locked below.
        If Wrabe = False Then
            Dim M_SQL As New SqlClient.SqlCommand
            M_SQL.CommandText = "exec TORVEREX_mpartidasgrupo_Editar @cliente, @empresa, @grupo"
            M_SQL.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            M_SQL.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            M_SQL.Parameters.AddWithValue("@grupo", xnivelsup)
            M_SQL.Connection = Conn
            Dim liq_reader As SqlClient.SqlDataReader
            liq_reader = M_SQL.ExecuteReader()
            If liq_reader.Read Then
                Wrabe = True
            Else
                MsgBox("Debe crear primero el nivel anterior.")
            End If
            liq_reader.Close()
        End If

        If Wrabe = True Then

            ' Agrega nuevo
            Try
                ' The save runs on the connection already opened for the parent lookup, and that
                ' connection is closed only after both steps.
                Dim CMD As New SqlClient.SqlCommand("TORVEREX_mpartidasgrupo_Grabar", Conn)
                CMD.CommandType = CommandType.StoredProcedure

                ' Parametros
                Dim PRC_pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                PRC_pcliente.Value = VELTEVIK_Cliente
                CMD.Parameters.Add(PRC_pcliente)
                Dim PRC_pempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                PRC_pempresa.Value = VELTEVIK_Empresa
                CMD.Parameters.Add(PRC_pempresa)
                Dim PRC_pgrupo As New SqlClient.SqlParameter("@Grupo", SqlDbType.VarChar, 10)
                PRC_pgrupo.Value = TxtGrupo.Text
                CMD.Parameters.Add(PRC_pgrupo)
                Dim PRC_pnombre As New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 20)
                PRC_pnombre.Value = TxtNombre.Text
                CMD.Parameters.Add(PRC_pnombre)
                Dim PRC_pimputable As New SqlClient.SqlParameter("@imputable", SqlDbType.VarChar, 2)
                ' This sends the value forced from the level check above, not the user's own combo
                ' choice.
                PRC_pimputable.Value = ComboImputable.Text
                CMD.Parameters.Add(PRC_pimputable)

                ' Ejecuta el comando
                CMD.ExecuteReader()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        ' The tree is refreshed and the fields are locked whether the save ran, was refused or
        ' failed.
        Cierra_Coneccion()
        Buscar()
        Activa_campos(3)

    End Sub

    ''' <summary>
    ''' Shared by node selection, the edit button and the select button. When Param is
    ''' "Seleccionar", it also hands the chosen group back through VELTEVIK_varstr1 and
    ''' VELTEVIK_varstr2 and closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim nodo As TreeNode
        nodo = TreeView1.SelectedNode

        If IsNothing(nodo) Then Exit Sub

        ' The code is cut from the node text by the total width. If all widths are zero, the code
        ' is empty and the fields are blanked.
        TxtGrupo.Text = Mid(nodo.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)
        If TxtGrupo.Text <> "" Then

            Abre_Coneccion(False)
            Dim M_SQL As New SqlClient.SqlCommand
            M_SQL.CommandText = "exec TORVEREX_mpartidasgrupo_Editar @cliente, @empresa, @grupo"
            M_SQL.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            M_SQL.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            M_SQL.Parameters.AddWithValue("@grupo", TxtGrupo.Text)
            M_SQL.Connection = Conn
            Dim liq_reader As SqlClient.SqlDataReader
            liq_reader = M_SQL.ExecuteReader()
            ' When no row is found, the name and imputable fields keep their previous values.
            If liq_reader.Read Then
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(liq_reader.Item("Nombre")), "", liq_reader.Item("Nombre"))
                ComboImputable.Text = IIf(System.DBNull.Value.Equals(liq_reader.Item("Imputable")), "", liq_reader.Item("Imputable"))
            End If
            liq_reader.Close()
            Cierra_Coneccion()

        Else
            TxtNombre.Text = ""
            ComboImputable.Text = ""
        End If

        If Param = "Seleccionar" Then
            ' Only imputable groups can be picked. Under text compare mode, "si" in any case also
            ' matches.
            If ComboImputable.Text = "Si" Then
                VELTEVIK_varstr1 = TxtGrupo.Text
                VELTEVIK_varstr2 = TxtNombre.Text
                Me.Close()
            Else
                MsgBox("Grupo No imputable.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rows are placed by their deepest non-zero segment under the most recent node of the level
    ''' above. This relies on the procedure returning codes ordered so that each parent precedes its
    ''' children.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim M_SQL As New SqlClient.SqlCommand
        M_SQL.CommandText = "exec TORVEREX_mpartidasgrupo_buscar @cliente, @empresa"
        M_SQL.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        M_SQL.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        M_SQL.Connection = Conn
        Dim liq_reader As SqlClient.SqlDataReader
        liq_reader = M_SQL.ExecuteReader()
        ' nn1 to nn4 hold the index of the last node added at levels one to four. Each one resets
        ' to -1 when a new parent starts, so the next child becomes index 0 after its increment.
        Dim nn1 As Integer = -1
        Dim nn2 As Integer = -1
        Dim nn3 As Integer = -1
        Dim nn4 As Integer = -1
        TreeView1.Nodes.Clear()
        ' BeginUpdate holds off repainting until EndUpdate, after all rows are added.
        TreeView1.BeginUpdate()

        While liq_reader.Read

            ' Levels are tested from deepest to shallowest. With widths 1,2,2,0,0, the level-5 and
            ' level-4 tests compare empty strings and fall through. "10200" then fails the level-3
            ' test (its segment is "00") and is added under the current level-1 node as a level-2
            ' node.
            If Mid(liq_reader.Item("Grupo"), (wn1 + wn2 + wn3 + wn4 + 1), wn5) <> Mid("0000000000", 1, wn5) Then
                ' Level-five nodes have no children, so no counter is advanced here.
                TreeView1.Nodes(nn1).Nodes(nn2).Nodes(nn3).Nodes(nn4).Nodes.Add(liq_reader.Item("Grupo") + "/" + liq_reader.Item("nombre"))
            Else
                If Mid(liq_reader.Item("Grupo"), (wn1 + wn2 + wn3 + 1), wn4) <> Mid("0000000000", 1, wn4) Then
                    TreeView1.Nodes(nn1).Nodes(nn2).Nodes(nn3).Nodes.Add(liq_reader.Item("Grupo") + "/" + liq_reader.Item("nombre"))
                    nn4 = nn4 + 1
                Else
                    If Mid(liq_reader.Item("Grupo"), (wn1 + wn2 + 1), wn3) <> Mid("0000000000", 1, wn3) Then
                        TreeView1.Nodes(nn1).Nodes(nn2).Nodes.Add(liq_reader.Item("Grupo") & "/" & liq_reader.Item("nombre"))
                        nn3 = nn3 + 1
                        nn4 = -1
                    Else
                        If Mid(liq_reader.Item("Grupo"), (wn1 + 1), wn2) <> Mid("0000000000", 1, wn2) Then
                            TreeView1.Nodes(nn1).Nodes.Add(liq_reader.Item("Grupo") + "/" + liq_reader.Item("nombre"))
                            nn2 = nn2 + 1
                            nn3 = -1
                            nn4 = -1
                        Else
                            ' A code whose segments are all zeros matches no level and is not
                            ' added to the tree.
                            If Mid(liq_reader.Item("Grupo"), 1, wn1) <> Mid("0000000000", 1, wn1) Then
                                TreeView1.Nodes.Add(liq_reader.Item("Grupo") + "/" + liq_reader.Item("nombre"))
                                nn1 = nn1 + 1
                                nn2 = -1
                                nn3 = -1
                                nn4 = -1
                            End If
                        End If
                    End If
                End If
            End If

        End While
        TreeView1.EndUpdate()
        liq_reader.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Imprimir()

        ' The report file is taken from the reports folder, and its database logon is applied to
        ' every table before the report is shown.
        Dim CR As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim VER As New FormInformes

        CR.Load(VELTEVIK_RutaInformes & "\Lis_PartidasGrupo.rpt")
        CR.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        For Each table In CR.Database.Tables

            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

            ' One ConnectionInfo object is reused for every table and filled with the same server,
            ' database, user and password each time.
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            myTableLogonInfo = table.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            table.ApplyLogOnInfo(myTableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table is pointed at the configured database under the dbo schema, keeping the
            ' table's own name.
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        ' The cliente and empresa values limit the listing to the current client and company,
        ' matching the tree.
        CR.SetParameterValue("@cliente", VELTEVIK_Cliente)
        CR.SetParameterValue("@empresa", VELTEVIK_Empresa)

        VER.CrystalReportViewer1.ReportSource = CR
        ' The viewer runs modally; the Finally block releases the viewer and the report even if
        ' showing fails.
        Try
            VER.ShowDialog()
        Finally
            VER.Dispose()
            CR.Close()
            CR.Dispose()
        End Try

    End Sub

    Private Sub Inicia_campos()
        TxtGrupo.Text = ""
        TxtNombre.Text = ""
        ComboImputable.Text = "Si"
    End Sub

    ''' <summary>
    ''' When the permission check for "B14" with level 3 returns False, every editing button is
    ''' disabled, which leaves only viewing, selecting and printing.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Valida_Usuario("B14", 3) = False Then
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Modes 1 and 2 unlock the fields and panel, and mode 3 locks them. Any other value changes
    ''' nothing.
    ''' </summary>
    Private Sub Activa_campos(ByVal n As Integer)
        If n = 1 Then
            TxtGrupo.ReadOnly = False
            TxtNombre.ReadOnly = False
            ComboImputable.Enabled = True
            Panel1.Enabled = True
        ElseIf n = 2 Then
            TxtGrupo.ReadOnly = False
            TxtNombre.ReadOnly = False
            ComboImputable.Enabled = True
            Panel1.Enabled = True
        ElseIf n = 3 Then
            TxtGrupo.ReadOnly = True
            TxtNombre.ReadOnly = True
            ComboImputable.Enabled = False
            Panel1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Every selection change, whether by mouse or keyboard, reloads the fields through Editar in
    ''' edit mode, so selecting a node never closes the form.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Editar("Editar")
    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help key is set to this form's name before the help form opens.
        VELTEVIK_LlaveActual = "FormEPartidasGrupo"
        f.Show()
    End Sub

End Class
