' Lists the liquidations of one machine at one site within a date range, and opens them for
' creating or editing. Load reads the machine and site from the shared keys into widmaq and the
' read-only boxes, and Buscar sends them with the range. Abre_Liquidacion writes the keys back
' before showing the edit screen and reloads afterwards. Editar stores the liquidation id in
' KeyBuscar first, so the reload brings that row into view.
Option Compare Text
''' <summary>
''' Liquidations of one machine. The caller passes IdMaq in VELTEVIK_LlaveActual, the machine's
''' description in VELTEVIK_LlaveActual2 and the site in VELTEVIK_LlaveActual4; each liquidation
''' opens in FormEMaqLiquidacion with the same keys plus its IdMLiq in VELTEVIK_LlaveActual3.
''' </summary>
Public Class FormBMaqLiquidacion
    Public MOD_AccionActual As String
    Public KeyBuscar As Long
    ''' <summary>
    ''' Machine id for every search and every edit screen; Val turns a missing or non-numeric key
    ''' into 0.
    ''' </summary>
    Dim widmaq As Long

    Private Sub FormBMaqLiquidacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBMaqLiquidacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        widmaq = Val(VELTEVIK_LlaveActual & "")
        TxtTodo.Text = VELTEVIK_LlaveActual2 & ""
        TxtObra.Text = VELTEVIK_LlaveActual4 & ""
        TxtTodo.ReadOnly = True
        TxtObra.ReadOnly = True
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        KeyBuscar = 0
        ' Day and month are both 1, so this string gives the same date whichever order the culture
        ' reads them in.
        DTPDesde.Value = CDate("01/01/2000")
        ' By default the range ends at the working date.
        DTPHasta.Value = VELTEVIK_Fecha
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_MaqLiquidacion_Buscar @Cliente,@Empresa,@IdMaq,@Obra,@Desde,@Hasta", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@IdMaq", widmaq)
        da.SelectCommand.Parameters.AddWithValue("@Obra", TxtObra.Text)
        ' .Date drops the time of day from both pickers.
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' KeyBuscar stays 0 until a row is edited, so at first no row is sought; a new liquidation
        ' leaves it as it was.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = bs.Find("IdMLiq", KeyBuscar)
            If pos >= 0 Then
                bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Sets the action and all four shared keys, then shows the edit screen modally and reloads the
    ''' list when it closes.
    ''' </summary>
    Private Sub Abre_Liquidacion(ByVal widmliq As Long, ByVal waccion As String)
        Dim f As New FormEMaqLiquidacion
        VELTEVIK_AccionActual = waccion
        VELTEVIK_LlaveActual = widmaq
        VELTEVIK_LlaveActual2 = TxtTodo.Text
        VELTEVIK_LlaveActual3 = widmliq
        VELTEVIK_LlaveActual4 = TxtObra.Text
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Id 0 with the action Nuevo stands for a new liquidation.
        Abre_Liquidacion(0, "Nuevo")
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        ' CurrentRow is Nothing on an empty grid, and then nothing opens.
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        KeyBuscar = DGVBuscar.CurrentRow.Cells("IdMLiq").Value
        Abre_Liquidacion(KeyBuscar, "Editar")
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
