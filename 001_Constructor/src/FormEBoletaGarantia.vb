' Edits one guarantee-bond record in a Windows form backed by SQL Server procedures and queries.
' On load it fills the currency, bank and result combos. It then reads the shared key: zero opens
' an empty, editable form, and any other value loads that row and locks the fields until Editar is
' clicked. Saving checks five required text boxes, sends the fields plus the id to one save
' procedure and closes the form; Eliminar deletes by id. Database steps open the shared Conn with
' Abre_Coneccion and release it with Cierra_Coneccion, so they run one after another on the same
' connection. Helper buttons open lookup windows that exchange values through shared VELTEVIK_
' variables, then refresh the matching combo or text boxes.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Excel = Microsoft.Office.Interop.Excel
Public Class FormEBoletaGarantia

    Public IdBoletaGarantia As Integer = 0
    ''' <summary>
    ''' These three values are set by the caller before the form opens. In edit mode they are copied
    ''' into the bank, currency and result combos, and Llena_Campos then overwrites them when the
    ''' row is found.
    ''' </summary>
    Public _BancoEmisor As String = ""
    Public _Moneda As String = ""
    Public _CResultado As String = ""

    Private Sub FormEBoletaGarantia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Iniciar_Campos runs first so the combos already have their data sources bound before
        ' their Text is set further down.
        Iniciar_Campos()
        ' The key comes from the shared VELTEVIK_LlaveActual set before the form opens; 0 means a new
        ' record, any other value is the row to load.
        IdBoletaGarantia = CInt(VELTEVIK_LlaveActual)
        If IdBoletaGarantia = 0 Then ' accion nuevo

            ButtonAdjuntar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonEditar.Enabled = False

            'desbloquear campos
            Activar_Campos(False)

        Else ' accion editar
            ComboBancoEmisor.Text = _BancoEmisor
            ComboMoneda.Text = _Moneda
            ComboCResultado.Text = _CResultado

            'bloquear campos
            Activar_Campos(True)

            ' Attachments need a saved id. ButtonEditar keeps its designer state here, and Grabar
            ' stays disabled until Editar unlocks the fields.
            ButtonAdjuntar.Enabled = True
            ButtonEliminar.Enabled = True

            ButtonGrabar.Enabled = False

        End If
        ' This runs after both branches. Eliminar is enabled only for an existing record and only
        ' when this check passes.
        ButtonEliminar.Enabled = IdBoletaGarantia <> 0 AndAlso Valida_Usuario("H45", 4)
        ' Runs last so the stored values replace the caller's values set above. For a new record
        ' it returns at once and the defaults from Iniciar_Campos remain.
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Fills every input from the first row that ContBoletaGarantia_Editar returns for the current
    ''' id. Any further rows are ignored, and if no row comes back the fields keep their current
    ''' contents.
    ''' </summary>
    Private Sub Llena_Campos()

        If IdBoletaGarantia = 0 Then Exit Sub

        Abre_Coneccion(False)
        Dim rs As SqlDataReader = Nothing
        Try
        Dim cms As SqlCommand = New SqlCommand
        cms.CommandText = String.Format("exec ContBoletaGarantia_Editar '" & IdBoletaGarantia & "'")
        cms.Connection = Conn
        rs = cms.ExecuteReader


        If rs.Read Then

            ' Each column maps DBNull to an empty string before it is assigned. IIf evaluates both
            ' branches, which does no harm here because reading a column has no side effects.
            txtMonto.Text = IIf(DBNull.Value.Equals(rs("monto")), "", rs("monto"))
            TxtUF.Text = IIf(DBNull.Value.Equals(rs("monto_uf")), "", rs("monto_uf"))
            ComboMoneda.Text = IIf(DBNull.Value.Equals(rs("moneda")), "", rs("moneda"))
            dateFechaEmision.Value = IIf(DBNull.Value.Equals(rs("femision")), "", rs("femision"))
            dateFechaVencimiento.Value = IIf(DBNull.Value.Equals(rs("fvencimiento")), "", rs("fvencimiento"))
            ComboBancoEmisor.Text = IIf(DBNull.Value.Equals(rs("banco")), "", rs("banco"))
            txtRutBeneficiario.Text = IIf(DBNull.Value.Equals(rs("rut_emisor")), "", rs("rut_emisor"))
            txtRazonSocialBeneficiario.Text = IIf(DBNull.Value.Equals(rs("razon_social_beneficiario")), "", rs("razon_social_beneficiario"))
            txtNBoleta.Text = IIf(DBNull.Value.Equals(rs("n_boleta")), "", rs("n_boleta"))
            txtFolioServiu.Text = IIf(DBNull.Value.Equals(rs("folio_serviu")), "", rs("folio_serviu"))
            ComboCResultado.Text = IIf(DBNull.Value.Equals(rs("c_resultado")), "", rs("c_resultado"))

        End If
        Finally
        ' The Finally block closes the reader and the connection even when a read or an assignment
        ' throws. The exception itself still propagates to the Load handler.
        If rs IsNot Nothing Then rs.Close()
        Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' True disables the ten data-entry controls and False enables them. TxtUF is in neither list,
    ''' so this method never changes its enabled state.
    ''' </summary>
    Private Sub Activar_Campos(ByVal Bloquear As Boolean)
        If Bloquear = True Then

            txtMonto.Enabled = False
            ComboMoneda.Enabled = False
            dateFechaEmision.Enabled = False
            dateFechaVencimiento.Enabled = False
            ComboBancoEmisor.Enabled = False
            txtRutBeneficiario.Enabled = False
            txtRazonSocialBeneficiario.Enabled = False
            txtNBoleta.Enabled = False
            ComboCResultado.Enabled = False
            txtFolioServiu.Enabled = False

        Else
            txtMonto.Enabled = True
            ComboMoneda.Enabled = True
            dateFechaEmision.Enabled = True
            dateFechaVencimiento.Enabled = True
            ComboBancoEmisor.Enabled = True
            txtRutBeneficiario.Enabled = True
            txtRazonSocialBeneficiario.Enabled = True
            txtNBoleta.Enabled = True
            ComboCResultado.Enabled = True
            txtFolioServiu.Enabled = True

        End If

    End Sub

    Private Sub Iniciar_Campos()
        Try

            ' Both dates start at today, so a new record shows the current date until the user
            ' picks another or Llena_Campos loads stored dates.
            dateFechaEmision.Value = Date.Now
            dateFechaVencimiento.Value = Date.Now

            Dim Ds As DataSet
            Dim SqlStr As String
            Dim Da As SqlDataAdapter

            Abre_Coneccion(False)
            Ds = New DataSet
            SqlStr = "exec TORVEREX_mglosas_buscar @Cliente,@Empresa,12"
            Da = New SqlDataAdapter(SqlStr, Conn)
            ' If(x, "") sends an empty string when the shared value is Nothing. ADO.NET treats a
            ' parameter whose Value is Nothing as not supplied, and the call would fail.
            Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Da.Fill(Ds, "Monedas")

            ComboMoneda.DataSource = Ds.Tables("Monedas")
            ComboMoneda.DisplayMember = "Nombre"
            ' Display and value are both Nombre, so the combo's Text holds the name that is later
            ' sent as @Moneda.
            ComboMoneda.ValueMember = "Nombre"
            Cierra_Coneccion()

            ' These two loaders run inside this Try, so their failures are closed off and shown by
            ' the same Catch.
            Llena_Banco()
            Llenar_CResultado()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Loads the result codes into ComboCResultado. It is also called again after the glosas window
    ''' closes, so newly added codes appear without reopening the form.
    ''' </summary>
    Private Sub Llenar_CResultado()
        Dim DSComboCResultado As New DataSet
        Dim DACComboCResultado As SqlDataAdapter
        Call Abre_Coneccion(False)
        DACComboCResultado = New SqlDataAdapter("exec TORVEREX_mcresultados_buscar2 @Cliente,@Empresa,'Si',''", Conn)
        DACComboCResultado.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        DACComboCResultado.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        DACComboCResultado.Fill(DSComboCResultado, "Glosas")
        Try
            ' The data source is cleared first because a WinForms ComboBox rejects Items.Clear
            ' while it is bound.
            ComboCResultado.DataSource = Nothing
            ComboCResultado.Items.Clear()
            ComboCResultado.DataSource = DSComboCResultado.Tables("Glosas")
            ComboCResultado.DisplayMember = "CResultado"
            ComboCResultado.ValueMember = "CResultado"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Loads bank names from mglosas1 rows with tipo 1 for the current client and company. It is
    ''' called again after the bank maintenance window closes.
    ''' </summary>
    Private Sub Llena_Banco()
        Dim Ds As DataSet
        Dim SqlStr As String
        Dim Da As SqlDataAdapter

        Ds = New DataSet
        SqlStr = "select Nombre from mglosas1 where tipo=1 and cliente=@Cliente and empresa=@Empresa"
        Abre_Coneccion(False)
        Da = New SqlDataAdapter(SqlStr, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Da.Fill(Ds, "personal")

        ComboBancoEmisor.DataSource = Nothing
        ComboBancoEmisor.Items.Clear()
        ComboBancoEmisor.DataSource = Ds.Tables("personal")
        ComboBancoEmisor.DisplayMember = "Nombre"
        ComboBancoEmisor.ValueMember = "Nombre"
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first empty field, so one message shows per attempt.
    ''' Only these five text boxes are checked.
    ''' </summary>
    Function Validaciones() As Boolean

        If Me.txtMonto.Text = String.Empty Then
            MessageBox.Show(" Debe ingresar un valor en el campo: Monto", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.TxtUF.Text = String.Empty Then
            MessageBox.Show(" Debe ingresar un valor en el campo: Monto UF", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.txtRutBeneficiario.Text = String.Empty Then
            MessageBox.Show(" Debe ingresar un valor para el campo: Rut Beneficiario", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.txtNBoleta.Text = String.Empty Then
            MessageBox.Show(" Debe ingresar un valor en el campo: N° Boleta", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.txtFolioServiu.Text = String.Empty Then
            MessageBox.Show(" Debe ingresar un valor en el campo: Folio de Serviu", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Builds one call to ContBoletaGarantia_Grabar carrying client, company, every form field and
    ''' the current id. The id is 0 for a record that was never saved.
    ''' </summary>
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)
            Dim cmd As SqlCommand = New SqlCommand("ContBoletaGarantia_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim _Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar)
            _Cliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(_Cliente)

            Dim _Empresa As New SqlParameter("@Empresa", SqlDbType.VarChar)
            _Empresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(_Empresa)

            Dim _Monto As New SqlParameter("@Monto", SqlDbType.Decimal)
            ' Convert.ToDecimal parses with the current culture. For example, "1500" becomes 1500,
            ' while text such as "abc" throws FormatException. Validaciones only checks for empty
            ' text, so that text gets through and the exception is shown by this method's Catch.
            _Monto.Value = Convert.ToDecimal(txtMonto.Text)
            cmd.Parameters.Add(_Monto)

            Dim _MontoUF As New SqlParameter("@MontoUF", SqlDbType.Decimal)
            _MontoUF.Value = Convert.ToDecimal(TxtUF.Text)
            cmd.Parameters.Add(_MontoUF)

            Dim _Moneda As New SqlParameter("@Moneda", SqlDbType.VarChar)
            _Moneda.Value = ComboMoneda.Text
            cmd.Parameters.Add(_Moneda)

            Dim _Femision As New SqlParameter("@Femision", SqlDbType.Date)
            ' The date controls' Value goes straight into Date parameters, so any time part is
            ' dropped by the Date type.
            _Femision.Value = dateFechaEmision.Value
            cmd.Parameters.Add(_Femision)

            Dim _Fvencimiento As New SqlParameter("@Fvencimiento", SqlDbType.Date)
            _Fvencimiento.Value = dateFechaVencimiento.Value
            cmd.Parameters.Add(_Fvencimiento)

            Dim _Banco As New SqlParameter("@Banco", SqlDbType.VarChar)
            _Banco.Value = ComboBancoEmisor.Text
            cmd.Parameters.Add(_Banco)

            Dim _Rut_emisor As New SqlParameter("@Rut_emisor", SqlDbType.VarChar)
            _Rut_emisor.Value = txtRutBeneficiario.Text
            cmd.Parameters.Add(_Rut_emisor)

            Dim _Razon_social_beneficiario As New SqlParameter("@Razon_social_beneficiario", SqlDbType.VarChar)
            _Razon_social_beneficiario.Value = txtRazonSocialBeneficiario.Text
            cmd.Parameters.Add(_Razon_social_beneficiario)

            Dim _N_boleta As New SqlParameter("@N_boleta", SqlDbType.VarChar)
            _N_boleta.Value = txtNBoleta.Text
            cmd.Parameters.Add(_N_boleta)

            Dim _Folio_serviu As New SqlParameter("@Folio_serviu", SqlDbType.VarChar)
            _Folio_serviu.Value = txtFolioServiu.Text
            cmd.Parameters.Add(_Folio_serviu)

            Dim _C_resultado As New SqlParameter("@C_resultado", SqlDbType.VarChar)
            _C_resultado.Value = ComboCResultado.Text
            cmd.Parameters.Add(_C_resultado)

            Dim _IdBoleta As New SqlParameter("@IdBoleta", SqlDbType.Int)
            ' Val returns a Double, which the Int parameter converts back, so 0 stays 0 and a
            ' loaded id such as 42 stays 42.
            _IdBoleta.Value = Val(IdBoletaGarantia)
            cmd.Parameters.Add(_IdBoleta)

            ' The reader is opened and closed at once; only the procedure's effect on the database
            ' is used, not any rows it returns.
            Dim rs As SqlDataReader = cmd.ExecuteReader
            rs.Close()

            MsgBox("Grabado Exitosamente")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        ' Validation stops here on the first empty required box, so nothing is sent to the
        ' database.
        If Validaciones() = False Then Exit Sub

        Try
            Grabar()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Priririx", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Grabar catches and shows its own errors, so control reaches this line after a success or
        ' a failure and the form closes in both cases.
        Me.Close()

    End Sub

    Private Sub Editar()

        Try

            Abre_Coneccion(False)
            Dim cmd As SqlCommand = New SqlCommand("ContBoletaGarantia_Editar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim _Id As New SqlParameter("@Id", SqlDbType.Int)
            _Id.Value = IdBoletaGarantia
            cmd.Parameters.Add(_Id)

            Dim _Monto As New SqlParameter("@Monto", SqlDbType.Decimal)
            _Monto.Value = Convert.ToDecimal(txtMonto.Text)
            cmd.Parameters.Add(_Monto)

            Dim _MontoUF As New SqlParameter("@MontoUF", SqlDbType.Decimal)
            _MontoUF.Value = Convert.ToDecimal(TxtUF.Text)
            cmd.Parameters.Add(_MontoUF)

            Dim _Moneda As New SqlParameter("@Moneda", SqlDbType.VarChar)
            _Moneda.Value = ComboMoneda.Text
            cmd.Parameters.Add(_Moneda)

            Dim _Femision As New SqlParameter("@Femision", SqlDbType.Date)
            _Femision.Value = dateFechaEmision.Value
            cmd.Parameters.Add(_Femision)

            Dim _Fvencimiento As New SqlParameter("@Fvencimiento", SqlDbType.Date)
            _Fvencimiento.Value = dateFechaVencimiento.Value
            cmd.Parameters.Add(_Fvencimiento)

            Dim _Banco As New SqlParameter("@Banco", SqlDbType.VarChar)
            _Banco.Value = ComboBancoEmisor.Text
            cmd.Parameters.Add(_Banco)

            Dim _Rut_emisor As New SqlParameter("@Rut_emisor", SqlDbType.VarChar)
            _Rut_emisor.Value = txtRutBeneficiario.Text
            cmd.Parameters.Add(_Rut_emisor)

            Dim _Razon_social_beneficiario As New SqlParameter("@Razon_social_beneficiario", SqlDbType.VarChar)
            _Razon_social_beneficiario.Value = txtRazonSocialBeneficiario.Text
            cmd.Parameters.Add(_Razon_social_beneficiario)

            Dim _N_boleta As New SqlParameter("@N_boleta", SqlDbType.VarChar)
            _N_boleta.Value = txtNBoleta.Text
            cmd.Parameters.Add(_N_boleta)

            Dim _Folio_serviu As New SqlParameter("@Folio_serviu", SqlDbType.VarChar)
            _Folio_serviu.Value = txtFolioServiu.Text
            cmd.Parameters.Add(_Folio_serviu)

            Dim _C_resultado As New SqlParameter("@C_resultado", SqlDbType.VarChar)
            _C_resultado.Value = ComboCResultado.Text
            cmd.Parameters.Add(_C_resultado)

            Dim rs As SqlDataReader = cmd.ExecuteReader
            Cierra_Coneccion()

            MsgBox("Grabado Exitosamente")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Priririx", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks the fields and enables Grabar. Saving then goes through ButtonGrabar_Click and
    ''' Grabar with the loaded id.
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        ButtonGrabar.Enabled = True
        ButtonEditar.Enabled = False
        Activar_Campos(False)

    End Sub

    ''' <summary>
    ''' Deletes the current id through ContBoletaGarantia_Eliminar with no confirmation prompt, then
    ''' shows a message and closes. Load enables this button only for a saved record that passes the
    ''' Valida_Usuario check.
    ''' </summary>
    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        Try

            Abre_Coneccion(False)
            Dim cms As New SqlCommand("ContBoletaGarantia_Eliminar", Conn)
            cms.CommandType = CommandType.StoredProcedure
            Dim _Id As New SqlParameter("@Id", SqlDbType.Int)
            _Id.Value = IdBoletaGarantia
            cms.Parameters.Add(_Id)


            Dim rs4 As SqlDataReader = cms.ExecuteReader()
            Cierra_Coneccion()
            MsgBox("Recurso eliminado")
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAdjuntar_Click(sender As Object, e As EventArgs) Handles ButtonAdjuntar.Click

        ' Guard for the case where this handler runs before the record has an id; the user is told
        ' to save first.
        If Val(IdBoletaGarantia) = 0 Then
            MsgBox("Debe Grabar Garantia")
            Exit Sub
        End If

        Dim VentanaAdjuntos As New FormEAdjuntos()
        ' These shared values must be set before ShowDialog, because the attachments window reads
        ' them. After this, VELTEVIK_LlaveActual no longer holds the record id.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.BoletaGarantia"
        VELTEVIK_LlaveActual2 = Val(IdBoletaGarantia)
        VentanaAdjuntos.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens FormBGlosas2 with an empty action, then reloads the result combo so changes made in
    ''' that window show up here.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim VentanaB As New FormBGlosas2()
        VELTEVIK_AccionActual = ""
        VentanaB.ShowDialog()
        Llenar_CResultado()
    End Sub

    ''' <summary>
    ''' Opens the person search in selection mode for clients and reads back the chosen RUT and name
    ''' through shared variables.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta.Click

        Dim VentanaPersonas As New FormBPersonas
        ' The shared return slots are cleared first so values left by an earlier search cannot
        ' leak into this one. The typed RUT goes to LlaveActual3 as the search's starting value.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = Me.txtRutBeneficiario.Text
        VentanaPersonas.ShowDialog()
        ' Whatever the search leaves in VELTEVIK_varstr1 replaces the typed RUT, including an empty
        ' string.
        Me.txtRutBeneficiario.Text = VELTEVIK_varstr1
        ' The business name comes back in VELTEVIK_varstr4 and is copied without a separate
        ' database lookup.
        txtRazonSocialBeneficiario.Text = VELTEVIK_varstr4

    End Sub

    ''' <summary>
    ''' Opens FormBGlosas1 with VELTEVIK_LlaveActual set to 1, then reloads the bank combo. Any
    ''' exception from either step is discarded and the form stays open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim VentanaB As New FormBGlosas1()
            VELTEVIK_AccionActual = ""
            VELTEVIK_LlaveActual = 1
            VentanaB.ShowDialog()
            Llena_Banco()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' When focus leaves the RUT box, looks the typed RUT up for the current client and company and
    ''' fills the business name. It does nothing for an empty box.
    ''' </summary>
    Private Sub txtRutBeneficiario_Leave(sender As Object, e As EventArgs) Handles txtRutBeneficiario.Leave
        Try
            If txtRutBeneficiario.Text = String.Empty Then
                Exit Sub
            End If

            Abre_Coneccion(False)

            Dim ds9 As New DataSet
            Dim sql9 As String = "exec TORVEREX_MPersonas_Buscar_Rut @Cliente,@Empresa,@Rut"
            Dim Da9 As New SqlDataAdapter(sql9, Conn)
            Da9.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Da9.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Da9.SelectCommand.Parameters.AddWithValue("@Rut", txtRutBeneficiario.Text)
            Da9.Fill(ds9, "mpersonas")
            ' Each row overwrites the name with its first column, so when several persons match,
            ' the last row returned wins.
            For Each row As DataRow In ds9.Tables(0).Rows
                txtRazonSocialBeneficiario.Text = CStr(row(0))
            Next

            ' With no match, both boxes are cleared, so the user has to retype the RUT or pick one
            ' through the search window.
            If ds9.Tables(0).Rows.Count = 0 Then
                txtRazonSocialBeneficiario.Text = ""
                txtRutBeneficiario.Text = ""
                MessageBox.Show("No se encontraron resultados con el RUT ingresado")
            End If

            Cierra_Coneccion()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including the Me.Close calls after saving and after deleting.
    ''' </summary>
    Private Sub FormEBoletaGarantia_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
End Class
