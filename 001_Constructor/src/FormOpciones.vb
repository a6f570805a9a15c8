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

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        VELTEVIK_LlaveActual = "FormOpciones"
        formulario.Show()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Chooses an account from the chart (FormEPlanCuenta) or from the account list
    ''' (FormBCuentasContables, the "A" buttons) into the code and name boxes.
    ''' </summary>
    Private Sub Ayuda_Cuenta(ByVal Lista As Boolean, ByVal Cuenta As TextBox, ByVal Nombre As TextBox)
        Dim frm As Form
        If Lista Then
            frm = New FormBCuentasContables
        Else
            frm = New FormEPlanCuenta
        End If
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            Cuenta.Text = VELTEVIK_varstr1
            Nombre.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Ayuda_Cuenta(False, TxtCuenta, TxtNombreCuenta)
    End Sub

    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Ayuda_Cuenta(True, TxtCuenta, TxtNombreCuenta)
    End Sub

    Private Sub ButtonAyudaCuentaCostos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaCostos.Click
        Ayuda_Cuenta(False, TxtCuentaCostos, TxtNombreCuentaCostos)
    End Sub

    Private Sub ButtonAyudaCuentaCostosA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaCostosA.Click
        Ayuda_Cuenta(True, TxtCuentaCostos, TxtNombreCuentaCostos)
    End Sub

    Private Sub ButtonAyudaCuentaFacAdelantoEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaFacAdelantoEP.Click
        Ayuda_Cuenta(False, TxtCuentaFacAdelantoEP, TxtNombreCuentaFacAdelantoEP)
    End Sub

    Private Sub ButtonAyudaCuentaFacAdelantoEPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaFacAdelantoEPA.Click
        Ayuda_Cuenta(True, TxtCuentaFacAdelantoEP, TxtNombreCuentaFacAdelantoEP)
    End Sub

    Private Sub ButtonAyudaCuentaFacRetencEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaFacRetencEP.Click
        Ayuda_Cuenta(False, TxtCuentaFacRetencEP, TxtNombreCuentaFacRetencEP)
    End Sub

    Private Sub ButtonAyudaCuentaFacRetencEPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaFacRetencEPA.Click
        Ayuda_Cuenta(True, TxtCuentaFacRetencEP, TxtNombreCuentaFacRetencEP)
    End Sub

    ' An account typed by hand shows its name from the chart.
    Private Sub TxtCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        TxtNombreCuenta.Text = Nombre_Cuenta(TxtCuenta.Text)
    End Sub

    Private Sub TxtCuentaCostos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaCostos.LostFocus
        TxtNombreCuentaCostos.Text = Nombre_Cuenta(TxtCuentaCostos.Text)
    End Sub

    Private Sub TxtCuentaFacAdelantoEP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaFacAdelantoEP.LostFocus
        TxtNombreCuentaFacAdelantoEP.Text = Nombre_Cuenta(TxtCuentaFacAdelantoEP.Text)
    End Sub

    Private Sub Buttonayudamoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonayudamoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtMoneda.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Only the levels up to the number chosen take a length.
    ''' </summary>
    Private Sub Niveles(ByVal Combo As ComboBox, ByVal Cajas() As TextBox)
        Dim n As Integer = Val(Combo.Text)
        For k As Integer = 0 To Cajas.Length - 1
            Cajas(k).Enabled = (k < n)
            If k >= n Then Cajas(k).Text = ""
        Next
    End Sub

    Private Sub ComboRecNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboRecNiv.SelectedIndexChanged
        Niveles(ComboRecNiv, {TxtRecNiv1, TxtRecNiv2, TxtRecNiv3, TxtRecNiv4, TxtRecNiv5})
    End Sub

    Private Sub ComboParNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboParNiv.SelectedIndexChanged
        Niveles(ComboParNiv, {TxtParNiv1, TxtParNiv2, TxtParNiv3, TxtParNiv4, TxtParNiv5})
    End Sub

    Private Sub ComboConNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConNiv.SelectedIndexChanged
        Niveles(ComboConNiv, {TxtConNiv1, TxtConNiv2, TxtConNiv3, TxtConNiv4, TxtConNiv5})
    End Sub

    Private Sub ComboVIRecNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboVIRecNiv.SelectedIndexChanged
        LlenaCamposVi()
    End Sub

    ''' <summary>
    ''' The database folder applies to a local database only.
    ''' </summary>
    Private Sub ComboTipoConexBD_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoConexBD.SelectedValueChanged
        TxtCarpetaBD.Enabled = (ComboTipoConexBD.Text = "Local")
    End Sub

    ''' <summary>
    ''' Resources for petrol and gasoline (machinery fuel), chosen from the resources.
    ''' </summary>
    Private Function Ayuda_Recurso() As String
        Dim f1 As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        Return VELTEVIK_varstr1
    End Function

    Private Sub ButtonAyudaRecBencina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecBencina.Click
        Dim IdRec As String = Ayuda_Recurso()
        If IdRec <> "" Then TxtIdRec_Bencina.Text = IdRec
    End Sub

    Private Sub ButtonAyudaRecPetroleo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecPetroleo.Click
        Dim IdRec As String = Ayuda_Recurso()
        If IdRec <> "" Then TxtIdRec_Petroleo.Text = IdRec
    End Sub

    ''' <summary>
    ''' The company's country; its currency comes with it.
    ''' </summary>
    Private Sub ButtonAyudaPais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPais.Click
        Dim f As New FormBPais
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr2 <> "" Then
            TxtPais.Text = VELTEVIK_varstr2
            If VELTEVIK_varstr3 <> "" Then cbmonedaPais.Text = VELTEVIK_varstr3
        End If
    End Sub

    ''' <summary>
    ''' Area and item of the work's budget for the default charge, with their names.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim IdPptoTrabajo As Long = 0
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        Dim DR As SqlClient.SqlDataReader = Comando.ExecuteReader
        If DR.Read Then IdPptoTrabajo = IIf(DBNull.Value.Equals(DR.Item("IdPptoTrabajo")), 0, DR.Item("IdPptoTrabajo"))
        DR.Close()
        Cierra_Coneccion()
        Dim FormA As New FormBAreaPartidaRec2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = IdPptoTrabajo
        VELTEVIK_AccionActual = "Seleccionar"
        FormA.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtCodigoArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            CargaAreaPartida(0, TxtCodigoArea.Text)
        End If
    End Sub

End Class
