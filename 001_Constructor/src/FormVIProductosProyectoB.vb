' Searches a project's product rows through a stored procedure and shows them in a grid; when
' opened in "Seleccionar" mode the user picks one row, and its values are passed back through
' shared VELTEVIK_ variables before the form closes. Load copies the shared action and project
' name, fills the filter combos, and applies the shared reservation value. The search (Buscar)
' then runs at load, on every activation and from the search button. OmitirActivated lets an error
' message box close without the reactivation re-running the failing query.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormVIProductosProyectoB


    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Set only when a search fails; the next Activated event clears it and skips that one refresh.
    ''' </summary>
    Private OmitirActivated As Boolean

    Private Sub FormVIProductosProyectoB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If OmitirActivated Then
            OmitirActivated = False
            Exit Sub
        End If
        Buscar()
    End Sub

    Private Sub FormVIProductosProyectoB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIProductosProyectoB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read only here; it decides whether the select button and the grid double-click return a
        ' row.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""

        txtNombreProyecto.Text = VELTEVIK_varstr10

        Inicia_campos()

        ' Applied after Inicia_campos so the shared value replaces the default index 2; under
        ' Option Compare Text "no" also disables the combo, fixing the reservation filter.
        ComboReserva.Text = VELTEVIK_LlaveActual3
        If ComboReserva.Text = "No" Then
            ComboReserva.Enabled = False
        Else
            ComboReserva.Enabled = True
        End If

        Inicia_Usuario()

        ' The first Activated event after the form is shown runs the search again.
        Buscar()

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False
        End If

    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim aForm As New FormVIProductosE

        ' With FullRowSelect and MultiSelect off, this acts on the single highlighted row only.
        If Not (IsNothing(DGVBuscar.CurrentCell)) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then

                ElseIf Param = "Seleccionar" Then
                    ' Values are read by column name from the procedure's result, so each named
                    ' column must be present or the lookup throws.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdProyDet", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("CodProd", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = DGVBuscar.Item("NombreProd", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr4 = DGVBuscar.Item("UniProd", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("Precio", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr6 = DGVBuscar.Item("Ubicacion", DGVBuscar.CurrentCell.RowIndex).Value
                    ' ToString turns a DBNull in these three cells into an empty string; the other
                    ' cells are assigned directly.
                    VELTEVIK_varstr7 = DGVBuscar.Item("MtTerreno", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr8 = DGVBuscar.Item("MtConstruido", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varnum3 = DGVBuscar.Item("Descuento", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                    ' The chosen unit is handed back only through the VELTEVIK_ variables set above.
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Dim SQL As String
        Dim Tbl As DataTable
        Dim DTA As SqlDataAdapter
        Dim BLS As BindingSource
        Dim rID As Integer

        Abre_Coneccion(False)

        ' Arguments are passed by position, so this order must match the procedure's own parameter
        ' order.
        SQL = "TORVEREX_VIProyectoDet_Buscar1 @Cliente,@Empresa,@Proyecto,@CodProd"

        SQL = SQL & ",@NombreProd"

        SQL = SQL & ",@Ubicacion"

        SQL = SQL & ",@Reserva"
        SQL = SQL & ",@Promesa"
        SQL = SQL & ",@Escritura"

        SQL = SQL & ",@Orden"


        DTA = New SqlDataAdapter(SQL, Conn)
        ' Appending "" turns a Nothing value into an empty string so the parameter still gets a
        ' value.
        DTA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DTA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DTA.SelectCommand.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto & "")
        DTA.SelectCommand.Parameters.AddWithValue("@CodProd", txtCodProd.Text)
        DTA.SelectCommand.Parameters.AddWithValue("@NombreProd", IIf(txtNombreProd.Text <> "", txtNombreProd.Text, ""))
        DTA.SelectCommand.Parameters.AddWithValue("@Ubicacion", IIf(txtUbicacion.Text <> "", txtUbicacion.Text, ""))
        DTA.SelectCommand.Parameters.AddWithValue("@Reserva", IIf(ComboReserva.Text <> "", ComboReserva.Text, ""))
        DTA.SelectCommand.Parameters.AddWithValue("@Promesa", IIf(ComboPromesa.Text <> "", ComboPromesa.Text, ""))
        DTA.SelectCommand.Parameters.AddWithValue("@Escritura", IIf(ComboEscritura.Text <> "", ComboEscritura.Text, ""))
        DTA.SelectCommand.Parameters.AddWithValue("@Orden", IIf(ComboOrden.Text <> "", ComboOrden.Text, ""))
        BLS = New BindingSource
        Tbl = New DataTable
        ' On failure Tbl stays empty, so the grid is cleared rather than keeping old rows.
        Try
            DTA.Fill(Tbl)
            BLS.DataSource = Tbl
        Catch ex As Exception
            OmitirActivated = True
            MsgBox(ex.ToString)
        End Try
        ' Runs whether or not Fill succeeded, because the Catch handles the error.
        Cierra_Coneccion()

        ' The grid is bound to the table itself; it is rebound to BLS below only when a key is
        ' being sought, so that Position moves the current row.
        DGVBuscar.DataSource = BLS.DataSource
        DGVBuscar.Refresh()

        'navega hasta el registro buscado
        If KeyBuscar <> "" Then
            ' For example, if the row with Id "15" sits at index 3, the position becomes 3 and row
            ' 3 scrolls to the top; when no row matches, Find gives -1 and the scroll is skipped.
            rID = BLS.Find("Id", KeyBuscar)
            BLS.Position = rID
            DGVBuscar.DataSource = BLS
            If rID >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = rID
            End If
        End If

    End Sub

    Private Sub Inicia_campos()

        txtCodProd.Text = ""
        txtNombreProd.Text = ""

        txtUbicacion.Text = ""

        ' Index 0 is a blank entry that sends an empty filter; index 2 selects
        ' aComboEstadoProyecto(1).
        ComboReserva.Items.Add("")
        ComboReserva.Items.Add(aComboEstadoProyecto(0))
        ComboReserva.Items.Add(aComboEstadoProyecto(1))
        ComboReserva.SelectedIndex = 2

        ComboPromesa.Items.Add("")
        ComboPromesa.Items.Add(aComboEstadoProyecto(0))
        ComboPromesa.Items.Add(aComboEstadoProyecto(1))
        ComboPromesa.SelectedIndex = 2

        ComboEscritura.Items.Add("")
        ComboEscritura.Items.Add(aComboEstadoProyecto(0))
        ComboEscritura.Items.Add(aComboEstadoProyecto(1))
        ComboEscritura.SelectedIndex = 2

        ' The chosen text is sent as-is as @Orden.
        ComboOrden.Items.Add("Ubicación")
        ComboOrden.Items.Add("Producto")
        ComboOrden.SelectedIndex = 0

        'Configura la grilla multiselect
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Outside "Seleccionar" mode a double-click does nothing.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
End Class
