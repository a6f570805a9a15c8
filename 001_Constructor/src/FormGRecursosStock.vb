' Lists warehouse resource stock for the current client, company and site, filtered by resource
' code, name, class and class name, and shows the balance of the row in focus. Load captures the
' shared mode, clears the filters and runs the first search. The mode decides whether the form
' works as a picker that returns a resource or as a launcher for the stock-issue forms. Data
' passes between this form and the dialogs it opens through shared VELTEVIK_ globals: a handler
' writes the inputs, opens the dialog modally and reads the results after it closes. Each query
' opens and closes the shared connection around itself, and Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormGRecursosStock
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdRec value that Buscar tries to bring into view after reloading the grid; when it is empty,
    ''' the grid is not repositioned.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormGRecursosStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormGRecursosStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions use the configured warehouse alias, so the same form reads correctly whatever
        ' that alias is.
        ButtonSalidaBodega.Text = "Salida de " & VELTEVIK_AliasBodega
        Text = "Recursos Stock " & VELTEVIK_AliasBodega
        Label1.Text = "Recursos Stock " & VELTEVIK_AliasBodega

        ' VELTEVIK_AccionActual is shared, and the help and issue buttons overwrite it before opening
        ' their dialogs. The mode is therefore captured once here, and later checks use this copy.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""

        Inicia_campos()
        Inicia_Usuario()

        ' The first search runs with every text filter empty, since Inicia_campos has just cleared
        ' them.
        Buscar(1)
        ' Because of Option Compare Text, "seleccionar" in any letter case also selects picker
        ' mode, which shows only the select button.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
            ButtonSalidaBodega.Visible = False
            ButtonSPartidaCompleta.Visible = False
            ButtonSVariasUbic.Visible = False
        Else
            ButtonSeleccionar.Visible = False
            ButtonSalidaBodega.Visible = True
            ButtonSPartidaCompleta.Visible = True
            ButtonSVariasUbic.Visible = True
        End If

    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar(0)
    End Sub
    Private Sub Recalcula()
        Abre_Coneccion()
        Dim cmd As New SqlCommand
        ' CommandTimeout is in seconds, so 15000 lets this site-wide procedure run for over four
        ' hours instead of the 30-second default.
        cmd.CommandText = "exec TORVEREX_Rehace_RecursosBodega @Cliente, @Empresa, @Obra"
        ' Concatenating with "" turns a Nothing global into an empty string, so the parameter
        ' always carries a value.
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()
    End Sub
    Private Sub Buscar(n As Integer)
        Abre_Coneccion()
        If n = 1 Then
        End If

        Dim ssql As String
        ' EXEC binds these arguments by position, so the order of the seven placeholders must
        ' match the procedure's parameter order, not just their names.
        ssql = "exec TORVEREX_BodMovtosStock_Ver2 @Cliente,@Empresa,@Obra"

        ssql = ssql & ",@IdRec"
        ssql = ssql & ",@Nombre"

        ssql = ssql & ",@Clase"
        ssql = ssql & ",@NombreClase"
        ssql = ssql & ",@SoloSaldo"
        Dim cm1 As New SqlDataAdapter(ssql, Conn)
        cm1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cm1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cm1.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cm1.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        cm1.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        cm1.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        cm1.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        ' SoloSaldo is sent as the string "0" when the all-records option is checked and "1"
        ' otherwise.
        cm1.SelectCommand.Parameters.AddWithValue("@SoloSaldo", CStr(IIf(RbtnTodosRegistros.Checked, 0, 1)))
        Dim dbs1 As New BindingSource()
        Dim dt1 As New DataTable
        cm1.Fill(dt1)
        dbs1.DataSource = dt1
        ' The grid is bound to the table itself; it is rebound through the BindingSource only when
        ' a key must be located.
        DGVBuscar.DataSource = dbs1.DataSource
        Cierra_Coneccion()

        If KeyBuscar <> "" Then
            Dim nPos As Integer
            ' Find returns -1 when no row has that IdRec, so the grid scrolls only on a match.
            nPos = dbs1.Find("IdRec", KeyBuscar)
            dbs1.Position = nPos
            DGVBuscar.DataSource = dbs1
            If nPos >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = nPos
        End If
    End Sub
    Private Sub Imprimir()
        Dim frp As New Reporting(VELTEVIK_Cliente)
        Try
            Dim Rpt As String = "Imp_ListadoStockRecursoBodega"
            frp.BuscaReporte(VELTEVIK_Empresa, Rpt)
            ' Each report parameter is a three-item list of name, value and False, which List(Of
            ' String) stores as the text "False"; the lists are added in the order shown.
            Dim lts_par As New ArrayList
            Dim lts_par1 As List(Of String)
            ' agrega valor a los parametros

            lts_par1 = New List(Of String)
            lts_par1.Add("Empresa")
            lts_par1.Add(VELTEVIK_Empresa)
            lts_par1.Add(False)
            lts_par.Add(lts_par1)


            lts_par1 = New List(Of String)
            lts_par1.Add("Obra")
            lts_par1.Add(VELTEVIK_Obra)
            lts_par1.Add(False)
            lts_par.Add(lts_par1)

            Dim vIdRec As String = TxtIdRec.Text
            lts_par1 = New List(Of String)
            lts_par1.Add("IdRec")
            lts_par1.Add(vIdRec)
            lts_par1.Add(False)
            lts_par.Add(lts_par1)

            Dim vNombre As String = TxtNombre.Text
            lts_par1 = New List(Of String)
            lts_par1.Add("Nombre")
            lts_par1.Add(vNombre)
            lts_par1.Add(False)
            lts_par.Add(lts_par1)

            Dim vIdClase As String = TxtClase.Text
            lts_par1 = New List(Of String)
            lts_par1.Add("Clase")
            lts_par1.Add(vIdClase)
            lts_par1.Add(False)
            lts_par.Add(lts_par1)

            Dim vNombreClase As String = TxtNombreClase.Text
            lts_par1 = New List(Of String)
            lts_par1.Add("NombreClase")
            lts_par1.Add(vNombreClase)
            lts_par1.Add(False)
            lts_par.Add(lts_par1)

            ' carga parametros
            frp.CargaParametros(lts_par)
            ' The report opens modally, and an exception from the lookup, the parameter load or
            ' the display is caught and shown as a trimmed error message.
            frp.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtBodega.Text = ""

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The Obra column header takes the configured site label, matched by column name
        ' regardless of letter case.
        For Each col As DataGridViewColumn In DGVBuscar.Columns
            If col.Name = "Obra" Then
                col.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub
    Private Sub Inicia_Usuario()


    End Sub
    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        ' The picker returns its choice in VELTEVIK_varstr1, which is cleared first, so closing
        ' the dialog without a choice empties TxtBodega; the current site is passed in
        ' VELTEVIK_LlaveActual.
        Dim f As New FormBObraBodegas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        f.ShowDialog()
        TxtBodega.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim f As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' This overwrites the shared mode, which is why Load keeps its own copy in
        ' MOD_AccionActual.
        VELTEVIK_AccionActual = "Seleccionar1"
        f.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonKardex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKardex.Click
        Dim f As New FormGRecursosKardex
        ' A row must be in focus and selected; the kardex form then receives its IdRec in
        ' VELTEVIK_LlaveActual and the typed warehouse in VELTEVIK_LlaveActual2.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtBodega.Text
                f.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub ButtonSalidaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalidaBodega.Click
        ' Issues need a site, so an empty VELTEVIK_Obra stops here with a message that uses the
        ' site label.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim & ".")
            Exit Sub
        End If
        Dim f As New FormEBodSalida
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' Each issue form receives a different aTipoBod entry in LlaveActual2: index 3 here, and 0
        ' and 1 in the two handlers below; only this one also clears LlaveActual3.
        VELTEVIK_LlaveActual2 = aTipoBod(3)
        VELTEVIK_LlaveActual3 = ""
        f.ShowDialog()
    End Sub
    Private Sub ButtonSPartidaCompleta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSPartidaCompleta.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim & ".")
            Exit Sub
        End If
        Dim f As New FormEBodSalidaPComp
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = aTipoBod(0)
        f.ShowDialog()
    End Sub
    Private Sub ButtonSVariasUbic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSVariasUbic.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim & ".")
            Exit Sub
        End If
        Dim f As New FormEBodSalidaVUbic
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = aTipoBod(1)
        f.ShowDialog()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        ' Without a selected row, the click does nothing and the form stays open.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' Results go back to the caller through VELTEVIK_varstr1 to 3, holding code, name and
                ' unit.
                VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value    'IdRec
                VELTEVIK_varstr2 = DGVBuscar.Item("NombreRec", DGVBuscar.CurrentCell.RowIndex).Value    'Nombre Recurso
                VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value    'Unidad
                Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A click that also changes the selection raises both this event and SelectionChanged, so
    ''' Busca_Datos_Rec runs once for each.
    ''' </summary>
    Private Sub DGVBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click
        Busca_Datos_Rec()
    End Sub
    Private Sub DGVBuscar_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        Busca_Datos_Rec()
    End Sub
    ''' <summary>
    ''' Fills the detail boxes for the selected row in two round trips. The first reads the site
    ''' record and leaves with a message if there is none. The second runs the per-resource
    ''' procedure for that IdRec and shows the returned Saldo.
    ''' </summary>
    Private Sub Busca_Datos_Rec()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                Dim vIdRec As String = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                Dim vIdPptoTrab As Long = 0

                Abre_Coneccion()
                Dim cmd1 As New SqlCommand
                cmd1.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
                cmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                cmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                cmd1.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
                cmd1.Connection = Conn
                Dim reader As SqlDataReader = cmd1.ExecuteReader()
                If reader.Read Then
                    ' A null IdPptoTrabajo is read as 0.
                    vIdPptoTrab = IIf(System.DBNull.Value.Equals(reader.Item("IdPptoTrabajo")) = True, 0, reader.Item("IdPptoTrabajo"))
                    reader.Close()
                    Cierra_Coneccion()
                Else
                    reader.Close()
                    Cierra_Coneccion()
                    MsgBox("No encontro " & VELTEVIK_NombreCR.Trim & ".")
                    Exit Sub
                End If
                reader.Close()
                Cierra_Coneccion()
                TxtIdRecA.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombreA.Text = DGVBuscar.Item("NombreRec", DGVBuscar.CurrentCell.RowIndex).Value

                Abre_Coneccion()
                Dim cmd4 As New SqlCommand
                cmd4.CommandText = "exec TORVEREX_Rehace_RecursosBodegaUno @Cliente, @Empresa, @Obra, @Extra, @IdRec"
                cmd4.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                cmd4.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                cmd4.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
                cmd4.Parameters.AddWithValue("@Extra", "")
                cmd4.Parameters.AddWithValue("@IdRec", vIdRec & "")
                cmd4.Connection = Conn
                Dim reader4 As SqlDataReader = cmd4.ExecuteReader()
                If reader4.Read Then
                    ' A null Saldo and an empty result both show 0.
                    TxtSaldoA.Text = IIf(System.DBNull.Value.Equals(reader4.Item("Saldo")) = True, 0, reader4.Item("Saldo"))
                Else
                    TxtSaldoA.Text = 0
                End If
                reader4.Close()
                Cierra_Coneccion()
                ' The text is parsed and reformatted with four decimals in the current culture;
                ' for example, a Saldo of 12.5 shows as 12.5000.
                TxtSaldoA.Text = CDbl(TxtSaldoA.Text).ToString("N4")

            End If
        End If
    End Sub

End Class
