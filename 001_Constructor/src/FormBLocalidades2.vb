' Keeps a per-client, per-company list of cities and their communes, shown as a two-level tree,
' and lets a caller pick a region, province and commune from the geography tables. Load sets the
' captions from the country's level names and adjusts the layout for Panama and Mexico. It then
' fills the tree and the region combo. Picking a region fills the province and commune combos, and
' picking a commune copies it into the text boxes that Grabar saves and Editar hands back. Each
' query opens the shared Conn through Abre_Coneccion or Abre_Coneccion_ADM and releases it with
' Cierra_Coneccion.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBLocalidades2
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual in Load. When it is "Seleccionar", the select button is
    ''' shown.
    ''' </summary>
    Public MOD_AccionActual As String
    '--------------------------------Modulo de Localidades---------------------------------------------------------
    Public wCodPais As String
    ''' <summary>
    ''' Code of the chosen region, taken from ComboRegion.SelectedValue each time the region
    ''' changes.
    ''' </summary>
    Public wCodRegion As String
    Public wCodProvincia As String
    Public wCodComuna As String
    Public wniv As Integer
    Public wn1, wn2, wn3, wn4, wn5 As Integer


    ''' <summary>
    ''' Calls ClearMemory on every close, whether the form closes through Editar or through the
    ''' window.
    ''' </summary>
    Private Sub FormBLocalidades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBLocalidades_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' When opened from the FormEEmpresas path, the level names come from MPais for
            ' VELTEVIK_VarPais instead of the shared VELTEVIK_NombreNivel values. Single quotes
            ' are doubled so the name fits inside the SQL literal.
            If VELTEVIK_varstr10 = "FormEEmpresas" Then
                Dim tdscs2 As New TipoDoc
                Dim DataTableO2 As New DataTable
                DataTableO2 = tdscs2.AdminTipoDoc("select NombreNivel3, NombreNivel2, NombreNivel1 from MPais where Nombrepais = '" + Replace(VELTEVIK_VarPais, "'", "''") + "'")
                ' Uses only the first returned row, so a country name with no MPais row raises an
                ' error here, and the Catch below reports it.
                Me.Text = DataTableO2.Rows(0).Item("NombreNivel3") & " - " & DataTableO2.Rows(0).Item("NombreNivel2")
                lblHeader.Text = DataTableO2.Rows(0).Item("NombreNivel2") & " - " & DataTableO2.Rows(0).Item("NombreNivel3")
                lblComuna.Text = DataTableO2.Rows(0).Item("NombreNivel3")
                lblRegion.Text = DataTableO2.Rows(0).Item("NombreNivel1")
            Else
                Me.Text = VELTEVIK_NombreNivel3 + " - " + VELTEVIK_NombreNivel2
                ' Carriage-return/line-feed pairs are removed only in the header, keeping it on
                ' one line, while the window title and labels keep them.
                lblHeader.Text = VELTEVIK_NombreNivel2.Replace(Chr(13) + Chr(10), "") + " - " + VELTEVIK_NombreNivel3.Replace(Chr(13) + Chr(10), "")
                lblComuna.Text = VELTEVIK_NombreNivel3
                lblRegion.Text = VELTEVIK_NombreNivel1
            End If

            ' Runs after either branch, so for Guatemala the region label shows the level-2 name.
            If VELTEVIK_Pais = "Guatemala" Then
                lblRegion.Text = VELTEVIK_NombreNivel2
            End If

            ' Only these two countries show the province row, so later text in this block
            ' overrides the labels set above.
            If VELTEVIK_Pais = "Panama" Or VELTEVIK_Pais = "Mexico" Then
                Label11.Visible = True
                comboProvincia.Visible = True

                ' The province row goes at y 123–126 and the commune row moves down to 159–162 to
                ' make room, keeping the three combos stacked in level order.
                Label11.Location = New System.Drawing.Point(13, 126)
                comboProvincia.Location = New System.Drawing.Point(111, 123)


                lblComuna.Location = New System.Drawing.Point(13, 162)
                comboComuna.Location = New System.Drawing.Point(111, 159)

                lblRegion.Text = VELTEVIK_NombreNivel1
                Label11.Text = VELTEVIK_NombreNivel2
                lblComuna.Text = VELTEVIK_NombreNivel3
            Else
                Label11.Visible = False
                comboProvincia.Visible = False
            End If

            ' Load order matters: fields are cleared, buttons are gated by permission, the tree is
            ' built, and the region combo is filled last, after which it consumes the
            ' FormEEmpresas flag.
            MOD_AccionActual = VELTEVIK_AccionActual
            Inicia_campos()
            Inicia_Usuario()
            Buscar()
            Llena_Region()

            If MOD_AccionActual = "Seleccionar" Then
                ButtonSeleccionar.Visible = True
            Else
                ButtonSeleccionar.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TreeView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Click


    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click


        ' Editar runs before the fields are unlocked. If it closes the form (Panama with all
        ' combos set), the unlock happens on a closing form.
        Editar("Editar")
        Activa_campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim Nodo As TreeNode

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Only leaf nodes can be deleted. GetNodeCount(True) counts every descendant, so a city
        ' that still has communes is rejected in the Else branch.
        If IsNothing(TreeView1.SelectedNode) = True Then Exit Sub
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            Nodo = TreeView1.SelectedNode
            If IsNothing(Nodo) = True Then Exit Sub

            ' A root node has FullPath equal to its Text. Example: deleting root "Santiago" sends
            ' ciudad "Santiago" and comuna "". Deleting child "Providencia" under "Santiago" sends
            ' ciudad "Santiago" and comuna "Providencia".
            If Nodo.FullPath = Nodo.Text Then
                ' Mid(...,1,20) truncates to 20 characters, matching the VarChar(20) parameters
                ' below.
                TxtCiudad.Text = Trim(Mid(Nodo.Text, 1, 20))
                TxtComuna.Text = ""
            Else
                TxtCiudad.Text = Trim(Mid(Nodo.Parent.Text, 1, 20))
                TxtComuna.Text = Trim(Mid(Nodo.Text, 1, 20))
            End If

            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_mlocalidades_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim prmCiente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCiente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prmCiente)
            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prmEmpresa)
            Dim prmTipoAdmin As New SqlParameter("@ciudad", SqlDbType.VarChar, 20)
            prmTipoAdmin.Value = TxtCiudad.Text
            cmd.Parameters.Add(prmTipoAdmin)
            Dim prmGlosa As New SqlParameter("@comuna", SqlDbType.VarChar, 20)
            prmGlosa.Value = TxtComuna.Text
            cmd.Parameters.Add(prmGlosa)
            Try
                ' The result is not read. The call only runs the delete, and errors are shown
                ' without stopping the tree refresh.
                cmd.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            Buscar()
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

        ' Both boxes are required, because each save sends one city/commune pair.
        If TxtCiudad.Text = "" Then
            MsgBox("Debe especificar Ciudad")
            Exit Sub
        End If

        If TxtComuna.Text = "" Then
            MsgBox("Debe especificar Comuna")
            Exit Sub
        End If

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand("TORVEREX_mlocalidades_Grabar", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim prmCiente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        prmCiente.Value = VELTEVIK_Cliente
        cmd.Parameters.Add(prmCiente)
        Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        prmEmpresa.Value = VELTEVIK_Empresa
        cmd.Parameters.Add(prmEmpresa)
        Dim prmTipoAdmin As New SqlParameter("@ciudad", SqlDbType.VarChar, 20)
        prmTipoAdmin.Value = TxtCiudad.Text
        cmd.Parameters.Add(prmTipoAdmin)
        Dim prmGlosa As New SqlParameter("@comuna", SqlDbType.VarChar, 20)
        prmGlosa.Value = TxtComuna.Text
        cmd.Parameters.Add(prmGlosa)
        Try
            ' Like the delete, the save runs even if the reader is never consumed. The tree is
            ' then rebuilt and the boxes are locked with Activa_campos(3).
            cmd.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        Buscar()
        Activa_campos(3)

    End Sub

    ''' <summary>
    ''' Hands the choice back through VELTEVIK_varstr1 (province or city), VELTEVIK_varstr2 (commune) and
    ''' VELTEVIK_varstr3 (region). Panama returns the three combo texts directly; every other country,
    ''' Mexico included, looks up the province from the chosen commune.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        ' The Panama branch ignores Param, so Editar and Seleccionar both return the three combo
        ' texts and close the form.
        If VELTEVIK_Pais = "Panama" Then
            If ComboRegion.Text = "" Or comboProvincia.Text = "" Or comboComuna.Text = "" Then
                MsgBox("Todos los campos son obligatorios")
                Exit Sub
            Else
                VELTEVIK_varstr1 = comboProvincia.Text
                VELTEVIK_varstr2 = comboComuna.Text
                VELTEVIK_varstr3 = ComboRegion.Text
                Me.Close()
            End If

        Else

            ' The test passes if either box has text. With Param "Editar", nothing else happens in
            ' this branch.
            If (TxtCiudad.Text <> "") Or (TxtComuna.Text <> "") Then
                If Param = "Seleccionar" Then

                    Abre_Coneccion_ADM()

                    Dim cmdProvincia As New SqlCommand
                    cmdProvincia.CommandText = String.Format("exec TORVEREX_MGEOGRAFIA_LLENA_PROVINCIA @pais, @comuna")
                    cmdProvincia.Parameters.AddWithValue("@pais", If(wCodPais, ""))
                    ' Passes the selected commune code, not its name. If no commune is selected,
                    ' SelectedValue is Nothing and ToString raises an error.
                    cmdProvincia.Parameters.AddWithValue("@comuna", comboComuna.SelectedValue.ToString())
                    cmdProvincia.Connection = Conn
                    Dim dtrProvincia As SqlDataReader
                    dtrProvincia = cmdProvincia.ExecuteReader
                    ' If no province matches, the form stays open and nothing is handed back.
                    If dtrProvincia.Read() Then

                        TxtCiudad.Text = dtrProvincia("Nombre")

                    Else
                        dtrProvincia.Close()
                        Cierra_Coneccion()
                        Exit Sub
                    End If

                    Cierra_Coneccion()

                    dtrProvincia.Close()

                    'before closing Me, write data into shared variables
                    VELTEVIK_varstr1 = TxtCiudad.Text
                    VELTEVIK_varstr2 = TxtComuna.Text
                    VELTEVIK_varstr3 = TxtRegion.Text
                    Me.Close()

                End If
            Else
                MsgBox("Debe Seleccionar Comuna y Ciudad")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the rows in the order returned. A new root is added each time the
    ''' ciudad value differs from the previous row. Example: rows (A,x), (A,y), (B,"") give root A
    ''' with children x and y, and root B with no children. If A appeared again after B, a second A
    ''' root would be made.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)
        Dim cmdlocal As New SqlCommand
        cmdlocal.CommandText = String.Format("exec TORVEREX_mlocalidades_buscar @cliente, @empresa")
        cmdlocal.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmdlocal.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmdlocal.Connection = Conn
        Dim dtrlocal As SqlDataReader
        dtrlocal = cmdlocal.ExecuteReader
        Dim ciudadant As String = ""
        ' Starts at -1 so that the first city added becomes index 0 before any commune is
        ' attached.
        Dim ind As Integer = -1
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()
        While dtrlocal.Read()
            If dtrlocal("ciudad") <> ciudadant Then
                TreeView1.Nodes.Add(dtrlocal("ciudad"))
                ind = ind + 1
                ciudadant = dtrlocal("ciudad")
            End If

            ' An empty Comuna marks a city with no communes, so only the root node is created.
            If dtrlocal("Comuna") <> "" Then
                TreeView1.Nodes(ind).Nodes.Add(dtrlocal("Comuna"))
            End If

        End While
        TreeView1.EndUpdate()
        dtrlocal.Close()
        Cierra_Coneccion()

    End Sub

    Private Sub Imprimir()

    End Sub

    Private Sub Inicia_campos()
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        TxtRegion.Text = ""

    End Sub
    Private Sub Inicia_Usuario()
        ' Valida_Usuario returning False disables all four buttons that change or add data.
        ' Expanding, collapsing, selecting and help stay available.
        If Valida_Usuario("B19", 3) = False Then
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' 1 (new) and 2 (edit) both unlock the three boxes, 3 (after save) locks them, and any other
    ''' value leaves them as they are.
    ''' </summary>
    Private Sub Activa_campos(ByVal n As Integer)

        If n = 1 Then
            TxtCiudad.ReadOnly = False
            TxtComuna.ReadOnly = False
            TxtRegion.ReadOnly = False
        ElseIf n = 2 Then
            TxtCiudad.ReadOnly = False
            TxtComuna.ReadOnly = False
            TxtRegion.ReadOnly = False
        ElseIf n = 3 Then
            TxtCiudad.ReadOnly = True
            TxtComuna.ReadOnly = True
            TxtRegion.ReadOnly = True

        End If

    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    ''' <summary>
    ''' Binds the province combo to the rows for the given country and region codes, showing Nombre
    ''' and using Codigo as value. SelectedIndex -1 leaves no province chosen.
    ''' </summary>
    Private Sub Llena_Provincia(ByVal sPais As String, ByVal sRegion As String)

        Dim drPro As SqlClient.SqlDataAdapter
        Dim dtPro As New DataTable

        Dim SQLPro As String

        dtPro.Columns.Add("ciudad", GetType(String))

        SQLPro = "Exec TORVEREX_MGEOGRAFIA_LLENAN2 @pais, @region"
        Abre_Coneccion_ADM()
        drPro = New SqlClient.SqlDataAdapter(SQLPro, Conn)
        drPro.SelectCommand.Parameters.AddWithValue("@pais", If(sPais, ""))
        drPro.SelectCommand.Parameters.AddWithValue("@region", If(sRegion, ""))
        drPro.Fill(dtPro)

        comboProvincia.DataSource = dtPro
        comboProvincia.DisplayMember = "Nombre"
        comboProvincia.ValueMember = "Codigo"
        Cierra_Coneccion()

        comboProvincia.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Lists communes by country and region only, so sProvincia does not narrow the list. Clearing
    ''' Text after binding leaves no commune shown as chosen.
    ''' </summary>
    Private Sub Llena_Comuna(ByVal sPais As String, ByVal sRegion As String, ByVal sProvincia As String)
        Dim drComuna As SqlClient.SqlDataAdapter
        Dim dtComuna As New DataTable

        Dim SQLComuna As String

        dtComuna.Columns.Add("Comuna", GetType(String))

        SQLComuna = "Exec TORVEREX_MGEOGRAFIA_LLENA_COMUNAS @pais, @region"
        Abre_Coneccion_ADM()
        drComuna = New SqlClient.SqlDataAdapter(SQLComuna, Conn)
        drComuna.SelectCommand.Parameters.AddWithValue("@pais", If(sPais, ""))
        drComuna.SelectCommand.Parameters.AddWithValue("@region", If(sRegion, ""))
        drComuna.Fill(dtComuna)

        comboComuna.DataSource = dtComuna
        comboComuna.DisplayMember = "Nombre"
        comboComuna.ValueMember = "Codigo"
        comboComuna.SelectedValue = "Nombre"
        comboComuna.Text = ""
        Cierra_Coneccion()

    End Sub

    Private Sub Llena_Region()
        Dim drPais As SqlClient.SqlDataAdapter
        Dim dtrPais As SqlDataReader
        Dim dtPais As New DataTable

        Dim SQLRegio As String

        Abre_Coneccion_ADM()
        Dim cmd As New SqlCommand
        ' The FormEEmpresas flag is cleared here after one use, so Load must test it before this
        ' call runs; later opens fall back to VELTEVIK_Pais.
        If VELTEVIK_varstr10 = "FormEEmpresas" Then
            cmd.CommandText = String.Format("exec TORVEREX_MPais_Buscar @pais")
            cmd.Parameters.AddWithValue("@pais", If(VELTEVIK_VarPais, ""))
            VELTEVIK_varstr10 = ""
        Else
            cmd.CommandText = String.Format("exec TORVEREX_MPais_Buscar @pais")
            cmd.Parameters.AddWithValue("@pais", If(VELTEVIK_Pais, ""))
        End If

        cmd.Connection = Conn
        dtrPais = cmd.ExecuteReader
        ' With no matching country, wCodPais keeps its previous value and the region combo is not
        ' filled.
        If dtrPais.Read Then
            wCodPais = dtrPais("CodPais")
        Else
            dtrPais.Close()
            Cierra_Coneccion()
            Exit Sub
        End If

        dtPais.Columns.Add("Nombre", GetType(String))

        SQLRegio = "exec TORVEREX_MGEOGRAFIA_LLENAN1 @pais"
        Abre_Coneccion_ADM()
        drPais = New SqlClient.SqlDataAdapter(SQLRegio, Conn)
        drPais.SelectCommand.Parameters.AddWithValue("@pais", If(wCodPais, ""))
        drPais.Fill(dtPais)

        ComboRegion.DataSource = dtPais
        ComboRegion.DisplayMember = "Nombre"
        ComboRegion.ValueMember = "Codigo"
        ' Clearing Text after binding means the SelectedIndexChanged handler's Text <> "" guard
        ' skips the cascade until the user actually picks a region.
        ComboRegion.SelectedValue = "Nombre"
        ComboRegion.Text = ""
        dtrPais.Close()
        Cierra_Coneccion()


    End Sub


    Private Sub ComboRegion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboRegion.SelectedIndexChanged
        ' Both blocks share the same guard. The first refills provinces and unbinds communes, and
        ' the second rebinds communes for the new region, so a stale commune list never stays
        ' visible.
        If ComboRegion.Items.Count > 0 And ComboRegion.Text <> "" Then
            wCodRegion = ComboRegion.SelectedValue.ToString
            Llena_Provincia(wCodPais, wCodRegion)
            comboComuna.DataSource = Nothing
        End If

        If ComboRegion.Items.Count > 0 And ComboRegion.Text <> "" Then
            wCodRegion = ComboRegion.SelectedValue.ToString
            Llena_Comuna(wCodPais, wCodRegion, "")
        End If
    End Sub

    Private Sub comboProvincia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboProvincia.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Mirrors the picked commune and its region into the text boxes that Grabar saves and Editar
    ''' returns as VELTEVIK_varstr2 and VELTEVIK_varstr3.
    ''' </summary>
    Private Sub comboComuna_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboComuna.SelectedIndexChanged
        TxtComuna.Text = comboComuna.Text
        TxtRegion.Text = ComboRegion.Text
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        ' Sets the shared key to this form's name before showing FormAAyuda, so the help form is
        ' told which form is asking.
        VELTEVIK_LlaveActual = "FormBLocalidades2"
        Ayuda.Show()
    End Sub
End Class
