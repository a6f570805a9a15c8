' Shows the location groups and locations of one work as a two-level tree and lets the user add,
' delete, print or pick them. On load the form copies the shared action and key into its own
' fields, then Buscar fills TreeView1 from a stored procedure. Grabar and Eliminar send the same
' client, company and key triple to their procedures and then call Buscar, so the tree is rebuilt
' from the database. Each database step opens and closes the shared connection itself. Option
' Compare Text makes every string comparison below case-insensitive, including the "Seleccionar"
' checks and the group change test in Buscar.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEGrupoUbicaciones

    ''' <summary>
    ''' Action requested by whoever opened the form; only "Seleccionar" changes behaviour here, by
    ''' showing the select button.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As String
    Public wniv, wn1, wn2, wn3, wn4, wn5 As Integer

    Private Sub FormEGrupoUbicaciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the one Editar triggers in select mode.
        ClearMemory()

    End Sub

    Private Sub FormEGrupoUbicaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = CStr(VELTEVIK_LlaveActual)

        ' Order matters: the boxes are cleared, the tree is loaded, then the permission check may
        ' disable the editing buttons.
        Inicia_campos()
        Buscar()
        Inicia_Usuario()

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
    End Sub

    Private Sub TreeView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.Click


    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        Editar("Editar")
        ' Editar only fills the boxes in this mode and does not close the form; mode 2 then
        ' unlocks them.
        Activa_campos(2)

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' The confirmation comes before the selection check, so it is asked even when nothing is
        ' selected.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If IsNothing(TreeView1.SelectedNode) Then Exit Sub

        ' GetNodeCount(True) counts all descendants, so only a location or an empty group can be
        ' deleted.
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 Then

            Dim wnod As TreeNode

            wnod = TreeView1.SelectedNode

            If IsNothing(wnod) Then Exit Sub

            ' FullPath equals Text only for a root node, because a child's path is prefixed by its
            ' parent's text, e.g. "G1\A1  -7" versus "A1  -7".
            If wnod.FullPath = wnod.Text Then
                TxtGrupoUbic.Text = Mid(wnod.Text, 1, 10)
                TxtUbicacion.Text = ""
            Else
                TxtGrupoUbic.Text = wnod.Parent.Text
                TxtUbicacion.Text = wnod.Text
            End If

            Try

                Abre_Coneccion(False)

                Dim cmd As New SqlCommand("TORVEREX_obrapresupubicgrupo_Eliminar", Conn)

                cmd.CommandType = Data.CommandType.StoredProcedure

                Dim prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prm2.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                prm3.Value = MOD_LlaveActual
                cmd.Parameters.Add(prm3)

                Dim prm4 As New SqlParameter("@grupoubic", SqlDbType.VarChar, 10)
                prm4.Value = TxtGrupoUbic.Text
                cmd.Parameters.Add(prm4)

                Dim prm5 As New SqlParameter("@ubicacion", SqlDbType.VarChar, 20)
                prm5.Value = TxtUbicacion.Text
                cmd.Parameters.Add(prm5)

                ' Runs the procedure; no result rows are read.
                cmd.ExecuteReader()

                Cierra_Coneccion()

                Buscar()

            Catch ex As Exception
                ' On any failure the connection is closed, the full exception text is shown and
                ' the tree is not refreshed.
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try

        Else
            MsgBox("Nodo con Nodos secundarios. Debe eliminarlos primero.", MsgBoxStyle.OkOnly)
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

        Dim cmd As SqlCommand

        ' A save needs a group and both halves of the location, so a bare group cannot be saved
        ' from here.
        If TxtUbicacion1.Text = "" Or TxtUbicacion2.Text = "" Or TxtGrupoUbic.Text = "" Then

            MsgBox("Debe especificar grupo de ubicacion y ubicacion.", MsgBoxStyle.OkOnly)
            Exit Sub

        Else

            ' Builds the stored form: the first part is padded and cut to exactly 4 characters,
            ' then a dash, then the second part. For example "A1" and "7" give "A1  -7", and
            ' "ABCDE" and "9" give "ABCD-9".
            TxtUbicacion.Text = Mid(TxtUbicacion1.Text + "    ", 1, 4) + "-" + TxtUbicacion2.Text

            Try

                Abre_Coneccion(False)

                cmd = New SqlCommand("TORVEREX_obrapresupubicgrupo_Grabar", Conn)

                cmd.CommandType = Data.CommandType.StoredProcedure

                Dim prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prm2.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                prm3.Value = MOD_LlaveActual
                cmd.Parameters.Add(prm3)

                Dim prm4 As New SqlParameter("@grupoubic", SqlDbType.VarChar, 10)
                prm4.Value = TxtGrupoUbic.Text
                cmd.Parameters.Add(prm4)

                Dim prm5 As New SqlParameter("@ubicacion", SqlDbType.VarChar, 20)
                prm5.Value = TxtUbicacion.Text
                cmd.Parameters.Add(prm5)

                cmd.ExecuteReader()

                Cierra_Coneccion()

                Buscar()
                ' Mode 3 locks the boxes again once the tree has been rebuilt.
                Activa_campos(3)

            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Copies the selected node into the text boxes. In select mode it also returns the choice and
    ''' closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim wnod As TreeNode

        wnod = TreeView1.SelectedNode

        If IsNothing(wnod) Then Exit Sub

        ' For a root node only the group is set. For a location the group box is cleared, and the
        ' text is split at the fixed layout built in ButtonGrabar: characters 1 to 4, then from 6
        ' for 15. For example "A1  -7" becomes "A1" and "7".
        If wnod.FullPath = wnod.Text Then
            TxtGrupoUbic.Text = Trim(Mid(wnod.Text, 1, 10))
            TxtUbicacion.Text = ""
            TxtUbicacion1.Text = ""
            TxtUbicacion2.Text = ""
        Else
            TxtGrupoUbic.Text = ""
            TxtUbicacion.Text = Trim(Mid(wnod.Text, 1, 20))
            TxtUbicacion1.Text = Trim(Mid(wnod.Text, 1, 4))
            TxtUbicacion2.Text = Trim(Mid(wnod.Text, 6, 15))
        End If

        If Param = "Seleccionar" Then
            ' The choice is returned to the caller through the shared variables. For a location,
            ' VELTEVIK_varstr1 is empty.
            VELTEVIK_varstr1 = TxtGrupoUbic.Text
            VELTEVIK_varstr2 = TxtUbicacion.Text
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the tree in a single pass over the rows. A new root is added whenever GrupoUbic
    ''' differs from the previous row, and wind1 indexes that last root. Each group's rows must
    ''' therefore be consecutive, or the same group appears as a second root.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand

        cmd.CommandText = "exec TORVEREX_obrapresupubicgrupo_buscar @cliente,@empresa,@obra"
        ' A shared value of Nothing is sent as an empty string.
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@obra", If(MOD_LlaveActual, ""))
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        Dim grupoubic As String = ""
        Dim wind1 As Integer = -1

        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()

        While dr.Read

            If dr("GrupoUbic") <> grupoubic Then
                TreeView1.Nodes.Add(dr("GrupoUbic"))
                wind1 = wind1 + 1

                grupoubic = dr("GrupoUbic")
            End If

            ' A row with an empty Ubicacion only creates its group. For example, rows (G1,""),
            ' (G1,"A1  -7"), (G2,"") give G1 with one child and G2 with none.
            If dr("Ubicacion") <> "" Then
                TreeView1.Nodes(wind1).Nodes.Add(dr("Ubicacion"))
            End If

        End While

        TreeView1.EndUpdate()

        dr.Close()

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Opens the locations report in a modal viewer, filtered by the group of the current
    ''' selection.
    ''' </summary>
    Private Sub Imprimir()

        Dim NRep As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FInf As New FormInformes
        Dim waobras As String

        NRep.Load(VELTEVIK_RutaInformes + "\Lis_UbicaciponesObra.rpt")
        NRep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' With nothing selected the filter is empty. A root uses its own text and a location uses
        ' its parent's, both trimmed to 10 characters.
        If IsNothing(TreeView1.SelectedNode) Then
            waobras = ""
        ElseIf IsNothing(TreeView1.SelectedNode.Parent) Then
            waobras = Trim(Mid(TreeView1.SelectedNode.Text, 1, 10))
        Else
            waobras = Trim(Mid(TreeView1.SelectedNode.Parent.Text, 1, 10))
        End If

        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        Dim crTableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Every table in the report gets the same server, database and credentials, and its
        ' location is rewritten as database.dbo.table.
        For Each Table As CrystalDecisions.CrystalReports.Engine.Table In NRep.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            crTableLogoninfo = Table.LogOnInfo
            crTableLogoninfo.ConnectionInfo = myConnectionInfo
            Table.ApplyLogOnInfo(crTableLogoninfo)
            Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
        Next

        NRep.SetParameterValue("@cliente", VELTEVIK_Cliente)
        NRep.SetParameterValue("@empresa", VELTEVIK_Empresa)
        NRep.SetParameterValue("@Grupo", waobras)

        FInf.CrystalReportViewer1.ReportSource = NRep
        ' The viewer is modal, so the report is closed and disposed only after the user closes it.
        FInf.ShowDialog()
        FInf.Dispose()
        NRep.Close()
        NRep.Dispose()

    End Sub

    Private Sub Inicia_campos()
        TxtGrupoUbic.Text = ""
        TxtUbicacion.Text = ""
    End Sub

    Private Sub Inicia_Usuario()
        ' When the check for "I1" at level 3 fails, only the four editing buttons are disabled;
        ' select, print and tree buttons stay usable.
        If Not (Valida_Usuario("I1", 3)) Then
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Modes 1 and 2 unlock the group and location boxes, mode 3 locks them, and any other value
    ''' changes nothing. TxtUbicacion1 and TxtUbicacion2 are never locked here.
    ''' </summary>
    Private Sub Activa_campos(ByVal n As Integer)

        If n = 1 Then   'Nuevo
            TxtGrupoUbic.ReadOnly = False
            TxtUbicacion.ReadOnly = False
        ElseIf n = 2 Then   'Editar
            TxtGrupoUbic.ReadOnly = False
            TxtUbicacion.ReadOnly = False
        ElseIf n = 3 Then   'Grabar
            TxtGrupoUbic.ReadOnly = True
            TxtUbicacion.ReadOnly = True
        End If

    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormA As New FormAAyuda
        ' This overwrites the shared key. Buscar, Grabar and Eliminar keep using the copy taken
        ' at load.
        VELTEVIK_LlaveActual = "FormEGrupoUbicaciones"
        ' The help form is modeless, so this form stays usable while it is open.
        FormA.Show()
    End Sub

End Class
