' Shows a budget's areas and their items (partidas) in a tree and lets the user pick one.
' Depending on MOD_desde, picking either opens the item start form, switches whether the item is
' open for cost assignment, or hands an area back to the caller. Load copies the shared action and
' key into the form, Inicia_campos may look up widpptoO, and then Buscar or Buscar2 fills the
' tree. The Select button follows the same three-way branch. Keys and results pass to and from
' other forms through shared VELTEVIK_ variables, and Option Compare Text makes the = and <>
' string comparisons here case-insensitive.
Option Compare Text

Public Class FormBPresupuestoAreaPartida
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Selects the mode. Empty or "Cerrar_Ini" loads areas with their items, and any other value
    ''' loads only areas as a pick list whose Select returns the chosen area. With "Cerrar_Ini",
    ''' Select changes an item's open/closed state instead of opening its start form.
    ''' </summary>
    Public MOD_desde As String
    ''' <summary>
    ''' Budget id read from VELTEVIK_LlaveActual on load; it is used by the item tree, the state
    ''' check and update, the editor's key and the report.
    ''' </summary>
    Public widppto As Long
    ''' <summary>
    ''' Second budget id. Inicia_campos reads it from the current work only when MOD_desde is empty;
    ''' otherwise it keeps whatever the opener assigned, and Buscar2 and editar2 query with it.
    ''' </summary>
    Public widpptoO As Long
    Public wniv As Integer
    Public wn1 As Integer
    Public wn2 As Integer
    Public wn3 As Integer
    Public wn4 As Integer
    Public wn5 As Integer

    Private Sub FormBPresupuestoAreaPartida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBPresupuestoAreaPartida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MOD_AccionActual = VELTEVIK_AccionActual
        widppto = VELTEVIK_LlaveActual
        Inicia_campos()
        ' Any non-empty mode other than Cerrar_Ini builds the areas-only tree from widpptoO; both
        ' remaining cases build the full tree from widppto.
        If MOD_desde <> "" And MOD_desde <> "Cerrar_Ini" Then
            Buscar2()
        Else
            If MOD_desde = "Cerrar_Ini" Then
                Buscar()
            Else
                Buscar()
            End If
        End If
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        ' Same branch as Load, so the action matches how the tree was built.
        If MOD_desde <> "" And MOD_desde <> "Cerrar_Ini" Then
            editar2()
        Else
            If MOD_desde = "Cerrar_Ini" Then
                CERRAR_PARTIDA()
            Else
                Editar("Seleccionar")
            End If
        End If
    End Sub
    Private Sub editar2()

        Dim oNodo As TreeNode
        oNodo = Me.TreeView1.SelectedNode

        If IsNothing(oNodo) Then Exit Sub
        ' Buscar2 labels each root "code / name", so piece 0 is the code and piece 1 the name;
        ' only root nodes exist in this mode.
        Me.TxtCodigoArea.Text = oNodo.Text.Split("/")(0).ToString.Trim
        Dim nombrearea As String = oNodo.Text.Split("/")(1).ToString.Trim

        If Me.TxtCodigoArea.Text = "" Then Exit Sub

        Dim Rst As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand
        Dim idarea As String = ""

        Abre_Coneccion(False)

        'BUSCA SI EXISTE EL ID
        Cmd = New SqlClient.SqlCommand
        ' Maps the chosen area code back to its id within budget widpptoO; only the first matching
        ' row is used.
        Cmd.CommandText = String.Format("select top 1 idArea from obrapresuparea where idppto = @idppto and codigoarea = @codigoarea")
        Cmd.Parameters.AddWithValue("@idppto", Me.widpptoO)
        Cmd.Parameters.AddWithValue("@codigoarea", Me.TxtCodigoArea.Text.Trim)
        Cmd.Connection = Conn
        Rst = Cmd.ExecuteReader
        If Rst.Read Then
            idarea = Rst.Item("idArea")
        End If
        Rst.Close()

        Cierra_Coneccion()

        ' If no area matches, the VELTEVIK_var values are left unchanged and the form stays open.
        If idarea = "" Then Exit Sub

        ' The caller reads these shared results after this form closes.
        VELTEVIK_varnum1 = idarea
        VELTEVIK_varstr1 = Me.TxtCodigoArea.Text
        VELTEVIK_varstr2 = nombrearea

        Me.Close()

    End Sub

    Private Sub Editar(ByVal Param As String)

        Dim oNodo As TreeNode
        oNodo = Me.TreeView1.SelectedNode

        If IsNothing(oNodo) Then Exit Sub
        ' A root node is an area; only a child item node carries the codes the editor needs.
        If IsNothing(oNodo.Parent) Then
            MsgBox("Debe seleccionar Partida.")
            Exit Sub
        Else
            ' The fixed positions follow the layout Buscar writes: the item code sits in the first
            ' 6 characters and IdDet starts at position 61. For "010203 / Excavacion" padded to 59
            ' characters plus "/1542", Mid(text, 61, 10) gives "1542".
            Me.TxtCodigoArea.Text = Mid(oNodo.Parent.Text, 1, 20)
            Me.TxtPartida.Text = Mid(oNodo.Text, 1, 6)
            Me.TxtIdDet.Text = Mid(oNodo.Text, 61, 10)

            ' Only "Seleccionar" opens the editor; any other Param just fills the text boxes.
            If Param = "Seleccionar" Then
                Dim myForm As New FormEInicioPartida
                VELTEVIK_AccionActual = "Editar"
                ' The keys for FormEInicioPartida are passed through the shared VELTEVIK_Llave
                ' variables.
                VELTEVIK_LlaveActual = widppto
                VELTEVIK_LlaveActual3 = Me.TxtCodigoArea.Text
                VELTEVIK_LlaveActual2 = Me.TxtPartida.Text
                VELTEVIK_LlaveActual4 = Me.TxtIdDet.Text
                myForm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_obrapresupdet_LlenaAyuda " & widppto)
        Cmd.Connection = Conn
        Dim Rst As SqlClient.SqlDataReader = Cmd.ExecuteReader

        ' narea holds the previous row's area and v2 the index of the root being filled. A new
        ' root starts whenever the area changes, so rows of one area must arrive consecutively or
        ' that area is split over several roots.
        Dim narea As String = ""
        Dim v2 As Integer = -1

        Me.TreeView1.Nodes.Clear()

        ' Redrawing is suspended while nodes are added and resumed by EndUpdate.
        Me.TreeView1.BeginUpdate()

        Do While Rst.Read
            If Rst.Item("CodigoArea") <> narea Then
                Me.TreeView1.Nodes.Add(Rst.Item("CodigoArea"))
                v2 = v2 + 1
                narea = Rst.Item("CodigoArea")
            End If

            ' An area row with an empty Partida still creates its root but no child. The child
            ' text is padded or cut to exactly 59 characters before "/IdDet", which fixes IdDet at
            ' position 61 for Editar and CERRAR_PARTIDA.
            If Rst.Item("Partida") <> "" Then
                Me.TreeView1.Nodes.Item(v2).Nodes.Add(Mid((Rst.Item("Partida") & " / " & Rst.Item("Descripcion") & Space(59)), 1, 59) & "/" & Rst.Item("IdDet"))
            End If

        Loop

        Me.TreeView1.EndUpdate()

        Rst.Close()
        Cierra_Coneccion()

    End Sub
    Private Sub Buscar2()

        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_obrapresupdet_LlenaAyuda " & Me.widpptoO)
        Cmd.Connection = Conn
        Dim Rst As SqlClient.SqlDataReader = Cmd.ExecuteReader

        Dim narea As String = ""
        Dim v2 As Integer = -1

        Me.TreeView1.Nodes.Clear()

        Me.TreeView1.BeginUpdate()

        Do While Rst.Read
            ' One root per area, labeled "code / name" for editar2 to split; item columns are not
            ' read in this mode.
            If Rst.Item("CodigoArea") <> narea Then
                Me.TreeView1.Nodes.Add(Rst.Item("CodigoArea") & " / " & Rst.Item("NombreArea"))
                v2 = v2 + 1
                narea = Rst.Item("CodigoArea")
            End If
        Loop

        Me.TreeView1.EndUpdate()

        Rst.Close()
        Cierra_Coneccion()

    End Sub
    Private Sub Inicia_campos()
        Me.TxtCodigoArea.Text = ""
        Me.TxtPartida.Text = ""
        ' With a mode set, widpptoO is left as the opener set it. Otherwise it is looked up from
        ' the current client, company and work, and becomes 0 when there is no row or IdPpto is
        ' null.
        If MOD_desde <> "" Then
        Else
            Abre_Coneccion(False)
            Dim Cmd2 As New SqlClient.SqlCommand
            Cmd2.CommandText = String.Format("exec TORVEREX_mobras_editar @Cliente, @Empresa, @Obra")
            Cmd2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd2.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
            Cmd2.Connection = Conn
            Dim Rst2 As SqlClient.SqlDataReader = Cmd2.ExecuteReader
            If Rst2.Read Then
                Me.widpptoO = IIf(DBNull.Value.Equals(Rst2.Item("IdPpto")), 0, Rst2.Item("IdPpto"))
            Else
                Me.widpptoO = 0
            End If
            Rst2.Close()
            Cierra_Coneccion()
        End If
    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        Me.TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        Me.TreeView1.CollapseAll()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim oNodo As TreeNode
        oNodo = Me.TreeView1.SelectedNode

        If IsNothing(oNodo) Then Exit Sub
        ' A root gives the area and an empty item. The area code is split from "code / name" in
        ' pick-list mode and taken as the first 20 characters otherwise.
        If IsNothing(oNodo.Parent) Then
            If MOD_desde <> "" And MOD_desde <> "Cerrar_Ini" Then
                Me.TxtCodigoArea.Text = oNodo.Text.Split("/")(0).ToString.Trim
            Else
                Me.TxtCodigoArea.Text = Mid(oNodo.Text, 1, 20)
            End If
            Me.TxtPartida.Text = ""
        Else
            Me.TxtCodigoArea.Text = Mid(oNodo.Parent.Text, 1, 20)
            Me.TxtPartida.Text = Mid(oNodo.Text, 1, 6)
        End If

        If MsgBox("¿ Imprimir Inicios de Partida de Area " & Me.TxtCodigoArea.Text & " ?", vbYesNo) = vbNo Then Exit Sub

        Dim MyForm As New Reporting(VELTEVIK_Cliente)
        Dim ListaU As List(Of String)
        Dim ListaParametros As New ArrayList
        ' Each report parameter is a list of name, value and False; since the list holds strings,
        ' False and the numeric ids are converted to text when added.
        MyForm.BuscaReporte(VELTEVIK_Empresa, "Imp_InicioPartidaformLote")
        ListaU = New List(Of String)
        ListaU.Add("Empresa")
        ListaU.Add(VELTEVIK_Empresa)
        ListaU.Add(False)
        ListaParametros.Add(ListaU)
        ListaU = New List(Of String)
        ListaU.Add("IdPptoO")
        ListaU.Add(Me.widpptoO)
        ListaU.Add(False)
        ListaParametros.Add(ListaU)
        ListaU = New List(Of String)
        ListaU.Add("IdPpto")
        ListaU.Add(widppto)
        ListaU.Add(False)
        ListaParametros.Add(ListaU)
        ListaU = New List(Of String)
        ListaU.Add("CodigoArea")
        ListaU.Add(Me.TxtCodigoArea.Text)
        ListaU.Add(False)
        ListaParametros.Add(ListaU)

        MyForm.CargaParametros(ListaParametros)

        MyForm.ShowDialog()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim myform As New FormAAyuda
        ' VELTEVIK_LlaveActual now holds the help key, so it no longer holds the budget id that Load
        ' read from it.
        VELTEVIK_LlaveActual = "FormBPresupuestoAreaPartida"
        myform.Show()
    End Sub

    Private Sub CERRAR_PARTIDA()

        Dim Rst As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand
        Dim oNodo As TreeNode
        Dim qString As String
        Try
            oNodo = Me.TreeView1.SelectedNode

            ' A null SelectedNode makes this line throw, and the Catch turns that into the "select
            ' a node" message.
            If IsNothing(oNodo.Parent) Then
                MsgBox("Debe seleccionar Partida.")
                Exit Sub
            Else
                Me.TxtCodigoArea.Text = Mid(oNodo.Parent.Text, 1, 20)
                Me.TxtPartida.Text = Mid(oNodo.Text, 1, 6)
                Me.TxtIdDet.Text = Mid(oNodo.Text, 61, 10)
            End If
        Catch ex As Exception
            MsgBox("Debe seleccionar Nodo.")
            Exit Sub
        End Try

        Dim response As String
        Abre_Coneccion(False)

        '//////////////////////////////////////////////////////////////////////////////////////
        'BUSCA SI EXISTEN CONSUMOS QUE AMARRAN LA PARTIDA AL COSTO
        '//////////////////////////////////////////////////////////////////////////////////////
        Cmd = New SqlClient.SqlCommand
        ' Reads the item's current ASIGNACOSTO state for budget widppto.
        Cmd.CommandText = String.Format("exec TORVEREX_ChequeaPartida_Buscar @Cliente, @Empresa, @IdPpto, @Partida")
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdPpto", widppto)
        Cmd.Parameters.AddWithValue("@Partida", Me.TxtPartida.Text)
        Cmd.Connection = Conn
        Rst = Cmd.ExecuteReader
        If Rst.Read Then
            response = IIf(System.DBNull.Value.Equals(Rst.Item("ASIGNACOSTO")), "", Rst.Item("ASIGNACOSTO"))
        Else
            response = ""
        End If
        Rst.Close()
        Cierra_Coneccion()

        qString = ""

        '// SI LA PARTIDA ESTA ABIERTA PREGUNTAR SI QUIERE CERRAR
        '// SI LA PARTIDA ESTA CERRADA PREGUNTAR SI QUIERE REABRIRLA
        If response = "" Then
            If MsgBox("Partida Cerrada. ¿ Desea REABRIR la partida para asignar consumos ?", vbYesNo) = vbYes Then
                qString = "Abierta"
            End If
        ElseIf response = "Abierta" Then
            If MsgBox("Partida Abierta. ¿ Desea CERRAR la partida para asignar consumos ?", vbYesNo) = vbYes Then
                qString = "Cerrada"
            End If
        Else
            If MsgBox("Partida Cerrada. ¿ Desea REABRIR la partida para asignar consumos ?", vbYesNo) = vbYes Then
                qString = "Abierta"
            End If
        End If

        ' Answering No leaves qString empty, so nothing is written.
        If qString = "" Then Exit Sub

        ActualizaEstadoPartida(qString)


    End Sub
    Private Sub ActualizaEstadoPartida(ByVal AsignaCosto As String)
        Try
            Dim response As String
            Abre_Coneccion(False)
            Dim Cmd2 As New SqlClient.SqlCommand
            Cmd2.CommandText = String.Format("exec TORVEREX_ObraPresupPar_CambiaEstado @Cliente, @Empresa, @IdPpto, @Partida, @AsignaCosto")
            Cmd2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd2.Parameters.AddWithValue("@IdPpto", widppto)
            Cmd2.Parameters.AddWithValue("@Partida", Me.TxtPartida.Text)
            Cmd2.Parameters.AddWithValue("@AsignaCosto", AsignaCosto)
            Cmd2.Connection = Conn
            Dim Rst2 As SqlClient.SqlDataReader = Cmd2.ExecuteReader
            If Rst2.Read Then
                ' The procedure's mensaje is shown to the user. A null mensaje shows 0, and when
                ' no row comes back nothing is shown.
                response = IIf(System.DBNull.Value.Equals(Rst2.Item("mensaje")), 0, Rst2.Item("mensaje"))
                MsgBox(response)
            Else
                response = 0
            End If
            Rst2.Close()
            Cierra_Coneccion()
        Catch ex As Exception
            ' Any database error is shown as its message instead of propagating.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
