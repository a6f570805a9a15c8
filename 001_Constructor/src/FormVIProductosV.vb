' Shows one stored record read-only. On load it copies the shared VELTEVIK_ keys into its own
' fields, fills the type list and resets the controls. It then reads the header, the attachments
' and the parameters through stored procedures that all filter by VELTEVIK_Cliente and
' VELTEVIK_Empresa. The numeric value of TxtIdDocumento drives every query, and when it is zero no
' record, attachment or parameter query runs. A chosen attachment is downloaded into
' VELTEVIK_RutaTemporales under its bare file name and then opened, and the notes button passes
' the record's keys to FormEAuditoria through the same globals. Under Option Compare Text, every =
' and <> on strings here ignores case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.ComponentModel
Imports Newtonsoft.Json
Public Class FormVIProductosV
    Private Sub FormVIProductosE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Public wArchivoImagen As String
    Public wmodulo As String
    ''' <summary>
    ''' Row keys to reselect after a reload. KeyBuscar matches Idcontdet in DGVParametros and
    ''' KeyBuscar1 matches IdAdjunto in DGVAdjuntos; zero, as set on load, means no reselection.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Document-type key taken from VELTEVIK_LlaveActual2. It filters the attachments, prefixes
    ''' each download key and is handed to the notes form.
    ''' </summary>
    Public XIdTipodesde As String

    Private Sub FormERecursos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The VELTEVIK_ globals are shared between forms and ButtonNotas_Click overwrites them, so they
        ' are copied into this form's fields at once.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        KeyBuscar1 = 0
        ' Order matters: the type list must be filled before Llena_Campos assigns
        ' ComboTipoProducto.Text, and Llena_Campos must set that type before BuscarGrillaDatos
        ' reads SelectedValue as its filter.
        Call Llena_TipoProductos()
        Call Inicia_campos()
        Call Llena_Campos()
        Call BuscarGrillaDatos()
        If Val(TxtIdDocumento.Text) <> 0 Then
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If


    End Sub

    Private Sub Inicia_campos()

        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtUnidad.Text = ""
        ComboVigente.Text = "Si"
        ComboConStock.Text = "Si"
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0

        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False
        DGVAdjuntos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVAdjuntos.MultiSelect = False
    End Sub


    ''' <summary>
    ''' Both load paths call this with different values of n, but the state set is the same: the
    ''' header is locked and only attachments and notes remain usable.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        TxtCodigo.ReadOnly = True
        PanelCabeza.Enabled = False
        PanelAdjuntos.Enabled = True
        ButtonNotas.Enabled = True
        LblAccion.Text = "Vista"
    End Sub


    Private Sub Llena_Campos()
        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader
        Dim ds As New DataSet

        ' Val reads the leading number, so "57" and "57 x" both load document 57. Empty text gives
        ' 0, which skips the database and only refreshes the empty grids.
        If Val(TxtIdDocumento.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Cmd = New SqlCommand

            Cmd.CommandText = "exec TORVEREX_ViMrecursos_editar @Cliente,@Empresa,@IdDocumento"
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
            Cmd.Connection = Conn
            Dr = Cmd.ExecuteReader
            ' Only the first row returned is used, and each null column becomes an empty string.
            If Dr.Read = True Then
                TxtIdDocumento.Text = IIf(Equals(Dr.Item("IdDocumento"), DBNull.Value), "", Dr.Item("IdDocumento"))
                TxtCodigo.Text = IIf(Equals(Dr.Item("Idrec"), DBNull.Value), "", Dr.Item("Idrec"))
                TxtNombre.Text = IIf(Equals(Dr.Item("Nombre"), DBNull.Value), "", Dr.Item("Nombre"))
                TxtClase.Text = IIf(Equals(Dr.Item("Clase"), DBNull.Value), "", Dr.Item("Clase"))
                TxtNombreClase.Text = IIf(Equals(Dr.Item("NombreClase"), DBNull.Value), "", Dr.Item("NombreClase"))
                TxtUnidad.Text = IIf(Equals(Dr.Item("Unidad"), DBNull.Value), "", Dr.Item("Unidad"))
                ComboVigente.Text = IIf(Equals(Dr.Item("Vigente"), DBNull.Value), "", Dr.Item("Vigente"))
                ComboTipoProducto.Text = IIf(Equals(Dr.Item("TipoRecursoV"), DBNull.Value), "", Dr.Item("TipoRecursoV"))
                ComboConStock.Text = IIf(Equals(Dr.Item("ConStock"), DBNull.Value), "", Dr.Item("ConStock"))
                TxtEstado.Text = IIf(Equals(Dr.Item("Estado"), DBNull.Value), "", Dr.Item("Estado"))
                TxtEstadoAprobado.Text = IIf(Equals(Dr.Item("EstadoAprobado"), DBNull.Value), "", Dr.Item("EstadoAprobado"))

                ' The image is decoded only when the column is not null. GDI+ needs the
                ' MemoryStream to stay open while the Bitmap is in use, so ms is not disposed
                ' here.
                If Not (DBNull.Value.Equals(Dr.Item("Imagen"))) Then
                    Dim imagenEnBytes As Byte() = IIf(Equals(Dr.Item("Imagen"), DBNull.Value), "", Dr.Item("Imagen"))
                    Dim ms As New System.IO.MemoryStream(imagenEnBytes)
                    Dim imgx As New Bitmap(ms)
                    PictureFirmaDigital.Image = imgx
                End If
            End If
            ' The reader is closed before Llena_Detalle runs its own query on the same Conn.
            Dr.Close()
            Call Cierra_Coneccion()
            Call Llena_Detalle()
        Else
            DGVAdjuntos.Refresh()
            DGVParametros.Refresh()
        End If
    End Sub

    Private Sub Llena_Detalle()
        ' Fill opens Conn itself if it is closed, so this query needs no Abre_Coneccion call.
        Dim da As New SqlDataAdapter("exec TORVEREX_madjuntos_buscar @Cliente,@Empresa,@IdTipoDesde,@IdDocumento", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdTipoDesde", "" & XIdTipodesde)
        da.SelectCommand.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
        Dim bs As New BindingSource()
        Dim dt As New DataTable()

        da.Fill(dt)
        bs.DataSource = dt

        ' The grid is bound straight to the table. It is rebound through bs only when a row must
        ' be selected, so that bs.Position moves the grid's current row.
        DGVAdjuntos.DataSource = bs.DataSource
        If KeyBuscar1 <> 0 Then
            Dim index As Integer = bs.Find("IdAdjunto", KeyBuscar1)
            bs.Position = index
            DGVAdjuntos.DataSource = bs
            ' Find returns -1 when no row has that IdAdjunto, and a negative scroll index would
            ' throw, hence the guard.
            If index >= 0 Then
                DGVAdjuntos.FirstDisplayedScrollingRowIndex = index
            End If
        End If


        Call Cierra_Coneccion()


    End Sub

    Private Sub ButtonEspEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEspEditar.Click
        Call Editar()
    End Sub

    Private Sub Editar()
        Dim resultado As Boolean
        Dim FileName, estructura As String

        Dim FolderBrowserDialog1 As New FolderBrowserDialog

        If Not (IsNothing(DGVAdjuntos.CurrentCell)) Then

            ' Opening needs a selected current cell. The row's Archivo value names the file and,
            ' prefixed with XIdTipodesde and a space, forms the key given to Bajar_Archivo; for
            ' example, type "PRD" and file "a.pdf" give "PRD a.pdf".
            If DGVAdjuntos.CurrentCell.Selected = True Then
                Dim archivo As String = "" & DGVAdjuntos.Item("Archivo", DGVAdjuntos.CurrentCell.RowIndex).Value
                estructura = XIdTipodesde & " " & archivo
                If Not Es_NombreArchivo(archivo) Then
                    MsgBox("Nombre de archivo no válido.")
                    Exit Sub
                End If
                ' The local copy goes straight into the temporary folder under the checked name,
                ' and it is handed to Process.Start only after Bajar_Archivo reports success.
                FileName = VELTEVIK_RutaTemporales & "/" & archivo
                resultado = Bajar_Archivo(estructura, FileName)
                If resultado = True Then
                    System.Diagnostics.Process.Start(FileName)
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    ''' <summary>
    ''' Accepts only a bare file name, so the download cannot land outside VELTEVIK_RutaTemporales. A
    ''' name with any directory part differs from its GetFileName result and is rejected.
    ''' </summary>
    Private Function Es_NombreArchivo(ByVal archivo As String) As Boolean
        ' "." and ".." are checked explicitly because GetFileName returns them unchanged, so they
        ' would pass the comparison below.
        If String.IsNullOrEmpty(archivo) OrElse archivo = "." OrElse archivo = ".." Then
            Return False
        End If
        Try
            Return String.Equals(System.IO.Path.GetFileName(archivo), archivo, StringComparison.Ordinal)
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

    Private Sub BuscarGrillaDatos()

        Dim texto As String = ""
        Dim cabeza As String = ""

        ' Without a document number there is nothing to look up, so the parameters grid stays
        ' unbound.
        If Val(TxtIdDocumento.Text) = 0 Then
            Exit Sub
        End If


        Call Abre_Coneccion(False)

        ' The procedure name leads the batch, so SQL Server runs it without exec. 'Producto' and
        ' 'Si' are fixed literals, and only the client, company, document and type are parameters.
        texto = "TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDocumento" & ",'Producto'"
        texto = texto + ",'Si'"
        texto = texto + ",@TipoProducto"


        Dim da As New SqlDataAdapter(texto, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Unlike the other queries, the document id is sent as the raw text rather than through
        ' Val.
        da.SelectCommand.Parameters.AddWithValue("@IdDocumento", TxtIdDocumento.Text)
        ' Under Option Compare Text, a SelectedValue of Nothing compares equal to "", so an empty
        ' type is sent.
        da.SelectCommand.Parameters.AddWithValue("@TipoProducto", "" & IIf(ComboTipoProducto.SelectedValue <> "", ComboTipoProducto.SelectedValue, ""))
        Dim bs As New BindingSource()
        Dim dt As New DataTable()

        da.Fill(dt)
        bs.DataSource = dt

        DGVParametros.DataSource = bs.DataSource


        ' The data is already in dt, so the connection is closed before the row search.
        Call Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("Idcontdet", KeyBuscar)
            bs.Position = index
            DGVParametros.DataSource = bs
            If index >= 0 Then
                DGVParametros.FirstDisplayedScrollingRowIndex = index
            End If
        End If

    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim NewFrm As New FormEAuditoria
        ' The globals are set for FormEAuditoria: the type key goes in LlaveActual and the numeric
        ' document id in LlaveActual2, so "57" becomes 57.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""

        NewFrm.ShowDialog()
    End Sub

    Private Sub Llena_TipoProductos()
        Dim da As SqlDataAdapter
        Dim TablaProductos As New DataTable
        Dim consulta As String

        ' The Nombre column is typed before Fill so that DisplayMember and ValueMember can bind to
        ' it; Fill adds any other returned columns.
        TablaProductos.Columns.Add("Nombre", GetType(String))

        consulta = "TORVEREX_VIglosas_Buscar @Cliente,@Empresa,46"
        da = New SqlDataAdapter(consulta, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(TablaProductos)
        ComboTipoProducto.DataSource = TablaProductos
        ComboTipoProducto.DisplayMember = "Nombre"
        ComboTipoProducto.ValueMember = "Nombre"
        ' An empty result leaves no item at index 0, so the first item is selected only when rows exist.
        If TablaProductos.Rows.Count > 0 Then
            ComboTipoProducto.SelectedIndex = 0
        End If
    End Sub

    Private Sub DGVAdjuntos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVAdjuntos.CellContentClick
        ' Clicking any cell content opens that row's attachment, just as the edit button does.
        Call Editar()
    End Sub

End Class
