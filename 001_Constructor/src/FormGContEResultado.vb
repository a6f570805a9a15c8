' Runs a report query for a chosen statement id, year, month and type, shows the rows in
' DGVBuscar, prints the same parameters through a Crystal Reports document, and opens a detail
' form for a picked row. On load the month and type lists are filled from VELTEVIK_Fecha. Buscar
' validates the inputs, fills the grid, and moves back to the row whose Cuenta equals KeyBuscar.
' Ver_Vouchers passes the year, month range and account to the detail form through the
' module-level VELTEVIK_LlaveActual variables and stores the account in KeyBuscar, so the next
' search returns to that row. Option Compare Text makes string comparisons such as ComboTipo.Text
' = "Acumulado" ignore case.
Option Compare Text

Public Class FormGContEResultado

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Account to reselect after a search; empty means no reselection. It is cleared on load and
    ''' set by Ver_Vouchers.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormGContEResultado_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormGContEResultado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormGContEResultado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' VELTEVIK_AccionActual is copied at load, before the help button changes it to "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub Buscar()
        ' Val gives 0 for empty or non-numeric text, so a blank id or the blank first month entry
        ' stops the search here.
        If Val(TxtIdERCabeza.Text) = 0 Then
            MsgBox("Debe especificar el E.Resultado.")
            Exit Sub
        End If
        If Val(ComboMes.Text) = 0 Then
            MsgBox("Debe especificar el Mes.")
            Exit Sub
        End If
        If ComboTipo.Text = "" Then
            MsgBox("Debe especificar el Tipo.")
            Exit Sub
        End If
        ' The connection must be open before the adapter below uses Conn; it is closed again right
        ' after Fill.
        Abre_Coneccion(False)
        Dim Consulta As String
        Consulta = "exec Rpt_Informe_contEResultados @Cliente,@Empresa,@IdERCabeza,@Ano,@Mes"
        Consulta = Consulta & ",@Tipo"
        Dim DS As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(Consulta, Conn)
        DS.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        DS.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        DS.SelectCommand.Parameters.AddWithValue("@IdERCabeza", Val(TxtIdERCabeza.Text))
        DS.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DS.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        DS.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        Dim BS As BindingSource = New BindingSource
        Dim DA As DataTable = New DataTable
        DS.Fill(DA)
        BS.DataSource = DA
        ' The grid is first bound to the bare DataTable; it is rebound to BS only when a key is
        ' set, so that BS.Position drives the current row.
        DGVBuscar.DataSource = BS.DataSource
        Cierra_Coneccion()
        If KeyBuscar <> "" Then
            ' Find returns -1 when no row matches. Scrolling is skipped in that case, because
            ' FirstDisplayedScrollingRowIndex does not accept a negative index.
            Dim index As Integer = BS.Find("Cuenta", KeyBuscar)
            BS.Position = index
            DGVBuscar.DataSource = BS
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If
        End If
    End Sub
    Private Sub Imprimir()
        Dim rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim F As New FormInformes
        Dim CantN As Integer
        CantN = Val(Lee_Opciones("CtaCantNiveles"))
        rp.Load(VELTEVIK_RutaInformes & "\" & "Inf_ContBEstadoResultado.rpt")
        rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim logoninfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim conninfo As New CrystalDecisions.Shared.ConnectionInfo
        ' Every table in the report gets the same server, database and credentials. Location is
        ' rewritten as database.dbo.table, so a table T in database X is read from X.dbo.T instead
        ' of the location saved in the .rpt file.
        For Each tabla In rp.Database.Tables
            With conninfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            logoninfo = tabla.LogOnInfo
            logoninfo.ConnectionInfo = conninfo
            tabla.ApplyLogOnInfo(logoninfo)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next

        ' The report receives the raw text of the boxes, while Buscar passes the id, year and
        ' month as numbers through Val.
        rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rp.SetParameterValue("@IdERCabeza", TxtIdERCabeza.Text)
        rp.SetParameterValue("@Ano", TxtAno.Text)
        rp.SetParameterValue("@Mes", ComboMes.Text)
        rp.SetParameterValue("@Tipo", ComboTipo.Text)

        F.CrystalReportViewer1.ReportSource = rp
        F.ShowDialog()

    End Sub
    Private Sub Inicia_campos()
        ' The year box is read-only, so searches and reports always use the year of VELTEVIK_Fecha.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
        ComboMes.Items.Add("")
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
        ' The month list defaults to the month of VELTEVIK_Fecha; a March date selects "3".
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Acumulado")
        ComboTipo.Items.Add("Mes de Proceso")
        ComboTipo.Text = "Acumulado"

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub
    Private Sub Inicia_Usuario()
    End Sub
    Private Sub ButtonAyudaEResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEResultado.Click
        Dim F As New FormBContEResulCabeza
        ' The picker form reads "Seleccionar" from the shared action. Both shared values are reset
        ' beforehand, so closing the picker without a choice leaves the id at 0, and Buscar then
        ' rejects it.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        F.ShowDialog()
        TxtIdERCabeza.Text = VELTEVIK_varnum1
        TxtDescripcion.Text = VELTEVIK_varstr1
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Ver_Vouchers()
    End Sub
    Private Sub Ver_Vouchers()
        Dim F As New FormInfContLMayorP
        ' A row must have a current cell, and that cell must be selected, before the detail form
        ' opens.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = TxtAno.Text
                ' The two types set different month ranges. With month 5, "Acumulado" passes 1 to
                ' 5, and "Mes de Proceso" passes 5 to 5.
                If ComboTipo.Text = "Acumulado" Then
                    VELTEVIK_LlaveActual2 = 1 'mes inicio
                Else
                    VELTEVIK_LlaveActual2 = ComboMes.Text 'mes inicio
                End If
                VELTEVIK_LlaveActual3 = ComboMes.Text 'mes final
                VELTEVIK_LlaveActual4 = DGVBuscar.Item("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value 'cuenta
                VELTEVIK_LlaveActual5 = "" 'idvale
                ' The account is remembered so that the next Buscar can scroll back to this row.
                KeyBuscar = DGVBuscar.Item("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
                F.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If
    End Sub

End Class
