' A single read-only search window for many kinds of query. The caller sets ztipo before showing
' it. Load derives the window title from ztipo and defaults the dates from January 1 of
' VELTEVIK_Fecha's year to VELTEVIK_Fecha. Each search sends the scope globals, the type, the
' dates and the text to one procedure, and shows whatever table it returns. Nothing is handed back
' to the caller.
Option Compare Text

Public Class FormBuscadorUniversal
    ' Kind of search, set by the caller before ShowDialog ("OC", "OCM", "DPCLI", "APROBACIONES"...).
    Public ztipo As String

    Private Sub FormBuscadorUniversal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBuscadorUniversal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Appending "" turns an unset ztipo into "", which gets the generic title.
        Me.Text = Titulo(ztipo & "")
        ' Example: if VELTEVIK_Fecha falls on a day in March of some year, the range starts on
        ' January 1 of that same year.
        DTPDesde.Value = New Date(Year(VELTEVIK_Fecha), 1, 1)
        DTPHasta.Value = VELTEVIK_Fecha
        TxtTexto.Text = ""
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Call Buscar()
    End Sub

    Private Function Titulo(ByVal wtipo As String) As String
        ' Option Compare Text makes these matches case-insensitive, so "soporte" also matches.
        ' Unlisted types fall through to "Buscador".
        Select Case wtipo
            Case "OC" : Return "Búsqueda OC - Recurso"
            Case "OCM" : Return "O.Compra Maquinaria"
            Case "OCC", "OCEMPRESA" : Return "Ordenes de Compra"
            Case "P6M" : Return "Gastos por Area/Partida"
            Case "CCLI" : Return "Credito Clientes"
            Case "DPCLI" : Return "Documentos Pendientes Clientes"
            Case "DOLC" : Return "Documentos que no están en Contabilidad"
            Case "LCDO" : Return "Documentos en Libro que no están en " & VELTEVIK_NombreCR.Trim
            Case "DOC" : Return "Documentos según OC"
            Case "EDC" : Return "Todos los documentos"
            Case "LIBROSIICOMP" : Return "Conciliación SII Compras"
            Case "LIBROSIIVENT" : Return "Conciliación SII Ventas"
            Case "CUADRATURA" : Return "Compara Contabilidad"
            Case "APROBACIONES" : Return "Vista de Aprobaciones pendientes"
            Case "Soporte" : Return "Soporte Supervisor"
            Case "AUD-CONT" : Return "Revisión de registros contables"
        End Select
        Return "Buscador"
    End Function

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub

    Private Sub Buscar()
        ' One procedure answers every kind of search; @Tipo chooses which.
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_BuscadorUniversal_Buscar @Cliente,@Empresa,@Obra,@Usuario,@Tipo,@Desde,@Hasta,@Texto", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        da.SelectCommand.Parameters.AddWithValue("@Tipo", ztipo & "")
        ' Only the date part is sent. The time of day on the pickers is dropped from both ends.
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Texto", TxtTexto.Text.Trim)
        Dim Dt As New DataTable
        Try
            da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' If Fill failed, the empty table is bound and the grid is cleared of the previous
        ' results.
        DGVBuscar.DataSource = Dt
    End Sub
End Class
