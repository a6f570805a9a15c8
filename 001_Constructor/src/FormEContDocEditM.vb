' Option Compare Text makes every string = comparison in this form case-insensitive, so flags such
' as "Si" or "S" and book names like "Ventas" match in any letter case. Load copies the caller's
' keys, resets the fields, gates the save button by book type and, for a non-zero line id, reads
' the saved row and then the account it names. Carga_Cuenta's account lookup sets the Si/No flags
' that decide which optional boxes appear and what ButtonGrabar_Click demands before Grabar calls
' the save procedure. Calcula keeps TxtValor and TxtValorImp in step, and picker forms hand values
' back through VELTEVIK_varstr1 and VELTEVIK_varstr2 after a modal ShowDialog.
Option Compare Text

''' <summary>
''' Edits one detail line of an accounting book. Caller inputs come through the VELTEVIK_ globals and are
''' copied at load. Only the Grabar button writes to the database.
''' </summary>
Public Class FormEContDocEditM
    Public MOD_AccionActual As String
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    Public wtipolibro As String
    Public wdescripcion As String
    ''' <summary>
    ''' wcclasificador and wccresultado hold the account's "Si"/"No" flags from Carga_Cuenta. Until
    ''' an account loads they are Nothing, which never equals "Si", so neither box is required.
    ''' </summary>
    Public wcclasificador As String
    Public wccresultado As String
    ''' <summary>
    ''' This is the account id found by Carga_Cuenta. It is 0 when no account matched, and the
    ''' classifier picker receives it.
    ''' </summary>
    Public widctacont As Long

    Private Sub FormEContDocEditM_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormEContDocEditM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including the Me.Close that ends a successful Grabar.
        Call ClearMemory()
    End Sub


    Private Sub FormEContDocEditM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The globals are copied here because the picker and help buttons overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual while this form is open. Saving relies only on the
        ' copies and the text boxes.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipolibro = VELTEVIK_LlaveActual3
        wdescripcion = VELTEVIK_LlaveActual4
        ' Llena_Campos reads back this seeded id. Val gives 0 for an empty or non-numeric key,
        ' which makes the form treat the line as new and skip the database read.
        TxtIdLibroDetalle.Text = VELTEVIK_LlaveActual

        ' The order matters. Defaults and combo lists must exist before Llena_Campos overwrites
        ' them with the stored row, and Inicia_Usuario needs wtipolibro, which was set just above.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()


    End Sub


    ''' <summary>
    ''' Puts every input back to its blank state for a new line. The two amount boxes start at 0, so
    ''' the first Calcula takes its first branch and derives TxtValorImp from TxtValor.
    ''' </summary>
    Private Sub Inicia_campos()

        ComboTipoTotal.Text = ""
        TxtCuentaContable.Text = ""
        TxtNombre.Text = ""
        TxtClasificador.Text = ""
        TxtCResultado.Text = ""
        TxtDescripcion.Text = wdescripcion
        TxtValor.Text = 0
        widctacont = 0

        ' carga combo de tipos
        Call CargaComboTipo()

        ComboBienServ.Items.Clear()
        ComboBienServ.Items.Add("Bien")
        ComboBienServ.Items.Add("Servicio")
        ' Setting the index raises ComboBienServ_SelectedIndexChanged, so CargaComboTipo runs a
        ' second time here and ComboTipoTotal is rebuilt again.
        ComboBienServ.SelectedIndex = 0
        ' Only when VELTEVIK_Pais is "Guatemala" does the list get the two extra options, so a
        ' stored BienServicio value outside the first two may not match in other countries.
        If VELTEVIK_Pais = "Guatemala" Then
            ComboBienServ.Items.Add("Combustibles")
            ComboBienServ.Items.Add("Importaciones")
        End If

        ComboBienServ.DropDownStyle = ComboBoxStyle.DropDownList
        ComboTipoTotal.DropDownStyle = ComboBoxStyle.DropDownList


        LblImp2.Text = VELTEVIK_Alias_IVA
        TxtValorImp.Text = 0

    End Sub

    Private Sub Llena_Campos()
        Dim ds As New DataSet

        ' A new line (id 0) skips the read and the account lookup, and only runs Calcula on the
        ' zeroed amounts.
        If Val(TxtIdLibroDetalle.Text) <> 0 Then

            Abre_Coneccion(False)
            Dim CMD1 As New SqlClient.SqlCommand

            CMD1.CommandText = String.Format("exec TORVEREX_contlibrodetalle_editar @IdLibroDetalle")
            CMD1.Parameters.AddWithValue("@IdLibroDetalle", TxtIdLibroDetalle.Text)

            CMD1.Connection = Conn

            Dim drd1 As SqlClient.SqlDataReader
            drd1 = CMD1.ExecuteReader

            Try
                If drd1.Read = True Then
                    TxtIdLibroDetalle.Text = (MOD_LlaveActual)
                    ' Each branch maps a stored TipoTotal code to its configured alias. A null
                    ' column compares as "", which matches none of the codes.
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Anticipo" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Anticipo
                    End If
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Descuentos" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Descuentos
                    End If
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Afecto" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Afectos
                    End If
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Exento" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Exento
                    End If
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Exonerado" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Exento2
                    End If
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Especifico" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Especifico
                    End If
                    If IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal")) = "Especifico2" Then
                        ComboTipoTotal.Text = VELTEVIK_AliasDoc_Especifico2
                    End If

                    ComboTipoTotal.Text = IIf(IsDBNull(drd1.Item("TipoTotal")) = True, "", drd1.Item("TipoTotal"))

                    TxtCuentaContable.Text = IIf(IsDBNull(drd1.Item("CuentaContable")) = True, "", drd1.Item("CuentaContable"))

                    TxtNombre.Text = IIf(IsDBNull(drd1.Item("Nombre")) = True, "", drd1.Item("Nombre"))
                    TxtClasificador.Text = IIf(IsDBNull(drd1.Item("Clasificador")) = True, "", drd1.Item("Clasificador"))
                    TxtCResultado.Text = IIf(IsDBNull(drd1.Item("CResultado")) = True, "", drd1.Item("CResultado"))
                    TxtDescripcion.Text = IIf(IsDBNull(drd1.Item("Descripcion")) = True, "", drd1.Item("Descripcion"))
                    ' A null Valor leaves an empty string, and CDbl on the next line rejects that.
                    ' The error lands in the Catch, and the fields read so far stay filled.
                    TxtValor.Text = IIf(IsDBNull(drd1.Item("Valor")) = True, "", drd1.Item("Valor"))
                    TxtValor.Text = CDbl(TxtValor.Text).ToString("N5")

                    ' Assigning ComboBienServ.Text can change its selected index. That raises
                    ' SelectedIndexChanged, and CargaComboTipo then clears ComboTipoTotal and
                    ' selects item 0, so the value read from the row is saved here and put back
                    ' afterwards.
                    Dim wTipoTotalLeido As String = ComboTipoTotal.Text
                    ComboBienServ.Text = IIf(IsDBNull(drd1.Item("BienServicio")) = True, "", drd1.Item("BienServicio"))
                    ComboTipoTotal.Text = wTipoTotalLeido
                End If
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
            drd1.Close()
            Cierra_Coneccion()

            ' The reader is closed and Cierra_Coneccion has run before this call, because
            ' Carga_Cuenta opens its own reader on the shared Conn. It loads the account name, the
            ' correlative and the Si/No flags for the stored account.
            Carga_Cuenta()

        End If
        Call Calcula()

    End Sub

    Private Sub Grabar()
        Try

            Abre_Coneccion(False)
            Dim CMD1 As New SqlClient.SqlCommand("TORVEREX_contlibrodetalle_Grabar", Conn)
            CMD1.CommandType = CommandType.StoredProcedure

            Dim parIdLibroDetalle As New SqlClient.SqlParameter("@IdLibroDetalle", SqlDbType.BigInt)
            parIdLibroDetalle.Value = Val(TxtIdLibroDetalle.Text)
            CMD1.Parameters.Add(parIdLibroDetalle)

            Dim paridLibrocabeza As New SqlClient.SqlParameter("@idLibrocabeza", SqlDbType.BigInt)
            ' This is the header id copied at load, not the current global, which the pickers may
            ' have overwritten since.
            paridLibrocabeza.Value = MOD_LlaveActual2
            CMD1.Parameters.Add(paridLibrocabeza)

            Dim parTotal As New SqlClient.SqlParameter("@TipoTotal", SqlDbType.VarChar, 15)
            parTotal.Value = ComboTipoTotal.Text
            CMD1.Parameters.Add(parTotal)

            Dim parCuentaContable As New SqlClient.SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
            parCuentaContable.Value = TxtCuentaContable.Text
            CMD1.Parameters.Add(parCuentaContable)

            Dim parClasificador As New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
            parClasificador.Value = TxtClasificador.Text
            CMD1.Parameters.Add(parClasificador)

            Dim parCResultado As New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            parCResultado.Value = TxtCResultado.Text
            CMD1.Parameters.Add(parCResultado)

            Dim parDescripcion As New SqlClient.SqlParameter("@descripcion", SqlDbType.VarChar, 50)
            parDescripcion.Value = TxtDescripcion.Text
            CMD1.Parameters.Add(parDescripcion)

            Dim parValor As New SqlClient.SqlParameter("@valor", SqlDbType.Decimal)

            ' The precision 18 and scale 5 match the "N5" format that Llena_Campos and Calcula
            ' give TxtValor, so the five decimals shown are the five decimals stored.
            parValor.Precision = 18
            parValor.Scale = 5
            parValor.Value = CDbl(TxtValor.Text)
            CMD1.Parameters.Add(parValor)

            Dim parBienServicio As New SqlClient.SqlParameter("@BienServicio", SqlDbType.VarChar, 20)
            parBienServicio.Value = ComboBienServ.Text
            CMD1.Parameters.Add(parBienServicio)

            Dim par3 As New SqlClient.SqlParameter("@IdLibroDetalleAct", SqlDbType.BigInt)
            par3.Direction = ParameterDirection.Output
            CMD1.Parameters.Add(par3)

            CMD1.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdLibroDetalle.Text = par3.Value
            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. The account comes first, then the
    ''' classifier if the account's flag is "Si", then the result center if its flag is "Si". A
    ''' filled result center must also pass Valida_CResultado before Grabar runs.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Flag_GrabaOK As Boolean

        Flag_GrabaOK = True
        If TxtCuentaContable.Text = "" Then
            MsgBox("Debe especificar Cuenta Contable.")
        Else
            If wcclasificador = "Si" And TxtClasificador.Text = "" Then
                MsgBox("Debe especificar Clasificador de cuenta")

            Else
                If wccresultado = "Si" And TxtCResultado.Text = "" Then
                    MsgBox("Debe especificar C.Resultado.")
                Else
                    If wccresultado = "Si" And TxtCResultado.Text <> "" Then
                        If Valida_CResultado() = False Then
                            Exit Sub
                        End If
                    End If

                    If Flag_GrabaOK = True Then
                        Call Grabar()
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True at once for "Ventas" books or when the ModificaCRObra option is "Si". Otherwise
    ''' the result center is searched for the current client and company; no row shows a message and
    ''' returns False, which makes ButtonGrabar_Click exit without saving.
    ''' </summary>
    Private Function Valida_CResultado() As Boolean
        If wtipolibro = "Ventas" Then
            Return True
        End If

        '1. Modificación por cambio muchos rut en la misma obra.
        If (Lee_Opciones("ModificaCRObra")) = "Si" Then
            Return True
        End If

        Abre_Coneccion(False)
        Dim CMD1 As New SqlClient.SqlCommand
        CMD1.CommandText = String.Format("exec TORVEREX_mobras_BuscarCResultado @Cliente,@Empresa,@CResultado")
        CMD1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CMD1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CMD1.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        CMD1.Connection = Conn
        Dim drd1 As SqlClient.SqlDataReader
        drd1 = CMD1.ExecuteReader

        If drd1.Read = True Then
            ' The result is set by assigning to the function name, so both branches still reach
            ' the reader close and Cierra_Coneccion below.
            Valida_CResultado = True
        Else
            MsgBox("Centro de Resultado es Obra. Documento debe ingresarse en Obra.")
            Valida_CResultado = False
        End If
        drd1.Close()
        Cierra_Coneccion()
    End Function


    ''' <summary>
    ''' Picks a user key from the book type and disables ButtonGrabar when Valida_Usuario rejects it
    ''' at level 3. A book type outside the four listed passes "" to Valida_Usuario.
    ''' </summary>
    Private Sub Inicia_Usuario()

        Dim Usuario_Nombre As String = ""

        If wtipolibro = "Compras" Then
            Usuario_Nombre = "H2"
        End If
        If wtipolibro = "Ventas" Then
            Usuario_Nombre = "H3"
        End If
        If wtipolibro = "Honorarios" Then
            Usuario_Nombre = "H4"
        End If
        If wtipolibro = "Otras compras" Then
            Usuario_Nombre = "H5"
        End If
        If Valida_Usuario(Usuario_Nombre, 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim x As New FormEPlanCuenta
        ' The globals are emptied before the modal dialog. If the picker closes without setting
        ' them, both the account and name boxes end up empty, and Carga_Cuenta then does nothing.
        VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = "" : VELTEVIK_AccionActual = "Seleccionar"
        x.ShowDialog()
        TxtCuentaContable.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        Carga_Cuenta()

    End Sub

    Private Sub ButtonAyudaCResultado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim x As New FormBGlosas2
        VELTEVIK_varstr1 = "" : VELTEVIK_AccionActual = "Seleccionar"
        x.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Looks up the account for the current client, company and year of VELTEVIK_Fecha, then shows
    ''' or hides the classifier and result-center controls from the two flags. With an empty account
    ''' box nothing runs, so flags and visibility keep their previous values.
    ''' </summary>
    Private Sub Carga_Cuenta()

        If TxtCuentaContable.Text <> "" Then
            Abre_Coneccion(False)
            Dim CMD1 As New SqlClient.SqlCommand

            CMD1.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Anio,@Cuenta")
            CMD1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CMD1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            CMD1.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            CMD1.Parameters.AddWithValue("@Cuenta", TxtCuentaContable.Text)

            CMD1.Connection = Conn
            Dim drd1 As SqlClient.SqlDataReader
            drd1 = CMD1.ExecuteReader

            If drd1.Read = True Then
                widctacont = IIf(IsDBNull(drd1.Item("idctacont")) = True, "", drd1.Item("idctacont"))
                TxtNombre.Text = IIf(IsDBNull(drd1.Item("Nombre")) = True, "", drd1.Item("Nombre"))
                TxtCorrelativo.Text = IIf(IsDBNull(drd1.Item("Correlativo")) = True, "", drd1.Item("Correlativo"))

                wcclasificador = IIf(IsDBNull(drd1.Item("cclasificador")) = True, "", drd1.Item("cclasificador"))
                wccresultado = IIf(IsDBNull(drd1.Item("ccresultado")) = True, "", drd1.Item("ccresultado"))

            Else
                MsgBox("Cuenta No existe.")
                TxtNombre.Text = ""
                TxtCorrelativo.Text = 0
                ' A missing account forces both flags to "No". That hides the optional boxes and
                ' removes their checks from ButtonGrabar_Click.
                wcclasificador = "No"
                wccresultado = "No"
                widctacont = 0
            End If
            drd1.Close()
            Cierra_Coneccion()

            If wcclasificador = "Si" Then
                TxtClasificador.Visible = True
                Label4.Visible = True
                ButtonAyudaClasificador.Visible = True

            Else
                TxtClasificador.Visible = False
                Label4.Visible = False
                ButtonAyudaClasificador.Visible = False
            End If

            If wccresultado = "Si" Then
                TxtCResultado.Visible = True
                Label21.Visible = True
                ButtonAyudaCResultado.Visible = True

            Else
                TxtCResultado.Visible = False
                Label21.Visible = False
                ButtonAyudaCResultado.Visible = False
            End If

        End If

    End Sub

    Private Sub TxtCuentaContable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaContable.LostFocus
        Call Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Finds an account by its correlative number and then reuses Carga_Cuenta for the flags. For
    ''' example, a correlative with no match empties the account box, so the following Carga_Cuenta
    ''' skips its lookup.
    ''' </summary>
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus

        If Val(TxtCorrelativo.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim CMD1 As New SqlClient.SqlCommand

            CMD1.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Anio,@Correlativo")
            CMD1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CMD1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            CMD1.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            CMD1.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)

            CMD1.Connection = Conn
            Dim drd1 As SqlClient.SqlDataReader
            drd1 = CMD1.ExecuteReader

            If drd1.Read = True Then
                TxtNombre.Text = IIf(IsDBNull(drd1.Item("Nombre")) = True, "", drd1.Item("Nombre"))
                TxtCuentaContable.Text = IIf(IsDBNull(drd1.Item("Cuenta")) = True, "", drd1.Item("Cuenta"))
            Else
                TxtNombre.Text = "" : TxtCuentaContable.Text = ""
            End If
            drd1.Close()
            Cierra_Coneccion()
            Call Carga_Cuenta()
        End If
    End Sub

    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim x As New FormBCuentasContables
        VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = "" : VELTEVIK_AccionActual = "Seleccionar"
        x.ShowDialog()
        TxtCuentaContable.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        Call Carga_Cuenta()
    End Sub

    Private Sub ButtonAyudaClasificador_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        Dim x As New FormEPlanCtaClasif
        VELTEVIK_AccionActual = "Seleccionar"
        ' The classifier picker receives the account id through VELTEVIK_LlaveActual. The id is 0 when
        ' no account has loaded. This form copied VELTEVIK_LlaveActual at load, so overwriting it here
        ' does not change the saved line id.
        VELTEVIK_LlaveActual = widctacont
        VELTEVIK_varstr1 = ""
        x.ShowDialog()
        TxtClasificador.Text = VELTEVIK_varstr1
    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim x As New FormAAyuda
        ' The help form is told which screen called it through VELTEVIK_LlaveActual. It opens modeless.
        VELTEVIK_LlaveActual = "FormEContDocEditM"
        x.Show()
    End Sub

    Private Sub txtImpuestoValor2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If IsNumeric(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtImpuestoValor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


    End Sub

    Private Sub txtImpuestoPorc2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If IsNumeric(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBienServ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBienServ.SelectedIndexChanged
        Call CargaComboTipo()
    End Sub

    ''' <summary>
    ''' Rebuilds the total-type list from the visibility globals. With Option Compare Text, "S",
    ''' "s", "SI" and "Si" all count as visible. Item 0 is always selected afterwards, and for
    ''' "Otras compras" books the combo is disabled, so that first item is what Grabar saves.
    ''' </summary>
    Private Sub CargaComboTipo()

        ComboTipoTotal.Items.Clear()

        If VELTEVIK_Visible_AliasDoc_Afectos = "S" Or VELTEVIK_Visible_AliasDoc_Afectos = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Afectos)
        End If

        If VELTEVIK_Visible_AliasDoc_Exento = "S" Or VELTEVIK_Visible_AliasDoc_Exento = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Exento)
        End If

        If VELTEVIK_Visible_AliasDoc_Anticipo = "S" Or VELTEVIK_Visible_AliasDoc_Anticipo = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Anticipo)
        End If

        If VELTEVIK_Visible_AliasDoc_Descuentos = "S" Or VELTEVIK_Visible_AliasDoc_Descuentos = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Descuentos)
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico = "S" Or VELTEVIK_Visible_AliasDoc_Especifico = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Especifico)
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico2 = "S" Or VELTEVIK_Visible_AliasDoc_Especifico2 = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Especifico2)
        End If

        If VELTEVIK_Visible_AliasDoc_OtrosTributos = "S" Or VELTEVIK_Visible_AliasDoc_OtrosTributos = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_OtrosTributos)
        End If

        If VELTEVIK_Visible_AliasDoc_OtrosTributo2 = "S" Or VELTEVIK_Visible_AliasDoc_OtrosTributo2 = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_OtrosTributo2)
        End If

        If VELTEVIK_Visible_AliasDoc_Exento2 = "S" Or VELTEVIK_Visible_AliasDoc_Exento2 = "SI" Then
            ComboTipoTotal.Items.Add(VELTEVIK_AliasDoc_Exento2)
        End If

        ComboTipoTotal.SelectedIndex = 0

        If wtipolibro = "Otras compras" Then
            ComboTipoTotal.Enabled = False
        Else
            ComboTipoTotal.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Zeroing TxtValorImp forces Calcula into its first branch, so editing TxtValor always
    ''' re-derives TxtValorImp from it.
    ''' </summary>
    Private Sub TxtValor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValor.LostFocus
        TxtValorImp.Text = 0

        Call Calcula()
    End Sub

    Private Sub TxtValorImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValorImp.LostFocus
        Call Calcula()
    End Sub


    ''' <summary>
    ''' A TxtValorImp of 0 means it is derived from TxtValor (mode 1). Any other value means
    ''' TxtValor is derived back from TxtValorImp (mode 2) and shown with five decimals. For
    ''' example, a user who types into TxtValorImp and leaves it non-zero gets a new TxtValor on
    ''' LostFocus.
    ''' </summary>
    Private Sub Calcula()
        If CDbl(TxtValorImp.Text) = 0 Then
            TxtValorImp.Text = MontoConIGV(TxtValor.Text, 0, 1, 0)
        Else
            TxtValor.Text = MontoConIGV(TxtValorImp.Text, 0, 2, 0).ToString("N5")
        End If
    End Sub

End Class
