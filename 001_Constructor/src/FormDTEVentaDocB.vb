' Load copies the caller's globals into the MOD_ fields, then Buscar queries the stored procedure
' with the on-screen filters and binds the rows to DGVBuscar. Nuevo and Editar go through
' Abre_Documento, which sets the shared globals, opens the edit screen modally, restores the
' action, and searches again. KeyBuscar carries the id of the row being edited, so the new search
' can select it again.
Option Compare Text

''' <summary>
''' Search of electronic sales documents (table FEVentaDocCabeza). VELTEVIK_EmisionDTETipoGuia is 1 for
''' invoices and notes, 2 for dispatch guides; VELTEVIK_LlaveActual2 "VentasEmpresa" lists every site of
''' the company instead of VELTEVIK_Obra. Nuevo and Editar open the edit screen of the country.
''' </summary>
Public Class FormDTEVentaDocB
    ''' <summary>
    ''' Keeps the caller's action so it can be put back after the edit screen changes
    ''' VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_TipoGuia As Integer
    Public MOD_Empresa As Boolean
    ''' <summary>
    ''' Id of the row to select again after a search. 0 means none.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormDTEVentaDocB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormDTEVentaDocB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val of an empty or non-numeric value is 0, so the type is neither 1 nor 2 and the plain
        ' "Emision DTE" title is used.
        MOD_TipoGuia = Val(VELTEVIK_EmisionDTETipoGuia & "")
        MOD_Empresa = (VELTEVIK_LlaveActual2 & "" = "VentasEmpresa")
        KeyBuscar = 0
        Me.Text = IIf(MOD_TipoGuia = 2, "Emision DTE Guias de Despacho", "Emision DTE") & IIf(MOD_Empresa, " Empresa", " " & VELTEVIK_Obra)
        If VELTEVIK_NombreID & "" <> "" Then LblTxtRut.Text = VELTEVIK_NombreID
        ' The range starts on the first day of the system date's month. For example, 17 March
        ' gives 1 March to 17 March.
        DtpDesde.Value = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha), 1)
        DtpHasta.Value = VELTEVIK_Fecha
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtFolio.Text = ""
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The same menu codes that enable the four emission entries.
        Dim wOpcion As String = IIf(MOD_Empresa, IIf(MOD_TipoGuia = 2, "V16", "V15"), IIf(MOD_TipoGuia = 2, "N8", "N2"))
        ' Without right 2 on this menu code, only creating is blocked. Editing stays available.
        If Not Valida_Usuario(wOpcion, 2) Then
            ButtonNuevo.Enabled = False
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim SQL As String = "exec TORVEREX_FEVentadoccabeza_Buscar @Cliente,@Empresa,@Obra,@TipoGuia,@Desde,@Hasta,@Rut,@Nombre,@Folio"
        Dim Adaptador As New SqlClient.SqlDataAdapter(SQL, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Adaptador.SelectCommand.Parameters.AddWithValue("@Obra", IIf(MOD_Empresa, "", VELTEVIK_Obra & ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@TipoGuia", MOD_TipoGuia)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Desde", DtpDesde.Value.Date)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Hasta", DtpHasta.Value.Date)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        ' A folio of 0 or non-numeric text is sent as DBNull rather than 0.
        Adaptador.SelectCommand.Parameters.AddWithValue("@Folio", IIf(Val(TxtFolio.Text) = 0, DBNull.Value, Val(TxtFolio.Text)))
        Dim Temp As New BindingSource
        Dim Tabla As New DataTable
        Try
            Adaptador.Fill(Tabla)
            ' If the fill fails, the message is shown and Temp is still bound below, but with no
            ' data.
            Temp.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = Temp
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the new result, and the current position is
            ' then left unchanged.
            Dim pos As Integer = Temp.Find("IdDTECabeza", KeyBuscar)
            If pos >= 0 Then
                Temp.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    Private Sub Abre_Documento(ByVal Accion As String, ByVal IdDTECabeza As Long)
        Dim P As Form
        ' Option Compare Text makes this match case-insensitive.
        If VELTEVIK_Pais & "" = "Chile" Then
            P = New FormDTEVentaDocE
        Else
            P = New FormDTEVentaDocEM
        End If
        ' The edit screen reads these globals, so they must be set before ShowDialog. Afterwards
        ' only the action is restored.
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdDTECabeza
        VELTEVIK_EmisionDTETipoGuia = MOD_TipoGuia
        P.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        ' For Nuevo, KeyBuscar is 0, so the search does not move to any row.
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        KeyBuscar = 0
        Abre_Documento("Nuevo", 0)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        ' The current cell must also be selected. A cell that only has focus is refused.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        KeyBuscar = DGVBuscar.Item("IdDTECabeza", DGVBuscar.CurrentCell.RowIndex).Value
        Abre_Documento("Editar", KeyBuscar)
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
