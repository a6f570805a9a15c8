' Maintains a tree of product classes whose codes are fixed-width strings built from up to five
' numeric segments, and can also act as a picker that returns a chosen class. Load reads the
' segment widths into the wniv/wn1–wn5 fields, and every later step slices codes with them. Buscar
' rebuilds the tree from the database after each save or delete. Grabar works out a new code's
' level from its trailing zero segments and checks that the parent exists before saving. Editar
' either fills the fields or, in select mode, returns the trimmed code and name and closes. Option
' Compare Text makes string comparisons such as "Si" and "Seleccionar1" ignore case.
Option Compare Text

''' <summary>
''' Tree editor for product classes. Opened in "Seleccionar" or "Seleccionar1" mode it also works as
''' a picker, handing the chosen code and name back through VELTEVIK_varstr1 and VELTEVIK_varstr2.
''' </summary>
Public Class FormVRecursosClaseE
    ''' <summary>
    ''' Holds the mode this form was opened with; Editar reads it to decide whether non-imputable
    ''' classes may be picked.
    ''' </summary>
    Public MOD_AccionActual As String

    ''' <summary>
    ''' wniv is the configured number of levels and wn1–wn5 are the character widths of each code
    ''' segment; they are filled once on Load and read by every method that slices a code.
    ''' </summary>
    Public wniv As Integer, wn1 As Integer, wn2 As Integer, wn3 As Integer, wn4 As Integer, wn5 As Integer

    Private Sub FormERecursosClase_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Reads the level layout before anything else, because Buscar and the field setup depend on
    ''' the widths.
    ''' </summary>
    Private Sub FormERecursosClase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Abre_Coneccion(False)
        Dim sqlComm As New SqlClient.SqlCommand
        sqlComm.CommandText = "exec TORVEREX_opciones_editar @cliente, @empresa"
        sqlComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        sqlComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        sqlComm.Connection = Conn
        Dim sqlReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader()
        If sqlReader.Read Then
            ' A NULL width becomes 0, so that level's segment is empty and its zero check compares
            ' "" with "", which is always equal.
            wniv = IIf(DBNull.Value.Equals(sqlReader("RecCantNiveles")), 0, sqlReader("RecCantNiveles"))
            wn1 = IIf(DBNull.Value.Equals(sqlReader("RecCantNivel1")), 0, sqlReader("RecCantNivel1"))
            wn2 = IIf(DBNull.Value.Equals(sqlReader("RecCantNivel2")), 0, sqlReader("RecCantNivel2"))
            wn3 = IIf(DBNull.Value.Equals(sqlReader("RecCantNivel3")), 0, sqlReader("RecCantNivel3"))
            wn4 = IIf(DBNull.Value.Equals(sqlReader("RecCantNivel4")), 0, sqlReader("RecCantNivel4"))
            wn5 = IIf(DBNull.Value.Equals(sqlReader("RecCantNivel5")), 0, sqlReader("RecCantNivel5"))
        End If
        sqlReader.Close()
        Cierra_Coneccion()
        ' Kept in a field of its own because the account lookups below overwrite the shared
        ' VELTEVIK_AccionActual with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Must run after MOD_AccionActual is captured and before Buscar, so the fields start blank
        ' with Imputable set to "Si".
        Inicia_campos()
        Inicia_Usuario()
        ComboImputable.Items.Add("Si")
        ComboImputable.Items.Add("No")
        ComboImputable.SelectedIndex = 0
        ' When the cost-treatment option equals the first entry of aTratamientoCosto, the account
        ' label, box and both lookup buttons are hidden.
        If Lee_Opciones("TratamientoCosto") = aTratamientoCosto(0) Then
            Label5.Visible = False
            TxtCuenta.Visible = False
            ButtonAyudaCuenta.Visible = False
            ButtonAyudaCuentaA.Visible = False
        Else
            Label5.Visible = True
            TxtCuenta.Visible = True
            ButtonAyudaCuenta.Visible = True
            ButtonAyudaCuentaA.Visible = True
        End If
        Buscar()

    End Sub
    Private Sub TreeView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.Click
    End Sub
    ''' <summary>
    ''' Loads the selected node into the fields, then unlocks the name, account and imputable fields
    ''' while keeping the code locked.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
        Activa_campos(2)
    End Sub
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' The confirmation is asked before the selection is checked, so answering Yes with no node
        ' selected just returns.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        ' Only leaf nodes can be deleted; a node with any descendants is refused with a message.
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            Dim wNodo As TreeNode = TreeView1.SelectedNode
            If IsNothing(wNodo) Then Exit Sub
            ' The code is taken back from the node text, whose first wn1+…+wn5 characters are the
            ' class code that Buscar wrote there.
            TxtClase.Text = Mid(wNodo.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)
            Try
                Abre_Coneccion(False)
                Dim sqlcmd As New SqlClient.SqlCommand("TORVEREX_Ventamrecclases_Eliminar", Conn)
                sqlcmd.CommandType = CommandType.StoredProcedure
                Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                pcliente.Value = VELTEVIK_Cliente
                sqlcmd.Parameters.Add(pcliente)
                Dim pempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                pempresa.Value = VELTEVIK_Empresa
                sqlcmd.Parameters.Add(pempresa)
                Dim pclase As New SqlClient.SqlParameter("@clase", SqlDbType.VarChar, 10)
                pclase.Value = TxtClase.Text
                sqlcmd.Parameters.Add(pclase)
                Dim sqlreader As SqlClient.SqlDataReader = sqlcmd.ExecuteReader()
                Cierra_Coneccion()
                ' The tree is rebuilt from the database, so the deleted node disappears only if
                ' the procedure removed it.
                Buscar()
            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.")
        End If
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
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
        ' The code must be exactly as long as the sum of the segment widths, so that every Mid
        ' slice below lines up.
        If Len(TxtClase.Text) <> wn1 + wn2 + wn3 + wn4 + wn5 Then
            MsgBox("Largo del codigo no coincide con definicion de este. Debe corregir para continuar.")
            Exit Sub
        End If
        Dim wnivel As String
        ' The level is the first segment after which everything is zeros. For example, with widths
        ' 2,2,3,0,0 the code "0105000" has Mid(…,3,5)="05000" (not zero) and Mid(…,5,3)="000", so
        ' it is level 2. The zero pattern has ten characters, so these checks hold only while the
        ' compared widths total ten or less.
        If Mid(TxtClase.Text, wn1 + 1, wn2 + wn3 + wn4 + wn5) = Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5) Then
            wnivel = 1
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + 1, wn3 + wn4 + wn5) = Mid("0000000000", 1, wn3 + wn4 + wn5) Then
            wnivel = 2
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + wn3 + 1, wn4 + wn5) = Mid("0000000000", 1, wn4 + wn5) Then
            wnivel = 3
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + wn3 + wn4 + 1, wn5) = Mid("0000000000", 1, wn5) Then
            wnivel = 4
        Else
            wnivel = 5
        End If
        Dim wclasen As String = Lee_Opciones("RecCantNiveles")
        ' Imputable is forced from the level rather than taken from the user: "Si" only when the
        ' level equals the value Lee_Opciones returns for RecCantNiveles, otherwise "No".
        If wnivel = wclasen Then
            ComboImputable.Text = "Si"
        Else
            ComboImputable.Text = "No"
        End If
        Dim wexiste As Boolean = False
        Dim wvalido As Boolean = True
        Dim wclasean As String = ""
        ' Each level above 1 builds its parent code by keeping the segments above it and
        ' zero-filling the rest. In the example, "0105000" gives parent "0100000". A level-1 code
        ' needs no parent.
        If wnivel = 1 Then
            wexiste = True
        ElseIf wnivel = 2 Then
            wclasean = Mid(TxtClase.Text, 1, wn1) & Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5)
            ' The parent's own segment is compared with zeros of its full width, so the parent
            ' cannot be an all-zero code.
            If Mid(TxtClase.Text, 1, wn1) = Mid("0000000000", 1, wn1) Then
                wvalido = False
            End If
        ElseIf wnivel = 3 Then
            wclasean = Mid(TxtClase.Text, 1, wn1 + wn2) & Mid("0000000000", 1, wn3 + wn4 + wn5)
            If Mid(TxtClase.Text, wn1 + 1, wn2) = Mid("0000000000", 1, wn2) Then
                wvalido = False
            End If
        ElseIf wnivel = 4 Then
            wclasean = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3) & Mid("0000000000", 1, wn4 + wn5)
            If Mid(TxtClase.Text, wn1 + wn2 + 1, wn3) = Mid("0000000000", 1, wn3) Then
                wvalido = False
            End If
        ElseIf wnivel = 5 Then
            wclasean = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3 + wn4) & Mid("0000000000", 1, wn5)
            If Mid(TxtClase.Text, wn1 + wn2 + wn3 + 1, wn4) = Mid("0000000000", 1, wn4) Then
                wvalido = False
            End If
        End If
        If wvalido = False Then
            MsgBox("Clase no valida. Debe crear primero el nivel anterior.")
            Exit Sub
        End If
        Abre_Coneccion(False)
        ' veo si el nivel anetrior esta creado.
        If wexiste = False Then
            Dim sqlComm As New SqlClient.SqlCommand
            sqlComm.CommandText = "exec TORVEREX_Ventamrecclases_Editar @cliente, @empresa, @clase"
            sqlComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            sqlComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            sqlComm.Parameters.AddWithValue("@clase", wclasean)
            sqlComm.Connection = Conn
            Dim sqlReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader()
            If sqlReader.Read Then
                wexiste = True
            Else
                MsgBox("Debe crear primero el nivel anterior.")
            End If
            sqlReader.Close()
        End If
        ' Saves the code, name, account and forced imputable value; an error is shown but not
        ' rethrown.
        If wexiste = True Then
            Try
                Dim sqlcmd As New SqlClient.SqlCommand("TORVEREX_Ventamrecclases_Grabar", Conn)
                sqlcmd.CommandType = CommandType.StoredProcedure
                Dim pcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                pcliente.Value = VELTEVIK_Cliente
                sqlcmd.Parameters.Add(pcliente)
                Dim pempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                pempresa.Value = VELTEVIK_Empresa
                sqlcmd.Parameters.Add(pempresa)
                Dim pclase As New SqlClient.SqlParameter("@clase", SqlDbType.VarChar, 10)
                pclase.Value = TxtClase.Text
                sqlcmd.Parameters.Add(pclase)
                Dim pnombre As New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 30)
                pnombre.Value = TxtNombre.Text
                sqlcmd.Parameters.Add(pnombre)
                Dim pcuenta As New SqlClient.SqlParameter("@cuenta", SqlDbType.VarChar, 20)
                pcuenta.Value = TxtCuenta.Text
                sqlcmd.Parameters.Add(pcuenta)
                Dim pimputable As New SqlClient.SqlParameter("@imputable", SqlDbType.VarChar, 2)
                pimputable.Value = ComboImputable.Text
                sqlcmd.Parameters.Add(pimputable)
                Dim sqlreader As SqlClient.SqlDataReader = sqlcmd.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        ' The connection is closed, the tree refreshed and the fields locked whether or not the
        ' save ran.
        Cierra_Coneccion()
        Buscar()
        Activa_campos(3)
    End Sub
    ''' <summary>
    ''' Param "Editar" only fills the fields from the selected node; "Seleccionar" also tries to
    ''' return the class to the caller.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim wNodo As TreeNode = TreeView1.SelectedNode
        If IsNothing(wNodo) Then Exit Sub
        ' A node whose text is empty leaves the code blank, and the else branch below clears the
        ' other fields without querying.
        TxtClase.Text = Mid(wNodo.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)
        Dim wdatasetCom As New DataSet
        If TxtClase.Text <> "" Then

            Abre_Coneccion(False)
            Dim sqlComm As New SqlClient.SqlCommand
            sqlComm.CommandText = "exec TORVEREX_Ventamrecclases_Editar @cliente, @empresa, @clase"
            sqlComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            sqlComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            sqlComm.Parameters.AddWithValue("@clase", TxtClase.Text)
            sqlComm.Connection = Conn
            Dim sqlReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader()
            If sqlReader.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(sqlReader("Nombre")), "", sqlReader("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(sqlReader("Cuenta")), "", sqlReader("Cuenta"))
                ComboImputable.Text = IIf(DBNull.Value.Equals(sqlReader("Imputable")), "", sqlReader("Imputable"))
            End If
            sqlReader.Close()
            Cierra_Coneccion()
        Else
            TxtNombre.Text = ""
            TxtCuenta.Text = ""
            ComboImputable.Text = ""
        End If
        If Param = "Seleccionar" Then
            ' Only imputable classes can be picked, unless the form was opened in "Seleccionar1"
            ' mode, which accepts any level.
            If ComboImputable.Text = "Si" Or MOD_AccionActual = "Seleccionar1" Then
                Dim wcodigo As String = TxtClase.Text
                ' Trailing all-zero segments are dropped, testing the unchanged wcodigo from the
                ' deepest level up, so shorter cuts overwrite longer ones. With widths 2,2,3 and
                ' wniv 3, "0100000" first becomes "0100" and then "01".
                If wniv > 4 And Mid(wcodigo, wn1 + wn2 + wn3 + wn4 + 1, wn5) = Mid("0000000000", 1, wn5) Then
                    TxtClase.Text = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3 + wn4)
                End If
                If wniv > 3 And Mid(wcodigo, wn1 + wn2 + wn3 + 1, wn4 + wn5) = Mid("0000000000", 1, wn4 + wn5) Then
                    TxtClase.Text = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3)
                End If
                If wniv > 2 And Mid(wcodigo, wn1 + wn2 + 1, wn3 + wn4 + wn5) = Mid("0000000000", 1, wn3 + wn4 + wn5) Then
                    TxtClase.Text = Mid(TxtClase.Text, 1, wn1 + wn2)
                End If
                If wniv > 1 And Mid(wcodigo, wn1 + 1, wn2 + wn3 + wn4 + wn5) = Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5) Then
                    TxtClase.Text = Mid(TxtClase.Text, 1, wn1)
                End If
                ' The picker result is handed back through the shared variables before the form
                ' closes.
                VELTEVIK_varstr1 = TxtClase.Text
                VELTEVIK_varstr2 = TxtNombre.Text
                Me.Close()
            Else
                MsgBox("Clase No imputable.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from one query, placing each row by the deepest non-zero segment of
    ''' its code. Node text is the code, "/", the name padded or cut to 30 characters, "/" and the
    ''' account.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim sqlComm As New SqlClient.SqlCommand
        sqlComm.CommandText = "exec TORVEREX_Ventamrecclases_buscar @cliente, @empresa"
        sqlComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        sqlComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        sqlComm.Connection = Conn
        Dim sqlReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader()
        ' wi0–wi3 hold the index of the last node added at depths 0 to 3, which is where the next
        ' deeper row is attached; -1 means none yet at that depth.
        Dim wi0 As Integer = -1
        Dim wi1 As Integer = -1
        Dim wi2 As Integer = -1
        Dim wi3 As Integer = -1
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()
        ' The branches go from the deepest level to the root, so each row is placed by its deepest
        ' non-zero segment. This expects rows ordered so that every parent arrives before its
        ' children.
        Do While sqlReader.Read
            Try
                If Mid(sqlReader("clase"), wn1 + wn2 + wn3 + wn4 + 1, wn5) <> Mid("0000000000", 1, wn5) Then
                    ' Level-5 rows are leaves, so no index is advanced after adding one.
                    TreeView1.Nodes(wi0).Nodes(wi1).Nodes(wi2).Nodes(wi3).Nodes.Add(sqlReader("clase") + "/" + Mid(sqlReader("nombre") + Space(30), 1, 30) + "/" + sqlReader("cuenta"))
                ElseIf Mid(sqlReader("clase"), wn1 + wn2 + wn3 + 1, wn4) <> Mid("0000000000", 1, wn4) Then
                    TreeView1.Nodes(wi0).Nodes(wi1).Nodes(wi2).Nodes.Add(sqlReader("clase") + "/" + Mid(sqlReader("nombre") + Space(30), 1, 30) + "/" + sqlReader("cuenta"))
                    wi3 = wi3 + 1
                ElseIf Mid(sqlReader("clase"), wn1 + wn2 + 1, wn3) <> Mid("0000000000", 1, wn3) Then
                    TreeView1.Nodes(wi0).Nodes(wi1).Nodes.Add(sqlReader("clase") + "/" + Mid(sqlReader("nombre") + Space(30), 1, 30) + "/" + sqlReader("cuenta"))
                    wi2 = wi2 + 1
                    wi3 = -1
                ElseIf Mid(sqlReader("clase"), wn1 + 1, wn2) <> Mid("0000000000", 1, wn2) Then
                    ' Adding a node at a depth advances that depth's index and resets all deeper
                    ' ones, so the following children attach under this new node.
                    TreeView1.Nodes(wi0).Nodes.Add(sqlReader("clase") + "/" + Mid(sqlReader("nombre") + Space(30), 1, 30) + "/" + sqlReader("cuenta"))
                    wi1 = wi1 + 1
                    wi2 = -1
                    wi3 = -1
                ElseIf Mid(sqlReader("clase"), 1, wn1) <> Mid("0000000000", 1, wn1) Then
                    TreeView1.Nodes.Add(sqlReader("clase") + "/" + Mid(sqlReader("nombre") + Space(30), 1, 30) + "/" + sqlReader("cuenta"))
                    wi0 = wi0 + 1
                    wi1 = -1
                    wi2 = -1
                    wi3 = -1
                End If
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        Loop
        TreeView1.EndUpdate()
        sqlReader.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Prints the class list as a Crystal Reports document, filtered by the current client and
    ''' company.
    ''' </summary>
    Private Sub Imprimir()
        ' Se declaran estos objetos Report.
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim frm As New FormInformes

        ' Se especifica el nombre y se carga el Report en 
        ' la Instancia "Object" creada Report
        rpt.Load(VELTEVIK_RutaInformes & "\" & "Lis_VentaRecursosClase.rpt")
        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' Se declara una Tabla, un Objeto ConnectionInfo y un objeto TableLogOnInfo.
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim myTableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Ciclo a traves de cada tabla en Report para asignar la conexión
        For Each table In rpt.Database.Tables
            ' Se Asignan valores a los diferentes campos.
            With myConnInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            ' Para cada tabla, se asigna el connection info
            ' Y se aplica al Tablelogoninfo
            myTableLogOnInfo = table.LogOnInfo
            myTableLogOnInfo.ConnectionInfo = myConnInfo
            table.ApplyLogOnInfo(myTableLogOnInfo)

            ' Y para que no tenga ningun problema el Password
            ' le asignamos lo que falta
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table's location is rewritten to database.dbo.table, so it does not depend on
            ' the database saved in the report file.
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)

        frm.CrystalReportViewer1.ReportSource = rpt
        ' The viewer is modal, so the report is closed and disposed only after the user shuts it.
        frm.ShowDialog()
        rpt.Close()
        rpt.Dispose()
    End Sub
    ''' <summary>
    ''' Resets the edit fields; Imputable starts as "Si", although Grabar recomputes it on save.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtClase.Text = ""
        TxtNombre.Text = ""
        TxtCuenta.Text = ""
        ComboImputable.Text = "Si"
    End Sub
    ''' <summary>
    ''' A user who fails the B10 check at level 3 keeps only the read actions; save, new, edit and
    ''' delete are disabled.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Valida_Usuario("B10", 3) = False Then
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Mode 1 unlocks every field for a new class, mode 2 unlocks all but the code, and mode 3
    ''' locks everything; any other value changes nothing.
    ''' </summary>
    Private Sub Activa_campos(ByVal n As Integer)
        If n = 1 Then   ' Cuando el boton es "Nuevo"
            TxtClase.ReadOnly = False
            TxtNombre.ReadOnly = False
            TxtCuenta.ReadOnly = False
            ComboImputable.Enabled = True
            Panel1.Enabled = True
        ElseIf n = 2 Then   ' Cuando el boton es "Editar"
            TxtClase.ReadOnly = True
            TxtNombre.ReadOnly = False
            TxtCuenta.ReadOnly = False
            ComboImputable.Enabled = True
            Panel1.Enabled = True
        ElseIf n = 3 Then   ' Grabar, Cancelar, Eliminar o Imprimir
            TxtClase.ReadOnly = True
            TxtNombre.ReadOnly = True
            TxtCuenta.ReadOnly = True
            ComboImputable.Enabled = False
            Panel1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' varstr1 is cleared first so the account box receives only what the picker writes during this
    ''' dialog. Setting the shared action to "Seleccionar" opens the picker in select mode, which is
    ''' why Load saved the original mode in MOD_AccionActual.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim swForm As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        swForm.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub
    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub
    ''' <summary>
    ''' Works the same way as the other account lookup, but goes through the FormBCuentasContables
    ''' picker.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim swForm As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        swForm.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub


End Class
