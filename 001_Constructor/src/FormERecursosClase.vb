' Maintains a tree of resource classes whose codes are fixed-width strings of up to five segments,
' where trailing all-zero segments mark a class at a higher level. Load reads the segment widths
' (wn1..wn5) and level count (wniv), and Buscar builds the tree from them. Clicking a node copies
' its code into TxtClase, and Editar fills the other fields from the database. Grabar checks the
' code's length and its parent, saves the class, rebuilds the tree and reselects the class through
' nod1..nod5 and wnod, which Buscar computes. Results go back to calling forms through
' VELTEVIK_varstr1/2. Option Compare Text makes every string comparison here case-insensitive, so
' "si" matches "Si".
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormERecursosClase

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load. The value "Seleccionar1" lets Editar return a
    ''' class even when it is not imputable.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' wniv is the number of levels and wn1..wn5 are the widths of the code segments. wnod is the
    ''' zero-based depth (0 to 4) of the node that Buscar found matching TxtClase.
    ''' </summary>
    Public wniv, wn1, wn2, wn3, wn4, wn5, wnod As Integer
    ''' <summary>
    ''' Zero-based child indices, one per level, that lead from the tree root to the node matching
    ''' TxtClase. buscarNodo walks them down to wnod.
    ''' </summary>
    Public nod1, nod2, nod3, nod4, nod5 As Integer
    ''' <summary>
    ''' When nonzero, the search button moves the grid to the row whose SubSubClase equals this
    ''' value.
    ''' </summary>
    Public KeyBuscar As Int64
    ''' <summary>
    ''' accionNodo is set to "nuevo" or "edicion" by the New and Edit buttons. pathnodo receives a
    ''' key prefix in Buscar.
    ''' </summary>
    Dim accionNodo, pathnodo As String
    Dim nodoPrincipal As Int16
    Dim nivelArbol As Int16
    Dim nodo As Int16

    Private Sub FormERecursosClase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The widths must be read before Buscar runs, because Buscar and every code check split codes
    ''' using wn1..wn5. If no options row comes back, the widths keep their current values, which
    ''' are 0 on a new form.
    ''' </summary>
    Private Sub FormERecursosClase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Abre_Coneccion(False)

        Dim Coman As New SqlClient.SqlCommand
        Coman.CommandText = "exec TORVEREX_opciones_editar @cliente, @empresa"
        Coman.Connection = Conn
        Coman.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        Coman.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Dim Lector As SqlClient.SqlDataReader = Coman.ExecuteReader
        If Lector.Read Then
            ' A null column becomes 0. IIf evaluates both arms, but reading a DBNull column does
            ' not throw, so this is harmless.
            wniv = IIf(DBNull.Value.Equals(Lector("RecCantNiveles")) = True, 0, Lector("RecCantNiveles"))
            wn1 = IIf(DBNull.Value.Equals(Lector("RecCantNivel1")) = True, 0, Lector("RecCantNivel1"))
            wn2 = IIf(DBNull.Value.Equals(Lector("RecCantNivel2")) = True, 0, Lector("RecCantNivel2"))
            wn3 = IIf(DBNull.Value.Equals(Lector("RecCantNivel3")) = True, 0, Lector("RecCantNivel3"))
            wn4 = IIf(DBNull.Value.Equals(Lector("RecCantNivel4")) = True, 0, Lector("RecCantNivel4"))
            wn5 = IIf(DBNull.Value.Equals(Lector("RecCantNivel5")) = True, 0, Lector("RecCantNivel5"))
        End If
        Lector.Close()
        Cierra_Coneccion()
        ' The action is captured here because the account picker buttons later overwrite the
        ' global VELTEVIK_AccionActual with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
        Inicia_Usuario()

        ComboImputable.Items.Add("Si")
        ComboImputable.Items.Add("No")
        ComboImputable.SelectedIndex = 0
        ' The account label, text box and both picker buttons are shown only when the
        ' cost-treatment option differs from the first entry of aTratamientoCosto.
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

        ' Keeps the selected node highlighted when focus moves to the text boxes, so the selection
        ' made by buscarNodo after a save stays visible.
        TreeView1.HideSelection = False
        ' TxtClase was just cleared by Inicia_campos, so no row matches it and nod1..nod5 and wnod
        ' are not set by this first build.
        Buscar()

    End Sub
    Private Sub TreeView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Click

    End Sub

    ''' <summary>
    ''' Reloads the fields for the code in TxtClase, then unlocks everything except the code, so a
    ''' save writes back under the same key.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        Editar("Editar")
        Activa_campos(2)
        accionNodo = "edicion"
    End Sub

    ''' <summary>
    ''' Only leaf nodes can be deleted. The class code is cut from the node's text, and
    ''' Control_Eliminacion must allow it before the stored procedure runs.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            Dim NodoActual As TreeNode = TreeView1.SelectedNode
            If IsNothing(NodoActual) Then Exit Sub
            ' Node text is "code/name/account", so the first total-width characters are the code.
            ' With widths 2,2,2,0,0 the text "010203/..." gives "010203".
            TxtClase.Text = Mid(NodoActual.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)
            If Control_Eliminacion("ClaseRecurso", TxtClase.Text) = "No" Then
                MsgBox("El registro esta en uso. No se puede eliminar.")
                Exit Sub
            End If
            Try
                Abre_Coneccion(False)
                Dim Comand As New SqlClient.SqlCommand("TORVEREX_mrecclases_Eliminar", Conn)
                Comand.CommandType = CommandType.StoredProcedure
                Dim param01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                param01.Value = VELTEVIK_Cliente
                Comand.Parameters.Add(param01)
                Dim param02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                param02.Value = VELTEVIK_Empresa
                Comand.Parameters.Add(param02)
                Dim param03 As New SqlParameter("@clase", SqlDbType.VarChar, 10)
                param03.Value = TxtClase.Text
                Comand.Parameters.Add(param03)

                ' The delete procedure runs on ExecuteReader. The tree is then rebuilt from the
                ' database instead of being edited locally.
                Dim registro As SqlDataReader = Comand.ExecuteReader
                Cierra_Coneccion()
                Buscar()
            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.")
        End If
    End Sub

    ''' <summary>
    ''' Clears the fields and unlocks all of them, including the code, so a new key can be typed.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        Inicia_campos()
        Activa_campos(1)
        accionNodo = "nuevo"

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Imprimir()

    End Sub

    ''' <summary>
    ''' Selection mode: Editar hands the class back to the caller and closes the form.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        Dim sw As String

        ' The code must be exactly the sum of the widths. With widths 2,2,2,0,0 the code "0102" is
        ' rejected because it is not 6 characters long.
        If Len(TxtClase.Text) <> (wn1 + wn2 + wn3 + wn4 + wn5) Then
            MsgBox("Largo del codigo no coincide con definicion de este. Debe corregir para continuar.")
            Exit Sub
        End If
        ' sw becomes the level of the code, found by testing from shallowest to deepest whether
        ' all segments after a level are zeros. Mid with length 0 returns "", so levels of width 0
        ' always match. With widths 2,2,2,0,0: "010000" gives 1, "010200" gives 2, and "010203"
        ' gives 3.
        If Mid(TxtClase.Text, wn1 + 1, wn2 + wn3 + wn4 + wn5) = Mid("0000000000", 1, wn2 + wn3 + wn4 + wn5) Then
            sw = 1
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + 1, wn3 + wn4 + wn5) = Mid("0000000000", 1, wn3 + wn4 + wn5) Then
            sw = 2
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + wn3 + 1, wn4 + wn5) = Mid("0000000000", 1, wn4 + wn5) Then
            sw = 3
        ElseIf Mid(TxtClase.Text, wn1 + wn2 + wn3 + wn4 + 1, wn5) = Mid("0000000000", 1, wn5) Then
            sw = 4
        Else
            sw = 5
        End If
        ' The imputable flag is forced, overriding the combo: "Si" only when the code's level
        ' equals the configured level count. With 3 levels, "010203" becomes "Si" and "010200"
        ' becomes "No".
        Dim xxxx As String
        xxxx = Lee_Opciones("RecCantNiveles")
        If sw = xxxx Then
            ComboImputable.Text = "Si"
        Else
            ComboImputable.Text = "No"
        End If

        ' The parent key is the code's prefix up to the previous level, padded with zeros. For
        ' "010203" it is "0102" followed by "00", giving "010200". A level-1 code has no parent,
        ' so it passes directly.
        Dim existeNivelAnterior As Boolean = False
        Dim sigueProceso As Boolean = True
        Dim KeyNivelAnterior As String = ""
        If sw = 1 Then
            existeNivelAnterior = True
        ElseIf sw = 2 Then
            ' Example: "010200" at level 2 has the parent "01" followed by "0000", giving
            ' "010000".
            KeyNivelAnterior = Mid(TxtClase.Text, 1, wn1) & Mid("0000000000", 1, (wn2 + wn3 + wn4 + wn5))
            ' The segment is compared with zeros of its full width, so an all-zero segment counts
            ' as an empty parent level.
            If Mid(TxtClase.Text, 1, wn1) = Mid("0000000000", 1, wn1) Then
                sigueProceso = False
            End If
        ElseIf sw = 3 Then
            KeyNivelAnterior = Mid(TxtClase.Text, 1, wn1 + wn2) & Mid("0000000000", 1, (wn3 + wn4 + wn5))
            ' With widths 2,2,2, the code "010003" is level 3 but its level-2 segment is "00", so
            ' it is rejected before any database lookup.
            If Mid(TxtClase.Text, wn1 + 1, wn2) = Mid("0000000000", 1, wn2) Then
                sigueProceso = False
            End If
        ElseIf sw = 4 Then
            KeyNivelAnterior = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3) & Mid("0000000000", 1, (wn4 + wn5))
            If Mid(TxtClase.Text, wn1 + wn2 + 1, wn3) = Mid("0000000000", 1, wn3) Then
                sigueProceso = False
            End If
        ElseIf sw = 5 Then
            KeyNivelAnterior = Mid(TxtClase.Text, 1, wn1 + wn2 + wn3 + wn4) & Mid("0000000000", 1, (wn5))
            If Mid(TxtClase.Text, wn1 + wn2 + wn3 + 1, wn4) = Mid("0000000000", 1, wn4) Then
                sigueProceso = False
            End If
        End If

        If sigueProceso = False Then
            MsgBox("Clase no valida. Debe crear primero el nivel anterior.")
            Exit Sub
        End If

        ' A single connection serves both the parent lookup and the save, and it is closed at the
        ' end whatever the outcome.
        Abre_Coneccion(False)
        If existeNivelAnterior = False Then

            Dim QryNivelAnterior As New SqlClient.SqlCommand
            QryNivelAnterior.CommandText = "exec TORVEREX_mrecclases_Editar @cliente, @empresa, @clase"
            QryNivelAnterior.Connection = Conn
            QryNivelAnterior.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            QryNivelAnterior.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            QryNivelAnterior.Parameters.AddWithValue("@clase", KeyNivelAnterior)
            ' Any row returned for the parent key counts as proof that the parent exists.
            Dim Lector As SqlClient.SqlDataReader = QryNivelAnterior.ExecuteReader


            If Lector.Read Then
                existeNivelAnterior = True
            Else
                MsgBox("Debe crear primero el nivel anterior.")
            End If
            Lector.Close()

        End If

        If existeNivelAnterior = True Then
            Try

                ' New and edited classes call the same procedure with the same parameters, keyed
                ' by TxtClase.Text.
                Dim Comand As New SqlClient.SqlCommand("TORVEREX_mrecclases_Grabar", Conn)
                Comand.CommandType = CommandType.StoredProcedure

                Dim param01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                param01.Value = VELTEVIK_Cliente
                Comand.Parameters.Add(param01)

                Dim param02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                param02.Value = VELTEVIK_Empresa
                Comand.Parameters.Add(param02)

                Dim param03 As New SqlParameter("@clase", SqlDbType.VarChar, 10)
                param03.Value = TxtClase.Text
                Comand.Parameters.Add(param03)

                Dim param04 As New SqlParameter("@nombre", SqlDbType.VarChar, 60)
                param04.Value = TxtNombre.Text
                Comand.Parameters.Add(param04)

                Dim param05 As New SqlParameter("@cuenta", SqlDbType.VarChar, 20)
                param05.Value = TxtCuenta.Text
                Comand.Parameters.Add(param05)

                Dim param06 As New SqlParameter("@imputable", SqlDbType.VarChar, 2)
                param06.Value = ComboImputable.Text
                Comand.Parameters.Add(param06)

                Dim registro As SqlDataReader = Comand.ExecuteReader
                ' Buscar rebuilds the tree and records the path of the row equal to TxtClase.
                ' buscarNodo then uses that path to select the saved class.
                Buscar()
                buscarNodo()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Cierra_Coneccion()
        ' The fields are locked again even when the save failed or the parent was missing.
        Activa_campos(3)
    End Sub

    ''' <summary>
    ''' Fills name, account and imputable for the code in TxtClase, or clears them if the code is
    ''' empty. With Param = "Seleccionar", it also returns the class to the caller and closes the
    ''' form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim QryRecclases As SqlClient.SqlCommand
        Dim dsRecclases As DataSet = New DataSet()
        Dim Lector As SqlClient.SqlDataReader

        If TxtClase.Text <> "" Then

            Abre_Coneccion(False)
            QryRecclases = New SqlClient.SqlCommand
            QryRecclases.CommandText = "exec TORVEREX_mrecclases_Editar @cliente, @empresa, @clase"
            QryRecclases.Connection = Conn
            QryRecclases.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            QryRecclases.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            QryRecclases.Parameters.AddWithValue("@clase", TxtClase.Text)
            Lector = QryRecclases.ExecuteReader
            If Lector.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(Lector("Nombre")) = True, "", Lector("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(Lector("Cuenta")) = True, "", Lector("Cuenta"))
                ComboImputable.Text = IIf(DBNull.Value.Equals(Lector("Imputable")) = True, "", Lector("Imputable"))

            End If
            Lector.Close()

            Cierra_Coneccion()
        Else
            TxtNombre.Text = ""
            TxtCuenta.Text = ""
            ComboImputable.Text = ""
        End If

        If Param = "Seleccionar" Then

            ' Non-imputable classes can be returned only when the caller opened the form with
            ' "Seleccionar1".
            If ComboImputable.Text = "Si" Or MOD_AccionActual = "Seleccionar1" Then
            Else
                MsgBox("Clase No imputable.")
                Exit Sub
            End If

            ' Trailing zero segments are cut from the returned code, testing from the deepest
            ' level up. Each test reads the untouched wcodigo. With widths 2,2,2 and 3 levels,
            ' "010000" becomes "0102" and then "01", while "010200" becomes "0102".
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

            ' The code and name go back to the calling form through the shared globals.
            VELTEVIK_varstr1 = TxtClase.Text
            VELTEVIK_varstr2 = TxtNombre.Text
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from the class list. Each row is attached under the last node seen
    ''' at the level above, so the rows must arrive with every parent before its children. While
    ''' doing so, it records the index path of the row equal to TxtClase.
    ''' </summary>
    Private Sub Buscar()
        TreeView1.Nodes.Clear()

        Dim n1, n2, n3, n4 As Integer
        Dim n11, n22, n33, n44, n55 As Integer

        Abre_Coneccion(False)
        ' Conyuge stops the index counting once a match at level 1, 2 or 3 is found, so later rows
        ' cannot change the stored path.
        Dim Conyuge As Boolean
        Conyuge = True
        Dim QryRecclases As New SqlClient.SqlCommand
        QryRecclases.CommandText = "exec TORVEREX_mrecclases_buscar @cliente, @empresa"
        QryRecclases.Connection = Conn
        QryRecclases.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        QryRecclases.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Dim Lector As SqlClient.SqlDataReader = QryRecclases.ExecuteReader

        n1 = -1
        n2 = -1
        n3 = -1
        n4 = -1

        Dim Reg_String, Key_1, Key_2, Key_3, Key_4, keyatras As String
        Key_1 = ""
        Key_2 = ""
        Key_3 = ""
        Key_4 = ""

        ' Each variable gets its own detached node. A row arriving before any parent at the level
        ' above would be added to a detached node and would not appear in the tree.
        Dim nodo11, nodo12, nodo13, nodo14, nodo15 As New TreeNode

        While Lector.Read

            With TreeView1
                ' The node text is "code/name/account" with the name padded or cut to 30
                ' characters. Delete and node clicks rely on the code coming first.
                Reg_String = Lector("clase") + "/" + Mid(Lector("nombre") + Space(30), 1, 30) + "/" + Lector("cuenta")

                ' The deepest nonzero segment decides the level. With widths 2,2,2,0,0, the
                ' level-5 and level-4 tests compare "" with "" and fail, so "010203" falls through
                ' to the level-3 branch. Keys concatenate the ancestors' texts with this row's
                ' text.
                If Mid(Lector("clase"), wn1 + wn2 + wn3 + wn4 + 1, wn5) <> Mid("0000000000", 1, wn5) Then
                    keyatras = Key_1 & Key_2 & Key_3 & Key_4 & Reg_String
                    nodo15 = nodo14.Nodes.Add(keyatras, Reg_String)
                    If Conyuge = True Then
                        ' The counters start at 0 and are incremented before use, so subtracting 1
                        ' gives the zero-based child index. A new parent resets the counters of
                        ' the deeper levels.
                        n55 = n55 + 1
                        ' The code comparison is case-insensitive under Option Compare Text.
                        If Lector("Clase") = TxtClase.Text Then
                            pathnodo = Key_3
                            nod1 = n11 - 1
                            nod2 = n22 - 1
                            nod3 = n33 - 1
                            nod4 = n44 - 1
                            nod5 = n55 - 1
                            wnod = 4
                        End If
                    End If

                ElseIf Mid(Lector("clase"), wn1 + wn2 + wn3 + 1, wn4) <> Mid("0000000000", 1, wn4) Then
                    Key_4 = Key_1 & Key_2 & Key_3 & Reg_String
                    nodo14 = nodo13.Nodes.Add(Key_4, Reg_String)
                    If Conyuge = True Then
                        n44 = n44 + 1
                        n55 = 0
                        If Lector("Clase") = TxtClase.Text Then
                            pathnodo = Key_3
                            nod1 = n11 - 1
                            nod2 = n22 - 1
                            nod3 = n33 - 1
                            nod4 = n44 - 1
                            wnod = 3
                        End If

                    End If

                ElseIf Mid(Lector("clase"), wn1 + wn2 + 1, wn3) <> Mid("0000000000", 1, wn3) Then
                    Key_3 = Key_1 & Key_2 & Reg_String
                    nodo13 = nodo12.Nodes.Add(Key_3, Reg_String)
                    If Conyuge = True Then
                        n33 = n33 + 1
                        n44 = 0
                        n55 = 0

                        If Lector("Clase") = TxtClase.Text Then
                            Conyuge = False
                            nod1 = n11 - 1
                            nod2 = n22 - 1
                            nod3 = n33 - 1
                            wnod = 2
                        End If
                    End If

                ElseIf Mid(Lector("clase"), wn1 + 1, wn2) <> Mid("0000000000", 1, wn2) Then
                    Key_2 = Key_1 & Reg_String
                    nodo12 = nodo11.Nodes.Add(Key_2, Reg_String)
                    If Conyuge = True Then
                        n22 = n22 + 1
                        n33 = 0
                        n44 = 0
                        n55 = 0

                        If Lector("Clase") = TxtClase.Text Then
                            nod2 = n22 - 1
                            nod1 = n11 - 1
                            wnod = 1
                            Conyuge = False
                        End If

                    End If
                ElseIf Mid(Lector("clase"), 1, wn1) <> Mid("0000000000", 1, wn1) Then
                    Key_1 = Reg_String
                    nodo11 = .Nodes.Add(Key_1, Reg_String)
                    If Conyuge = True Then
                        n11 = n11 + 1
                        n22 = 0
                        n33 = 0
                        n44 = 0
                        n55 = 0
                        If Lector("Clase") = TxtClase.Text Then
                            nod1 = n11 - 1
                            wnod = 0
                            Conyuge = False
                        End If
                    End If
                End If
            End With
        End While
        TreeView1.EndUpdate()
        Lector.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Loads the report file from the reports folder and points every table at the configured
    ''' server and database. It passes the client and company as parameters and shows the report
    ''' modally, then closes and disposes it after the viewer closes.
    ''' </summary>
    Private Sub Imprimir()

        Dim oRpt As ReportDocument = New ReportDocument
        Dim oFrm As FormInformes = New FormInformes
        oRpt.Load(VELTEVIK_RutaInformes & "\" & "Lis_RecursosClase.rpt")
        oRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim ci As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
        For Each table In oRpt.Database.Tables
            With ci

                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim tli As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
            tli.ConnectionInfo = ci
            table.ApplyLogOnInfo(tli)

            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' The table location is rewritten to database.dbo.table, so the report reads the
            ' configured database instead of the one stored in the file.
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name

        Next

        oRpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        oRpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        oFrm.CrystalReportViewer1.ReportSource = oRpt
        oFrm.ShowDialog()
        oRpt.Close()
        oRpt.Dispose()
    End Sub

    Private Sub Inicia_campos()

        TxtClase.Text = ""
        TxtNombre.Text = ""
        TxtCuenta.Text = ""
        ' New classes default to imputable.
        ComboImputable.Text = "Si"

    End Sub

    Private Sub Inicia_Usuario()
        ' Without the "B10" level-3 permission, save, new, edit and delete are disabled. Viewing,
        ' printing and selecting stay available.
        If Valida_Usuario("B10", 3) = True Then
        Else
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 unlocks every field for a new class, mode 2 unlocks all but the code for editing, and
    ''' mode 3 locks everything. Other values change nothing.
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

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click

        Dim Nueva As New FormEPlanCuenta
        ' The result variable is cleared first, so the account becomes empty if the picker leaves
        ' nothing in it. This form reads VELTEVIK_AccionActual on load the same way.
        VELTEVIK_varstr1 = "" : VELTEVIK_AccionActual = "Seleccionar"
        Nueva.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        ' Same flow as the plan-account picker, but uses the accounting-accounts form.
        Dim Nueva As New FormBCuentasContables
        VELTEVIK_varstr1 = "" : VELTEVIK_AccionActual = "Seleccionar"
        Nueva.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Fills the search grid with classes filtered by the text typed, sending "" when the box is
    ''' empty. When KeyBuscar is set, it moves to and scrolls to the matching row.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click

        Abre_Coneccion(False)


        Dim sql As String

        sql = "exec TORVEREX_mrecclases_buscar2 @cliente, @empresa"

        sql = sql & ", @texto"


        Dim Sqldat As New SqlDataAdapter(sql, Conn)
        Sqldat.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        Sqldat.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Sqldat.SelectCommand.Parameters.AddWithValue("@texto", IIf(TxtsubSubClase.Text <> "", TxtsubSubClase.Text, ""))
        Dim Bind As New BindingSource
        Dim Tab As New DataTable

        Try
            ' On a failed fill the error is shown and the grid gets the empty table.
            Sqldat.Fill(Tab)
            Bind.DataSource = Tab


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = Bind.DataSource
        DGVBuscar.Refresh()

        ' The grid is rebound to the BindingSource only here, so that setting Position moves the
        ' current row.
        If KeyBuscar <> 0 Then
            Dim PosicionEncontrado As Integer = (Bind.Find("SubSubClase", KeyBuscar))
            Bind.Position = PosicionEncontrado
            DGVBuscar.DataSource = Bind
            If PosicionEncontrado >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = PosicionEncontrado
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the code and name of the current row only when its current cell is actually
    ''' selected, then closes the form.
    ''' </summary>
    Private Sub ButtonSelecccionar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar2.Click

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_varstr1 = DGVBuscar("SubSubClase", DGVBuscar.CurrentCell.RowIndex).Value

                VELTEVIK_varstr2 = DGVBuscar("NombreSubSubClase", DGVBuscar.CurrentCell.RowIndex).Value

                Me.Close()
            End If
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Nueva As New FormAAyuda
        ' The help form finds its topic through VELTEVIK_LlaveActual and is shown modeless.
        VELTEVIK_LlaveActual = "FormERecursosClase" : Nueva.Show()

    End Sub

    ''' <summary>
    ''' Changes the tree locally without a reload, using the same text format as Buscar. "nuevo"
    ''' adds the node under the selected node's parent, making it a sibling.
    ''' </summary>
    Private Sub refcatoryNode(ByVal accion As String)

        Select Case accion
            Case "elimina"
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                TxtClase.Clear()
                TxtNombre.Clear()
                TxtCuenta.Clear()

            Case "edicion"
                TreeView1.SelectedNode.Text = TxtClase.Text & "/" & Mid(TxtNombre.Text & Space(30), 1, 30) & "/" & TxtCuenta.Text

            Case "nuevo"
                TreeView1.SelectedNode.Parent.Nodes.Add(TxtClase.Text & "/" & Mid(TxtNombre.Text & Space(30), 1, 30) & "/" & TxtCuenta.Text)
        End Select

    End Sub
    ''' <summary>
    ''' Follows the indices stored by Buscar down to depth wnod. A wnod outside 0 to 4 leaves the
    ''' selection as it was.
    ''' </summary>
    Private Sub buscarNodo()
        If wnod = 4 Then
            TreeView1.SelectedNode = Me.TreeView1.Nodes.Item(nod1).Nodes.Item(nod2).Nodes.Item(nod3).Nodes.Item(nod4).Nodes.Item(nod5)
        ElseIf wnod = 3 Then
            TreeView1.SelectedNode = Me.TreeView1.Nodes.Item(nod1).Nodes.Item(nod2).Nodes.Item(nod3).Nodes.Item(nod4)
        ElseIf wnod = 2 Then
            TreeView1.SelectedNode = Me.TreeView1.Nodes.Item(nod1).Nodes.Item(nod2).Nodes.Item(nod3)
        ElseIf wnod = 1 Then
            TreeView1.SelectedNode = Me.TreeView1.Nodes.Item(nod1).Nodes.Item(nod2)
        ElseIf wnod = 0 Then
            TreeView1.SelectedNode = Me.TreeView1.Nodes.Item(nod1)
        End If
    End Sub

    ''' <summary>
    ''' The code is cut from the clicked node, e.Node, while SelectedNode is only checked for
    ''' Nothing. Editar fills the fields but leaves the read-only state unchanged.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim NodoActual As TreeNode = TreeView1.SelectedNode

        If IsNothing(NodoActual) Then Exit Sub
        TxtClase.Text = Mid(e.Node.Text, 1, wn1 + wn2 + wn3 + wn4 + wn5)

        Editar("Editar")

    End Sub
End Class
