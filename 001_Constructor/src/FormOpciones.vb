Imports Constructor.ClsFunciones
Imports Excel = Microsoft.Office.Interop.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormOpciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of these declarations has no effect on the form. Layout comes from each control's
    ''' own properties, tab order from TabIndex, and which control sits on top from the order
    ''' controls are added to their parent's Controls collection.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ButtonCCIeditar As System.Windows.Forms.Button
    Friend WithEvents ButtonCCINuevo As System.Windows.Forms.Button
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents comboDteAnalisis As System.Windows.Forms.ComboBox
    Friend WithEvents comboCantidadF As System.Windows.Forms.ComboBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents ComboVencimientoF As System.Windows.Forms.ComboBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents comboFDesde As System.Windows.Forms.ComboBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents ComboRefCC As System.Windows.Forms.ComboBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents comboPago As System.Windows.Forms.ComboBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    ''' <summary>
    ''' This column field follows the same rule as the other grid columns. Its identifier and its
    ''' Name property are independent, so changing one does not change the other.
    ''' </summary>
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboRefOc As System.Windows.Forms.ComboBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents ComboFeHasta As System.Windows.Forms.ComboBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents ComboNotaVenta As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The generic identifiers DataGridViewTextBoxColumn2, 3 and 5 are field names only. Code that
    ''' finds these columns by name through a grid's Columns collection matches the Name property,
    ''' not these identifiers.
    ''' </summary>
    Friend WithEvents IDCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents ComboFlete As System.Windows.Forms.ComboBox
    Friend WithEvents CboNombreObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents txtiddet As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents ComboDD As System.Windows.Forms.ComboBox
    Friend WithEvents ComboAnosAnteriores As System.Windows.Forms.ComboBox
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents ComboUsarCtasFavoritas As System.Windows.Forms.ComboBox
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents ComboValidaIniPartida As System.Windows.Forms.ComboBox
    Friend WithEvents ComboValidaVoucherDesc As System.Windows.Forms.ComboBox
    Friend WithEvents Label159 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public fields can be read and written by any code that holds a reference to this form. This
    ''' string is Nothing until assigned. The Visual Basic = and &lt;&gt; operators treat Nothing as
    ''' equal to "", but calling a member such as Trim or Length on it throws
    ''' NullReferenceException.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so it can hold a key of any type and is Nothing until set. With Option Strict
    ''' On, every use as a number or string needs an explicit conversion. With it Off, operations
    ''' bind at run time, so a key of the wrong type fails only when that line runs.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Long fields start at 0, so code that reads them before assignment sees 0. Nothing here tells
    ''' an unset field apart from one deliberately set to 0.
    ''' </summary>
    Public widctacont As Long
    Public widctacont1 As Long
    ''' <summary>
    ''' Private members of a partial class are visible in every part of the class but not outside
    ''' it. Like the public string above, this is Nothing until assigned, and = "" is True for it in
    ''' that state.
    ''' </summary>
    Private Pais As String
    ''' <summary>
    ''' Name of an account of the chart (mplancuenta) of the year of VELTEVIK_Fecha; "" when unknown.
    ''' </summary>
    Private Function Nombre_Cuenta(ByVal Cuenta As String) As String
        Nombre_Cuenta = ""
        If Cuenta.Trim = "" Then Exit Function
        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        Comando.Parameters.AddWithValue("@Cuenta", Cuenta)
        Dim resp As SqlClient.SqlDataReader = Comando.ExecuteReader
        If resp.Read Then Nombre_Cuenta = IIf(IsDBNull(resp.Item("Nombre")), "", resp.Item("Nombre"))
        resp.Close()
        Call Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Names of the accounts of the options (works, costs, invoices of advances and retentions).
    ''' </summary>
    Private Sub BuscarCuentas()
        TxtNombreCuenta.Text = Nombre_Cuenta(TxtCuenta.Text)
        TxtNombreCuentaCostos.Text = Nombre_Cuenta(TxtCuentaCostos.Text)
        TxtNombreCuentaFacAdelantoEP.Text = Nombre_Cuenta(TxtCuentaFacAdelantoEP.Text)
        TxtNombreCuentaFacRetencEP.Text = Nombre_Cuenta(TxtCuentaFacRetencEP.Text)
    End Sub

    ''' <summary>
    ''' Name of the cost centre (centro de resultado) of the options.
    ''' </summary>
    Private Sub BuscarCuentasC()
        txtNombreCC.Text = ""
        If txtCC.Text.Trim = "" Then Exit Sub
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_mcresultados_buscar @Cliente,@Empresa,'Si'", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        If Not DT.Columns.Contains("CResultado") Or Not DT.Columns.Contains("Descripcion") Then Exit Sub
        For Each Fila As DataRow In DT.Rows
            If Fila("CResultado").ToString = txtCC.Text Then txtNombreCC.Text = Fila("Descripcion").ToString
        Next
    End Sub

    ''' <summary>
    ''' Only the levels up to the number chosen in ComboVIRecNiv take a length.
    ''' </summary>
    Private Sub LlenaCamposVi()
        Dim Niveles As Integer = Val(ComboVIRecNiv.Text)
        Dim Cajas() As TextBox = {TxtVIRecNiv1, TxtVIRecNiv2, TxtVIRecNiv3, TxtVIRecNiv4, TxtVIRecNiv5}
        For k As Integer = 0 To Cajas.Length - 1
            Cajas(k).Enabled = (k < Niveles)
            If k >= Niveles Then Cajas(k).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' The company's default currency type: the country's currency and those it has conversions for.
    ''' </summary>
    Private Sub monedaempresa()
        Dim Actual As String = cbmonedaemp.Text
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_mconversionmoneda_Buscar @cliente,@empresa,'','',''", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        cbmonedaemp.Items.Clear()
        If TxtMoneda.Text <> "" Then cbmonedaemp.Items.Add(TxtMoneda.Text)
        If DT.Columns.Contains("Moneda") Then
            For Each Fila As DataRow In DT.Rows
                If Not cbmonedaemp.Items.Contains(Fila("Moneda").ToString) Then cbmonedaemp.Items.Add(Fila("Moneda").ToString)
            Next
        End If
        cbmonedaemp.Text = Actual
    End Sub

    ''' <summary>
    ''' The currencies of the countries (MPais) for the country's currency.
    ''' </summary>
    Private Sub monedapais()
        Dim Actual As String = cbmonedaPais.Text
        Dim DT As New DataTable
        Try
            Abre_Coneccion_ADM()
            Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_MPais_Buscar @pais", Conn)
            DA.SelectCommand.Parameters.AddWithValue("@pais", "")
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Call Cierra_Coneccion()
        cbmonedaPais.Items.Clear()
        If DT.Columns.Contains("NombreMoneda") Then
            For Each Fila As DataRow In DT.Rows
                If Fila("NombreMoneda").ToString <> "" And Not cbmonedaPais.Items.Contains(Fila("NombreMoneda").ToString) Then cbmonedaPais.Items.Add(Fila("NombreMoneda").ToString)
            Next
        End If
        cbmonedaPais.Text = Actual
    End Sub

End Class
