' Lists IMSS records of one year and month and opens FormERemIMSS to edit the chosen record or add
' a new one. The period comes from slots 2 and 3 when the caller set them, otherwise from the
' session date. When the edit screen opens, the period is passed back in those same slots.
' Activated runs Buscar after each dialog closes, and KeyBuscar brings the edited Id back into
' view.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemIMSS

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the Id of the row last edited.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Period text set by Load and shown by Inicia_campos.
    ''' </summary>
    Private xano, xmes As String


    ''' <summary>
    ''' Searches again whenever the form regains focus, so what the edit screen saved shows up.
    ''' </summary>
    Private Sub FormBRemIMSS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBRemIMSS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemIMSS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The menu passes year in slot 2 and month in slot 3.
        xano = IIf(Val(VELTEVIK_LlaveActual2 & "") <> 0, VELTEVIK_LlaveActual2 & "", Year(VELTEVIK_Fecha))
        xmes = IIf(Val(VELTEVIK_LlaveActual3 & "") <> 0, VELTEVIK_LlaveActual3 & "", Month(VELTEVIK_Fecha))
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        TxtAno.Text = xano
        ComboMes.Text = xmes
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The list is filtered by client, company and the year and month shown in the boxes.
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemIMSS_Buscar @Cliente,@Empresa,@Ano,@Mes", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' A failed fill leaves a new, empty source bound to the grid.
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("Id") Then
            Dim i As Integer = SBuscar.Find("Id", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Double-click always edits, since this form has no select mode.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        Dim f As New FormERemIMSS
        VELTEVIK_AccionActual = "Editar"
        ' The edit screen reads the row's type in slot 1 and its id in slot 4.
        VELTEVIK_LlaveActual = Val(Valor(DGVBuscar, "Tipo"))
        ' The period sent is what the boxes show now, not what Load read.
        VELTEVIK_LlaveActual2 = Val(TxtAno.Text)
        VELTEVIK_LlaveActual3 = Val(ComboMes.Text)
        VELTEVIK_LlaveActual4 = Val(Valor(DGVBuscar, "Id"))
        KeyBuscar = Valor(DGVBuscar, "Id")
        f.ShowDialog()
    End Sub

    Private Sub Nuevo()
        Dim f As New FormERemIMSS
        VELTEVIK_AccionActual = "Nuevo"
        ' Slot 1 at -1 makes the edit screen load nothing; id 0 opens it in create mode.
        VELTEVIK_LlaveActual = -1
        ' A new record gets the period shown in the boxes, just as an edit does.
        VELTEVIK_LlaveActual2 = Val(TxtAno.Text)
        VELTEVIK_LlaveActual3 = Val(ComboMes.Text)
        VELTEVIK_LlaveActual4 = 0
        f.ShowDialog()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

End Class
