' Searches the current project's quotes by number, name and state, in one of two modes fixed at
' load from VELTEVIK_AccionActual. In "Seleccionar" mode, picking a row writes its IdCot and
' NroCot into VELTEVIK_varnum1 and VELTEVIK_varnum2 and closes the form for the caller to read. In
' any other mode, Nuevo and Editar open the quote editor through the VELTEVIK_ globals and then
' reload. After a reload, Buscar selects the quote held in KeyBuscar again.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVICotizacionB
    ''' <summary>
    ''' The mode is copied at load because opening the editor overwrites VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdCot to select again after a reload; 0 means none.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormVICotizacionB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVICotizacionB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        ComboEstado.Items.Add("")
        ' Unlike the agenda screens, this list also offers aEstadoDoc(0).
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Selecting is enabled only in "Seleccionar" mode, and creating a quote only outside it.
        ButtonSeleccionar.Enabled = (MOD_AccionActual = "Seleccionar")
        ButtonNuevo.Enabled = (MOD_AccionActual <> "Seleccionar")
        Buscar()
    End Sub

    ' The quotes of the current project.
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VICotizCab_Buscar @Cliente,@Empresa,@CodProy,@NroCot,@Nombre,@Estado", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@CodProy", VELTEVIK_Proyecto & "")
        ' The number is sent only when it reads as a nonzero number. For example, "12" is sent as
        ' "12", while "0", "abc" or a blank is sent as "".
        da.SelectCommand.Parameters.AddWithValue("@NroCot", IIf(Val(TxtNroCot.Text) <> 0, TxtNroCot.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@Estado", ComboEstado.Text)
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
        If KeyBuscar <> 0 And dt.Columns.Contains("IdCot") Then
            Dim Pos As Integer = bs.Find("IdCot", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Nuevo()
        Dim f As New FormVICotizacionE
        VELTEVIK_AccionActual = "Nuevo"
        ' KeyBuscar is left as it is, so the reload selects the last edited quote, if any, not the
        ' new one.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Cotizacion"
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub Editar(ByVal Param As String)
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        If Param = "Editar" Then
            Dim f As New FormVICotizacionE
            VELTEVIK_AccionActual = "Editar"
            ' The raw cell value is passed here, while KeyBuscar takes it through Val.
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdCot", Fila).Value
            VELTEVIK_LlaveActual2 = "Cotizacion"
            KeyBuscar = Val(DGVBuscar.Item("IdCot", Fila).Value & "")
            f.ShowDialog()
            Buscar()
        ElseIf Param = "Seleccionar" Then
            ' The sale screen imports the quote whose id comes back in VELTEVIK_varnum1.
            VELTEVIK_varnum1 = Val(DGVBuscar.Item("IdCot", Fila).Value & "")
            VELTEVIK_varnum2 = Val(DGVBuscar.Item("NroCot", Fila).Value & "")
            ' No reload happens in this mode; the caller reads the two globals after the dialog
            ' closes.
            Me.Close()
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' A double-click follows the mode fixed at load.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
End Class
