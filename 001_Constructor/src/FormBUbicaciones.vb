' Shows a two-level tree of locations returned by a stored procedure and lets the user pick one.
' On load, the shared key is copied into MOD_LlaveActual and Buscar fills the tree from it,
' grouping rows by the first four characters of Ubicacion. Selecting a child node writes the
' combined code to VELTEVIK_varstr1 and closes the form, so the caller reads the choice from that
' global.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Public Class FormBUbicaciones

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As String
    Public wniv As Integer
    Public wn1 As Integer
    Public wn2 As Integer
    Public wn3 As Integer
    Public wn4 As Integer
    Public wn5 As Integer

    Private Sub FormBUbicaciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The key is copied into MOD_LlaveActual before Inicia_campos clears the text boxes, and
    ''' Buscar reads the field rather than TxtGrupoUbic, so clearing the box does not change the
    ''' query.
    ''' </summary>
    Private Sub FormBUbicaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = CStr(VELTEVIK_LlaveActual)
        TxtGrupoUbic.Text = MOD_LlaveActual
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub TreeView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Click

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim myNode As TreeNode = TreeView1.SelectedNode
        If IsNothing(myNode) Then
            Exit Sub
        End If
        ' Level-0 nodes are group prefixes; only a child under a prefix forms a full location.
        If myNode.Level = 0 Then
            MsgBox("Debe seleccionar ubicacion completa")
        Else
            ' For parent "A001" and child "R12", this gives "A001-R12".
            TxtUbicacion.Text = Mid$(myNode.Parent.Text, 1, 4) & "-" & Mid$(myNode.Text, 1, 15)
            TxtUbicacion1.Text = Mid$(myNode.Parent.Text, 1, 4)
            TxtUbicacion2.Text = Mid$(myNode.Text, 1, 15)
            VELTEVIK_varstr1 = TxtUbicacion.Text
            Me.Close()
        End If
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim SqlCmd = New SqlClient.SqlCommand()
        SqlCmd.CommandText = "exec TORVEREX_obrapresupubicgrupo_editar @Cliente,@Empresa,@Obra,@Llave,''"
        SqlCmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        SqlCmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        SqlCmd.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        SqlCmd.Parameters.AddWithValue("@Llave", If(MOD_LlaveActual, ""))
        SqlCmd.Connection = Conn

        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
        dr = SqlCmd.ExecuteReader()

        Dim abuscar As String = ""
        ' wz indexes the last parent added; it starts at -1 so the first new prefix lands at index
        ' 0.
        Dim wz As Integer = -1
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()
        Do While dr.Read
            ' Option Compare Text makes this check case-insensitive. A new parent is added only
            ' when the prefix changes, so rows must arrive grouped by prefix, or one prefix will
            ' show up as several parents.
            If Mid$(dr("Ubicacion"), 1, 4) <> abuscar Then
                TreeView1.Nodes.Add(Mid$(dr("Ubicacion"), 1, 4))
                wz = wz + 1
                abuscar = Mid$(dr("Ubicacion"), 1, 4)
            End If
            ' Starting at character 6 skips the separator at position 5. For "A001-R12" this takes
            ' "R12", up to 15 characters.
            TreeView1.Nodes(wz).Nodes.Add(Mid$(dr("Ubicacion"), 6, 15))
        Loop
        Finally
        ' The reader and connection are closed even when the read fails.
        TreeView1.EndUpdate()
        If dr IsNot Nothing Then dr.Close()
        Cierra_Coneccion()
        End Try
    End Sub
    Private Sub Inicia_campos()
        TxtGrupoUbic.Text = ""
        TxtUbicacion.Text = ""

    End Sub

    Private Sub ButtonExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandir.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub ButtonContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContraer.Click
        TreeView1.CollapseAll()
    End Sub


    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        ' The shared key is overwritten before the help form opens; this form already holds its
        ' copy in MOD_LlaveActual.
        VELTEVIK_LlaveActual = "FormBUbicaciones"
        F.Show()
    End Sub

End Class
