' A search screen for resources: the filter boxes and combos are sent as parameters to a stored
' procedure, and the rows that come back fill DGVBuscar. The current grid row then drives editing,
' selecting for a caller, or printing a report with the same filters. Global VELTEVIK_ variables
' carry state between this form and its dialogs. AccionActual gives a dialog its mode, LlaveActual
' and varstr1 carry keys, and varstr1 to varstr4 with varnum1 return a selected row. KeyBuscar
' tells Buscar which row to reposition on after each reload. Option Compare Text makes string
' tests such as the "Seleccionar" checks case-insensitive.
Option Compare Text

Public Class FormVRecursosB
    Public MOD_AccionActual As String
    Public KeyBuscar As String

    Private Sub FormBRecursos_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, including after any child dialog
        ' closes, so the grid is requeried with the current filters. On first display it follows
        ' Load, which has already searched once.
        Buscar()
    End Sub

    Private Sub FormBRecursos_FormClosing(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                          Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keep a copy of the opening mode. Nuevo, Editar and ButtonAyudaClase_Click all overwrite
        ' VELTEVIK_AccionActual before their dialogs.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        ' This must come after Inicia_campos, which blanks TxtIdRec, so that the first search is
        ' filtered by the incoming id.
        TxtIdRec.Text = VELTEVIK_LlaveActual6
        Inicia_Usuario()
        Buscar()
        ' Returning a row to a caller only makes sense when the form was opened in select mode.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False
        End If
    End Sub

    'Boton Editar
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub


    'Boton Buscar
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    'Boton Nuevo
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    'Boton Seleccionar
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    'Boton Imprimir
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    'DoubleClick
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' A double-click does whatever the opening mode calls for, so a picker returns the row and
        ' a browser opens it for editing.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    'Nuevo Registro
    Private Sub Nuevo()
        Dim Forma As New FormVRecursosE

        VELTEVIK_AccionActual = "Nuevo"
        ' VELTEVIK_varstr1 is cleared so that a value left by an earlier selection is not taken as the
        ' key to reposition on.
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""
        Forma.ShowDialog()
        Forma.Dispose()
        ' Buscar repositions only if the dialog left a non-empty key in VELTEVIK_varstr1. With an
        ' empty key the grid just reloads.
        KeyBuscar = VELTEVIK_varstr1
        Buscar()
    End Sub

    'Editar_Registro
    Private Sub Editar(ByVal Param As String)
        Dim Forma As New FormVRecursosE

        ' Nothing happens unless a current cell exists and is selected. With FullRowSelect this
        ' means one row is selected, and the unused dialog is disposed at the end.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    ' This key makes the reload that follows the dialog return to the same record.
                    KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    Forma.ShowDialog()
                Else
                    If Param = "Seleccionar" Then
                        ' In select mode the row's fields are copied to globals for the caller and
                        ' this form closes. Exit Sub skips the second Dispose below.
                        VELTEVIK_varstr1 = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr2 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr3 = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr4 = DGVBuscar("TipoCosto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum1 = DGVBuscar("tarifaneta", DGVBuscar.CurrentCell.RowIndex).Value
                        Forma.Dispose()
                        Close()
                        Exit Sub
                    End If
                End If
            End If

        End If
        Forma.Dispose()
    End Sub

    'Buscar_Fichas
    Private Sub Buscar()
        Dim marcoSQL As String
        Dim da As SqlClient.SqlDataAdapter
        Dim bs As BindingSource
        Dim tabla As DataTable

        ' Conn is opened here and closed after the fill whether or not it failed, since the Catch
        ' swallows the error.
        Abre_Coneccion(False)

        ' The nine parameters are positional, so their order must match the procedure's parameter
        ' list.
        marcoSQL = "exec TORVEREX_Ventamrecursos_buscar @cliente,@empresa"
        marcoSQL = marcoSQL & ",@idrec"
        marcoSQL = marcoSQL & ",@nombre"
        marcoSQL = marcoSQL & ",@clase"
        marcoSQL = marcoSQL & ",@nombreclase"
        marcoSQL = marcoSQL & ",@tipocosto"
        marcoSQL = marcoSQL & ",@constock"
        marcoSQL = marcoSQL & ",@vigente"

        da = New SqlClient.SqlDataAdapter(marcoSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' Both IIf branches give the same text, so an empty box sends an empty string rather than
        ' DBNull.
        da.SelectCommand.Parameters.AddWithValue("@idrec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombreclase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@tipocosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@constock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))
        bs = New BindingSource
        tabla = New DataTable
        ' If the fill fails, the message is shown and the empty table is still bound, which clears
        ' the grid.
        Try
            da.Fill(tabla)
            bs.DataSource = tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" Then
            Dim p As Integer
            ' Find returns -1 when no IdRec matches. For example, a key found in the sixth row
            ' gives p = 5, and that row is scrolled to the top. With -1 no scroll is attempted.
            p = bs.Find("IdRec", KeyBuscar)
            bs.Position = p
            ' The grid is rebound to the BindingSource so that its current row follows
            ' bs.Position.
            DGVBuscar.DataSource = bs
            If p >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = p
            End If
        End If

        ' Editar stays disabled from Inicia_campos until a search has run.
        ButtonEditar.Enabled = True
    End Sub

    'Imprimir
    Private Sub Imprimir()
        Dim Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim fMuestra As New FormInformes
        Dim miTabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim CInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim Tinfo As CrystalDecisions.Shared.TableLogOnInfo

        Reporte.Load(VELTEVIK_RutaInformes & "\Lis_VentaRecursos.rpt")

        'Informes
        Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' The stored logon and location of every table in the report are replaced, so the report
        ' reads from the configured server and database.
        For Each miTabla In Reporte.Database.Tables
            With CInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Tinfo = miTabla.LogOnInfo
            Tinfo.ConnectionInfo = CInfo
            miTabla.ApplyLogOnInfo(Tinfo)
            miTabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table name is prefixed with the configured database and the dbo schema.
            miTabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & miTabla.Name
        Next

        ' These report parameters mirror the search filters so the printout matches the grid. Here
        ' the raw control text is passed.
        Reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Reporte.SetParameterValue("@idrec", TxtIdRec.Text)
        Reporte.SetParameterValue("@nombre", TxtNombre.Text)
        Reporte.SetParameterValue("@clase", TxtClase.Text)
        Reporte.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        Reporte.SetParameterValue("@vigente", ComboVigente.Text)
        Reporte.SetParameterValue("@constock", ComboConStock.Text)
        Reporte.SetParameterValue("@tipocosto", ComboTipoCosto.Text)

        fMuestra.CrystalReportViewer1.ReportSource = Reporte
        fMuestra.ShowDialog()
        fMuestra.Dispose()
    End Sub

    'Inicializa y asigna los elementos en el form
    Private Sub Inicia_campos()
        Dim NombreClase As String

        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        ' The class-name filter starts from a stored option rather than empty.
        NombreClase = Lee_Opciones("DefNombreClase")
        TxtNombreClase.Text = NombreClase

        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ' The blank first entry lets the user leave the cost type unfiltered. The next six entries
        ' are aTipoCosto(0) to aTipoCosto(5).
        ComboTipoCosto.Items.Add("")
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' Index 1 selects "Si", so the first search is filtered on that value rather than left
        ' blank.
        ComboVigente.SelectedIndex = 1

        ButtonEditar.Enabled = False

        ' With full-row, single selection, Editar's check of CurrentCell.Selected always refers to
        ' exactly one row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    'Asigna y verifica los permisos del usuario
    Private Sub Inicia_Usuario()
    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim Forma As New FormVRecursosClaseE
        ' TxtClase is assigned VELTEVIK_varstr1 unconditionally. If the picker leaves it unset, the
        ' class filter ends up empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        Forma.Dispose()
        ' The class filter takes whatever the picker left in varstr1, which was cleared
        ' beforehand.
        TxtClase.Text = VELTEVIK_varstr1
    End Sub

End Class
