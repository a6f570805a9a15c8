' Lets the user pick an area, then an item of that area filtered by the search text, then
' optionally a resource of that item, and hands the choices back through shared VELTEVIK_
' variables before closing. Each list is filled by a stored procedure keyed by client, company and
' the key copied at load, so that key must be set before the form opens. Choosing an area reloads
' the items and clears the resources, and clicking an item loads its resources. Option Compare
' Text makes string comparisons in this class case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBAreaPartidaRec3

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Long
    ''' <summary>
    ''' Code of the chosen item as returned by BuscaCodigo_Partida. It is set by clicking an item or
    ''' by selecting, and is returned in VELTEVIK_varstr2.
    ''' </summary>
    Public xpartida As String
    Public xIdRec As String

    Private Sub FormBAreaPartidaRec3_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBAreaPartidaRec3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must come before Llena_Areas, since every query reads this key.
        MOD_LlaveActual = VELTEVIK_LlaveActual
        Llena_Areas()
        TxtBPartida.Text = ""
    End Sub

    Private Sub Llena_Areas()
        Dim Da As SqlDataAdapter
        Dim Sql As String
        Dim Ds As New DataSet
        Sql = "EXEC TORVEREX_obrapresupareapartidarec_BuscarAreas @Cliente, @Empresa, @Llave"
        ' Any failure here is reported and leaves the lists as they were, including a failure
        ' while filling the item list.
        Try
            Abre_Coneccion(False)
            Da = New SqlDataAdapter(Sql, Conn)
            Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Da.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActual)
            Da.Fill(Ds, "CodigoArea")
            ListBArea.DataSource = Ds.Tables("CodigoArea")
            ListBArea.DisplayMember = "NombreArea"
            ListBArea.ValueMember = "CodigoArea"
            Cierra_Coneccion()
            Llena_Partidas(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub
    Private Sub Llena_Partidas(ByVal n As Long)
        Dim Da As SqlDataAdapter
        Dim Sql As String
        Dim Ds As New DataSet
        Sql = "EXEC TORVEREX_obrapresupareapartidarec_Buscarpartida @Cliente, @Empresa, @Llave, @Area, @Partida"
        ' Resources always belong to one item, so they are cleared before the items reload, even
        ' when the method then exits early.
        ListBRecurso.DataSource = Nothing
        ' With no area chosen there is nothing to filter by, so the item list keeps its old
        ' contents and no connection is opened.
        If ListBArea.SelectedValue Is Nothing Then Exit Sub
        Abre_Coneccion(False)
        Da = New SqlDataAdapter(Sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActual)
        Da.SelectCommand.Parameters.AddWithValue("@Area", ListBArea.SelectedValue.ToString())
        ' The search text narrows the items. Load clears it only after the first fill, and Buscar
        ' reruns this query with whatever the user typed.
        Da.SelectCommand.Parameters.AddWithValue("@Partida", TxtBPartida.Text)
        Da.Fill(Ds, "IdDet")
        ListBpartida.DataSource = Ds.Tables("IdDet")
        ListBpartida.DisplayMember = "Descripcion"
        ListBpartida.ValueMember = "IdDet"
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Recurso()
        Dim Da As SqlDataAdapter
        Dim Sql As String
        Dim Ds As New DataSet

        ' Resources are queried by the item's code, not by the IdDet value the list holds, so the
        ' code is looked up first and kept in xpartida.
        xpartida = BuscaCodigo_Partida(MOD_LlaveActual, ListBpartida.SelectedValue.ToString)
        Abre_Coneccion(False)
        Sql = "EXEC TORVEREX_obrapresupareapartidarec_BuscarRec @Cliente, @Empresa, @Llave, @Partida"
        Da = New SqlDataAdapter(Sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@Llave", MOD_LlaveActual)
        Da.SelectCommand.Parameters.AddWithValue("@Partida", xpartida)
        Da.Fill(Ds, "idAnalisis")
        ListBRecurso.DataSource = Ds.Tables("idAnalisis")
        ListBRecurso.DisplayMember = "Nombre"
        ListBRecurso.ValueMember = "idAnalisis"
        Cierra_Coneccion()
    End Sub

    Private Sub ListBArea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBArea.SelectedIndexChanged
        Llena_Partidas(1)
    End Sub

    Private Sub ListBpartida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBpartida.Click
        ' A zero value counts as no item chosen.
        If ListBpartida.SelectedValue <> 0 Then
            Llena_Recurso()
        Else
            MsgBox("Debe Seleccionar Area y Partida")
        End If
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar2.Click
        Call Editar("Seleccionar")
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim xarea As String = ""
        Dim xIdDet As Long = 0

        If ListBArea.SelectedValue <> "" Then
            xarea = ListBArea.SelectedValue.ToString
            ' When no item is chosen, xIdDet stays 0 and xpartida keeps the value it last
            ' received, and that value is then returned.
            If ListBpartida.SelectedValue <> 0 Then
                ' The list value is converted to Long here, so a value of 57 comes back as 57 in
                ' VELTEVIK_varnum1.
                xIdDet = ListBpartida.SelectedValue.ToString
                xpartida = BuscaCodigo_Partida(MOD_LlaveActual, ListBpartida.SelectedValue.ToString)
                ' An empty code marks the chosen row as a heading. After the message the form
                ' stays open so that an item can be chosen.
                If xpartida <> "" Then
                    If ListBRecurso.SelectedValue <> 0 Then
                        xIdRec = BuscaCodigo_Recurso(MOD_LlaveActual, ListBRecurso.SelectedValue.ToString)
                        VELTEVIK_varnum2 = ListBRecurso.SelectedValue.ToString
                    End If
                Else
                    MsgBox("Seleccionó un Título debe seleccionar Partida")
                    Exit Sub
                End If
            End If
            ' The results reach the caller only through these shared variables. VELTEVIK_varnum2
            ' changes only when a resource was chosen, and xIdRec is a field, so without a
            ' resource it keeps whatever it held before.
            VELTEVIK_varstr1 = xarea
            VELTEVIK_varstr2 = xpartida
            VELTEVIK_varnum1 = xIdDet
            VELTEVIK_varstr3 = xIdRec
            Me.Close()
        Else
            MsgBox("Debe Seleccionar un Area.")
        End If
    End Sub

    Private Sub Buscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buscar.Click
        ' Reloads the items of the current area, using the text now typed as the filter.
        Llena_Partidas(1)
    End Sub
End Class
