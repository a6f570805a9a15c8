' Keeps a tree of class codes for the current client and company, where each code is a fixed-width
' string split into up to five segments whose widths wn1 to wn5 come from the options row read by
' LEE_OPCIONES_VENTA. Load reads those widths first, because Buscar, Editar, saving and deleting
' all slice codes with Mid using them. Buscar rebuilds TreeView1 by nesting each row under the
' last node added at the level above, so each parent's row must arrive before its children. Saving
' and deleting go through stored procedures, and Activa_campos switches the fields between new,
' edit and read-only. When opened in a select mode, the form returns the chosen code and name
' through the shared VELTEVIK_varstr1 and VELTEVIK_varstr2 slots and closes. Option Compare Text
' makes every "=" string comparison here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormVIRecclasesEn
    ''' <summary>
    ''' Holds the action mode the form was opened with. Editar checks it for "Seleccionar1", which
    ''' lets a non-imputable class be returned as well.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVIRecclasesE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must run before anything that slices codes, because the width fields start at zero
        ' and every Mid would then yield an empty code.
        LEE_OPCIONES_VENTA()
        ' This copies the caller's mode now, because the account and company pickers overwrite
        ' VELTEVIK_AccionActual with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
        Inicia_Usuario()
        ' These two entries match the values saved through @imputable and tested in Editar.
        ComboImputable.Items.Add("Si")
        ComboImputable.Items.Add("No")
        ComboImputable.SelectedIndex = 0
        ' When the cost-treatment option equals the first entry of aTratamientoCosto, the account
        ' field and both account pickers are hidden. TxtCuenta is still sent on save with whatever
        ' text it holds.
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

    Private Sub LEE_OPCIONES_VENTA()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        ' Reads one options row for the client and company. If no row comes back, the widths keep
        ' their current values, which are zero on first load.
        cmd.CommandText = "exec Torverex_VIOpciones_editar @cliente, @empresa"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.CommandTimeout = 5000
        cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        If dr.Read Then
            ' A null column becomes 0, which makes that segment zero-width so it never matches in
            ' the level checks.
            wniv = IIf(DBNull.Value.Equals(dr("RecCantNiveles")), 0, dr("RecCantNiveles"))
            wn1 = IIf(DBNull.Value.Equals(dr("RecCantNivel1")), 0, dr("RecCantNivel1"))
            wn2 = IIf(DBNull.Value.Equals(dr("RecCantNivel2")), 0, dr("RecCantNivel2"))
            wn3 = IIf(DBNull.Value.Equals(dr("RecCantNivel3")), 0, dr("RecCantNivel3"))
            wn4 = IIf(DBNull.Value.Equals(dr("RecCantNivel4")), 0, dr("RecCantNivel4"))
            wn5 = IIf(DBNull.Value.Equals(dr("RecCantNivel5")), 0, dr("RecCantNivel5"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Inicia_campos()
        Activa_campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
        Activa_campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Confirmation comes before the selection check, so answering Yes with no node selected
        ' does nothing.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        ' The code is the first wn1+…+wn5 characters of the node text, because Buscar writes nodes
        ' as code, name and account joined by "/". A "No" from Control_Eliminacion blocks the
        ' delete.
        If Control_Eliminacion("ClaseProductoVI", Mid(TreeView1.SelectedNode.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
        Else
            ' GetNodeCount(True) counts all descendants, so only leaf nodes can be deleted and any
            ' parent with children is refused.
            If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
                Dim NodoSeleccionado As TreeNode
                NodoSeleccionado = TreeView1.SelectedNode
                If IsNothing(NodoSeleccionado) Then Exit Sub
                TxtClase.Text = Mid(NodoSeleccionado.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)
                Try
                    Abre_Coneccion(False)
                    Dim cmd As New SqlCommand("TORVEREX_VImrecclases_Eliminar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim p1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    p1.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(p1)
                    Dim p2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    p2.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(p2)
                    Dim p3 As New SqlParameter("@clase", SqlDbType.VarChar, 10)
                    p3.Value = TxtClase.Text
                    cmd.Parameters.Add(p3)
                    Dim ExecNonQuery As Object
                    ExecNonQuery = cmd.ExecuteReader
                    Cierra_Coneccion()
                    ' The tree is rebuilt so the deleted node disappears.
                    Buscar()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.")
            End If
        End If
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Nivel As String
        ' The length must equal the sum of the segment widths exactly. With widths 2,2,2,0,0, a
        ' code needs six characters.
        If Not Len(TxtClase.Text) = wn1 + wn2 + wn3 + wn4 + wn5 Then
            MsgBox("Largo del codigo no coincide con definicion de este. Debe corregir para continuar.")
            Exit Sub
        End If
        ' The level is the first segment from the left after which only zeros remain. With widths
        ' 2,2,2,0,0: "010000" is level 1 and "010200" is level 2. For "010203" the level 3 test
        ' compares Mid(code,7,0) and Mid(zeros,1,0), two empty strings, so it is level 3. The
        ' trailing part is compared against a ten-character zero string.
        If Mid(TxtClase.Text, wn1 + 1, wn2 + wn3 + wn4 + wn5) = Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5) Then
            Nivel = 1 'Es Nivel 1
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + 1, wn3 + wn4 + wn5) = Mid("0000000000", 1, wn3 + wn4 + wn5) Then
            Nivel = 2 'Es Nivel 2
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + wn3 + 1, wn4 + wn5) = Mid("0000000000", 1, wn4 + wn5) Then
            Nivel = 3 'Es Nivel 3
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + wn3 + wn4 + 1, wn5) = Mid("0000000000", 1, wn5) Then
            Nivel = 4 'Es Nivel 4
        Else
            Nivel = 5
        End If
        Dim niveles As String
        niveles = Lee_Opciones("RecCantNiveles")
        ' A class is imputable only at the deepest configured level. This overrides whatever the
        ' user chose in ComboImputable.
        If Nivel = niveles Then
            ComboImputable.Text = "Si"
        Else
            ComboImputable.Text = "No"
        End If
        Dim anterior As Boolean = False
        Dim anterior_cod As String = ""
        'Control Nivel anterior
        If Nivel = 1 Then
            anterior = True
        ElseIf Nivel = 2 Then
            anterior_cod = Mid(TxtClase.Text, 1, wn1) & Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5)
        ElseIf Nivel = 3 Then
            anterior_cod = Mid(TxtClase.Text, 1, wn1 + wn2) & Mid("0000000000", 1, wn3 + wn4 + wn5)
        ElseIf Nivel = 4 Then
            anterior_cod = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3) & Mid("0000000000", 1, wn4 + wn5)
        ElseIf Nivel = 5 Then
            anterior_cod = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3 + wn4) & Mid("0000000000", 1, wn5)
        End If
        Abre_Coneccion(False)
        ' Parent existence is checked with the same procedure Editar uses to load a record, and
        ' any returned row counts as existing.
        If anterior = False Then
            Dim cmd = New SqlCommand()
            cmd.CommandText = "exec TORVEREX_VImrecclases_Editar @cliente, @empresa, @clase"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@clase", anterior_cod)
            cmd.Connection = Conn
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                anterior = True
            Else
                MsgBox("Debe crear primero el nivel anterior.")
            End If
            dr.Close()
        End If
        If anterior = True Then
            Try
                ' The save runs on the connection still open from the parent check. It is closed
                ' afterwards whether or not the save ran.
                Dim cmd As New SqlCommand("TORVEREX_VImrecclases_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim p1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                p1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(p1)
                Dim p2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                p2.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(p2)
                Dim p3 As New SqlParameter("@clase", SqlDbType.VarChar, 10)
                p3.Value = TxtClase.Text
                cmd.Parameters.Add(p3)
                Dim p4 As New SqlParameter("@nombre", SqlDbType.VarChar, 30)
                p4.Value = TxtNombre.Text
                cmd.Parameters.Add(p4)
                Dim p5 As New SqlParameter("@cuenta", SqlDbType.VarChar, 20)
                p5.Value = TxtCuenta.Text
                cmd.Parameters.Add(p5)
                Dim p6 As New SqlParameter("@imputable", SqlDbType.VarChar, 2)
                p6.Value = ComboImputable.Text
                cmd.Parameters.Add(p6)
                Dim ExecNonQuery As Object
                ExecNonQuery = cmd.ExecuteReader
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Cierra_Coneccion()
        ' The tree is rebuilt and the fields are locked with mode 3 even when the parent check
        ' failed.
        Buscar()
        Activa_campos(3)
    End Sub

    ''' <summary>
    ''' Clears the entry fields and also hides and empties the company-import panel.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtClase.Text = ""
        TxtNombre.Text = ""
        TxtCuenta.Text = ""
        ComboImputable.Text = "Si"
        PanelEmpresaOrigen.Visible = False
        TxtEmpresaOrigen.Text = ""
    End Sub

    Private Sub Inicia_Usuario()
        ' Without the M1 permission at level 3 reported by Valida_Usuario, the edit buttons are
        ' disabled, while browsing, selecting and printing stay available.
        If Valida_Usuario("M1", 3) = False Then
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 is a new record with an editable code. Mode 2 is an edit, with the code locked
    ''' because it identifies the record. Mode 3 is view only. Any other value changes nothing.
    ''' </summary>
    Private Sub Activa_campos(ByVal n As Integer)
        If n = 1 Then
            TxtClase.ReadOnly = False
            TxtNombre.ReadOnly = False
            TxtCuenta.ReadOnly = False
            ComboImputable.Enabled = True
            Panel1.Enabled = True
        ElseIf n = 2 Then
            TxtClase.ReadOnly = True
            TxtNombre.ReadOnly = False
            TxtCuenta.ReadOnly = False
            ComboImputable.Enabled = True
            Panel1.Enabled = True
        ElseIf n = 3 Then
            TxtClase.ReadOnly = True
            TxtNombre.ReadOnly = True
            TxtCuenta.ReadOnly = True
            ComboImputable.Enabled = False
            Panel1.Enabled = False
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cmd = New SqlCommand()
        cmd.CommandText = "exec TORVEREX_VImrecclases_buscar @cliente, @empresa"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader

        ' i, i1, i2 and i3 index the last node added at levels 1 to 4, and -1 means none yet.
        ' Adding a node at one level increments its index and resets the deeper ones, because the
        ' new parent has no children yet.
        Dim i As Integer = -1
        Dim i1 As Integer = -1
        Dim i2 As Integer = -1
        Dim i3 As Integer = -1
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()
        ' Each row is tested from the deepest level up. A non-zero last segment means level 5,
        ' which is placed under the current level 4 node and needs no counter because nothing
        ' nests under it. An exception for a row, such as a child whose parent index is still -1,
        ' skips only that row.
        Do While dr.Read
            Try
                ' With widths 2,2,2,0,0 the level 5 and level 4 tests compare two empty strings,
                ' so they never match and "010203" falls to the level 3 branch.
                If Not Mid(dr("clase"), wn1 + wn2 + wn3 + wn4 + 1, wn5) = Mid("0000000000", 1, wn5) Then
                    ' The node text is the code, "/", the name padded or cut to 30 characters,
                    ' "/", and the account. Other methods take the code back as its leading
                    ' characters.
                    TreeView1.Nodes(i).Nodes(i1).Nodes(i2).Nodes(i3).Nodes.Add(dr("clase") + "/" + Mid(dr("nombre") + Space(30), 1, 30) + "/" + dr("cuenta"))
                ElseIf Not Mid(dr("clase"), wn1 + wn2 + wn3 + 1, wn4) = Mid("0000000000", 1, wn4) Then
                    TreeView1.Nodes(i).Nodes(i1).Nodes(i2).Nodes.Add(dr("clase") + "/" + Mid(dr("nombre") + Space(30), 1, 30) + "/" + dr("cuenta"))
                    i3 = i3 + 1
                ElseIf Not Mid(dr("clase"), wn1 + wn2 + 1, wn3) = Mid("0000000000", 1, wn3) Then
                    TreeView1.Nodes(i).Nodes(i1).Nodes.Add(dr("clase") + "/" + Mid(dr("nombre") + Space(30), 1, 30) + "/" + dr("cuenta"))
                    i2 = i2 + 1
                    i3 = -1
                ElseIf Not Mid(dr("clase"), wn1 + 1, wn2) = Mid("0000000000", 1, wn2) Then
                    TreeView1.Nodes(i).Nodes.Add(dr("clase") + "/" + Mid(dr("nombre") + Space(30), 1, 30) + "/" + dr("cuenta"))
                    i1 = i1 + 1
                    i2 = -1
                    i3 = -1
                ElseIf Not Mid(dr("clase"), 1, wn1) = Mid("0000000000", 1, wn1) Then
                    TreeView1.Nodes.Add(dr("clase") + "/" + Mid(dr("nombre") + Space(30), 1, 30) + "/" + dr("cuenta"))
                    i = i + 1
                    i1 = -1
                    i2 = -1
                    i3 = -1
                End If
            Catch ex As Exception
            End Try
        Loop
        TreeView1.EndUpdate()
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Imprimir()
        ' Loads the report file from the reports folder, points every table at the configured
        ' server and database, sets the client and company parameters, and shows it modally. The
        ' document is closed and disposed only after the viewer returns.
        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Deta1 As New FormInformes
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        Try
            myReportDocument.Load(VELTEVIK_RutaInformes & "\Lis_RecursosClase.rpt")
            myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            For Each myTable In myReportDocument.Database.Tables
                myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                myConnectionInfo.Password = VELTEVIK_Conn_clave
                myTableLogonInfo = myTable.LogOnInfo
                myTableLogonInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogonInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' The table location is qualified with the database name and the dbo schema.
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
            Next
            myReportDocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
            myReportDocument.SetParameterValue("@empresa", VELTEVIK_Empresa)
            Deta1.CrystalReportViewer1.ReportSource = myReportDocument
            Deta1.ShowDialog()
            myReportDocument.Close()
            myReportDocument.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected node into the fields. In "Seleccionar" mode it hands the code back to the
    ''' caller through VELTEVIK_varstr1 and VELTEVIK_varstr2, then closes.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim NodoSeleccionado As TreeNode
        NodoSeleccionado = TreeView1.SelectedNode
        If IsNothing(NodoSeleccionado) Then Exit Sub
        TxtClase.Text = Mid(NodoSeleccionado.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)
        Dim ds As New DataSet
        Dim cmd As SqlCommand
        Dim rd As SqlDataReader
        ' An empty code clears the detail fields without a query, and the Seleccionar branch then
        ' tests the cleared combo.
        If Not TxtClase.Text = "" Then
            Abre_Coneccion(False)
            cmd = New SqlCommand()
            cmd.CommandText = "exec TORVEREX_VImrecclases_Editar @cliente, @empresa, @clase"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@clase", TxtClase.Text)
            cmd.Connection = Conn
            rd = cmd.ExecuteReader
            If rd.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(rd("Nombre")), "", rd("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(rd("Cuenta")), "", rd("Cuenta"))
                ComboImputable.Text = IIf(DBNull.Value.Equals(rd("Imputable")), "", rd("Imputable"))
            End If
            rd.Close()
            Cierra_Coneccion()
        Else
            TxtNombre.Text = ""
            TxtCuenta.Text = ""
            ComboImputable.Text = ""
        End If
        If Param = "Seleccionar" Then
            ' In select mode only an imputable class is returned, unless the form was opened with
            ' "Seleccionar1".
            If ComboImputable.Text = "Si" Or MOD_AccionActual = "Seleccionar1" Then
                ' Trailing zero segments are trimmed so the caller gets only the meaningful
                ' prefix. The checks run from the deepest level up and each one reads the full
                ' code. With widths 2,2,2,0,0 and wniv 3, "010200" becomes "0102" and "010000" "01".
                Dim wcodigo As String = TxtClase.Text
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
                ' The caller reads these slots after its ShowDialog returns.
                VELTEVIK_varstr1 = TxtClase.Text
                VELTEVIK_varstr2 = TxtNombre.Text
                Me.Close()
            Else
                MsgBox("Clase No imputable.")
            End If
        End If
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        ' The picker is opened in select mode through the shared action, which is why Load copied
        ' that value earlier.
        Dim Deta1 As New FormEPlanCuenta
        ' VELTEVIK_varstr1 is the shared return slot. It is cleared first so that a value from an
        ' earlier pick is never copied into TxtCuenta.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Deta1.ShowDialog()
        ' TxtCuenta takes whatever the picker left in the slot, which stays empty unless the
        ' picker wrote one.
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        ' Same flow as the other account picker, through a different search form.
        Dim Deta1 As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Deta1.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        ' Opens a maximized modal window with a browser docked to fill it, showing the help page.
        Dim MiForm As New Form()
        MiForm.Text = "Ayuda"
        Dim browser As New WebBrowser()
        MiForm.Controls.Add(browser)
        browser.Url = New System.Uri("http://www.ayuda.example//videos/Familias/Familias.html")
        browser.Dock = DockStyle.Fill
        MiForm.WindowState = FormWindowState.Maximized
        MiForm.ShowDialog()
    End Sub
    Private Sub btnOtraEmpresa_Click(sender As System.Object, e As System.EventArgs) Handles btnOtraEmpresa.Click
        Dim Deta1 As New FormBEmpresas
        ' The import button stays disabled until a company is actually picked. The slot is then
        ' cleared so the value is not read again.
        btnImportaDesde.Enabled = False
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Deta1.ShowDialog()
        If Not VELTEVIK_varstr1 = "" Then
            TxtEmpresaOrigen.Text = VELTEVIK_varstr1
            btnImportaDesde.Enabled = True
            VELTEVIK_varstr1 = ""
        End If
    End Sub

    Private Sub ButtonImportaOtraEmp_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImportaOtraEmp.Click
        ' Only shows the panel where the origin company is chosen.
        PanelEmpresaOrigen.Visible = True
    End Sub

    Private Sub ButtonSalirImporta_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSalirImporta.Click
        PanelEmpresaOrigen.Visible = False
    End Sub

    Private Sub btnImportaDesde_Click(sender As System.Object, e As System.EventArgs) Handles btnImportaDesde.Click
        ' A blank or whitespace-only origin stops the import before any database call.
        If TxtEmpresaOrigen.Text.Trim = "" Then
            MsgBox("Ingrese Empresa Origen")
            Exit Sub
        End If
        Try
            Dim ExecNonQuery As Object
            Dim lcreg As Integer
            Abre_Coneccion(False)
            ' Copies data from the chosen origin company into the current one for the same client.
            ' @Numero, @tipoGlosa and @Uso are passed as fixed values.
            Dim cmd As New SqlCommand("TORVEREX_VIOpciones_duplicar_otrEmp", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim p1 As New SqlParameter("@ClienteOrigen", SqlDbType.VarChar, 10)
            ' The origin and destination use the same VELTEVIK_Cliente. Only the company differs.
            p1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(p1)
            Dim p2 As New SqlParameter("@EmpresaOrigen", SqlDbType.VarChar, 10)
            p2.Value = TxtEmpresaOrigen.Text
            cmd.Parameters.Add(p2)
            Dim p4 As New SqlParameter("@ClienteDestino", SqlDbType.VarChar, 10)
            p4.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(p4)
            Dim p5 As New SqlParameter("@EmpresaDestino", SqlDbType.VarChar, 10)
            p5.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(p5)
            Dim p6 As New SqlParameter("@Numero", SqlDbType.BigInt)
            p6.Value = 2
            cmd.Parameters.Add(p6)
            Dim p7 As New SqlParameter("@tipoGlosa", SqlDbType.Int)
            p7.Value = 0
            cmd.Parameters.Add(p7)
            Dim p8 As New SqlParameter("@Uso", SqlDbType.VarChar, 50)
            p8.Value = ""
            cmd.Parameters.Add(p8)
            Dim RetVal As SqlParameter
            ' The procedure's return value is read after execution. A 1 is reported as imported
            ' and any other value as already imported.
            RetVal = cmd.Parameters.Add("RetVal", SqlDbType.Int)
            RetVal.Direction = ParameterDirection.ReturnValue
            ExecNonQuery = cmd.ExecuteNonQuery
            Cierra_Coneccion()
            lcreg = CInt(RetVal.Value)
            If lcreg = 1 Then
                MsgBox("Datos importados.")
            Else
                MsgBox("Datos ya existen importados.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' The connection is closed here too, because the exception can arise before the close
            ' in the Try block.
            Cierra_Coneccion()
        End Try
        TxtEmpresaOrigen.Clear()
        PanelEmpresaOrigen.Visible = False
        ' The segment widths are re-read before the rebuild, so Buscar slices codes with the
        ' current options row.
        LEE_OPCIONES_VENTA()
        Buscar()
    End Sub
    ''' <summary>
    ''' wniv is the level count and is used only by Editar's trimming. wn1 to wn5 are the segment
    ''' widths, set by LEE_OPCIONES_VENTA and read everywhere codes are sliced.
    ''' </summary>
    Public wniv As Integer
    Public wn1 As Integer
    Public wn2 As Integer
    Public wn3 As Integer
    Public wn4 As Integer
    Public wn5 As Integer

End Class
