' A Windows form for looking up payroll variables and their per-employee values for the current
' global client, company and result set. On load it copies the global action into the form, fills
' the month list and defaults month and year from a global date. The search button then builds a
' parameterized query with optional filters for each non-empty box, fills it on the shared
' connection and binds the rows to the grid. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Public Class FormERemRevision
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Private Sub FormERemRevision_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormERemRevision_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemRevision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Label2.Text = VELTEVIK_NombreIdPersona
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' Because both boxes must be empty to block the search, month and year alone are never
        ' enough to run it.
        If Txtrut.Text = "" And TxtCodVar.Text = "" Then
            MsgBox("Debe Ingresar Rut y/o Código de Variable")
        Else
            Buscar()
        End If

    End Sub
    Private Sub Buscar()
        Dim Sql As String
        Dim Dt As DataTable
        Dim Bs As BindingSource
        Dim Da As SqlDataAdapter

        Abre_Coneccion(False)

        ' The inner join pairs each variable with every remficha row of the same client, company,
        ' year and month. The left join keeps a pair even when no stored value exists, so Valor
        ' comes back null for it.
        Sql = "select a.codvar,a.nombre,a.nalias,a.detformula,a.camposformula,b.rut ,b.Nombre as Empleado,c.Valor from remvaraibles a "
        Sql = Sql & "inner join remficha b on a.cliente=b.cliente and a.empresa=b.empresa and a.ano=b.ano and a.mes=b.mes "
        Sql = Sql & "left join remvariablesvalor c on a.Codvar=c.Codvar and b.IdFicha=c.IdFicha and a.ano=c.ano and a.mes=c.mes "
        Sql = Sql & "where a.Cliente=@Cliente and a.Empresa=@Empresa and b.cresultado =@CResultado"

        ' Each clause added here needs its parameter added under the same condition below, or the
        ' command will reference an undeclared parameter. Example: code "SUEL" matches any codvar
        ' containing SUEL.
        If TxtCodVar.Text <> "" Then
            Sql = Sql & " and a.CodVar like '%' + @CodVar + '%'"
        End If

        If Txtrut.Text <> "" Then
            Sql = Sql & " and b.rut like '%' + @Rut + '%'"
        End If

        If ComboMes.Text <> "" Then
            Sql = Sql & " and a.Mes=@Mes"
        End If

        If TxtAno.Text <> "" Then
            Sql = Sql & " and a.ano=@Ano"
        End If
        Sql = Sql & " Order by a.codvar,b.IdFicha"

        Da = New SqlDataAdapter(Sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", CStr(VELTEVIK_Cliente))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", CStr(VELTEVIK_Empresa))
        Da.SelectCommand.Parameters.AddWithValue("@CResultado", CStr(VELTEVIK_CResultado))
        If TxtCodVar.Text <> "" Then
            Da.SelectCommand.Parameters.AddWithValue("@CodVar", TxtCodVar.Text)
        End If
        If Txtrut.Text <> "" Then
            Da.SelectCommand.Parameters.AddWithValue("@Rut", Txtrut.Text)
        End If
        If ComboMes.Text <> "" Then
            Da.SelectCommand.Parameters.AddWithValue("@Mes", ComboMes.Text)
        End If
        If TxtAno.Text <> "" Then
            Da.SelectCommand.Parameters.AddWithValue("@Ano", TxtAno.Text)
        End If
        Bs = New BindingSource
        Dt = New DataTable
        ' The timeout is in seconds.
        Da.SelectCommand.CommandTimeout = 5000
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        ' KeyBuscar is set to empty on load and is not changed anywhere in this file. Find returns
        ' -1 when no row matches, so scrolling is skipped in that case. The grid is rebound to the
        ' BindingSource so that the chosen position applies to it.
        If KeyBuscar <> "" Then
            Dim Posicion As Integer
            Posicion = Bs.Find("CodVar", KeyBuscar)
            Bs.Position = Posicion

            DGVBuscar.DataSource = Bs
            If Not Posicion < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Posicion
            End If
        End If
    End Sub
    Private Sub Imprimir()

    End Sub
    Private Sub Inicia_campos()
        Txtrut.Text = ""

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

        ' Month returns a number, shown as text such as "3" for a March date, which matches one of
        ' the items above.
        ComboMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub
    Private Sub Inicia_Usuario()
    End Sub
    Private Sub DGVBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click

    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda

        ' The form's name is stored in the shared key before the help form opens.
        VELTEVIK_LlaveActual = "FormERemRevision"
        Ayuda.Show()
    End Sub
End Class
