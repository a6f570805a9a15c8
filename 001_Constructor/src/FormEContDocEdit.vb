' Edits one line of an accounting book: it reads the line by id, resolves its account, checks what
' the account requires, and saves through a stored procedure. On load the shared globals are
' copied into fields, Inicia_campos resets the controls, Inicia_Usuario decides whether saving is
' allowed, and Llena_Campos reads the row. Carga_Cuenta then sets wcclasificador and wccresultado,
' which control field visibility and the checks made on save. The picker dialogs return their
' choice through VELTEVIK_varstr1 and VELTEVIK_varstr2. Calcula keeps the net value and the taxed
' value in step. Option Compare Text makes every string "=" here case-insensitive, so "si" matches
' "Si".
Option Compare Text
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Edit window for one book line. It reads its keys and book type from the shared VELTEVIK_ globals on
''' load and writes the line through TORVEREX_contlibrodetalle_Grabar.
''' </summary>
Public Class FormEContDocEdit
    Public MOD_AccionActual As String
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    ''' <summary>
    ''' Book type, compared with "Compras", "Ventas", "Honorarios" and "Otras compras" to pick the
    ''' access module, lock the total-type combo and skip the cost-centre check for sales.
    ''' </summary>
    Public wtipolibro As String
    Public wdescripcion As String
    ''' <summary>
    ''' Filled only by Carga_Cuenta from the account row. Until then they are Nothing, and comparing
    ''' Nothing with "Si" is False, so nothing is required or shown.
    ''' </summary>
    Public wcclasificador As String
    Public wccresultado As String
    ''' <summary>
    ''' Account id from the chart of accounts. It is 0 after a reset or when the account is not
    ''' found, and it is passed to the classifier picker.
    ''' </summary>
    Public widctacont As Long

    Private Sub FormEContDocEdit_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormEContDocEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEContDocEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The VELTEVIK_ globals are copied here because the help dialogs later overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual. From this point the form relies only on its own
        ' copies.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipolibro = VELTEVIK_LlaveActual3
        wdescripcion = VELTEVIK_LlaveActual4
        ' An empty or zero id means a new line. Val gives 0 for both, so Llena_Campos skips the
        ' read and Grabar sends 0.
        TxtIdLibroDetalle.Text = VELTEVIK_LlaveActual

        ' Inicia_campos must run before Llena_Campos: it sets TxtValorImp to 0, and that makes
        ' Calcula derive the taxed amount from the net value.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub
