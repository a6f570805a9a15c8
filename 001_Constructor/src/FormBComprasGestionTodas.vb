' Lists purchase or cost records from a stored procedure, filtered by date range, description and
' type, and opens an editor dialog for a new record or the selected row. Load copies the shared
' action and type globals, sets up fields and permissions, then searches. Activated searches again
' whenever the form regains focus, so changes made in the modal editor appear on return. KeyBuscar
' carries the last edited row's IdAvance so each new search can reselect it. With Option Compare
' Text, checks such as "Seleccionar" or "Compras" ignore case.
Option Compare Text

Public Class FormBComprasGestionTodas

    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdAvance of the row last opened for editing; zero means there is no row to reselect.
    ''' </summary>
    Public KeyBuscar As Long
    Public xTipoAct As String

    Private Sub FormBComprasGestion_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBComprasGestion_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBComprasGestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These globals must be read before Inicia_campos and Inicia_Usuario, because both branch
        ' on MOD_AccionActual and xTipoAct.
        MOD_AccionActual = VELTEVIK_AccionActual
        xTipoAct = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        Dim ufecha As String = ""
        ' This replaces the default range set in Inicia_campos (from 01/01/2000 to VELTEVIK_Fecha)
        ' with the dates these helpers return.
        ufecha = Fechas_Retornar_Desde()
        DTPDesde.Text = ufecha.ToString

        ufecha = Fechas_Retornar_Hasta()
        DTPHasta.Text = ufecha.ToString

        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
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
    Private Sub Nuevo()
        Dim f As New FormEComprasGestionTodas
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' Uses the same rule as TxtObra in Inicia_campos: VELTEVIK_varstr3 when VELTEVIK_varstr2
        ' is "Dash", otherwise VELTEVIK_Obra.
        VELTEVIK_LlaveActual2 = IIf(VELTEVIK_varstr2 = "Dash", VELTEVIK_varstr3, VELTEVIK_Obra)


        f.xtipo = xTipoAct
        f.ShowDialog()
    End Sub
    Private Sub Editar(ByVal Param As String)
        ' Nothing happens unless a current cell exists and is selected, and the "Seleccionar"
        ' branch takes no action.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    Dim f As New FormEComprasGestionTodas

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdAvance", DGVBuscar.CurrentCell.RowIndex).Value
                    f.xtipo = xTipoAct
                    ' Stored so the Buscar call run by Activated after the dialog closes can find
                    ' and scroll back to this row.
                    KeyBuscar = DGVBuscar.Item("IdAvance", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim ConsultaSQL As String = ""

        ConsultaSQL = "exec Dash_Comprasgestion_buscar @Cliente,@Empresa"

        ConsultaSQL = ConsultaSQL & ",@Desde"

        ConsultaSQL = ConsultaSQL & ",@Hasta"

        ConsultaSQL = ConsultaSQL & ",@Descripcion"

        ConsultaSQL = ConsultaSQL & ",@Tipo"

        Dim cmdSql As New SqlClient.SqlCommand(ConsultaSQL, Conn)
        cmdSql.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmdSql.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The dates are sent as text in the current culture's format.
        cmdSql.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        cmdSql.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        cmdSql.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text = "", "", TxtDescripcion.Text) & "")
        cmdSql.Parameters.AddWithValue("@Tipo", xTipoAct & "")

        Dim cmd2 As New SqlClient.SqlDataAdapter(cmdSql)
        Dim bs2 As New BindingSource()
        Dim dt2 As New DataTable
        ' If the fill fails, the error text is shown and the grid binds to the empty table, and
        ' the connection is still closed afterwards.
        Try
            cmd2.Fill(dt2)
            bs2.DataSource = dt2

        Catch W As Exception
            MsgBox(W.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs2.DataSource
        DGVBuscar.Refresh()

        ' For example, with KeyBuscar 57 at row 3 of the results, Find returns 3, that row becomes
        ' current, and the grid scrolls to it. The grid only scrolls when Find returns zero or
        ' more.
        If KeyBuscar <> 0 AndAlso dt2.Columns.Contains("IdAvance") Then
            Dim pos2 As Integer = bs2.Find("IdAvance", KeyBuscar)
            bs2.Position = pos2
            DGVBuscar.DataSource = bs2
            If pos2 >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos2
            End If

        End If
        ' Editing stays disabled from Inicia_campos until the first search finishes.
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Imprimir()
    End Sub
    Private Sub Inicia_campos()

        TxtDescripcion.Text = ""
        TxtObra.Text = IIf(VELTEVIK_varstr2 = "Dash", VELTEVIK_varstr3, VELTEVIK_Obra)
        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha
        ButtonEditar.Enabled = False


        ' With full-row selection and single select, CurrentCell identifies exactly one record for
        ' Editar.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False


        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        If xTipoAct = "Compras" Then
            Label1.Text = "Gestión de Compras Busqueda"
            Me.Text = "Gestión de Compras"
        Else
            Label1.Text = "Gestión de Costos Busqueda"
            Me.Text = "Gestión de Costos"
        End If

    End Sub
    Private Sub Inicia_Usuario()
        If xTipoAct = "Compras" Then
            ' The new-record button is disabled only when Valida_Usuario returns False for the
            ' permission that matches the type.
            If Valida_Usuario("G7", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        Else
            If Valida_Usuario("G8", 2) = False Then
                ButtonNuevo.Enabled = False
            End If

        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

    End Sub

    ''' <summary>
    ''' This button, like a cell content click below, always opens the editor in "Editar" mode,
    ''' whatever the current action is.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Editar("Editar")
    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Editar("Editar")
    End Sub
End Class
