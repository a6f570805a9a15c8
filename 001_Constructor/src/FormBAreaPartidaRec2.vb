' Lets the user pick an area, then an item in that area that matches the search text, then
' optionally one of that item's resources. The choice is passed back through shared VELTEVIK_
' variables before the form closes. On load the form takes the current key from
' VELTEVIK_LlaveActual. Each query sends that key, with the client and company values, to a stored
' procedure that fills one list box. Changing the area or pressing Buscar refills the items, and
' choosing another item empties the resources until the consult button reloads them.
Option Compare Text

Public Class FormBAreaPartidaRec2
    Public MOD_AccionActualZ1 As String
    Public MOD_LlaveActualZ1 As Long
    ''' <summary>
    ''' Item code looked up from the selected item's IdDet; both Llena_Recurso and Editar overwrite
    ''' it.
    ''' </summary>
    Public xpartida As String
    ''' <summary>
    ''' Resource code returned as VELTEVIK_varstr3; it keeps its earlier value, or Nothing, when no
    ''' resource is chosen.
    ''' </summary>
    Public xIdRec As String
    Private Sub FormBAreaPartidaRec2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBAreaPartidaRec2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The key must be set before Llena_Areas runs, because every query sends it as @Llave.
        MOD_LlaveActualZ1 = VELTEVIK_LlaveActual
        Llena_Areas()
        TxtBPartida.Text = ""
        PanelRec.Visible = False
    End Sub
    ''' <summary>
    ''' Binds the areas with NombreArea shown and CodigoArea as the value, closes the connection,
    ''' then loads the items for whichever area is selected.
    ''' </summary>
    Private Sub Llena_Areas()
        Dim daZ1 As SqlClient.SqlDataAdapter
        Dim dsZ1 As New DataSet
        Dim sql As String
        sql = "TORVEREX_obrapresupareapartidarec_BuscarAreas @Cliente, @Empresa, @Llave"
        Call Abre_Coneccion(False)
        daZ1 = New SqlClient.SqlDataAdapter(sql, Conn)
        daZ1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        daZ1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        daZ1.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActualZ1)
        daZ1.Fill(dsZ1, "CodigoArea")
        ListBArea.DataSource = dsZ1.Tables("CodigoArea")
        ListBArea.DisplayMember = "NombreArea"
        ListBArea.ValueMember = "CodigoArea"
        Call Cierra_Coneccion()
        Call Llena_Partidas(0)
    End Sub
    Private Sub Llena_Partidas(ByVal n As Long)
        Dim daZ1 As SqlClient.SqlDataAdapter
        Dim dsZ1 As New DataSet
        Dim sql As String

        ' If no area is selected, the item list keeps its previous contents.
        If Not IsNothing(ListBArea.SelectedItem) Then

            sql = "TORVEREX_obrapresupareapartidarec_Buscarpartida @Cliente, @Empresa, @Llave, @Area, @Partida"

            Call Abre_Coneccion(False)
            daZ1 = New SqlClient.SqlDataAdapter(sql, Conn)
            daZ1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            daZ1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            daZ1.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActualZ1)
            daZ1.SelectCommand.Parameters.AddWithValue("@Area", ListBArea.SelectedValue.ToString)
            ' The search box text narrows the items; Buscar runs this query again after the text
            ' is edited.
            daZ1.SelectCommand.Parameters.AddWithValue("@Partida", TxtBPartida.Text)
            daZ1.Fill(dsZ1, "IdDet")
            ListBpartida.DataSource = dsZ1.Tables("IdDet")
            ListBpartida.DisplayMember = "Descripcion"
            ListBpartida.ValueMember = "IdDet"
            Call Cierra_Coneccion()

        End If


    End Sub
    Private Sub Llena_Recurso()
        Dim daZ1 As SqlClient.SqlDataAdapter
        Dim dsZ1 As New DataSet
        Dim sql As String
        ' The list value is the IdDet row id, but the resource query needs the item code, so the
        ' code is looked up first and kept in xpartida.
        xpartida = BuscaCodigo_Partida(MOD_LlaveActualZ1, ListBpartida.SelectedValue.ToString)
        sql = "TORVEREX_obrapresupareapartidarec_BuscarRec @Cliente, @Empresa, @Llave, @Partida"

        Call Abre_Coneccion(False)
        daZ1 = New SqlClient.SqlDataAdapter(sql, Conn)
        daZ1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        daZ1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        daZ1.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActualZ1)
        daZ1.SelectCommand.Parameters.AddWithValue("@Partida", xpartida & "")
        daZ1.Fill(dsZ1, "idAnalisis")
        ListBRecurso.DataSource = dsZ1.Tables("idAnalisis")
        ListBRecurso.DisplayMember = "Nombre"
        ListBRecurso.ValueMember = "idAnalisis"
        Call Cierra_Coneccion()


    End Sub

    Private Sub ListBArea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBArea.SelectedIndexChanged

        ' Any area change reloads the items, filtered by the current search text.
        Call Llena_Partidas(1)

    End Sub
    Private Sub ListBpartida_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBpartida.SelectedIndexChanged
        ' Resources listed for another item no longer apply.
        ListBRecurso.DataSource = Nothing
    End Sub
    Private Sub ButtonConsultarRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConsultarRec2.Click
        ' The panel is shown before the check, so it appears even when the warning message is
        ' given.
        PanelRec.Visible = True
        If ListBArea.SelectedValue <> "" And ListBpartida.SelectedValue <> 0 Then
            Call Llena_Recurso()
        Else
            MsgBox("Debe Seleccionar Area y Partida")
        End If
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar2.Click
        Call Editar("Seleccionar")
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim xcodarea As String = ""
        Dim xcodpartida As Long = 0

        ' Only the area is required to close the form. With area "A1" and item IdDet 15 chosen but
        ' no resource, varstr1 is "A1", varnum1 is 15, varstr2 is the looked-up code, and varstr3
        ' is whatever xIdRec already held. With no item selected, varnum1 is 0 and varstr2 keeps
        ' the earlier xpartida.
        If ListBArea.SelectedValue <> "" Then
            xcodarea = ListBArea.SelectedValue.ToString
            If ListBpartida.SelectedValue <> 0 Then
                ' The string value is converted implicitly to Long.
                xcodpartida = ListBpartida.SelectedValue.ToString
                xpartida = BuscaCodigo_Partida(MOD_LlaveActualZ1, ListBpartida.SelectedValue.ToString)
                ' An empty item code means a title row was chosen; the message is shown and the
                ' dialog stays open.
                If xpartida <> "" Then
                    If ListBRecurso.SelectedValue <> 0 Then
                        ' xIdRec and VELTEVIK_varnum2 change only when a resource is selected;
                        ' otherwise the values they already held are kept.
                        xIdRec = BuscaCodigo_Recurso(MOD_LlaveActualZ1, ListBRecurso.SelectedValue.ToString)
                        VELTEVIK_varnum2 = ListBRecurso.SelectedValue.ToString
                    End If
                Else
                    MsgBox("Seleccionó un Título debe seleccionar Partida")
                    Exit Sub
                End If
            End If

            VELTEVIK_varstr1 = xcodarea
            VELTEVIK_varstr2 = xpartida
            VELTEVIK_varnum1 = xcodpartida
            VELTEVIK_varstr3 = xIdRec
            Me.Close()
        Else
            MsgBox("Debe Seleccionar un Area.")
        End If

    End Sub

    Private Sub Buscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buscar.Click
        Call Llena_Partidas(1)

    End Sub

End Class
