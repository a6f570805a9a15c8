' Loads, edits and saves one set of ledger account codes per client, company and year, and shows
' each code's account name beside it. On load the boxes are cleared, the year's row is read
' through TORVEREX_contparametros_Editar (a blank row is inserted when none exists), each code's
' name is fetched by a separate Carga_Cuenta lookup, and the form opens in view mode. A code can
' be typed in, which refreshes its name on LostFocus, or picked in FormEPlanCuenta through
' Ayuda_Cuenta, which reads the choice back from the shared VELTEVIK_varstr1 and VELTEVIK_varstr2.
' An integer slot number links each code box to its name box, and Carga_Cuenta and Ayuda_Cuenta
' must use the same numbering. Saving checks the required codes, calls Grabar and then returns to
' view mode, while Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Public Class FormEParametrosCont
    ''' <summary>
    ''' Keeps the action that was active when the form loaded. The picker overwrites the shared
    ''' VELTEVIK_AccionActual, so this copy is the form's own record of that value.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared without As, so it is typed Object. Nothing in this form reads or writes it.
    ''' </summary>
    Public MOD_LlaveActual
    Private Sub EParametrosCont_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEParametrosCont_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether it comes from the window's close box or from code.
        Call ClearMemory()
    End Sub

    Private Sub EParametrosCont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global action is copied at load, before the picker can overwrite VELTEVIK_AccionActual
        ' with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The year shown is the year of the session date. Every query on this form is scoped to it
        ' together with VELTEVIK_Cliente and VELTEVIK_Empresa.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ' The order matters. The boxes are blanked first, so if Llena_Campos finds no row the
        ' codes stay empty rather than showing values from earlier.
        Call Inicia_campos()
        Call Llena_Campos()
        ' Mode 3 is view mode. The form always opens read-only, and Editar must be pressed before
        ' any change can be made.
        Call Activa_Campos(3)
    End Sub
    ''' <summary>
    ''' Blanks the 19 original code boxes and their name boxes. The DTE, ProvIngreso and some name
    ''' boxes (20 to 24 and 26) are not listed here, so on first load they keep their designer text
    ''' until Llena_Campos or Carga_Cuenta writes them.
    ''' </summary>
    Private Sub Inicia_campos()
        TxTCuentaClientes.Text = ""
        TxtCuentaProveedores.Text = ""
        TxtCuentaBoletasVta.Text = ""
        TxtCuentaBoletasCom.Text = ""
        TxtCuentaCredito65.Text = ""
        TxtCuentaIvaCredito.Text = ""
        TxtCuentaIvaCreditoNR.Text = ""
        TxtCuentaIvaCreditoAF.Text = ""
        TxtCuentaIvaCreditoUC.Text = ""
        TxtCuentaIvaRetCompras.Text = ""
        TxtCuentaIvaDebito.Text = ""
        TxtCuentaGuiasVtaxFac.Text = ""
        TxtCuentaGuiasComxFac.Text = ""
        TxtCuentaRemxPagar.Text = ""
        TxtCuentaHonorxPagar.Text = ""
        TxtCuentaRetHonorarios.Text = ""
        TxtCuentaOtrasComxPagar.Text = ""
        TxtCuentaIPrevxPagar.Text = ""
        TxtCuentaResAcumulado.Text = ""

        ' The name boxes are numbered by slot rather than by position on the form. Slots 11, 12
        ' and 14 have no box, and slots 20 to 24 and 26 are not cleared in this group.
        TxtNombreCuenta1.Text = ""
        TxtNombreCuenta2.Text = ""
        TxtNombreCuenta3.Text = ""
        TxtNombreCuenta4.Text = ""
        TxtNombreCuenta5.Text = ""
        TxtNombreCuenta6.Text = ""
        TxtNombreCuenta7.Text = ""
        TxtNombreCuenta8.Text = ""
        TxtNombreCuenta9.Text = ""
        TxtNombreCuenta10.Text = ""
        TxtNombreCuenta13.Text = ""
        TxtNombreCuenta15.Text = ""
        TxtNombreCuenta16.Text = ""
        TxtNombreCuenta17.Text = ""
        TxtNombreCuenta18.Text = ""
        TxtNombreCuenta19.Text = ""
        TxtNombreCuenta25.Text = ""
    End Sub
    ''' <summary>
    ''' Switches the form between modes by enabling or disabling PanelCabeza and the two buttons.
    ''' Modes 1 and 2 differ only in the label. Any n other than 1, 2 or 3 leaves the controls as
    ''' they are.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Mode 1 is not requested anywhere in this form. Load uses 3, Editar uses 2 and a
        ' successful save uses 3.
        If n = 1 Then ' Crear
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then ' Editar
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'Visualización
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ' In view mode, Editar is enabled only when Valida_Usuario grants the user the "H9"
            ' permission with argument 3. A user without it can view the codes but cannot switch
            ' to edit mode.
            ButtonEditar.Enabled = Valida_Usuario("H9", 3)
            LblAccion.Text = "Vista"
        End If
    End Sub
    ''' <summary>
    ''' Reads the parameter row for the current client, company and year and copies its 23 code
    ''' columns into the boxes. NULL columns become empty text. Afterwards it fetches every account
    ''' name. Load and ButtonImportar both call it, so it must leave the connection closed and the
    ''' form's mode unchanged.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim drc As SqlClient.SqlDataReader
        Dim ds As New DataSet()
        Call Abre_Coneccion(False)
        Dim cmdBuscaAFCargo As New SqlClient.SqlCommand
        ' The procedure is called through positional exec text, so the order of @cliente, @empresa
        ' and @ano must match the procedure's parameter order. Appending "" turns a Nothing global
        ' into empty text before it is bound.
        cmdBuscaAFCargo.CommandText = "exec TORVEREX_contparametros_Editar @cliente, @empresa, @ano"
        cmdBuscaAFCargo.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmdBuscaAFCargo.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmdBuscaAFCargo.Parameters.AddWithValue("@ano", TxtAno.Text)
        cmdBuscaAFCargo.Connection = Conn
        drc = cmdBuscaAFCargo.ExecuteReader
        ' Only the first row is read. If the procedure returns more than one, the rest are
        ' ignored.
        If drc.Read Then
            ' IIf evaluates both branches, so drc.Item is read even when the value is DBNull.
            ' Reading a DBNull column does not throw, and the Object result is converted to String
            ' when it is assigned to Text.
            TxTCuentaClientes.Text = IIf(IsDBNull(drc.Item("CuentaClientes")) = True, "", drc.Item("CuentaClientes"))
            TxtCuentaProveedores.Text = IIf(IsDBNull(drc.Item("CuentaProveedores")) = True, "", drc.Item("CuentaProveedores"))
            TxtCuentaBoletasVta.Text = IIf(IsDBNull(drc.Item("CuentaBoletasVta")) = True, "", drc.Item("CuentaBoletasVta"))
            TxtCuentaBoletasCom.Text = IIf(IsDBNull(drc.Item("CuentaBoletasCom")) = True, "", drc.Item("CuentaBoletasCom"))
            TxtCuentaCredito65.Text = IIf(IsDBNull(drc.Item("CuentaCredito65")) = True, "", drc.Item("CuentaCredito65"))
            TxtCuentaIvaCredito.Text = IIf(IsDBNull(drc.Item("CuentaIvaCredito")) = True, "", drc.Item("CuentaIvaCredito"))
            TxtCuentaIvaCreditoNR.Text = IIf(IsDBNull(drc.Item("CuentaIvaCreditoNR")) = True, "", drc.Item("CuentaIvaCreditoNR"))
            TxtCuentaIvaCreditoAF.Text = IIf(IsDBNull(drc.Item("CuentaIvaCreditoAF")) = True, "", drc.Item("CuentaIvaCreditoAF"))
            TxtCuentaIvaCreditoUC.Text = IIf(IsDBNull(drc.Item("CuentaIvaCreditoUC")) = True, "", drc.Item("CuentaIvaCreditoUC"))
            TxtCuentaIvaRetCompras.Text = IIf(IsDBNull(drc.Item("CuentaIvaRetCompras")) = True, "", drc.Item("CuentaIvaRetCompras"))
            TxtCuentaIvaDebito.Text = IIf(IsDBNull(drc.Item("CuentaIvaDebito")) = True, "", drc.Item("CuentaIvaDebito"))
            TxtCuentaGuiasVtaxFac.Text = IIf(IsDBNull(drc.Item("CuentaGuiasVtaxFac")) = True, "", drc.Item("CuentaGuiasVtaxFac"))
            TxtCuentaGuiasComxFac.Text = IIf(IsDBNull(drc.Item("CuentaGuiasComxFac")) = True, "", drc.Item("CuentaGuiasComxFac"))
            TxtCuentaRemxPagar.Text = IIf(IsDBNull(drc.Item("CuentaRemxPagar")) = True, "", drc.Item("CuentaRemxPagar"))
            TxtCuentaHonorxPagar.Text = IIf(IsDBNull(drc.Item("CuentaHonorxPagar")) = True, "", drc.Item("CuentaHonorxPagar"))
            TxtCuentaRetHonorarios.Text = IIf(IsDBNull(drc.Item("CuentaRetHonorarios")) = True, "", drc.Item("CuentaRetHonorarios"))
            TxtCuentaOtrasComxPagar.Text = IIf(IsDBNull(drc.Item("CuentaOtrasComxPagar")) = True, "", drc.Item("CuentaOtrasComxPagar"))
            TxtCuentaIPrevxPagar.Text = IIf(IsDBNull(drc.Item("CuentaIPrevxPagar")) = True, "", drc.Item("CuentaIPrevxPagar"))
            TxtCuentaResAcumulado.Text = IIf(IsDBNull(drc.Item("CuentaResAcumulado")) = True, "", drc.Item("CuentaResAcumulado"))

            ' The column names do not match the box names here. CuentaDTEFacturada fills
            ' TxtCuentaRetencionVfact, and CuentaDTEAnticipada fills txtCuentaFactAnticipada.
            ' Grabar writes them back under the same mapping.
            TxtCuentaRetencionVfact.Text = IIf(IsDBNull(drc.Item("CuentaDTEFacturada")) = True, "", drc.Item("CuentaDTEFacturada"))
            TxtCuentaProvIngreso.Text = IIf(IsDBNull(drc.Item("CuentaProvIngreso")) = True, "", drc.Item("CuentaProvIngreso"))
            txtCuentaFactAnticipada.Text = IIf(IsDBNull(drc.Item("CuentaDTEAnticipada")) = True, "", drc.Item("CuentaDTEAnticipada"))

            TxtCuentaRetencionVporfact.Text = IIf(IsDBNull(drc.Item("CuentaDTEPorFacturar")) = True, "", drc.Item("CuentaDTEPorFacturar"))
        Else
            ' The reader must be closed before a second command runs on the same connection,
            ' because SqlClient allows only one open reader per connection unless MARS is enabled.
            drc.Close()
            cmdBuscaAFCargo = New SqlClient.SqlCommand
            ' Inserts the missing year's row with positional arguments: the three keys followed by
            ' 15 empty-string literals. Any further parameters of the procedure are not supplied
            ' by this call. The boxes keep whatever Inicia_campos or earlier code left in them.
            cmdBuscaAFCargo.CommandText = "exec TORVEREX_contparametros_Grabar @cliente, @empresa, @ano,'','','','','','','','','','','','','','','',''"
            cmdBuscaAFCargo.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            cmdBuscaAFCargo.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            cmdBuscaAFCargo.Parameters.AddWithValue("@ano", TxtAno.Text)
            cmdBuscaAFCargo.Connection = Conn
            cmdBuscaAFCargo.ExecuteReader()
        End If
        ' On the not-found path the reader is already closed. Calling Close again on a closed
        ' SqlDataReader has no effect.
        drc.Close()
        Cierra_Coneccion()
        ' Each Carga_Cuenta call opens and closes its own connection, so filling the form costs
        ' one lookup per code: 23 round trips after the parameter read. An empty code is still
        ' queried and normally yields an empty name.
        Call Carga_Cuenta(TxTCuentaClientes.Text, 1)
        Call Carga_Cuenta(TxtCuentaProveedores.Text, 2)
        Call Carga_Cuenta(TxtCuentaBoletasVta.Text, 3)
        Call Carga_Cuenta(TxtCuentaBoletasCom.Text, 4)
        Call Carga_Cuenta(TxtCuentaCredito65.Text, 5)
        Call Carga_Cuenta(TxtCuentaIvaCredito.Text, 6)
        ' The slot numbers do not follow screen order. For example, IvaCreditoNR, AF and UC are
        ' slots 20, 21 and 22, while IvaRetCompras is slot 7. Each number must match the branch in
        ' Carga_Cuenta that writes the intended name box.
        Call Carga_Cuenta(TxtCuentaIvaCreditoNR.Text, 20)
        Call Carga_Cuenta(TxtCuentaIvaCreditoAF.Text, 21)
        Call Carga_Cuenta(TxtCuentaIvaCreditoUC.Text, 22)
        Call Carga_Cuenta(TxtCuentaIvaRetCompras.Text, 7)
        Call Carga_Cuenta(TxtCuentaIvaDebito.Text, 8)
        Call Carga_Cuenta(TxtCuentaGuiasVtaxFac.Text, 9)
        Call Carga_Cuenta(TxtCuentaGuiasComxFac.Text, 10)
        Call Carga_Cuenta(TxtCuentaRemxPagar.Text, 13)
        Call Carga_Cuenta(TxtCuentaHonorxPagar.Text, 15)
        Call Carga_Cuenta(TxtCuentaRetHonorarios.Text, 16)
        Call Carga_Cuenta(TxtCuentaOtrasComxPagar.Text, 17)
        Call Carga_Cuenta(TxtCuentaIPrevxPagar.Text, 18)
        Call Carga_Cuenta(TxtCuentaResAcumulado.Text, 19)

        ' Slots 23 to 26 serve the four codes added after the original nineteen (RetencionVfact,
        ' ProvIngreso, FactAnticipada and RetencionVporfact).
        Call Carga_Cuenta(TxtCuentaRetencionVfact.Text, 23)
        Call Carga_Cuenta(TxtCuentaProvIngreso.Text, 24)
        Call Carga_Cuenta(txtCuentaFactAnticipada.Text, 25)
        Call Carga_Cuenta(TxtCuentaRetencionVporfact.Text, 26)
    End Sub

    ''' <summary>
    ''' Saves all account fields for the shown year through TORVEREX_contparametros_Grabar, then
    ''' switches back to view mode.
    ''' </summary>
    Private Sub Grabar()
        ' Any failure, such as no connection, a bad year value or a procedure error, is caught
        ' below. In that case the form stays in edit mode with the user's entries intact.
        Try
            Call Abre_Coneccion(False)
            ' With CommandType.StoredProcedure the parameters are bound by name, so the order of
            ' the Add calls below does not matter. Each name must match a parameter of the
            ' procedure.
            Dim cmdGraba As New SqlClient.SqlCommand("TORVEREX_contparametros_Grabar", Conn)
            cmdGraba.CommandType = CommandType.StoredProcedure

            ' Client and company are declared as VarChar 10, and every account code below as
            ' VarChar 20.
            Dim prmcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmcliente.Value = VELTEVIK_Cliente
            cmdGraba.Parameters.Add(prmcliente)

            Dim prmempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmempresa.Value = VELTEVIK_Empresa
            cmdGraba.Parameters.Add(prmempresa)

            ' @ano is typed Int but receives the box's string. The string is converted to an
            ' integer when the command runs. A non-numeric TxtAno would raise an error, which the
            ' Catch reports.
            Dim prmano As New SqlClient.SqlParameter("@ano", SqlDbType.Int)
            prmano.Value = TxtAno.Text
            cmdGraba.Parameters.Add(prmano)

            ' Codes are sent exactly as typed. Empty optional codes are sent as empty strings, not
            ' NULL, and nothing checks that a code exists in the chart before saving.
            Dim prmCuentaClientes As New SqlClient.SqlParameter("@cuentaclientes", SqlDbType.VarChar, 20)
            prmCuentaClientes.Value = TxTCuentaClientes.Text
            cmdGraba.Parameters.Add(prmCuentaClientes)

            Dim prmcuentaproveedores As New SqlClient.SqlParameter("@cuentaproveedores", SqlDbType.VarChar, 20)
            prmcuentaproveedores.Value = TxtCuentaProveedores.Text
            cmdGraba.Parameters.Add(prmcuentaproveedores)

            Dim prmcuentaboletasvta As New SqlClient.SqlParameter("@cuentaboletasvta", SqlDbType.VarChar, 20)
            prmcuentaboletasvta.Value = TxtCuentaBoletasVta.Text
            cmdGraba.Parameters.Add(prmcuentaboletasvta)

            Dim prmcuentaboletascom As New SqlClient.SqlParameter("@cuentaboletascom", SqlDbType.VarChar, 20)
            prmcuentaboletascom.Value = TxtCuentaBoletasCom.Text
            cmdGraba.Parameters.Add(prmcuentaboletascom)

            Dim prmcuentacredito65 As New SqlClient.SqlParameter("@cuentacredito65", SqlDbType.VarChar, 20)
            prmcuentacredito65.Value = TxtCuentaCredito65.Text
            cmdGraba.Parameters.Add(prmcuentacredito65)

            Dim prmcuentaivacredito As New SqlClient.SqlParameter("@cuentaivacredito", SqlDbType.VarChar, 20)
            prmcuentaivacredito.Value = TxtCuentaIvaCredito.Text
            cmdGraba.Parameters.Add(prmcuentaivacredito)

            Dim prmcuentaivaretcompras As New SqlClient.SqlParameter("@cuentaivaretcompras", SqlDbType.VarChar, 20)
            prmcuentaivaretcompras.Value = TxtCuentaIvaRetCompras.Text
            cmdGraba.Parameters.Add(prmcuentaivaretcompras)

            Dim prmcuentaivadebito As New SqlClient.SqlParameter("@cuentaivadebito", SqlDbType.VarChar, 20)
            prmcuentaivadebito.Value = TxtCuentaIvaDebito.Text
            cmdGraba.Parameters.Add(prmcuentaivadebito)

            Dim prmcuentaguiasvtaxfac As New SqlClient.SqlParameter("@cuentaguiasvtaxfac", SqlDbType.VarChar, 20)
            prmcuentaguiasvtaxfac.Value = TxtCuentaGuiasVtaxFac.Text
            cmdGraba.Parameters.Add(prmcuentaguiasvtaxfac)

            Dim prmcuentaguiascomxfac As New SqlClient.SqlParameter("@cuentaguiascomxfac", SqlDbType.VarChar, 20)
            prmcuentaguiascomxfac.Value = TxtCuentaGuiasComxFac.Text
            cmdGraba.Parameters.Add(prmcuentaguiascomxfac)

            Dim prmcuentaremxpagar As New SqlClient.SqlParameter("@cuentaremxpagar", SqlDbType.VarChar, 20)
            prmcuentaremxpagar.Value = TxtCuentaRemxPagar.Text
            cmdGraba.Parameters.Add(prmcuentaremxpagar)

            Dim prmcuentahonorxpagar As New SqlClient.SqlParameter("@cuentahonorxpagar", SqlDbType.VarChar, 20)
            prmcuentahonorxpagar.Value = TxtCuentaHonorxPagar.Text
            cmdGraba.Parameters.Add(prmcuentahonorxpagar)


            Dim prmcuentaRetHonorarios As New SqlClient.SqlParameter("@CuentaRetHonorarios", SqlDbType.VarChar, 20)
            prmcuentaRetHonorarios.Value = TxtCuentaRetHonorarios.Text
            cmdGraba.Parameters.Add(prmcuentaRetHonorarios)

            Dim prmCuentaOtrasComxPagar As New SqlClient.SqlParameter("@CuentaOtrasComxPagar", SqlDbType.VarChar, 20)
            prmCuentaOtrasComxPagar.Value = TxtCuentaOtrasComxPagar.Text
            cmdGraba.Parameters.Add(prmCuentaOtrasComxPagar)

            Dim prmCuentaIPrevxPagar As New SqlClient.SqlParameter("@CuentaIPrevxPagar", SqlDbType.VarChar, 20)
            prmCuentaIPrevxPagar.Value = TxtCuentaIPrevxPagar.Text
            cmdGraba.Parameters.Add(prmCuentaIPrevxPagar)

            Dim prmCuentaResAcumulado As New SqlClient.SqlParameter("@CuentaResAcumulado", SqlDbType.VarChar, 20)
            prmCuentaResAcumulado.Value = TxtCuentaResAcumulado.Text
            cmdGraba.Parameters.Add(prmCuentaResAcumulado)

            ' The three IvaCredito variants (NR, AF and UC) are sent after the original list. Only
            ' NR is required by ButtonGrabar_Click.
            Dim prmcuentaIvaCreditoNR As New SqlClient.SqlParameter("@cuentaivacreditoNR", SqlDbType.VarChar, 20)
            prmcuentaIvaCreditoNR.Value = TxtCuentaIvaCreditoNR.Text
            cmdGraba.Parameters.Add(prmcuentaIvaCreditoNR)

            Dim prmcuentaIvaCreditoAF As New SqlClient.SqlParameter("@cuentaivacreditoAF", SqlDbType.VarChar, 20)
            prmcuentaIvaCreditoAF.Value = TxtCuentaIvaCreditoAF.Text
            cmdGraba.Parameters.Add(prmcuentaIvaCreditoAF)

            Dim prmcuentaIvaCreditoUC As New SqlClient.SqlParameter("@cuentaivacreditoUC", SqlDbType.VarChar, 20)
            prmcuentaIvaCreditoUC.Value = TxtCuentaIvaCreditoUC.Text
            cmdGraba.Parameters.Add(prmcuentaIvaCreditoUC)

            ' @CuentaRetencion and @CuentaDTEFacturada, added below, are both taken from
            ' TxtCuentaRetencionVfact, so they always carry the same value.
            Dim prmCuentaRetencion As New SqlClient.SqlParameter("@CuentaRetencion", SqlDbType.VarChar, 20)
            prmCuentaRetencion.Value = TxtCuentaRetencionVfact.Text
            cmdGraba.Parameters.Add(prmCuentaRetencion)

            Dim prmCuentaProvIngreso As New SqlClient.SqlParameter("@CuentaProvIngreso", SqlDbType.VarChar, 20)
            prmCuentaProvIngreso.Value = TxtCuentaProvIngreso.Text
            cmdGraba.Parameters.Add(prmCuentaProvIngreso)

            Dim prmCuentaDTEAnticipada As New SqlClient.SqlParameter("@cuentaDTEAnticipada", SqlDbType.VarChar, 20)
            prmCuentaDTEAnticipada.Value = txtCuentaFactAnticipada.Text
            cmdGraba.Parameters.Add(prmCuentaDTEAnticipada)


            ' Matches the read side, where column CuentaDTEFacturada fills
            ' TxtCuentaRetencionVfact.
            Dim prmCuentaRetvtaFactura As New SqlClient.SqlParameter("@CuentaDTEFacturada", SqlDbType.VarChar, 20)
            prmCuentaRetvtaFactura.Value = TxtCuentaRetencionVfact.Text
            cmdGraba.Parameters.Add(prmCuentaRetvtaFactura)

            Dim prmCuentaRetvtaporFactura As New SqlClient.SqlParameter("@CuentaDTEPorFacturar", SqlDbType.VarChar, 20)
            prmCuentaRetvtaporFactura.Value = TxtCuentaRetencionVporfact.Text
            cmdGraba.Parameters.Add(prmCuentaRetvtaporFactura)

            ' Runs the save. The returned reader is not read, so any rows the procedure returns
            ' are discarded. Closing the connection next ends the call.
            cmdGraba.ExecuteReader()
            Call Cierra_Coneccion()
            Call Activa_Campos(3)
        Catch ex As Exception
            ' Shows the full exception text, including its stack trace, and closes the connection
            ' so a later Abre_Coneccion starts from a closed state.
            MsgBox(ex.ToString)
            Call Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Validates before saving. Twelve codes are required and are checked in a fixed order; only
    ''' the first empty one is reported, and nothing is saved. Example: with Clientes filled and
    ''' Proveedores empty, the user sees "Debe agregar cuenta Proveedores." and Grabar is not
    ''' called. BoletasVta, Credito65, IvaCreditoAF, IvaCreditoUC, GuiasVtaxFac, GuiasComxFac,
    ''' IPrevxPagar and the four DTE/ProvIngreso codes may be left blank.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' wok is never set to False, so the final branch runs whenever all twelve checks pass.
        Dim wok As Boolean = True
        ' Only exact emptiness is tested. A code made only of spaces passes this check.
        If TxTCuentaClientes.Text = "" Then
            MsgBox("Debe agregar cuenta Clientes.")
        ElseIf TxtCuentaProveedores.Text = "" Then
            MsgBox("Debe agregar cuenta Proveedores.")

        ElseIf TxtCuentaBoletasCom.Text = "" Then
            MsgBox("Debe agregar cuenta Boletas de Compra.")

        ElseIf TxtCuentaIvaCredito.Text = "" Then
            MsgBox("Debe agregar cuenta Iva credito.")

        ElseIf TxtCuentaIvaCreditoNR.Text = "" Then
            MsgBox("Debe agregar cuenta Iva credito No Recuperable.")

        ElseIf TxtCuentaIvaRetCompras.Text = "" Then
            MsgBox("Debe agregar cuenta Retencion iva compras.")

        ElseIf TxtCuentaIvaDebito.Text = "" Then
            MsgBox("Debe agregar cuenta Iva debito.")


        ElseIf TxtCuentaRemxPagar.Text = "" Then
            MsgBox("Debe agregar cuenta Remuneraciones por pagar.")

        ElseIf TxtCuentaHonorxPagar.Text = "" Then
            MsgBox("Debe agregar cuenta Honorarios por pagar.")

        ElseIf TxtCuentaRetHonorarios.Text = "" Then
            MsgBox("Debe agregar cuenta Retencion de honorarios.")

        ElseIf TxtCuentaOtrasComxPagar.Text = "" Then
            MsgBox("Debe agregar cuenta Otras compras por pagar.")

        ElseIf TxtCuentaResAcumulado.Text = "" Then
            MsgBox("Debe agregar cuenta de Resultado Acumulado.")

        ElseIf wok = True Then
            ' Grabar switches back to view mode only when it succeeds.
            Call Grabar()
        End If
    End Sub

    ''' <summary>
    ''' Only enables editing. Nothing is reloaded, so the values shown in view mode are the starting
    ''' point for the edit.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Opens the chart-of-accounts picker in selection mode and writes the chosen code and name
    ''' into the boxes for slot wnum. The exchange goes through shared globals, so the globals are
    ''' reset first, the mode is set, and the results are read only after the dialog closes.
    ''' </summary>
    Private Sub Ayuda_Cuenta(ByVal wnum As Integer)
        Dim f = New FormEPlanCuenta
        ' Resetting the globals keeps a previous pick from leaking into this slot. If the picker
        ' closes without setting them, the slot's code and name are both overwritten with empty
        ' text.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the picker closes, so VELTEVIK_varstr1 and VELTEVIK_varstr2 are read only
        ' after the choice is made.
        f.ShowDialog() 'Modal
        ' This slot numbering must stay the same as in Carga_Cuenta. For example, wnum 20 targets
        ' TxtCuentaIvaCreditoNR and TxtNombreCuenta20 in both methods.
        If wnum = 1 Then
            TxTCuentaClientes.Text = VELTEVIK_varstr1
            TxtNombreCuenta1.Text = VELTEVIK_varstr2
        ElseIf wnum = 2 Then
            TxtCuentaProveedores.Text = VELTEVIK_varstr1
            TxtNombreCuenta2.Text = VELTEVIK_varstr2
        ElseIf wnum = 3 Then
            TxtCuentaBoletasVta.Text = VELTEVIK_varstr1
            TxtNombreCuenta3.Text = VELTEVIK_varstr2
        ElseIf wnum = 4 Then
            TxtCuentaBoletasCom.Text = VELTEVIK_varstr1
            TxtNombreCuenta4.Text = VELTEVIK_varstr2
        ElseIf wnum = 5 Then
            TxtCuentaCredito65.Text = VELTEVIK_varstr1
            TxtNombreCuenta5.Text = VELTEVIK_varstr2
        ElseIf wnum = 6 Then
            TxtCuentaIvaCredito.Text = VELTEVIK_varstr1
            TxtNombreCuenta6.Text = VELTEVIK_varstr2
        ElseIf wnum = 7 Then
            TxtCuentaIvaRetCompras.Text = VELTEVIK_varstr1
            TxtNombreCuenta7.Text = VELTEVIK_varstr2
        ElseIf wnum = 8 Then
            TxtCuentaIvaDebito.Text = VELTEVIK_varstr1
            TxtNombreCuenta8.Text = VELTEVIK_varstr2
        ElseIf wnum = 9 Then
            TxtCuentaGuiasVtaxFac.Text = VELTEVIK_varstr1
            TxtNombreCuenta9.Text = VELTEVIK_varstr2
        ElseIf wnum = 10 Then
            TxtCuentaGuiasComxFac.Text = VELTEVIK_varstr1
            TxtNombreCuenta10.Text = VELTEVIK_varstr2
        ElseIf wnum = 11 Then
            ' Slots 11, 12 and 14 have no boxes. The picker still opens, but the selection is
            ' dropped. No button on this form passes these numbers.
            Exit Sub
        ElseIf wnum = 12 Then
            Exit Sub
        ElseIf wnum = 13 Then
            TxtCuentaRemxPagar.Text = VELTEVIK_varstr1
            TxtNombreCuenta13.Text = VELTEVIK_varstr2
        ElseIf wnum = 14 Then
            Exit Sub
        ElseIf wnum = 15 Then
            TxtCuentaHonorxPagar.Text = VELTEVIK_varstr1
            TxtNombreCuenta15.Text = VELTEVIK_varstr2
        ElseIf wnum = 16 Then
            TxtCuentaRetHonorarios.Text = VELTEVIK_varstr1
            TxtNombreCuenta16.Text = VELTEVIK_varstr2
        ElseIf wnum = 17 Then
            TxtCuentaOtrasComxPagar.Text = VELTEVIK_varstr1
            TxtNombreCuenta17.Text = VELTEVIK_varstr2
        ElseIf wnum = 18 Then
            TxtCuentaIPrevxPagar.Text = VELTEVIK_varstr1
            TxtNombreCuenta18.Text = VELTEVIK_varstr2
        ElseIf wnum = 19 Then
            TxtCuentaResAcumulado.Text = VELTEVIK_varstr1
            TxtNombreCuenta19.Text = VELTEVIK_varstr2
        ElseIf wnum = 20 Then
            ' The values are copied as returned. This path does not call Carga_Cuenta, so the name
            ' shown is the picker's, not a fresh database lookup.
            TxtCuentaIvaCreditoNR.Text = VELTEVIK_varstr1
            TxtNombreCuenta20.Text = VELTEVIK_varstr2

        ElseIf wnum = 21 Then
            TxtCuentaIvaCreditoAF.Text = VELTEVIK_varstr1
            TxtNombreCuenta21.Text = VELTEVIK_varstr2

        ElseIf wnum = 22 Then
            TxtCuentaIvaCreditoUC.Text = VELTEVIK_varstr1
            TxtNombreCuenta22.Text = VELTEVIK_varstr2
        ElseIf wnum = 23 Then
            TxtCuentaRetencionVfact.Text = VELTEVIK_varstr1
            TxtNombreCuenta23.Text = VELTEVIK_varstr2
        ElseIf wnum = 24 Then
            TxtCuentaProvIngreso.Text = VELTEVIK_varstr1
            TxtNombreCuenta24.Text = VELTEVIK_varstr2

        ElseIf wnum = 25 Then
            txtCuentaFactAnticipada.Text = VELTEVIK_varstr1
            TxtNombreCuenta25.Text = VELTEVIK_varstr2
        ElseIf wnum = 26 Then
            TxtCuentaRetencionVporfact.Text = VELTEVIK_varstr1
            TxtNombreCuenta26.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Looks up the name of account wcuenta in the chart for the current client, company and
    ''' session year, then writes it into the name box for slot wnum. When the code is unknown or
    ''' empty the name is blanked, which is the only sign on screen that a typed code does not
    ''' exist.
    ''' </summary>
    Private Sub Carga_Cuenta(ByVal wcuenta As String, ByVal wnum As Integer)
        Call Abre_Coneccion(False)
        Dim pdato As String
        Dim cmdBuscar1 As New SqlClient.SqlCommand
        ' Uses positional exec text. The four arguments must stay in the procedure's parameter
        ' order.
        cmdBuscar1.CommandText = "exec TORVEREX_mplancuenta_editar @cliente, @empresa, @ano, @cuenta"
        cmdBuscar1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmdBuscar1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' The year comes from VELTEVIK_Fecha, not TxtAno. The two match because TxtAno is read-only and
        ' set from Year(VELTEVIK_Fecha) on load.
        cmdBuscar1.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        ' Appending "" turns a Nothing argument into empty text, so the lookup still runs and
        ' simply finds no row.
        cmdBuscar1.Parameters.AddWithValue("@cuenta", wcuenta & "")
        cmdBuscar1.Connection = Conn
        Dim drc1 As SqlClient.SqlDataReader = cmdBuscar1.ExecuteReader
        ' Only the first matching row's Nombre is used. A NULL Nombre is treated like a missing
        ' account and shown as empty.
        If drc1.Read Then
            pdato = IIf(IsDBNull(drc1.Item("Nombre")) = True, "", drc1.Item("Nombre"))
        Else
            pdato = ""
        End If
        drc1.Close()
        Call Cierra_Coneccion()
        ' The connection is already closed here, so the name-box updates below do no database
        ' work.
        If wnum = 1 Then
            TxtNombreCuenta1.Text = pdato
        ElseIf wnum = 2 Then
            TxtNombreCuenta2.Text = pdato
        ElseIf wnum = 3 Then
            TxtNombreCuenta3.Text = pdato
        ElseIf wnum = 4 Then
            TxtNombreCuenta4.Text = pdato
        ElseIf wnum = 5 Then
            TxtNombreCuenta5.Text = pdato
        ElseIf wnum = 6 Then
            TxtNombreCuenta6.Text = pdato
        ElseIf wnum = 7 Then
            TxtNombreCuenta7.Text = pdato
        ElseIf wnum = 8 Then
            TxtNombreCuenta8.Text = pdato
        ElseIf wnum = 9 Then
            TxtNombreCuenta9.Text = pdato
        ElseIf wnum = 10 Then
            TxtNombreCuenta10.Text = pdato
        ElseIf wnum = 11 Then
            ' As in Ayuda_Cuenta, slots 11, 12 and 14 have no name box. The lookup still runs, but
            ' its result is discarded.
            Exit Sub
        ElseIf wnum = 12 Then
            Exit Sub
        ElseIf wnum = 13 Then
            TxtNombreCuenta13.Text = pdato
        ElseIf wnum = 14 Then
            Exit Sub
        ElseIf wnum = 15 Then
            TxtNombreCuenta15.Text = pdato
        ElseIf wnum = 16 Then
            TxtNombreCuenta16.Text = pdato
        ElseIf wnum = 17 Then
            TxtNombreCuenta17.Text = pdato
        ElseIf wnum = 18 Then
            TxtNombreCuenta18.Text = pdato
        ElseIf wnum = 19 Then
            TxtNombreCuenta19.Text = pdato
        ElseIf wnum = 20 Then
            TxtNombreCuenta20.Text = pdato
        ElseIf wnum = 21 Then
            TxtNombreCuenta21.Text = pdato
        ElseIf wnum = 22 Then
            TxtNombreCuenta22.Text = pdato
        ElseIf wnum = 23 Then
            TxtNombreCuenta23.Text = pdato
        ElseIf wnum = 24 Then
            TxtNombreCuenta24.Text = pdato
        ElseIf wnum = 25 Then
            TxtNombreCuenta25.Text = pdato
        ElseIf wnum = 26 Then
            TxtNombreCuenta26.Text = pdato
        End If
    End Sub

    ''' <summary>
    ''' Each help button passes its own slot number to Ayuda_Cuenta. The buttons that exist are 1 to
    ''' 10, 13, 15 to 26, and the unnumbered general help button.
    ''' </summary>
    Private Sub ButtonAyuda1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda1.Click
        Ayuda_Cuenta(1)
    End Sub

    Private Sub ButtonAyuda2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda2.Click
        Ayuda_Cuenta(2)
    End Sub

    Private Sub ButtonAyuda3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda3.Click
        Ayuda_Cuenta(3)
    End Sub

    Private Sub ButtonAyuda4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda4.Click
        Ayuda_Cuenta(4)
    End Sub

    Private Sub ButtonAyuda5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda5.Click
        Ayuda_Cuenta(5)
    End Sub

    Private Sub ButtonAyuda6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda6.Click
        Ayuda_Cuenta(6)
    End Sub

    Private Sub ButtonAyuda7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda7.Click
        Ayuda_Cuenta(7)
    End Sub

    Private Sub ButtonAyuda8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda8.Click
        Ayuda_Cuenta(8)
    End Sub

    Private Sub ButtonAyuda9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda9.Click
        Ayuda_Cuenta(9)
    End Sub

    Private Sub ButtonAyuda10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda10.Click
        Ayuda_Cuenta(10)
    End Sub

    Private Sub ButtonAyuda13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda13.Click
        Ayuda_Cuenta(13)
    End Sub

    Private Sub ButtonAyuda15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda15.Click
        Ayuda_Cuenta(15)
    End Sub

    Private Sub ButtonAyuda16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda16.Click
        Ayuda_Cuenta(16)
    End Sub


    Private Sub ButtonAyuda17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda17.Click
        Ayuda_Cuenta(17)
    End Sub

    Private Sub ButtonAyuda18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda18.Click
        Ayuda_Cuenta(18)
    End Sub

    Private Sub ButtonAyuda19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda19.Click
        Ayuda_Cuenta(19)
    End Sub

    Private Sub ButtonAyuda23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda23.Click
        Ayuda_Cuenta(23)
    End Sub

    Private Sub ButtonAyuda24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda24.Click
        Ayuda_Cuenta(24)
    End Sub
    Private Sub ButtonAyuda25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda25.Click
        Ayuda_Cuenta(25)
    End Sub
    ''' <summary>
    ''' Leaving a code box re-fetches its account name, so the name tracks whatever was typed. This
    ''' runs even when the text did not change, at the cost of one database round trip per focus
    ''' change.
    ''' </summary>
    Private Sub TxTCuentaClientes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxTCuentaClientes.LostFocus
        Call Carga_Cuenta(TxTCuentaClientes.Text, 1)
    End Sub

    Private Sub TxtCuentaProveedores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaProveedores.LostFocus
        Call Carga_Cuenta(TxtCuentaProveedores.Text, 2)
    End Sub

    Private Sub TxtCuentaBoletasVta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaBoletasVta.LostFocus
        Call Carga_Cuenta(TxtCuentaBoletasVta.Text, 3)
    End Sub

    Private Sub TxtCuentaBoletasCom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaBoletasCom.LostFocus
        Call Carga_Cuenta(TxtCuentaBoletasCom.Text, 4)
    End Sub

    Private Sub TxtCuentaCredito65_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaCredito65.LostFocus
        Call Carga_Cuenta(TxtCuentaCredito65.Text, 5)
    End Sub

    Private Sub TxtCuentaIvaCredito_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIvaCredito.LostFocus
        Call Carga_Cuenta(TxtCuentaIvaCredito.Text, 6)
    End Sub
    Private Sub TxtCuentaIvaCreditoNR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIvaCreditoNR.LostFocus
        Call Carga_Cuenta(TxtCuentaIvaCreditoNR.Text, 20)
    End Sub

    Private Sub TxtCuentaIvaCreditoAF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIvaCreditoAF.LostFocus
        Call Carga_Cuenta(TxtCuentaIvaCreditoAF.Text, 21)
    End Sub

    Private Sub TxtCuentaIvaCreditoUC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIvaCreditoUC.LostFocus
        Call Carga_Cuenta(TxtCuentaIvaCreditoUC.Text, 22)
    End Sub
    Private Sub TxtCuentaIvaRetCompras_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIvaRetCompras.LostFocus
        Call Carga_Cuenta(TxtCuentaIvaRetCompras.Text, 7)
    End Sub

    Private Sub TxtCuentaIvaDebito_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIvaDebito.LostFocus
        Call Carga_Cuenta(TxtCuentaIvaDebito.Text, 8)
    End Sub

    Private Sub TxtCuentaGuiasVtaxFac_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaGuiasVtaxFac.LostFocus
        Call Carga_Cuenta(TxtCuentaGuiasVtaxFac.Text, 9)
    End Sub

    Private Sub TxtCuentaGuiasComxFac_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaGuiasComxFac.LostFocus
        Call Carga_Cuenta(TxtCuentaGuiasComxFac.Text, 10)
    End Sub

    Private Sub TxtCuentaRemxPagar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaRemxPagar.LostFocus
        Call Carga_Cuenta(TxtCuentaRemxPagar.Text, 13)
    End Sub

    Private Sub TxtCuentaHonorxPagar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaHonorxPagar.LostFocus
        Call Carga_Cuenta(TxtCuentaHonorxPagar.Text, 15)
    End Sub
    Private Sub TxtCuentaRetHonorarios_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaRetHonorarios.LostFocus
        Call Carga_Cuenta(TxtCuentaRetHonorarios.Text, 16)
    End Sub

    Private Sub TxtCuentaOtrasComxPagar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaOtrasComxPagar.LostFocus
        Call Carga_Cuenta(TxtCuentaOtrasComxPagar.Text, 17)
    End Sub

    Private Sub TxtCuentaIPrevxPagar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaIPrevxPagar.LostFocus
        Call Carga_Cuenta(TxtCuentaIPrevxPagar.Text, 18)
    End Sub


    Private Sub TxtCuentaResAcumulado_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaResAcumulado.LostFocus
        Call Carga_Cuenta(TxtCuentaResAcumulado.Text, 19)
    End Sub

    ''' <summary>
    ''' The handler's name differs from its control's name. It is attached to
    ''' TxtCuentaRetencionVfact through Handles and refreshes slot 23.
    ''' </summary>
    Private Sub TxtCuentaRetencion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaRetencionVfact.LostFocus
        Call Carga_Cuenta(TxtCuentaRetencionVfact.Text, 23)
    End Sub

    Private Sub TxtCuentaProvIngreso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaProvIngreso.LostFocus
        Call Carga_Cuenta(TxtCuentaProvIngreso.Text, 24)
    End Sub

    Private Sub txtCuentaFactAnticipada_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCuentaFactAnticipada.LostFocus
        Call Carga_Cuenta(txtCuentaFactAnticipada.Text, 25)
    End Sub
    Private Sub TxtCuentaRetencionVporfact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaRetencionVporfact.LostFocus
        Call Carga_Cuenta(TxtCuentaRetencionVporfact.Text, 26)
    End Sub

    ''' <summary>
    ''' ButtonImportar sits outside PanelCabeza, so it stays enabled in view mode. It runs the
    ''' import procedure for Year(VELTEVIK_Fecha) and then reloads every field from the database,
    ''' discarding unsaved edits on screen.
    ''' </summary>
    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' The import result is not checked before reloading. If the procedure fails,
        ' ExecuteNonQuery throws out of this handler without reaching Cierra_Coneccion.
        Call Abre_Coneccion(False)
        Dim cmdGraba As New SqlClient.SqlCommand
        cmdGraba.CommandText = "exec TORVEREX_ContParametros_importar @cliente, @empresa, @ano"
        cmdGraba.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmdGraba.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmdGraba.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        cmdGraba.Connection = Conn
        ' ExecuteNonQuery is used because only the procedure's side effects on the stored row
        ' matter here.
        cmdGraba.ExecuteNonQuery()
        Call Cierra_Coneccion()
        ' The connection is closed before this call because Llena_Campos opens its own through
        ' Abre_Coneccion. The form's mode is not changed, so importing during an edit leaves the
        ' form in edit mode with the imported values.
        Call Llena_Campos()
    End Sub

    Private Sub ButtonAyuda20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda20.Click
        Ayuda_Cuenta(20)
    End Sub

    Private Sub ButtonAyuda21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda21.Click
        Ayuda_Cuenta(21)
    End Sub

    Private Sub ButtonAyuda22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda22.Click
        Ayuda_Cuenta(22)
    End Sub

    ''' <summary>
    ''' The help form is not tied to this form's lifetime and can stay open after this form closes.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f = New FormAAyuda
        ' The help form is keyed by this form's name through the shared VELTEVIK_LlaveActual, which is
        ' set before Show. It opens non-modal, so this form stays usable.
        VELTEVIK_LlaveActual = "FormEParametrosCont"
        f.Show()
    End Sub

    Private Sub ButtonAyuda26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda26.Click
        Ayuda_Cuenta(26)
    End Sub
End Class
