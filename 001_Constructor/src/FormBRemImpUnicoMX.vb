' Lists the rows that TORVEREX_RemImpUnico_BuscarMX returns for one year and month, and opens
' FormERemImpUnicoMX to create or edit one. Load reads the starting period from slots 2 and 3 of
' the shared VELTEVIK globals and then searches. Afterwards the period is read from TxtAno and
' ComboMes only. Editar and Nuevo hand the Tramo key and the period to the edit screen through
' those same globals and wait on ShowDialog. On return the Activated handler reloads the grid and
' reselects the Tramo kept in KeyBuscar.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemImpUnicoMX

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Starting year and month as text, read only by Inicia_campos to fill the controls.
    ''' </summary>
    Private xano, xmes As String


    ''' <summary>
    ''' Searches again whenever the form regains focus, so what the edit screen saved shows up.
    ''' </summary>
    Private Sub FormBRemImpUnicoMX_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated also fires when the form is first shown, right after the search that Load runs
        ' itself.
        Buscar()
    End Sub

    Private Sub FormBRemImpUnicoMX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemImpUnicoMX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The menu passes year in slot 2 and month in slot 3.
        xano = IIf(Val(VELTEVIK_LlaveActual2 & "") <> 0, VELTEVIK_LlaveActual2 & "", Year(VELTEVIK_Fecha))
        ' An empty or zero slot makes Val return 0, so the matching part of VELTEVIK_Fecha is
        ' used; slot 2 "2023" with slot 3 empty opens on 2023 and the month of VELTEVIK_Fecha.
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
        ' Valida_Usuario decides each button on its own, with 2 for Nuevo and 3 for Editar under
        ' "L16".
        ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
        ButtonEditar.Enabled = Valida_Usuario("L16", 3)
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemImpUnico_BuscarMX @Cliente,@Empresa,@Ano,@Mes", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Year and month are sent as numbers; text that Val cannot read becomes 0.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            ' The error text is shown and the method carries on, so the grid ends up empty.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("Tramo") Then
            Dim i As Integer = SBuscar.Find("Tramo", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        Dim f As New FormERemImpUnicoMX
        VELTEVIK_AccionActual = "Editar"
        ' The Tramo goes to the edit screen in slot 1 and the current period in slots 2 and 3, all
        ' set before ShowDialog blocks.
        VELTEVIK_LlaveActual = Valor(DGVBuscar, "Tramo")
        VELTEVIK_LlaveActual2 = Val(TxtAno.Text)
        VELTEVIK_LlaveActual3 = Val(ComboMes.Text)
        KeyBuscar = Valor(DGVBuscar, "Tramo")
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' KeyBuscar is not touched here, so after the dialog the previously edited Tramo is selected
    ''' again if it is still in the list.
    ''' </summary>
    Private Sub Nuevo()
        Dim f As New FormERemImpUnicoMX
        VELTEVIK_AccionActual = "Nuevo"
        ' A bracket of 0 opens the edit screen in create mode.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Val(TxtAno.Text)
        VELTEVIK_LlaveActual3 = Val(ComboMes.Text)
        f.ShowDialog()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

End Class
