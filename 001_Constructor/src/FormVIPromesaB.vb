' Lists promise records returned by the TORVEREX_VIPromesa_Buscar1 stored procedure in a grid,
' filtered by number, name, two status combos, a date range, the project and the admin id. On load
' it copies the shared VELTEVIK_ values into its fields, fills the project combo, resets the
' filters and runs the first search. The New and Edit paths write shared VELTEVIK_ values, open
' FormVIPromesaE modally, then search again, and KeyBuscar lets the refreshed grid return to the
' edited row. Option Compare Text makes string comparisons such as the action check
' case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Search screen for promise agreements. It takes its inputs from the shared VELTEVIK_ values on load
''' and passes state to the editor through them too.
''' </summary>
Public Class FormVIPromesaB

    ''' <summary>
    ''' Copy of the shared action read on load; when it equals "Seleccionar", ButtonSeleccionar is
    ''' enabled.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdPromesa of the last row sent to the editor; when nonzero, Buscar moves the grid to that
    ''' row, and zero means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    Public keybuscar1 As Long
    Public XIdTipodesde As String

    ''' <summary>
    ''' The shared values are read first, before Nuevo or Editar overwrite them. The project combo
    ''' is bound before Inicia_campos sets its text, and the dates from Fechas_Retornar_Desde/Hasta
    ''' replace the defaults from Inicia_campos before the first search.
    ''' </summary>
    Private Sub FormVIPromesaB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtNroPromesa.Text = VELTEVIK_LlaveActual6
        MOD_AccionActual = VELTEVIK_AccionActual
        txtidAdmin.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        txtNombreAdmin.Text = VELTEVIK_LlaveActual3
        TxtIdPer.Text = VELTEVIK_LlaveActual4
        TxtRut.Text = VELTEVIK_LlaveActual5

        KeyBuscar = 0
        keybuscar1 = 0
        KeyBuscar = 0
        Llena_ComboProyecto()
        Inicia_campos()
        Inicia_Usuario()
        Dim Desde As String
        Desde = Fechas_Retornar_Desde()
        DTPDesde.Text = Desde.ToString
        Dim Hasta As String
        Hasta = Fechas_Retornar_Hasta()
        DTPHasta.Text = Hasta.ToString
        Buscar()

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True

        Else
            ButtonSeleccionar.Enabled = False

        End If
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtNroPromesa.Text = ""
        ' Sets the range to start on January 1 of the year of VELTEVIK_Fecha; with day and month
        ' both 01, the culture's day/month order does not change the parsed date.
        DTPDesde.Value = CDate("01/01/" & Year(VELTEVIK_Fecha))
        DTPHasta.Value = VELTEVIK_Fecha
        ComboProyecto.Text = VELTEVIK_Proyecto
        ' The empty first entry is selected by index 0, so Buscar sends "" for the status until
        ' the user picks one.
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0
        ' Stays disabled until Buscar completes and enables it.
        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub
    Private Sub Inicia_Usuario()
        ' ButtonNuevo is disabled when Valida_Usuario returns False; otherwise it keeps its
        ' designer state.
        If Not Valida_Usuario("M20", 2) Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>
    ''' Sets action "Nuevo" and key 0 in the shared values the editor reads; Val gives 0 for empty
    ''' or non-numeric text. After the modal editor closes, Buscar runs again with KeyBuscar
    ''' unchanged.
    ''' </summary>
    Private Sub Nuevo()
        Dim f8 As New FormVIPromesaE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Promesa"
        VELTEVIK_LlaveActual10 = 0
        VELTEVIK_LlaveActual3 = txtNombreAdmin.Text
        VELTEVIK_LlaveActual4 = Val(TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = TxtRut.Text
        VELTEVIK_LlaveActual = Val(txtidAdmin.Text)


        f8.ShowDialog()
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim SQLBusca As String
        Dim DA As SqlDataAdapter
        Dim BS As New BindingSource
        Dim DT As New DataTable

        Call Abre_Coneccion(False)
        ' Parameter names are bound by name below, so each AddWithValue must match a name in this
        ' string.
        SQLBusca = "EXEC TORVEREX_VIPromesa_Buscar1 @Cliente,@Empresa,@NroPromesa,@Nombre,@Estado,@EstadoAprobado,@Desde,@Hasta,@Proyecto,@IdAdmin"

        DA = New SqlDataAdapter(SQLBusca, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Each filter passes the control's text as is, with empty text sent as an empty string.
        DA.SelectCommand.Parameters.AddWithValue("@NroPromesa", IIf(TxtNroPromesa.Text <> "", TxtNroPromesa.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        ' Dates are sent as strings from CStr, so their format follows the current culture.
        DA.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        DA.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        DA.SelectCommand.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto & "")
        ' An empty admin id box becomes 0 through Val.
        DA.SelectCommand.Parameters.AddWithValue("@IdAdmin", Val(txtidAdmin.Text))


        ' If Fill throws, the exception text is shown, DT stays empty and the grid is bound to
        ' that empty table; the connection is closed in both cases.
        Try
            DA.Fill(DT)
            BS.DataSource = DT

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        DGVBuscar.DataSource = BS.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            Dim i As Integer

            ' Find returns -1 when KeyBuscar is not in the results, so scrolling happens only for
            ' a found row.
            i = BS.Find("IdPromesa", KeyBuscar)
            BS.Position = i
            ' The grid is rebound to the BindingSource rather than the table, so its current row
            ' follows BS.Position.
            DGVBuscar.DataSource = BS
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If

        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' Acts only when a current cell exists and is selected; with FullRowSelect that means a whole
    ''' row. "Editar" stores the row's ids and opens the editor modally, and "Seleccionar" returns
    ''' IdPromesa through VELTEVIK_varnum1 and closes the form. Both paths then dispose the editor
    ''' and search again.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Fredit9 As New FormVIPromesaE
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual2 = "Promesa"
                    VELTEVIK_LlaveActual10 = DGVBuscar.Item("IdPromesa", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Kept so the Buscar call after the editor closes reselects this row.
                    KeyBuscar = DGVBuscar.Item("IdPromesa", DGVBuscar.CurrentCell.RowIndex).Value
                    Fredit9.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdPromesa", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If

        End If
        Fredit9.Dispose()
        Buscar()

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub Imprimir()


    End Sub
    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards.
    ''' </summary>
    Private Sub Llena_ComboProyecto()
        Dim SQLPersonal As String
        Dim DA As SqlDataAdapter
        Dim DTB As New DataSet

        SQLPersonal = "EXEC TORVEREX_VIproyecto_Buscar1 @Cliente,@Empresa"

        DA = New SqlDataAdapter(SQLPersonal, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")

        DA.Fill(DTB, "personal")

        ' DataSource is cleared first because Items cannot be changed while the combo is
        ' data-bound.
        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()

        ComboProyecto.DataSource = (DTB.Tables("personal"))
        ' Display and value both use CodProy, so the combo's Text and SelectedValue are the same
        ' code.
        ComboProyecto.DisplayMember = "CodProy"
        ComboProyecto.ValueMember = "CodProy"

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim form2 As New FormAAyuda
        ' Passes this form's name through the shared key before showing the help form without
        ' blocking.
        VELTEVIK_LlaveActual = "FormVIPromesaB"
        form2.Show()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click

    End Sub

    ''' <summary>
    ''' Clicking cell content opens the editor, the same as ButtonEditar.
    ''' </summary>
    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Call Editar("Editar")
    End Sub

End Class
