' Lets a user view, edit and save a company's configuration options on a Windows Forms screen
' backed by SQL Server stored procedures, and keep the company's current accounts and integral
' current accounts in two grids. Lookups open modal dialogs and exchange values through shared
' VELTEVIK_ variables: each helper clears the result variables, sets the action and key, calls
' ShowDialog, and copies a result back only when one came back. Every database step opens the
' connection, runs one command or fill, and closes it again. Saving sends every option to one
' procedure, then runs three follow-up saves and stores the local database folder in user
' settings. Valor_Fila, Llena_Grilla and Ejecuta_Cuenta are the shared path for reading a grid
' selection, reloading a grid and running a save or delete on the account lines.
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
    ''' <summary>
    ''' Set by the retention classifier button to the id of the retention account, as widctacont is
    ''' by the advance button.
    ''' </summary>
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
        ' The default "" is what a blank code, a code with no row for the year, or a null Nombre
        ' all return.
        Nombre_Cuenta = ""
        If Cuenta.Trim = "" Then Exit Function
        Call Abre_Coneccion(False)
        ' The chart is looked up per company and year: @Ano is the year of VELTEVIK_Fecha, so the
        ' same code can give a different name, or none, when that date falls in another year.
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        Comando.Parameters.AddWithValue("@Cuenta", Cuenta)
        Dim resp As SqlClient.SqlDataReader = Comando.ExecuteReader
        ' Only the first row returned is used; a null Nombre becomes "".
        If resp.Read Then Nombre_Cuenta = IIf(IsDBNull(resp.Item("Nombre")), "", resp.Item("Nombre"))
        ' The reader is closed before the connection is released; while a reader is open on a
        ' connection, that connection cannot run another command unless multiple active result
        ' sets are enabled.
        resp.Close()
        Call Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Names of the accounts of the options (works, costs, invoices of advances and retentions), and
    ''' the company's current accounts (table CtaCte).
    ''' </summary>
    Private Sub BuscarCuentas()
        ' Each name lookup opens and closes its own connection, so this makes up to four round
        ' trips before the grid query; a blank code skips its query and clears its name.
        TxtNombreCuenta.Text = Nombre_Cuenta(TxtCuenta.Text)
        TxtNombreCuentaCostos.Text = Nombre_Cuenta(TxtCuentaCostos.Text)
        TxtNombreCuentaFacAdelantoEP.Text = Nombre_Cuenta(TxtCuentaFacAdelantoEP.Text)
        TxtNombreCuentaFacRetencEP.Text = Nombre_Cuenta(TxtCuentaFacRetencEP.Text)
        ' The current accounts grid is reloaded last, after the four names are set.
        Llena_Grilla(DGVCuentas, "TORVEREX_CtaCte_Buscar")
    End Sub

    ''' <summary>
    ''' The integral current accounts of the company, and the name of the account of the line being
    ''' edited.
    ''' </summary>
    Private Sub BuscarCuentasC()
        ' The grid is loaded first, then the name of whatever code is in txtCC, which is "" for a
        ' blank code.
        Llena_Grilla(DGVCCIntegrales, "TORVEREX_CtaCteIntegrales_Buscar")
        txtNombreCC.Text = Nombre_Cuenta(txtCC.Text)
    End Sub

    ''' <summary>
    ''' Only the levels up to the number chosen in ComboVIRecNiv take a length.
    ''' </summary>
    Private Sub LlenaCamposVi()
        ' Val reads the leading number of the text: "3" gives 3, while "" or non-numeric text
        ' gives 0, which disables and empties every box; any number above 5 leaves all five
        ' enabled.
        Dim Niveles As Integer = Val(ComboVIRecNiv.Text)
        Dim Cajas() As TextBox = {TxtVIRecNiv1, TxtVIRecNiv2, TxtVIRecNiv3, TxtVIRecNiv4, TxtVIRecNiv5}
        For k As Integer = 0 To Cajas.Length - 1
            ' Box k, counted from zero, is level k+1. Example: with 3 levels boxes 0 to 2 stay
            ' enabled and boxes 3 and 4 are disabled and emptied, so no stale length stays in a
            ' level no longer used.
            Cajas(k).Enabled = (k < Niveles)
            If k >= Niveles Then Cajas(k).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' The company's default currency type: the country's currency and those it has conversions for.
    ''' </summary>
    Private Sub monedaempresa()
        ' The value shown is kept so that rebuilding the list does not lose it; it is put back at
        ' the end.
        Dim Actual As String = cbmonedaemp.Text
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_mconversionmoneda_Buscar @cliente,@empresa,'','',''", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Try
            ' A failed fill only shows the error; DT stays empty, so the list ends up holding just
            ' the country currency.
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        cbmonedaemp.Items.Clear()
        ' The currency in TxtMoneda goes first, so it leads the list; each conversion currency is
        ' then added once. Example: TxtMoneda "X" with rows X, Y, X gives the items X, Y.
        If TxtMoneda.Text <> "" Then cbmonedaemp.Items.Add(TxtMoneda.Text)
        ' The column check keeps an empty or failed result, which has no columns, from throwing
        ' when Fila("Moneda") is read.
        If DT.Columns.Contains("Moneda") Then
            For Each Fila As DataRow In DT.Rows
                If Not cbmonedaemp.Items.Contains(Fila("Moneda").ToString) Then cbmonedaemp.Items.Add(Fila("Moneda").ToString)
            Next
        End If
        ' The earlier text is restored even when it is no longer among the rebuilt items.
        cbmonedaemp.Text = Actual
    End Sub

    ''' <summary>
    ''' The currencies of the countries (MPais) for the country's currency.
    ''' </summary>
    Private Sub monedapais()
        Dim Actual As String = cbmonedaPais.Text
        Dim DT As New DataTable
        Try
            ' This uses Abre_Coneccion_ADM rather than Abre_Coneccion, and it sits inside the Try,
            ' so a failure to connect is shown and the list is still rebuilt from the empty table.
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
                ' Blank names are skipped and each name is added once; And evaluates both sides,
                ' which only reads the row twice.
                If Fila("NombreMoneda").ToString <> "" And Not cbmonedaPais.Items.Contains(Fila("NombreMoneda").ToString) Then cbmonedaPais.Items.Add(Fila("NombreMoneda").ToString)
            Next
        End If
        ' As in monedaempresa, the value shown before the refresh is put back.
        cbmonedaPais.Text = Actual
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        ' The shared key is set to this form's name before the help form opens; Show is modeless,
        ' so this screen stays usable while the help is open.
        VELTEVIK_LlaveActual = "FormOpciones"
        formulario.Show()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        MOD_AccionActual = "Editar"
        ' Only the edit mode and the field state change here; nothing is read from or written to
        ' the database.
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Chooses an account from the chart (FormEPlanCuenta) or from the account list
    ''' (FormBCuentasContables, the "A" buttons) into the code and name boxes.
    ''' </summary>
    Private Sub Ayuda_Cuenta(ByVal Lista As Boolean, ByVal Cuenta As TextBox, ByVal Nombre As TextBox)
        ' Both dialogs are held as Form, since only ShowDialog is called on them.
        Dim frm As Form
        If Lista Then
            frm = New FormBCuentasContables
        Else
            frm = New FormEPlanCuenta
        End If
        ' The shared results are cleared before the dialog opens, so if the user closes it without
        ' choosing, VELTEVIK_varstr1 stays "" and the boxes keep their previous code and name.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        ' Only the code decides whether anything is copied; the name is copied as returned, even
        ' if it is empty.
        If VELTEVIK_varstr1 <> "" Then
            Cuenta.Text = VELTEVIK_varstr1
            Nombre.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Each account has two help buttons: the plain one opens the chart, the one whose name ends in
    ''' A opens the account list, and both fill the same pair of code and name boxes.
    ''' </summary>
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
        ' Same lookup for the cost account; a blank box clears its name without a query.
        TxtNombreCuentaCostos.Text = Nombre_Cuenta(TxtCuentaCostos.Text)
    End Sub

    Private Sub TxtCuentaFacAdelantoEP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaFacAdelantoEP.LostFocus
        ' Same lookup for the advance invoice account.
        TxtNombreCuentaFacAdelantoEP.Text = Nombre_Cuenta(TxtCuentaFacAdelantoEP.Text)
    End Sub

    Private Sub Buttonayudamoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonayudamoneda.Click
        Dim f As New FormBGlosas
        ' Only VELTEVIK_varstr1 is cleared and read back; the shared key is set before ShowDialog
        ' so it is already in place when the dialog loads.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Cancelling leaves the currency as it was; a choice replaces it with the code returned.
        If VELTEVIK_varstr1 <> "" Then TxtMoneda.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Only the levels up to the number chosen take a length.
    ''' </summary>
    Private Sub Niveles(ByVal Combo As ComboBox, ByVal Cajas() As TextBox)
        ' Same rule as LlenaCamposVi for any set of level boxes; the caller must pass the boxes in
        ' level order, because position in the array is what ties a box to a level.
        Dim n As Integer = Val(Combo.Text)
        For k As Integer = 0 To Cajas.Length - 1
            Cajas(k).Enabled = (k < n)
            If k >= n Then Cajas(k).Text = ""
        Next
    End Sub

    Private Sub ComboRecNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboRecNiv.SelectedIndexChanged
        ' Example: choosing 2 keeps TxtRecNiv1 and TxtRecNiv2 enabled and empties and disables the
        ' other three.
        Niveles(ComboRecNiv, {TxtRecNiv1, TxtRecNiv2, TxtRecNiv3, TxtRecNiv4, TxtRecNiv5})
    End Sub

    Private Sub ComboParNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboParNiv.SelectedIndexChanged
        Niveles(ComboParNiv, {TxtParNiv1, TxtParNiv2, TxtParNiv3, TxtParNiv4, TxtParNiv5})
    End Sub

    Private Sub ComboConNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConNiv.SelectedIndexChanged
        Niveles(ComboConNiv, {TxtConNiv1, TxtConNiv2, TxtConNiv3, TxtConNiv4, TxtConNiv5})
    End Sub

    Private Sub ComboVIRecNiv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboVIRecNiv.SelectedIndexChanged
        ' The vouchers set uses LlenaCamposVi, which applies the same rule to its own five boxes.
        LlenaCamposVi()
    End Sub

    ''' <summary>
    ''' The database folder applies to a local database only.
    ''' </summary>
    Private Sub ComboTipoConexBD_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoConexBD.SelectedValueChanged
        ' The comparison is exact and case-sensitive, so only the text "Local" enables the folder
        ' box; disabling it does not clear its text.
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
        ' VELTEVIK_LlaveActual6 is cleared and VELTEVIK_LlaveActual8 set to the first entry of
        ' aComboTipoUsoRec before the dialog opens, so both fuel buttons open the same filtered
        ' list.
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        ' Returns "" when the dialog is closed without a choice, because the result was cleared
        ' above.
        Return VELTEVIK_varstr1
    End Function

    Private Sub ButtonAyudaRecBencina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecBencina.Click
        Dim IdRec As String = Ayuda_Recurso()
        ' An empty return leaves the resource id that was already there.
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
        ' The country name arrives in VELTEVIK_varstr2; the currency in VELTEVIK_varstr3 is
        ' applied only when a country was chosen and a currency came with it.
        If VELTEVIK_varstr2 <> "" Then
            TxtPais.Text = VELTEVIK_varstr2
            If VELTEVIK_varstr3 <> "" Then cbmonedaPais.Text = VELTEVIK_varstr3
        End If
    End Sub

    ''' <summary>
    ''' Area and item of the work's budget for the default charge, with their names.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        ' Stays 0 when the work has no row or its budget id is null; 0 is then passed to the
        ' dialog as its key.
        Dim IdPptoTrabajo As Long = 0
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' The work is VELTEVIK_Obra, so the budget offered belongs to the currently selected work,
        ' not to a value on this screen.
        Comando.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        Dim DR As SqlClient.SqlDataReader = Comando.ExecuteReader
        If DR.Read Then IdPptoTrabajo = IIf(DBNull.Value.Equals(DR.Item("IdPptoTrabajo")), 0, DR.Item("IdPptoTrabajo"))
        DR.Close()
        Cierra_Coneccion()
        Dim FormA As New FormBAreaPartidaRec2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' All three shared results are cleared so an earlier choice cannot be mistaken for this
        ' one.
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = IdPptoTrabajo
        VELTEVIK_AccionActual = "Seleccionar"
        FormA.ShowDialog()
        ' The area and item are taken only when an area code comes back; CargaAreaPartida runs
        ' after both boxes are set, with the new area code.
        If VELTEVIK_varstr1 <> "" Then
            TxtCodigoArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            CargaAreaPartida(0, TxtCodigoArea.Text)
        End If
    End Sub

    ''' <summary>
    ''' Saves the options of the company: every option the screen reads from TORVEREX_opciones_Editar
    ''' goes back, named for its column, to TORVEREX_opciones_Grabar; then the sections of the
    ''' notes of sale (opcionesControl) and the local folder of the database.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Try
            Abre_Coneccion(False)
            ' Called as a stored procedure, so parameters go by name: the order of the lines below
            ' does not matter, but each name must match a parameter of the procedure.
            Dim Comando As New SqlClient.SqlCommand("TORVEREX_opciones_Grabar", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            ' Apart from the three rates and the check boxes, each value goes as the control's
            ' Text string, and AddWithValue types it as a Unicode string.
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Comando.Parameters.AddWithValue("@MailAprobador", ComboGralAprob.Text)
            Comando.Parameters.AddWithValue("@MailContactenos", TxtGralContacto.Text)
            Comando.Parameters.AddWithValue("@NotasOC", TxtNotasOC.Text)
            Comando.Parameters.AddWithValue("@CorreoSaliente", TxtCorreoSaliente.Text)
            Comando.Parameters.AddWithValue("@SMTPSaliente", TxtSMTPSaliente.Text)
            Comando.Parameters.AddWithValue("@ClaveSaliente", TxtClaveSaliente.Text)
            Comando.Parameters.AddWithValue("@puertocsaliente", txtpuertosaliente.Text)
            ' Level counts and lengths are sent as shown; boxes that Niveles disabled were also
            ' emptied, so they go as empty strings.
            Comando.Parameters.AddWithValue("@RecCantNiveles", ComboRecNiv.Text)
            Comando.Parameters.AddWithValue("@RecCantNivel1", TxtRecNiv1.Text)
            Comando.Parameters.AddWithValue("@RecCantNivel2", TxtRecNiv2.Text)
            Comando.Parameters.AddWithValue("@RecCantNivel3", TxtRecNiv3.Text)
            Comando.Parameters.AddWithValue("@RecCantNivel4", TxtRecNiv4.Text)
            Comando.Parameters.AddWithValue("@RecCantNivel5", TxtRecNiv5.Text)
            Comando.Parameters.AddWithValue("@RecNivelCuenta", ComboRecCta.Text)
            Comando.Parameters.AddWithValue("@ParCantNiveles", ComboParNiv.Text)
            Comando.Parameters.AddWithValue("@ParCantNivel1", TxtParNiv1.Text)
            Comando.Parameters.AddWithValue("@ParCantNivel2", TxtParNiv2.Text)
            Comando.Parameters.AddWithValue("@ParCantNivel3", TxtParNiv3.Text)
            Comando.Parameters.AddWithValue("@ParCantNivel4", TxtParNiv4.Text)
            Comando.Parameters.AddWithValue("@ParCantNivel5", TxtParNiv5.Text)
            Comando.Parameters.AddWithValue("@CtaCantNiveles", ComboConNiv.Text)
            Comando.Parameters.AddWithValue("@CtaCantNivel1", TxtConNiv1.Text)
            Comando.Parameters.AddWithValue("@CtaCantNivel2", TxtConNiv2.Text)
            Comando.Parameters.AddWithValue("@CtaCantNivel3", TxtConNiv3.Text)
            Comando.Parameters.AddWithValue("@CtaCantNivel4", TxtConNiv4.Text)
            Comando.Parameters.AddWithValue("@CtaCantNivel5", TxtConNiv5.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo1", ComboConNiv1.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo2", ComboConNiv2.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo3", ComboConNiv3.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo4", ComboConNiv4.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo5", ComboConNiv5.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo6", ComboConNiv6.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo7", ComboConNiv7.Text)
            Comando.Parameters.AddWithValue("@CtaOrdenCodigo8", ComboConNiv8.Text)
            Comando.Parameters.AddWithValue("@ValidaVouchers", ComboConValidaV.Text)
            Comando.Parameters.AddWithValue("@ValidaOCVC", ComboValidaOCVC.Text)
            Comando.Parameters.AddWithValue("@ValidaOCVV", ComboValidaOCVV.Text)
            Comando.Parameters.AddWithValue("@ValidaOCVT", ComboValidaOCVT.Text)
            Comando.Parameters.AddWithValue("@ValidaGDVT", ComboValidaGDVT.Text)
            ' Only the three rates are converted: numeric text becomes a Double, anything else 0.
            ' Example: "19" sends 19, while "" or "abc" sends 0; IsNumeric and CDbl follow the
            ' current culture, so a comma can be the decimal separator.
            Comando.Parameters.AddWithValue("@IVA", If(IsNumeric(TxtIVA.Text), CDbl(TxtIVA.Text), 0))
            Comando.Parameters.AddWithValue("@Retencion", If(IsNumeric(TxtRetencion.Text), CDbl(TxtRetencion.Text), 0))
            Comando.Parameters.AddWithValue("@RetConstructora", If(IsNumeric(TxtRetConstructora.Text), CDbl(TxtRetConstructora.Text), 0))
            Comando.Parameters.AddWithValue("@CuentaCostos", TxtCuentaCostos.Text)
            Comando.Parameters.AddWithValue("@NombreCuentaCostos", TxtNombreCuentaCostos.Text)
            Comando.Parameters.AddWithValue("@TratamientoCosto", ComboTratamientoCosto.Text)
            Comando.Parameters.AddWithValue("@TipoPrecioBodega", ComboTipoPrecioBodega.Text)
            Comando.Parameters.AddWithValue("@ImpFacIvaRet", TxtImpFacIvaRet.Text)
            Comando.Parameters.AddWithValue("@ImpOCompra", TxtImpOCompra.Text)
            Comando.Parameters.AddWithValue("@ImpCuadroComparativo", TxtImpCuadroComparativo.Text)
            Comando.Parameters.AddWithValue("@CuentaFacAdelantoEP", TxtCuentaFacAdelantoEP.Text)
            Comando.Parameters.AddWithValue("@NombreCuentaFacAdelantoEP", TxtNombreCuentaFacAdelantoEP.Text)
            Comando.Parameters.AddWithValue("@ClasificadorCuentaAdelantoEP", TxtClasificadorCuentaAdelantoEP.Text)
            Comando.Parameters.AddWithValue("@CuentaFacRetencEP", TxtCuentaFacRetencEP.Text)
            Comando.Parameters.AddWithValue("@NombreCuentaFacRetencEP", TxtNombreCuentaFacRetencEP.Text)
            Comando.Parameters.AddWithValue("@ClasificadorCuentaRetencEP", TxtClasificadorCuentaRetencEP.Text)
            Comando.Parameters.AddWithValue("@RepetirNroDoc", ComboRepetirNroDoc.Text)
            Comando.Parameters.AddWithValue("@ExigeObraInfBodega", ComboExigeObraInfBodega.Text)
            Comando.Parameters.AddWithValue("@StockNegativo", ComboStockNegativo.Text)
            Comando.Parameters.AddWithValue("@DefNombreClase", TxtDefNombreClase.Text)
            Comando.Parameters.AddWithValue("@DefNombreGrupo", TxtDefNombreGrupo.Text)
            Comando.Parameters.AddWithValue("@DefNombrePartida", TxtDefNombrePartida.Text)
            Comando.Parameters.AddWithValue("@BodCentral", TxtBodCentral.Text)
            Comando.Parameters.AddWithValue("@TipoCalculoPU", ComboTipoCalculoPU.Text)
            Comando.Parameters.AddWithValue("@CAdicionalesOC", ComboCAdicionalesOC.Text)
            Comando.Parameters.AddWithValue("@PorcDesviacionOC", TxtPorcDesviacionOC.Text)
            Comando.Parameters.AddWithValue("@CantUbic1Part", TxtCantUbic1Part.Text)
            Comando.Parameters.AddWithValue("@AnosAnteriores", ComboAnosAnteriores.Text)
            Comando.Parameters.AddWithValue("@ModificaVouchersAut", ComboModificaVouchersAut.Text)
            Comando.Parameters.AddWithValue("@ModificaCRObra", ComboModificaCRObra.Text)
            Comando.Parameters.AddWithValue("@UbicDoctoPredet", TxtUbicDoctoPredet.Text)
            Comando.Parameters.AddWithValue("@TrataAnticipo", ComboTrataAnticipo.Text)
            Comando.Parameters.AddWithValue("@ComprasFP", ComboComprasFP.Text)
            Comando.Parameters.AddWithValue("@TipoMonedaPredet", Txttipomonedaopciones.Text)
            Comando.Parameters.AddWithValue("@impfacturaventa", txtimpfacturaventa.Text)
            Comando.Parameters.AddWithValue("@TipoConexBD", ComboTipoConexBD.Text)
            Comando.Parameters.AddWithValue("@AliasSBase", TxtAliasSBase.Text)
            Comando.Parameters.AddWithValue("@RangoFPago", TxtRangoFPago.Text)
            Comando.Parameters.AddWithValue("@ReplicaPersonas", ComboReplicaPersonas.Text)
            Comando.Parameters.AddWithValue("@EditaUsuCotizacion", ComboEditaUsuCotizacion.Text)
            Comando.Parameters.AddWithValue("@AsignaAreaPart", comboAsignAreaPart.Text)
            Comando.Parameters.AddWithValue("@TipoFVence", ComboTipoFVence.Text)
            Comando.Parameters.AddWithValue("@CtrlAsignaEP", ComboCtrlAsignaEP.Text)
            Comando.Parameters.AddWithValue("@EsFElect", ComboEsFElect.Text)
            Comando.Parameters.AddWithValue("@ActivarFElect", ComboActivarFElect.Text)
            Comando.Parameters.AddWithValue("@ConNVenta", ComboConNVenta.Text)
            Comando.Parameters.AddWithValue("@BloqRet", ComboBloqRet.Text)
            Comando.Parameters.AddWithValue("@BloqAde", ComboBloqAde.Text)
            Comando.Parameters.AddWithValue("@AprobFacEP", ComboAprobFacEP.Text)
            Comando.Parameters.AddWithValue("@AprobFacRet", ComboAprobFacRet.Text)
            Comando.Parameters.AddWithValue("@AprobFacAde", ComboAprobFacAde.Text)
            Comando.Parameters.AddWithValue("@AprobFacLiq", ComboAprobFacLiq.Text)
            Comando.Parameters.AddWithValue("@CalFin", combocalcfin.Text)
            Comando.Parameters.AddWithValue("@IdRec_Petroleo", TxtIdRec_Petroleo.Text)
            Comando.Parameters.AddWithValue("@IdRec_Bencina", TxtIdRec_Bencina.Text)
            Comando.Parameters.AddWithValue("@EditaPrecBod", ComboEditaPrecBod.Text)
            Comando.Parameters.AddWithValue("@ImpVoucher", TxtImpVoucher.Text)
            Comando.Parameters.AddWithValue("@ImpCotizacion", TxtImpCotizacion.Text)
            Comando.Parameters.AddWithValue("@SubcontratosFP", ComboSubcontratosFP.Text)
            Comando.Parameters.AddWithValue("@TratosFP", ComboTratosFP.Text)
            Comando.Parameters.AddWithValue("@Vendible", ComboVendible.Text)
            Comando.Parameters.AddWithValue("@Pais", TxtPais.Text)
            Comando.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            Comando.Parameters.AddWithValue("@ContUsaRef", ComboContUsaRef.Text)
            Comando.Parameters.AddWithValue("@NombreCR", TxtNombreCR.Text)
            Comando.Parameters.AddWithValue("@ImpVoucherHojaContinua", ComboImpVoucherHojaContinua.Text)
            Comando.Parameters.AddWithValue("@DigitaContDTE", ComboDigitaContDTE.Text)
            Comando.Parameters.AddWithValue("@PieReserva", ComboVIPieRes.Text)
            Comando.Parameters.AddWithValue("@RecuperaIVA", ComboRecuperaIVA.Text)
            Comando.Parameters.AddWithValue("@OCDesdeNV", ComboOCDesdeNV.Text)
            Comando.Parameters.AddWithValue("@NotaVenta", ComboNotaVenta.Text)
            Comando.Parameters.AddWithValue("@DteAnalisisCuenta", comboDteAnalisis.Text)
            Comando.Parameters.AddWithValue("@NObraSucursal", CboNombreObra.Text)
            Comando.Parameters.AddWithValue("@CalCantxFecha", comboCantidadF.Text)
            Comando.Parameters.AddWithValue("@IdDet", txtiddet.Text)
            Comando.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            Comando.Parameters.AddWithValue("@Partida", TxtPartida.Text)
            Comando.Parameters.AddWithValue("@UsarCtasFavoritas", ComboUsarCtasFavoritas.Text)
            Comando.Parameters.AddWithValue("@ValidaInicioPartida", ComboValidaIniPartida.Text)
            Comando.Parameters.AddWithValue("@ValidaVoucherDesc", ComboValidaVoucherDesc.Text)
            ' Check boxes and radio buttons become strings: the calendar as "Si" or "No", the SSL
            ' box and the two radio buttons as "True" or "False", each radio button on its own.
            Comando.Parameters.AddWithValue("@Calendario", IIf(ChkCalendario.Checked, "Si", "No"))
            Comando.Parameters.AddWithValue("@Ssl", IIf(ChkSSL.Checked, "True", "False"))
            Comando.Parameters.AddWithValue("@DTEarmdocumento", IIf(rbarm1.Checked, "True", "False"))
            Comando.Parameters.AddWithValue("@DTEarmimportador", IIf(rbarm2.Checked, "True", "False"))
            Comando.ExecuteNonQuery()
            ' On success the connection is closed inside the Try; the Catch closes it on failure.
            Cierra_Coneccion()
        Catch ex As Exception
            ' On failure the error is shown and the method leaves, so the three follow-up saves,
            ' the local folder and the return to edit mode happen only after the main options were
            ' saved.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' These three saves run in this order after the main procedure and sit outside the Try, so
        ' their errors are not caught here.
        GrabaOpcionesControl()
        GrabaOpcionesControl2()
        GrabaOpcionesControl3()
        ' The database folder is not sent to the server; the setting is assignable, so it is
        ' user-scoped, and Save writes it for the current user of this installation.
        My.Settings.TORVEREX_DirectorioLocal = TxtCarpetaBD.Text
        My.Settings.Save()
        MOD_AccionActual = "Editar"
        ' Edit mode is set again and Activa_Campos(3) is applied only after every save above has
        ' run.
        Activa_Campos(3)
    End Sub

    ''' <summary>
    ''' The calendar's fields follow the checkbox, as in Activa_Campos, while the options can be
    ''' saved.
    ''' </summary>
    Private Sub ChkCalendario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCalendario.CheckedChanged
        ' And on two Booleans is a logical and. Example: checking the box while ButtonGrabar is
        ' disabled keeps the panel disabled; the panel is usable only when both hold.
        PanelCalendario.Enabled = ChkCalendario.Checked And ButtonGrabar.Enabled
    End Sub

    ''' <summary>
    ''' Electronic invoicing can be activated only by a company that invoices electronically.
    ''' </summary>
    Private Sub ComboEsFElect_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboEsFElect.SelectedValueChanged
        ' The value is forced to "No" before the combo is disabled, so a disabled combo never
        ' shows "Si"; the test is case-sensitive, so "si" or an empty choice also counts as not
        ' electronic.
        If ComboEsFElect.Text <> "Si" Then ComboActivarFElect.Text = "No"
        ComboActivarFElect.Enabled = (ComboEsFElect.Text = "Si")
    End Sub

    ''' <summary>
    ''' With one account for every cost centre (the first treatment) the company's cost account is
    ''' used, and the works take none (FormEObras); otherwise each work gives its own.
    ''' </summary>
    Private Sub ComboTratamientoCosto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTratamientoCosto.SelectedIndexChanged, ComboTratamientoCosto.LostFocus
        ' The handler also runs on LostFocus, which covers text typed without changing the
        ' selected index; the comparison is on Text against the first entry of aTratamientoCosto.
        Dim UnaCuenta As Boolean = (ComboTratamientoCosto.Text = aTratamientoCosto(0))
        ' Disabling leaves the cost account code in place, and it is still saved as @CuentaCostos.
        TxtCuentaCostos.Enabled = UnaCuenta
        ButtonAyudaCuentaCostos.Enabled = UnaCuenta
        ButtonAyudaCuentaCostosA.Enabled = UnaCuenta
    End Sub

    ''' <summary>
    ''' A classifier of the account given (FormEPlanCtaClasif lists those of the account's id).
    ''' </summary>
    Private Function Ayuda_Clasificador(ByVal Cuenta As String, ByVal Clasificador As TextBox) As Long
        ' 0 is returned when the account box is blank; the message shows and no dialog opens.
        Ayuda_Clasificador = 0
        If Cuenta.Trim = "" Then
            MsgBox("Debe Seleccionar Cuenta Contable")
            Exit Function
        End If
        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        Comando.Parameters.AddWithValue("@Cuenta", Cuenta)
        Dim resp As SqlClient.SqlDataReader = Comando.ExecuteReader
        ' The account's id, 0 when not found or null, is both the return value and the key passed
        ' to the classifier dialog, so an unknown account still opens the dialog with key 0.
        If resp.Read Then Ayuda_Clasificador = IIf(IsDBNull(resp.Item("IdCtaCont")), 0, resp.Item("IdCtaCont"))
        resp.Close()
        Call Cierra_Coneccion()
        Dim Ef As New FormEPlanCtaClasif
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = Ayuda_Clasificador
        Ef.ShowDialog()
        ' Only a chosen classifier replaces the box; the id is returned whether or not one was
        ' chosen.
        If VELTEVIK_varstr1 <> "" Then Clasificador.Text = VELTEVIK_varstr1
    End Function

    Private Sub ButtonAyudaClasificadorCuentaFacAdelantoEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificadorCuentaFacAdelantoEP.Click
        ' The id is stored in widctacont on every click, even when the dialog was cancelled or the
        ' account was blank, in which case it becomes 0.
        widctacont = Ayuda_Clasificador(TxtCuentaFacAdelantoEP.Text, TxtClasificadorCuentaAdelantoEP)
    End Sub

    Private Sub ButtonAyudaClasificadorCuentaFacRetencEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificadorCuentaFacRetencEP.Click
        widctacont1 = Ayuda_Clasificador(TxtCuentaFacRetencEP.Text, TxtClasificadorCuentaRetencEP)
    End Sub

    Private Sub ButtonAyudaCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCC.Click
        ' The integral current account line uses the same chart and list help as the option
        ' accounts.
        Ayuda_Cuenta(False, txtCC, txtNombreCC)
    End Sub

    Private Sub ButtonAyudaCCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCCA.Click
        Ayuda_Cuenta(True, txtCC, txtNombreCC)
    End Sub


    ''' <summary>
    ''' The default folder of the documents.
    ''' </summary>
    Private Sub ButtonAyudaUbic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbic.Click
        ' Starting from the current path preselects it; Cancel leaves the box unchanged. The one
        ' dialog component is shared by both folder buttons, so SelectedPath is set each time.
        FolderBrowserDialog1.SelectedPath = TxtUbicDoctoPredet.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TxtUbicDoctoPredet.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' The folder of the local database.
    ''' </summary>
    Private Sub ButtonAyudaUbicacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbicacion.Click
        FolderBrowserDialog1.SelectedPath = TxtCarpetaBD.Text
        ' The chosen folder only reaches user settings when the options are saved.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TxtCarpetaBD.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' The connection to the database, in its own screen.
    ''' </summary>
    Private Sub ButtonConeccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConeccion.Click
        Dim f As New FormLeeConeccion
        ' The dialog is modal, and nothing on this screen is reloaded after it closes.
        f.ShowDialog()
    End Sub

    ' Importing the options of another company of the client.
    Private Sub ButtonImportaOtraEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaOtraEmp.Click
        ' Showing the panel is all this does; the copy itself starts from btnImportaDesde.
        PanelEmpresaOrigen.Visible = True
    End Sub

    Private Sub ButtonSalirImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirImporta.Click
        PanelEmpresaOrigen.Visible = False
    End Sub

    Private Sub btnOtraEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtraEmpresa.Click
        Dim f As New FormBEmpresas
        ' The import button is disabled first and enabled only when a company comes back, so a
        ' cancelled choice cannot start an import.
        btnImportaDesde.Enabled = False
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtEmpresaOrigen.Text = VELTEVIK_varstr1
            btnImportaDesde.Enabled = True
            ' VELTEVIK_varstr1 is cleared after use so the chosen company code does not linger for
            ' the next dialog that reads it.
            VELTEVIK_varstr1 = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies the options of the company chosen into this one (TORVEREX_VIOpciones_duplicar_otrEmp,
    ''' as the product screens import theirs; 1: the options) and shows them.
    ''' </summary>
    Private Sub btnImportaDesde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportaDesde.Click
        ' A blank or whitespace-only origin stops here before any connection is opened.
        If TxtEmpresaOrigen.Text.Trim = "" Then
            MsgBox("Ingrese Empresa Origen")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_VIOpciones_duplicar_otrEmp", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Origin and destination share the current client; only the company differs. The
            ' declared VarChar size of 10 is what is sent, so a longer value is cut to 10
            ' characters.
            cmd.Parameters.Add("@ClienteOrigen", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@EmpresaOrigen", SqlDbType.VarChar, 10).Value = TxtEmpresaOrigen.Text
            cmd.Parameters.Add("@ClienteDestino", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@EmpresaDestino", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@Numero", SqlDbType.BigInt).Value = 1
            cmd.Parameters.Add("@tipoGlosa", SqlDbType.Int).Value = 0
            cmd.Parameters.Add("@Uso", SqlDbType.VarChar, 50).Value = ""
            ' The procedure's return value is read through a ReturnValue parameter, which holds it
            ' once ExecuteNonQuery has finished.
            Dim RetVal As SqlClient.SqlParameter = cmd.Parameters.Add("RetVal", SqlDbType.Int)
            RetVal.Direction = ParameterDirection.ReturnValue
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Val of the value joined to "" turns a null return into 0; only 1 counts as imported,
            ' and any other value gives the already-imported message.
            If Val(RetVal.Value & "") = 1 Then
                MsgBox("Datos importados.")
            Else
                MsgBox("Datos ya existen importados.")
            End If
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' These steps run whether the import succeeded or failed: the panel closes, Llena_Campos
        ' reloads the screen, and the account names and current accounts are looked up again.
        TxtEmpresaOrigen.Clear()
        PanelEmpresaOrigen.Visible = False
        Llena_Campos()
        BuscarCuentas()
    End Sub

    ''' <summary>
    ''' The value of a column of the row the grid is on; "" without one.
    ''' </summary>
    Private Function Valor_Fila(ByVal Grilla As DataGridView, ByVal Columna As String) As String
        Valor_Fila = ""
        ' OrElse stops before DataBoundItem is read when there is no current row; the grid must be
        ' bound to a DataTable, whose rows appear as DataRowView, as Llena_Grilla binds them.
        If Grilla.CurrentRow Is Nothing OrElse Not TypeOf Grilla.CurrentRow.DataBoundItem Is DataRowView Then Exit Function
        Dim Fila As DataRowView = Grilla.CurrentRow.DataBoundItem
        ' Columna names a column of the bound table, not a grid column; a column not in the table
        ' gives "", and joining to "" turns DBNull into "".
        If Fila.Row.Table.Columns.Contains(Columna) Then Valor_Fila = Fila(Columna) & ""
    End Function

    ''' <summary>
    ''' Rows of a procedure of the company (Cliente, Empresa) bound to a grid.
    ''' </summary>
    Private Sub Llena_Grilla(ByVal Grilla As DataGridView, ByVal Procedimiento As String)
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        ' The procedure name becomes part of the command text, while Cliente and Empresa go as
        ' parameters, so the procedure must take exactly those two arguments in that order.
        Dim DA As New SqlClient.SqlDataAdapter("exec " & Procedimiento & " @Cliente,@Empresa", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Try
            ' A failed fill shows the error and the empty table is still bound, so the grid is
            ' cleared rather than keeping its old rows.
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        ' A new DataTable replaces the previous binding on every call.
        Grilla.DataSource = DT
    End Sub

    ''' <summary>
    ''' Runs a procedure that saves or deletes a line of the company's current accounts.
    ''' </summary>
    Private Sub Ejecuta_Cuenta(ByVal Procedimiento As String, ByVal Parametros As Dictionary(Of String, Object))
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand(Procedimiento, Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' @Cliente and @Empresa are always added first; the dictionary keys must carry the @
            ' and must not repeat these two. Values go as given, so Val results go as Doubles and
            ' codes as strings.
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            For Each p As KeyValuePair(Of String, Object) In Parametros
                cmd.Parameters.AddWithValue(p.Key, p.Value)
            Next
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            ' Errors are only shown; every caller reloads its grid afterwards in any case, so the
            ' grid shows what the database holds after the attempt.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' The accounts kept as current accounts (table CtaCte): the one being edited, "" for a new one.
    Private xCuentaEdit As String = ""

    Private Sub ButtonCuentaNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuentaNuevo.Click
        ' Clearing xCuentaEdit marks the next save as a new line, so it will not delete any old
        ' one.
        xCuentaEdit = ""
        TxtCuenta.Text = ""
        TxtNombreCuenta.Text = ""
        TxtCuenta.Focus()
    End Sub

    Private Sub ButtonCuentaEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuentaEditar.Click
        ' A row is required: Valor_Fila gives "" when there is no current row or its Cuenta is
        ' empty.
        If Valor_Fila(DGVCuentas, "Cuenta") = "" Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The code is remembered in xCuentaEdit so that saving can tell whether the account was
        ' changed.
        xCuentaEdit = Valor_Fila(DGVCuentas, "Cuenta")
        TxtCuenta.Text = xCuentaEdit
        TxtNombreCuenta.Text = Valor_Fila(DGVCuentas, "NombreCuenta")
    End Sub

    Private Sub ButtonCuentaBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuentaBorrar.Click
        If Valor_Fila(DGVCuentas, "Cuenta") = "" Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The code to delete is read from the grid again at this point, after the confirmation.
        Ejecuta_Cuenta("TORVEREX_CtaCte_Eliminar", New Dictionary(Of String, Object) From {{"@Cuenta", Valor_Fila(DGVCuentas, "Cuenta")}})
        Llena_Grilla(DGVCuentas, "TORVEREX_CtaCte_Buscar")
    End Sub

    Private Sub ButtonGrabarCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarCuenta.Click
        If TxtCuenta.Text.Trim = "" Then
            MsgBox("Debe Seleccionar Cuenta Contable")
            Exit Sub
        End If
        ' An account changed while editing leaves its old line.
        If xCuentaEdit <> "" And xCuentaEdit <> TxtCuenta.Text Then
            Ejecuta_Cuenta("TORVEREX_CtaCte_Eliminar", New Dictionary(Of String, Object) From {{"@Cuenta", xCuentaEdit}})
        End If
        ' Example: editing A and changing it to B deletes line A and then saves B; saving with the
        ' code unchanged, or saving a new line, only calls the save procedure.
        Ejecuta_Cuenta("TORVEREX_CtaCte_Grabar", New Dictionary(Of String, Object) From {{"@Cuenta", TxtCuenta.Text}, {"@NombreCuenta", TxtNombreCuenta.Text}})
        ' Calling the exit handler directly clears the edit state and both boxes, so the next save
        ' starts as a new line.
        ButtonSalirPrestamo_Click(ButtonSalirPrestamo, EventArgs.Empty)
        Llena_Grilla(DGVCuentas, "TORVEREX_CtaCte_Buscar")
    End Sub

    Private Sub ButtonSalirPrestamo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirPrestamo.Click
        xCuentaEdit = ""
        TxtCuenta.Text = ""
        TxtNombreCuenta.Text = ""
    End Sub

    ' The integral current accounts (CtaCteIntegrales, whose balances TORVEREX_CtaCteIntegrales_AnalizaSaldo
    ' analyses): txtIDcc holds the line edited, 0 for a new one.
    Private Sub ButtonCCINuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCINuevo.Click
        ' Assigning 0 stores the string "0"; Val of it gives 0 on save, which marks a new line.
        txtIDcc.Text = 0
        txtCC.Text = ""
        txtNombreCC.Text = ""
        txtCC.Focus()
    End Sub

    Private Sub ButtonCCIeditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCIeditar.Click
        ' Val of "" is 0, so no current row, an IDCC column not in the table, and an id of 0 are
        ' all refused.
        If Val(Valor_Fila(DGVCCIntegrales, "IDCC")) = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        txtIDcc.Text = Valor_Fila(DGVCCIntegrales, "IDCC")
        txtCC.Text = Valor_Fila(DGVCCIntegrales, "NCuenta")
        ' The name is looked up again in the chart of the current year rather than taken from the
        ' grid.
        txtNombreCC.Text = Nombre_Cuenta(txtCC.Text)
    End Sub

    Private Sub ButtonCCIeliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCIeliminar.Click
        If Val(Valor_Fila(DGVCCIntegrales, "IDCC")) = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The id is sent as the Double that Val returns.
        Ejecuta_Cuenta("TORVEREX_CtaCteIntegrales_Eliminar", New Dictionary(Of String, Object) From {{"@IDCC", Val(Valor_Fila(DGVCCIntegrales, "IDCC"))}})
        Llena_Grilla(DGVCCIntegrales, "TORVEREX_CtaCteIntegrales_Buscar")
    End Sub

    Private Sub ButtonCCIgrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCIgrabar.Click
        If txtCC.Text.Trim = "" Then
            MsgBox("Debe Seleccionar Cuenta Contable")
            Exit Sub
        End If
        ' IDCC is 0 for a new line and the edited id otherwise; the name sent is the one in the
        ' box, which is "" when the chart lookup found nothing.
        Ejecuta_Cuenta("TORVEREX_CtaCteIntegrales_Grabar", New Dictionary(Of String, Object) From {{"@IDCC", Val(txtIDcc.Text)}, {"@NCuenta", txtCC.Text}, {"@Nombre", txtNombreCC.Text}})
        ' Button3's handler resets the line to new after saving, before the grid is reloaded.
        Button3_Click(Button3, EventArgs.Empty)
        Llena_Grilla(DGVCCIntegrales, "TORVEREX_CtaCteIntegrales_Buscar")
    End Sub

    ''' <summary>
    ''' Leaves the line of the integral current accounts without saving it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same reset as after a save: id "0" and empty code and name, so the next save adds a new
        ' line.
        txtIDcc.Text = 0
        txtCC.Text = ""
        txtNombreCC.Text = ""
    End Sub

End Class
