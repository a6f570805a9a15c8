' Lists the site's purchase or cost records between two dates. It opens FormEComprasgestion to
' create or edit one, or, in "Seleccionar" mode, returns the chosen IdAvance to the caller. Load
' sets MOD_AccionActual and xTipoAct before calling Inicia_campos and Inicia_Usuario, because both
' depend on them. Each dialog is opened after the VELTEVIK_ globals are set, and Buscar runs again
' once it closes; KeyBuscar lets that refresh land on the edited row. Option Compare Text makes
' the xTipoAct and mode checks case-insensitive.
Option Compare Text

Public Class FormBComprasGestion

    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdAvance to bring back into view after a refresh; 0 means none.
    ''' </summary>
    Public KeyBuscar As Long
    Public xTipoAct As String

    Private Sub FormBComprasGestion_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBComprasGestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "Compras" or "Consumos", set by the menu entry in VELTEVIK_LlaveActual2.
        MOD_AccionActual = VELTEVIK_AccionActual
        xTipoAct = VELTEVIK_LlaveActual2 & ""
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        DTPDesde.Text = Fechas_Retornar_Desde()
        DTPHasta.Text = Fechas_Retornar_Hasta()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        TxtDescripcion.Text = ""
        TxtObra.Text = VELTEVIK_Obra
        ' The site is fixed to the session's site, and Buscar filters on this box.
        TxtObra.ReadOnly = True
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        ButtonEditar.Enabled = False
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The select button shows only when the caller opened the form to choose a record.
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ' Any value other than "Compras", including an empty one, gives the costs title.
        If xTipoAct = "Compras" Then
            Me.Text = "Gestión de Compras"
        Else
            Me.Text = "Gestión de Costos"
        End If
    End Sub

    Private Sub Inicia_Usuario()
        ' Same rights as the company-wide screen: G7 for purchases, G8 for costs.
        If Valida_Usuario(IIf(xTipoAct = "Compras", "G7", "G8"), 2) = False Then
            ' Without the right, only creating is blocked; Editar stays available.
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A new record needs a site, because the site is passed on to the editor.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If
        Dim f As New FormEComprasgestion
        VELTEVIK_AccionActual = "Nuevo"
        ' Id 0 together with "Nuevo"; the site and the record type travel in LlaveActual2 and
        ' LlaveActual3.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = VELTEVIK_Obra
        VELTEVIK_LlaveActual3 = xTipoAct
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' The grid can be empty, leaving no current cell to act on.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        If Param = "Editar" Then
            Dim f As New FormEComprasgestion
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdAvance", fila).Value
            VELTEVIK_LlaveActual2 = DGVBuscar.Item("Obra", fila).Value & ""
            VELTEVIK_LlaveActual3 = xTipoAct
            ' Remembered so that the Buscar after the dialog closes scrolls back to this record.
            KeyBuscar = DGVBuscar.Item("IdAvance", fila).Value
            f.ShowDialog()
            Buscar()
        ElseIf Param = "Seleccionar" Then
            ' The caller receives the chosen id in VELTEVIK_varnum1; nothing else is returned.
            VELTEVIK_varnum1 = CDbl(DGVBuscar.Item("IdAvance", fila).Value)
            Me.Close()
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_ComprasGestion_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@Descripcion,@Tipo", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", TxtObra.Text & "")
        ' .Date drops the time of day, so both bounds are whole dates.
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text & "")
        da.SelectCommand.Parameters.AddWithValue("@Tipo", xTipoAct & "")
        Dim bs As New BindingSource()
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch W As Exception
            MsgBox(W.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' For example, if KeyBuscar is 57 and Find locates it at position 3, row 3 becomes current
        ' and is scrolled to the top. If the id is no longer listed, Find gives -1 and the view is
        ' left as it is.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = bs.Find("IdAvance", KeyBuscar)
            If pos >= 0 Then
                bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        ' Enabled even when the list is empty; Editar guards against a missing current cell.
        ButtonEditar.Enabled = True
    End Sub
End Class
