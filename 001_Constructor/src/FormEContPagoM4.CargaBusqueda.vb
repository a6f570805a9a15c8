' Prepares a payment or account-analysis form and runs its searches. On load it sets column
' headers and filter combos to default values, fills the account combos and fields, and sets wide
' date ranges. Buscar calls the stored procedure TORVEREX_contAnalisisCuenta_Ver and binds the
' result to DGVBuscar. When a Rut is given, it then loads balances into DGVCuentasC through
' buscarCuenta. Last, buscar2 runs the same procedure into Grilla. Every query opens the shared
' Conn with Abre_Coneccion and closes it with Cierra_Coneccion. KeyBuscar, when nonzero, picks the
' row that each grid reselects after a reload.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Math



Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' ClearMemory runs on every close attempt, before the close completes, and the close is never
    ''' cancelled here.
    ''' </summary>
    Private Sub FormEContPagoM4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()

    End Sub

    Private Sub FormEContPagoM4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the exact text "Peru" shows the detracciones payment button.
        If VELTEVIK_Pais = "Peru" Then
            btnPagoDetracciones.Visible = True
        Else
            btnPagoDetracciones.Visible = False
        End If

        BuscarAtribMovUsuario()

        lblRutAnalisis.Text = VELTEVIK_NombreID
        ' The grid headers are looked up by column name, so renaming any of these columns breaks
        ' Load with a null reference.
        DGVBuscar.Columns("rut1").HeaderText = VELTEVIK_NombreID
        DGVCuentas.Columns("rut").HeaderText = VELTEVIK_NombreID
        DGVTesoVI.Columns("rutT").HeaderText = VELTEVIK_NombreID
        DGVDTE.Columns("RUTRecep").HeaderText = VELTEVIK_NombreID

        TxtAno.Text = Year(VELTEVIK_Fecha)

        ' A nonzero xidmovto taken here makes Load call Llena_Campos a second time further down,
        ' after TxtIdMovto is filled.
        widctacont = 0
        xidmovto = VELTEVIK_LlaveActual

        ' These four flags are reset before the four Llena_Cb calls below run.
        CuentaVIHaberConDatos = False
        CuentaDTEHaberConDatos = False

        CuentaVIDebeConDatos = False
        CuentaDTEDebeConDatos = False

        Llena_CbCuentaHaberVI()
        Llena_CbCuentaDebeVI()

        Llena_CbCuentaDebeDTE()
        Llena_CbCuentaHaberDTE()

        KeyBuscar = 0

        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Todos")
        ComboTipo.Items.Add("Solo pendientes")
        ' The combo's text, not its index, is sent as @Tipo, so "Solo pendientes" is the default
        ' filter value.
        ComboTipo.SelectedIndex = 1


        ' Binding the dictionary through a BindingSource shows each Value and returns its Key:
        ' picking "IFRS" gives SelectedValue "IF".
        Dim dsIfrs As New Dictionary(Of String, String)
        dsIfrs.Add("AM", "Ambos")
        dsIfrs.Add("IF", "IFRS")
        dsIfrs.Add("CO", "Contabilidad")
        cboIFRS.DataSource = New BindingSource(dsIfrs, Nothing)
        cboIFRS.DisplayMember = "Value"
        cboIFRS.ValueMember = "Key"


        ComboOperador.Items.Clear()
        ComboOperador.Items.Add("")
        ComboOperador.Items.Add("Desde-Hasta")
        ComboOperador.Items.Add("Lista solo ambas Cuentas")
        ' Index 2 is "Lista solo ambas Cuentas". Index 0 is blank, so choosing it sends @Operador
        ' as "".
        ComboOperador.SelectedIndex = 2

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Fecha Emision")
        ComboOrden.Items.Add(VELTEVIK_NombreID & "/Nº Documento")
        ComboOrden.Items.Add(VELTEVIK_NombreID & "/Fecha Vence")
        ' The second and third items include VELTEVIK_NombreID, so the @Orden text sent varies with it.
        ' Default index 4 is "Debe-Haber".
        ComboOrden.Items.Add("Clasificador/Fecha")
        ComboOrden.Items.Add("Debe-Haber")
        ComboOrden.SelectedIndex = 4

        WModif_Detalle = True
        xidmovtodet = 0

        Inicia_campos()

        ' The fields are loaded before Suma totals them and before Activa_Campos(3) sets which
        ' fields are editable.
        Llena_Campos()
        Suma()

        Activa_Campos(3)

        TextBox2.Text = VELTEVIK_Fecha.Month.ToString()
        TextBox1.Text = VELTEVIK_Fecha.Year.ToString()

        ' Day and month are both 01, so these literals give January 1 under either date order in
        ' the current culture.
        DTPFechaInicio.Value = CDate("01/01/2000")
        DTPFechaFin.Value = CDate("01/01/2030")

        DTPFechaInicioVou.Value = CDate("01/01/2000")
        DTPFechaFinVou.Value = CDate("01/01/2030")

        If xidmovto <> 0 Then
            TxtIdMovto.Text = xidmovto
            Llena_Campos()
        End If

        ' Uses TxtMes and TxtAno as they stand after the setup above. TxtAno holds the year of
        ' VELTEVIK_Fecha.
        If PeriodoLVoucher(Me.TxtMes.Text, Me.TxtAno.Text) Then
            booPeriodoLVoucher = True
        Else
            booPeriodoLVoucher = False
        End If


    End Sub

    ''' <summary>
    ''' Runs the analysis query into DGVBuscar, then refreshes the balances (when a Rut is set) and
    ''' the second grid.
    ''' </summary>
    Private Sub Buscar()

        Call Abre_Coneccion(False)

        Dim xsql As String
        xsql = "exec TORVEREX_contAnalisisCuenta_Ver @Cliente,@Empresa,@Ano"
        xsql = xsql & ",@Cuenta"
        xsql = xsql & ",@Clasificador"
        xsql = xsql & ",@Rut"
        xsql = xsql & ",@Tipo"
        xsql = xsql & ",@Mes"
        xsql = xsql & ",@Orden"
        xsql = xsql & ",@Cuenta1"
        xsql = xsql & ",@FechaInicio"
        xsql = xsql & ",@FechaFin"
        xsql = xsql & ",@CResultado"
        xsql = xsql & ",@Operador"
        ' A literal empty string is passed as a 13th positional argument, which buscar2's call
        ' does not include.
        xsql = xsql & ",''"

        Dim da As New SqlDataAdapter(xsql, Conn)
        Dim ds As New BindingSource
        Dim dt As New DataTable

        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' The year always comes from VELTEVIK_Fecha, not from TxtAno, so editing TxtAno does not change
        ' the year searched.
        da.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        ' Both IIf branches come to the trimmed text, so a blank box is sent as "". For example, "
        ' 1101 " is sent as "1101".
        da.SelectCommand.Parameters.AddWithValue("@Cuenta", IIf(TxtCuenta.Text.Trim() <> "", TxtCuenta.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Clasificador", IIf(TxtClasificador.Text.Trim() <> "", TxtClasificador.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Rut", IIf(TxtRut.Text.Trim() <> "", TxtRut.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text.Trim() <> "", ComboTipo.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Mes", IIf(TxtMes.Text.Trim() <> "", TxtMes.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Orden", IIf(ComboOrden.Text.Trim() <> "", ComboOrden.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Cuenta1", IIf(TxtCuenta1.Text.Trim() <> "", TxtCuenta1.Text.Trim(), ""))
        ' Dates are sent as culture-formatted text from DateTime.ToString, not as date values.
        ' That text is never empty, so the first branch is always taken.
        da.SelectCommand.Parameters.AddWithValue("@FechaInicio", IIf(DTPFechaInicio.Value.ToString().Trim() <> "", DTPFechaInicio.Value.ToString().Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@FechaFin", IIf(DTPFechaFin.Value.ToString().Trim() <> "", DTPFechaFin.Value.ToString().Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text.Trim() <> "", TxtCResultado.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Operador", IIf(ComboOperador.Text.Trim() <> "", ComboOperador.Text.Trim(), ""))

        da.SelectCommand.CommandTimeout = 500

        ' If Fill throws, the message is shown, ds.DataSource stays Nothing and DGVBuscar is
        ' unbound below.
        Try
            da.Fill(dt)
            ds.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        DGVBuscar.DataSource = ds.DataSource
        DGVBuscar.Refresh()

        ' Find returns the index of the first row whose IDmovtodet equals KeyBuscar, or -1. The
        ' grid is rebound to the BindingSource so its current row follows Position. It scrolls
        ' only when a match is found.
        If KeyBuscar = 0 Then
        Else
            Dim obj As Integer
            obj = ds.Find("IDmovtodet", KeyBuscar)
            ds.Position = obj
            DGVBuscar.DataSource = ds
            If obj >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = obj
        End If

        ' The balance lookup is skipped when the Rut box is empty. buscar2 still runs after it.
        If TxtRut.Text <> "" Then
            Call buscarCuenta()
        End If


        Call buscar2()


    End Sub

    ''' <summary>
    ''' Loads balances for one Rut over the chosen date range into DGVCuentasC. ButtonVerCC is
    ''' enabled only when rows come back.
    ''' </summary>
    Private Sub buscarCuenta()
        Me.Cursor = Cursors.WaitCursor
        Call Abre_Coneccion(False)
        Dim xsql As String = ""
        xsql = "TORVEREX_CtaCteIntegrales_AnalizaSaldo @Cliente,@Empresa,@Rut,@Ano,@FechaInicio,@FechaFin"

        Dim da As New SqlDataAdapter(xsql, Conn)
        Dim ds As New BindingSource
        Dim dt As New DataTable

        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text.Trim())
        ' The year is passed as an Integer here, while Buscar and buscar2 pass it as a string.
        da.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        da.SelectCommand.Parameters.AddWithValue("@FechaInicio", DTPFechaInicio.Value.ToString().Trim())
        da.SelectCommand.Parameters.AddWithValue("@FechaFin", DTPFechaFin.Value.ToString().Trim())

        Try
            da.SelectCommand.CommandTimeout = 5000
            da.Fill(dt)
            ' DataTable.Copy keeps schema and rows apart from the bound table, so dtexpCtas keeps
            ' this result even if the grid's table changes.
            dtexpCtas = dt.Copy
            ds.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        Me.Cursor = Cursors.Default
        DGVCuentasC.DataSource = ds.DataSource
        DGVCuentasC.Refresh()
        If DGVCuentasC.Rows.Count <> 0 Then
            ButtonVerCC.Enabled = True
        Else
            ButtonVerCC.Enabled = False
        End If

        Call Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Runs the same stored procedure and filters as Buscar, but without the trailing empty
    ''' argument and with a 5000-second timeout, and binds the result to Grilla.
    ''' </summary>
    Private Sub buscar2()

        Me.Cursor = Cursors.WaitCursor
        Call Abre_Coneccion(False)

        Dim xsql As String
        xsql = "exec TORVEREX_contAnalisisCuenta_Ver @Cliente,@Empresa,@Ano"
        xsql = xsql & ",@Cuenta"
        xsql = xsql & ",@Clasificador"
        xsql = xsql & ",@Rut"
        xsql = xsql & ",@Tipo"
        xsql = xsql & ",@Mes"
        xsql = xsql & ",@Orden"
        xsql = xsql & ",@Cuenta1"
        xsql = xsql & ",@FechaInicio"
        xsql = xsql & ",@FechaFin"
        xsql = xsql & ",@CResultado"
        xsql = xsql & ",@Operador"

        Dim da As New SqlDataAdapter(xsql, Conn)
        Dim ds As New BindingSource
        Dim dt As New DataTable

        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        da.SelectCommand.Parameters.AddWithValue("@Cuenta", IIf(TxtCuenta.Text.Trim() <> "", TxtCuenta.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Clasificador", IIf(TxtClasificador.Text.Trim() <> "", TxtClasificador.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Rut", IIf(TxtRut.Text.Trim() <> "", TxtRut.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text.Trim() <> "", ComboTipo.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Mes", IIf(TxtMes.Text.Trim() <> "", TxtMes.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Orden", IIf(ComboOrden.Text.Trim() <> "", ComboOrden.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Cuenta1", IIf(TxtCuenta1.Text.Trim() <> "", TxtCuenta1.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@FechaInicio", IIf(DTPFechaInicio.Value.ToString().Trim() <> "", DTPFechaInicio.Value.ToString().Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@FechaFin", IIf(DTPFechaFin.Value.ToString().Trim() <> "", DTPFechaFin.Value.ToString().Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text.Trim() <> "", TxtCResultado.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Operador", IIf(ComboOperador.Text.Trim() <> "", ComboOperador.Text.Trim(), ""))

        da.SelectCommand.CommandTimeout = 5000

        Me.Cursor = Cursors.WaitCursor
        Try
            da.Fill(dt)
            ds.DataSource = dt
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        Grilla.DataSource = ds.DataSource

        DGVBuscar.Refresh()

        ' When KeyBuscar is not found, Find gives -1 and Rows(-1) throws. The empty Catch lets the
        ' search finish with no row activated.
        If KeyBuscar = 0 Then
        Else
            Dim obj As Integer
            obj = ds.Find("IDmovtodet", KeyBuscar)
            Try
                ds.Position = obj
                Grilla.Rows(obj).Cells("IDmovtodet").Activate()
            Catch ex As Exception
            End Try
        End If
        ' The cursor is reset here whether or not the Fill failed.
        Me.Cursor = Cursors.Default

    End Sub


End Class