#Region "Rutinas Locales"
    Private Sub Inicia_campos()
        ComboTipoTotal.Text = ""
        TxtCuentaContable.Text = ""
        TxtNombre.Text = ""
        TxtClasificador.Text = ""
        TxtCResultado.Text = ""
        TxtDescripcion.Text = wdescripcion
        ' Starting at 0 keeps CDbl in Calcula from failing on empty text when the line is new.
        TxtValor.Text = 0
        widctacont = 0

        ' Only entries 0, 1, 2 and 4 of aTipoTotal are offered; entry 3 is left out.
        ComboTipoTotal.Items.Clear()
        ComboTipoTotal.Items.Add(aTipoTotal(0))
        ComboTipoTotal.Items.Add(aTipoTotal(1))
        ComboTipoTotal.Items.Add(aTipoTotal(2))
        ComboTipoTotal.Items.Add(aTipoTotal(4))
        ComboTipoTotal.SelectedIndex = 0

        ' For "Otras compras" the user cannot change the type. A new line keeps the first entry;
        ' an existing line shows whatever the row holds.
        If wtipolibro = "Otras compras" Then
            ComboTipoTotal.Enabled = False
        Else
            ComboTipoTotal.Enabled = True
        End If

        LblImp2.Text = VELTEVIK_Alias_IVA
        ' Reset so that Calcula computes the tax-inclusive amount rather than working back from
        ' it.
        TxtValorImp.Text = 0

    End Sub
    Private Sub Llena_Campos()
        Dim Sel_Cmd As SqlCommand
        Dim dr_Selec As SqlDataReader
        Dim cDataSet = New DataSet()

        ' Only an existing line is read. A new line goes straight to Calcula with the defaults.
        If Val(TxtIdLibroDetalle.Text) <> 0 Then
            Abre_Coneccion(False)

            Sel_Cmd = New SqlCommand
            Sel_Cmd.CommandText = "exec TORVEREX_contlibrodetalle_editar @IdLibroDetalle"
            Sel_Cmd.Parameters.Add("@IdLibroDetalle", SqlDbType.BigInt).Value = Val(TxtIdLibroDetalle.Text)
            Sel_Cmd.Connection = Conn
            dr_Selec = Sel_Cmd.ExecuteReader()
            ' Each DBNull column becomes empty text, so a missing value shows as a blank field.
            If (dr_Selec.Read()) Then
                ComboTipoTotal.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("TipoTotal")), "", dr_Selec.Item("TipoTotal"))
                TxtCuentaContable.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("CuentaContable")), "", dr_Selec.Item("CuentaContable"))
                TxtNombre.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Nombre")), "", dr_Selec.Item("Nombre"))
                TxtClasificador.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Clasificador")), "", dr_Selec.Item("Clasificador"))
                TxtCResultado.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("CResultado")), "", dr_Selec.Item("CResultado"))
                TxtDescripcion.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Descripcion")), "", dr_Selec.Item("Descripcion"))
                TxtValor.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Valor")), "", dr_Selec.Item("Valor"))
                ' Reformats the stored number with two decimals, e.g. 1234.5 becomes "1,234.50"
                ' with the current culture's separators.
                TxtValor.Text = CDbl(TxtValor.Text).ToString("N2")
            End If
            dr_Selec.Close()
            Cierra_Coneccion()
            ' Runs after the reader and connection are closed because Carga_Cuenta opens its own.
            ' It sets the requirement flags and visibility for the loaded account.
            Carga_Cuenta()

        End If
        Calcula()
    End Sub
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)

            Dim sp1 As New SqlCommand("TORVEREX_contlibrodetalle_Grabar", Conn)
            sp1.CommandType = CommandType.StoredProcedure

            Dim par_IdLibroDetalle = New System.Data.SqlClient.SqlParameter("@IdLibroDetalle", System.Data.SqlDbType.BigInt)
            par_IdLibroDetalle.Value = Val(TxtIdLibroDetalle.Text)
            sp1.Parameters.Add(par_IdLibroDetalle)

            Dim par_idLibrocabeza = New System.Data.SqlClient.SqlParameter("@idLibrocabeza", System.Data.SqlDbType.BigInt)
            par_idLibrocabeza.Value = MOD_LlaveActual2
            sp1.Parameters.Add(par_idLibrocabeza)

            ' With a size set, SqlClient sends at most that many characters, so longer text is cut
            ' to 10, 20 or 50.
            Dim par_TipoTotal = New System.Data.SqlClient.SqlParameter("@TipoTotal", System.Data.SqlDbType.VarChar, 10)
            par_TipoTotal.Value = ComboTipoTotal.Text()
            sp1.Parameters.Add(par_TipoTotal)

            Dim par_cuentacontable = New System.Data.SqlClient.SqlParameter("@cuentacontable", System.Data.SqlDbType.VarChar, 20)
            par_cuentacontable.Value = TxtCuentaContable.Text
            sp1.Parameters.Add(par_cuentacontable)

            Dim par_clasificador = New System.Data.SqlClient.SqlParameter("@clasificador", System.Data.SqlDbType.VarChar, 20)
            par_clasificador.Value = TxtClasificador.Text
            sp1.Parameters.Add(par_clasificador)

            Dim par_cresultado = New System.Data.SqlClient.SqlParameter("@cresultado", System.Data.SqlDbType.VarChar, 20)
            par_cresultado.Value = TxtCResultado.Text
            sp1.Parameters.Add(par_cresultado)

            Dim par_descripcion = New System.Data.SqlClient.SqlParameter("@descripcion", System.Data.SqlDbType.VarChar, 50)
            par_descripcion.Value = TxtDescripcion.Text
            sp1.Parameters.Add(par_descripcion)

            Dim par_valor = New System.Data.SqlClient.SqlParameter("@valor", System.Data.SqlDbType.Decimal)
            par_valor.Precision = 18
            par_valor.Scale = 5
            ' CDec parses the N2-formatted text using the current culture, so "1,234.50" becomes
            ' 1234.50.
            par_valor.Value = CDec(TxtValor.Text)
            sp1.Parameters.Add(par_valor)

            Dim par_IdLibroDetalleAct As New SqlParameter("@IdLibroDetalleAct", System.Data.SqlDbType.BigInt)
            par_IdLibroDetalleAct.Direction = ParameterDirection.Output
            sp1.Parameters.Add(par_IdLibroDetalleAct)

            ' With a data reader, output parameters are filled only after the reader is closed, so
            ' it is closed before @IdLibroDetalleAct is read.
            sp1.ExecuteReader().Close()

            Cierra_Coneccion()

            TxtIdLibroDetalle.Text = par_IdLibroDetalleAct.Value
            Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure: an account is always required; classifier
    ''' and cost centre are required only when the account flags them "Si"; the cost centre must
    ''' then pass Valida_CResultado.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar.Click
        Dim wok As Boolean = True
        If TxtCuentaContable.Text = "" Then
            MsgBox("Debe especificar Cuenta Contable.")
            Exit Sub
        End If
        If wcclasificador = "Si" And TxtClasificador.Text = "" Then
            MsgBox("Debe especificar Clasificador de cuenta")
            Exit Sub
        End If
        If wccresultado = "Si" And TxtCResultado.Text = "" Then
            MsgBox("Debe especificar C.Resultado.")
            Exit Sub
        End If

        If wccresultado = "Si" And TxtCResultado.Text <> "" Then
            If Not Valida_CResultado() Then Exit Sub
        End If

        If wok = True Then Grabar()

    End Sub
    ''' <summary>
    ''' Returns True at once for sales books or when option ModificaCRObra is "Si". Otherwise it
    ''' rejects the cost centre if TORVEREX_mobras_BuscarCResultado returns any row for it.
    ''' </summary>
    Private Function Valida_CResultado() As Boolean
        Dim vok As Boolean

        If wtipolibro = "Ventas" Then Return True

        If Lee_Opciones("ModificaCRObra") = "Si" Then Return True

        Abre_Coneccion(False)
        Dim cmdselec = New SqlCommand
        cmdselec.CommandText = "exec TORVEREX_mobras_BuscarCResultado @Cliente, @Empresa, @CResultado"
        cmdselec.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmdselec.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmdselec.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        cmdselec.Connection = Conn
        Dim dr_Selec = cmdselec.ExecuteReader()
        If dr_Selec.Read() Then
            MsgBox("Centro de Resultado es Obra. Documento debe ingresarse en Obra.")
            vok = False
        Else
            vok = True
        End If
        dr_Selec.Close()
        Cierra_Coneccion()
        Return vok
    End Function
    ''' <summary>
    ''' Maps the book type to a module code. An unknown type leaves the code empty, and it is still
    ''' passed to Valida_Usuario. A failed check only disables saving; the form still opens.
    ''' </summary>
    Private Sub Inicia_Usuario()
        Dim wModulo As String = ""
        'Determinar Modulo
        If wtipolibro = "Compras" Then
            wModulo = "H2"
        ElseIf wtipolibro = "Ventas" Then
            wModulo = "H3"
        ElseIf wtipolibro = "Honorarios" Then
            wModulo = "H4"
        ElseIf wtipolibro = "Otras compras" Then
            wModulo = "H5"
        End If
        'Determinar Acceso
        If Not Valida_Usuario(wModulo, 3) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The return globals are cleared first, so a dialog that sets nothing empties both fields.
    ''' Carga_Cuenta then does nothing, and the flags from the earlier account remain.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim formulario = New FormEPlanCuenta()
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        TxtCuentaContable.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub
    Private Sub ButtonAyudaCResultado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim formulario = New FormBGlosas2()
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub
    ''' <summary>
    ''' Does nothing when the account is empty. An unknown account resets the flags to "No" and the
    ''' id to 0. Hidden fields keep their text, and Grabar still sends it.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If TxtCuentaContable.Text <> "" Then
            ' The chart of accounts is looked up for the year of VELTEVIK_Fecha. The same code can
            ' resolve differently in another year.
            Dim wanno = Year(VELTEVIK_Fecha) 'obtiene año
            Abre_Coneccion(False)
            Dim cmdselec = New SqlCommand
            cmdselec.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Anno, @Cuenta"
            cmdselec.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmdselec.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmdselec.Parameters.AddWithValue("@Anno", wanno)
            cmdselec.Parameters.AddWithValue("@Cuenta", TxtCuentaContable.Text)
            cmdselec.Connection = Conn
            Dim dr_Selec = cmdselec.ExecuteReader()
            If (dr_Selec.Read()) Then
                widctacont = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("idctacont")), "", dr_Selec.Item("idctacont"))
                TxtNombre.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Nombre")), "", dr_Selec.Item("Nombre"))
                TxtCorrelativo.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Correlativo")), "", dr_Selec.Item("Correlativo"))
                wcclasificador = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("cclasificador")), "", dr_Selec.Item("cclasificador"))
                wccresultado = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("ccresultado")), "", dr_Selec.Item("ccresultado"))
            Else
                MsgBox("Cuenta No existe.")
                TxtNombre.Text = ""
                TxtCorrelativo.Text = 0
                wcclasificador = "No"
                wccresultado = "No"
                widctacont = 0
            End If
            dr_Selec.Close()
            Cierra_Coneccion()
            If wcclasificador = "Si" Then
                TxtClasificador.Visible = True
                ButtonAyudaClasificador.Visible = True
            Else
                TxtClasificador.Visible = False
                ButtonAyudaClasificador.Visible = False
            End If
            If wccresultado = "Si" Then
                TxtCResultado.Visible = True
                ButtonAyudaCResultado.Visible = True
            Else
                TxtCResultado.Visible = False
                ButtonAyudaCResultado.Visible = False
            End If
        End If
    End Sub
    Private Sub TxtCuentaContable_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCuentaContable.LostFocus
        Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' Looks up the account by its correlative number for the year of VELTEVIK_Fecha, then reloads
    ''' it through Carga_Cuenta. If no row is found the account is emptied, so Carga_Cuenta skips it
    ''' and the previous flags stay.
    ''' </summary>
    Private Sub TxtCorrelativo_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        If Val(TxtCorrelativo.Text) <> 0 Then
            Dim wanno = Year(VELTEVIK_Fecha) 'obtiene año
            Abre_Coneccion(False)
            Dim cmdselec = New SqlCommand
            cmdselec.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Anno, @Correlativo"
            cmdselec.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmdselec.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmdselec.Parameters.AddWithValue("@Anno", wanno)
            cmdselec.Parameters.AddWithValue("@Correlativo", Val(TxtCorrelativo.Text))
            cmdselec.Connection = Conn
            Dim dr_Selec = cmdselec.ExecuteReader()
            If dr_Selec.Read() Then
                TxtNombre.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Nombre")), "", dr_Selec.Item("Nombre"))
                TxtCuentaContable.Text = VB.IIf(System.DBNull.Value.Equals(dr_Selec.Item("Cuenta")), "", dr_Selec.Item("Cuenta"))
            Else
                TxtNombre.Text = ""
                TxtCuentaContable.Text = ""
            End If
            dr_Selec.Close()
            Cierra_Coneccion()
            Carga_Cuenta()
        End If
    End Sub
    ''' <summary>
    ''' Second account picker. It exchanges values with the same globals as ButtonAyudaCuenta and
    ''' refreshes the account the same way.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim formulario = New FormBCuentasContables()
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        TxtCuentaContable.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub
    Private Sub ButtonAyudaClasificador_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        Dim formulario = New FormEPlanCtaClasif()
        VELTEVIK_AccionActual = "Seleccionar"
        ' The classifier picker takes the account id through VELTEVIK_LlaveActual. The form's own key
        ' survives in MOD_LlaveActual.
        VELTEVIK_LlaveActual = widctacont
        VELTEVIK_varstr1 = ""
        formulario.ShowDialog()
        TxtClasificador.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario = New FormAAyuda()
        ' The help window is opened modeless and receives this form's name as its key.
        VELTEVIK_LlaveActual = "FormEContDocEdit"
        formulario.Show()
    End Sub

    Private Sub TxtValor_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtValor.LostFocus
        ' Editing the net value clears the taxed value, so Calcula recomputes the taxed value from
        ' the net one. Editing TxtValorImp keeps it and recomputes the net value instead.
        TxtValorImp.Text = 0
        Calcula()
    End Sub
    Private Sub TxtValorImp_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtValorImp.LostFocus
        Calcula()
    End Sub
    ''' <summary>
    ''' Zero in TxtValorImp selects the direction. At 0 the taxed amount comes from the net value
    ''' with mode 1. Otherwise the net value comes from the taxed amount with mode 2 and is shown
    ''' with two decimals. A real taxed amount of 0 cannot be entered, because it always switches
    ''' back to deriving it from the net value.
    ''' </summary>
    Private Sub Calcula()
        If CDbl(TxtValorImp.Text) = 0 Then
            TxtValorImp.Text = MontoConIGV(TxtValor.Text, 0, 1, 0)
        Else
            TxtValor.Text = MontoConIGV(TxtValorImp.Text, 0, 2, 0).ToString("N2")
        End If
    End Sub
#End Region

End Class
