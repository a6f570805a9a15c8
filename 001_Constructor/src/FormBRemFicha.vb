' Lists personnel records for a year, month, result centre and Rut. It can open FormERemFicha to
' create or edit one or, in select mode, return the chosen record's fields to the caller. Load
' reads lock flags and a Rut from the shared slots before Inicia_campos fills the boxes, so the
' caller must set those slots before the form opens. Buscar reads the four boxes each time it
' runs, including on every Activated, and reselects the row Editar last opened. Seleccionar writes
' nine fields into slots 2 to 10, overwriting slots 3 and 4, which Load read as inputs.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemFicha

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Set by a caller that only wants the records of one person.
    ''' </summary>
    Public Filtrorut As String
    ''' <summary>
    ''' Read once at load. Locking disables the boxes, but Buscar still sends their values.
    ''' </summary>
    Private xBloqueaMes, xBloqueaCR As Boolean
    ''' <summary>
    ''' Rut filter used to prefill TxtRut.
    ''' </summary>
    Private xRut As String


    ''' <summary>
    ''' Searches again whenever the form regains focus, so what the edit screen saved shows up.
    ''' </summary>
    Private Sub FormBRemFicha_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBRemFicha_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemFicha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Slot 1 locks the period and slot 4 the result centre; slot 3 may bring a Rut to filter on.
        xBloqueaMes = (VELTEVIK_LlaveActual & "" = "Bloquea_Mes")
        xBloqueaCR = (VELTEVIK_LlaveActual4 & "" = "Bloquea_CentroResultado")
        ' Filtrorut wins over slot 3. For example, an empty Filtrorut with slot 3 set uses slot 3,
        ' and both empty give "".
        xRut = IIf(Filtrorut & "" <> "", Filtrorut & "", VELTEVIK_LlaveActual3 & "")
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The choice button only shows when a caller waits for a record.
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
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
        ' The period starts at the session date's year and month.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ' With the period locked, the user cannot move the search to another month.
        TxtAno.Enabled = Not xBloqueaMes
        ComboMes.Enabled = Not xBloqueaMes
        ' A locked centre is the session's; a free one starts empty so every centre is searched.
        TxtCResultado.Text = IIf(xBloqueaCR, VELTEVIK_CResultado & "", "")
        TxtCResultado.Enabled = Not xBloqueaCR
        ' The Rut box starts with xRut, so a caller's filter is already in force on the first
        ' search.
        TxtRut.Text = xRut
        ButtonNuevo.Visible = Not (MOD_AccionActual = "Seleccionar")
        ButtonEditar.Visible = Not (MOD_AccionActual = "Seleccionar")
    End Sub

    ''' <summary>
    ''' Takes the period, centre and Rut from the boxes at the moment of the call, so edited filters
    ''' apply on the next search or reactivation.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemFicha_Buscar @Cliente,@Empresa,@Ano,@Mes,@CResultado,@Rut", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        ' The centre and Rut are passed as typed, and an empty centre is sent as "".
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdFicha") Then
            Dim i As Integer = SBuscar.Find("IdFicha", KeyBuscar)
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
    ''' Hands the chosen row back through the shared values the caller reads after ShowDialog.
    ''' </summary>
    Private Sub Seleccionar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        ' The id goes back as a number through Val, while the other slots get the cell values as
        ' Valor returns them.
        VELTEVIK_LlaveActual2 = Val(Valor(DGVBuscar, "IdFicha"))
        VELTEVIK_LlaveActual3 = Valor(DGVBuscar, "Apellido1")
        VELTEVIK_LlaveActual4 = Valor(DGVBuscar, "Apellido2")
        VELTEVIK_LlaveActual5 = Valor(DGVBuscar, "Nombres")
        VELTEVIK_LlaveActual6 = Valor(DGVBuscar, "Rut")
        VELTEVIK_LlaveActual7 = Valor(DGVBuscar, "Cargo1")
        VELTEVIK_LlaveActual8 = Valor(DGVBuscar, "IdPer")
        VELTEVIK_LlaveActual9 = Valor(DGVBuscar, "NFicha")
        VELTEVIK_LlaveActual10 = Valor(DGVBuscar, "CResultado")
        ' The caller reads the slots after its ShowDialog returns.
        Me.Close()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Seleccionar()
        Else
            Editar()
        End If
    End Sub

    ''' <summary>
    ''' Slot 1 gets the numeric IdFicha and KeyBuscar gets its text, so the refresh on return can
    ''' find the row.
    ''' </summary>
    Private Sub Editar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        Dim f As New FormERemFicha
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(Valor(DGVBuscar, "IdFicha"))
        KeyBuscar = Valor(DGVBuscar, "IdFicha")
        f.ShowDialog()
    End Sub

    Private Sub Nuevo()
        Dim f As New FormERemFicha
        VELTEVIK_AccionActual = "Nuevo"
        ' Nuevo passes 0 where Editar passes the row's IdFicha.
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

End Class
