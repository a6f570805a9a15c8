' Edits one detail line of an accounting book document. On load it copies the shared VELTEVIK_
' keys, fills the total-type list and defaults, checks the user's rights for the book type and,
' when a detail id is present, reads the saved row through a stored procedure. Choosing an
' account, by typing or through a picker, runs Carga_Cuenta, which sets wcclasificador and
' wccresultado; these flags enable the classifier and result-centre inputs and drive the checks
' made before Grabar saves the row. Pickers exchange values with this form only through the shared
' VELTEVIK_ variables, which each caller clears or sets before ShowDialog and reads afterwards.
' Option Compare Text makes every string test here, such as "Si" or the book names,
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEContDocLibroVentasEdit
    ''' <summary>
    ''' wcclasificador and wccresultado hold the account's flags and are set only by Carga_Cuenta.
    ''' Until an account is loaded they are Nothing, which compares equal to "" and not to "Si", so
    ''' no classifier or result centre is demanded.
    ''' </summary>
    Public MOD_AccionActual, wtipolibro, wdescripcion, wcclasificador, wccresultado As String
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    ''' <summary>
    ''' Id of the loaded account; 0 when the code was not found or not yet looked up.
    ''' </summary>
    Public widctacont As Long

    Private Sub FormEContDocLibroVentasEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEContDocLibroVentasEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Copies the shared VELTEVIK_ keys into this form's fields first, because the picker dialogs below
    ''' overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual later. The order matters: wtipolibro must be
    ''' set before Inicia_campos and Inicia_Usuario read it, and Llena_Campos must run last so saved
    ''' values replace the defaults.
    ''' </summary>
    Private Sub FormEContDocLibroVentasEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipolibro = VELTEVIK_LlaveActual3
        wdescripcion = VELTEVIK_LlaveActual4
        ' An empty or zero id means a new line: Val gives 0, Llena_Campos reads nothing, and
        ' Grabar sends 0.
        TxtIdLibroDetalle.Text = VELTEVIK_LlaveActual
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub


    Private Sub Inicia_campos()
        Me.ComboTipoTotal.Text = ""
        Me.TxtCuentaContable.Text = ""
        Me.TxtNombre.Text = ""
        Me.TxtClasificador.Text = ""
        Me.TxtCResultado.Text = ""
        Me.TxtDescripcion.Text = wdescripcion
        Me.TxtValor.Text = 0
        widctacont = 0
        ' The list is cleared first, so it holds exactly the entries at indexes 0, 1, 2 and 4 of
        ' aTipoTotal, with index 0 selected by default.
        ComboTipoTotal.Items.Clear()
        ComboTipoTotal.Items.Add(aTipoTotal(0))
        ComboTipoTotal.Items.Add(aTipoTotal(1))
        ComboTipoTotal.Items.Add(aTipoTotal(2))
        ComboTipoTotal.Items.Add(aTipoTotal(4))
        ComboTipoTotal.SelectedIndex = 0
        ' A tag of "Boleta Vta.Exenta" forces the entry at index 1 and locks it. For "Otras
        ' compras" the combo is locked on the default at index 0 unless Llena_Campos later writes
        ' a saved value.
        If Me.Tag = "Boleta Vta.Exenta" Then
            ComboTipoTotal.Text = aTipoTotal(1)
            ComboTipoTotal.Enabled = False
        End If
        If wtipolibro = "Otras compras" Then
            ComboTipoTotal.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs only for an existing line. DBNull columns become "", and Carga_Cuenta is called after
    ''' the reader and connection are closed, so the account name from the chart replaces the saved
    ''' Nombre and the flags match the saved account.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim myCommand As SqlCommand
        Dim myReader As SqlDataReader
        Dim myData As DataSet

        myData = New DataSet
        If Val(TxtIdLibroDetalle.Text) <> 0 Then

            Abre_Coneccion(False)
            myCommand = New SqlCommand
            myCommand.CommandText = String.Format("exec TORVEREX_contBolVenta_detalle_editar @IdLibroDetalle")
            myCommand.Parameters.AddWithValue("@IdLibroDetalle", TxtIdLibroDetalle.Text)
            myCommand.Connection = Conn
            myReader = myCommand.ExecuteReader()

            If myReader.Read Then
                ComboTipoTotal.Text = IIf(DBNull.Value.Equals(myReader("TipoTotal")), "", myReader("TipoTotal"))
                TxtCuentaContable.Text = IIf(DBNull.Value.Equals(myReader("CuentaContable")), "", myReader("CuentaContable"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(myReader("Nombre")), "", myReader("Nombre"))
                TxtClasificador.Text = IIf(DBNull.Value.Equals(myReader("Clasificador")), "", myReader("Clasificador"))
                TxtCResultado.Text = IIf(DBNull.Value.Equals(myReader("CResultado")), "", myReader("CResultado"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(myReader("Descripcion")), "", myReader("Descripcion"))
                TxtValor.Text = IIf(DBNull.Value.Equals(myReader("Valor")), "", myReader("Valor"))
                ' Reformats with two decimals in the current culture, for example 1234.5 becomes
                ' 1,234.50 under a culture that uses a comma separator. Grabar reads it back with
                ' CDbl under the same culture.
                TxtValor.Text = CDbl(TxtValor.Text).ToString("N2")
            End If
            myReader.Close()

            Cierra_Coneccion()
            Carga_Cuenta()

        End If

    End Sub

    ''' <summary>
    ''' Sends every field to the save procedure and writes the id it returns back into
    ''' TxtIdLibroDetalle before closing. On any exception the message is shown and the form stays
    ''' open with the entered data.
    ''' </summary>
    Private Sub Grabar()
        Try
            'Graba Registro en tabla
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contBolVenta_detalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            'Parametros de Entrada
            Dim param1 As New SqlParameter("@IdLibroDetalle", SqlDbType.BigInt)
            param1.Value = Val(TxtIdLibroDetalle.Text)
            cmd.Parameters.Add(param1)
            Dim param2 As New SqlParameter("@idLibrocabeza", SqlDbType.BigInt)
            ' The header id received at load is what ties this detail line to its document.
            param2.Value = MOD_LlaveActual2
            cmd.Parameters.Add(param2)
            ' Text longer than the declared size of a VarChar parameter is cut to that size when
            ' sent: 10, 20, 20, 20 and 50 characters here.
            Dim param3 As New SqlParameter("@TipoTotal", SqlDbType.VarChar, 10)
            param3.Value = ComboTipoTotal.Text
            cmd.Parameters.Add(param3)
            Dim param4 As New SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
            param4.Value = TxtCuentaContable.Text
            cmd.Parameters.Add(param4)
            Dim param5 As New SqlParameter("@clasificador", SqlDbType.VarChar, 20)
            param5.Value = TxtClasificador.Text
            cmd.Parameters.Add(param5)
            Dim param6 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            param6.Value = TxtCResultado.Text
            cmd.Parameters.Add(param6)
            Dim param7 As New SqlParameter("@valor", SqlDbType.Money)
            param7.Value = CDbl(TxtValor.Text)
            cmd.Parameters.Add(param7)
            Dim param8 As New SqlParameter("@descripcion", SqlDbType.VarChar, 50)
            param8.Value = TxtDescripcion.Text
            cmd.Parameters.Add(param8)
            'Parametro de Salida
            Dim param20 As New SqlParameter("@IdLibroDetalleAct", SqlDbType.BigInt)
            param20.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param20)

            cmd.ExecuteReader()
            Cierra_Coneccion()
            TxtIdLibroDetalle.Text = param20.Value
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and each stops at the first failure, so only one missing
    ''' field is reported per click. The result-centre lookup runs only after the required fields
    ''' are present.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim wvalidagraba As Boolean = True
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
                        If Not Valida_CResultado() Then
                            Return
                        End If
                    End If
                    If wvalidagraba Then
                        Grabar()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True without a query for "Ventas" books or when the option ModificaCRObra is "Si".
    ''' Otherwise any row found for the result centre of this client and company means it belongs to
    ''' a works, so the line is refused and the user is told to enter it there.
    ''' </summary>
    Private Function Valida_CResultado() As Boolean
        If wtipolibro = "Ventas" Then
            Return True
        End If
        If Lee_Opciones("ModificaCRObra") = "Si" Then
            Return True
        End If
        Dim myCommand As SqlCommand
        Dim myReader As SqlDataReader

        Abre_Coneccion(False)
        myCommand = New SqlCommand
        myCommand.CommandText = String.Format("exec TORVEREX_mobras_BuscarCResultado @Cliente, @Empresa, @CResultado")
        myCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        myCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        myCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        myCommand.Connection = Conn
        myReader = myCommand.ExecuteReader()
        If myReader.Read Then
            MsgBox("Centro de Resultado es Obra. Documento debe ingresarse en Obra.")
            myReader.Close()
            Cierra_Coneccion()
            Return False
        Else
            myReader.Close()
            Cierra_Coneccion()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Maps the book type to a function code: Compras H2, Ventas H3, Honorarios H4, Otras compras
    ''' H5. Any other type passes "". When the check fails, only saving is blocked and the form can
    ''' still be viewed.
    ''' </summary>
    Private Sub Inicia_Usuario()
        Dim wfuncion As String = ""
        If wtipolibro = "Compras" Then
            wfuncion = "H2"
        ElseIf wtipolibro = "Ventas" Then
            wfuncion = "H3"
        ElseIf wtipolibro = "Honorarios" Then
            wfuncion = "H4"
        ElseIf wtipolibro = "Otras compras" Then
            wfuncion = "H5"
        End If

        If Not Valida_Usuario(wfuncion, 3) Then
            ButtonGrabar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Both strings are cleared first, so closing the picker without a choice blanks the code and
    ''' the name. Carga_Cuenta then does nothing for the empty code.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim wplan As New FormEPlanCuenta

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        wplan.ShowDialog()
        Me.TxtCuentaContable.Text = VELTEVIK_varstr1
        Me.TxtNombre.Text = VELTEVIK_varstr2

        Carga_Cuenta()

    End Sub

    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim wclcre As New FormBGlosas2

        ' VELTEVIK_varstr1 is cleared first, so closing the picker without choosing empties the field.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        wclcre.ShowDialog()
        Me.TxtCResultado.Text = VELTEVIK_varstr1

    End Sub

    Private Sub Carga_Cuenta()

        'busca cuenta en Tabla
        Dim myCommand As SqlCommand
        Dim myReader As SqlDataReader

        ' With an empty code nothing is read, and the flags and enabled states from the previous
        ' account stay as they were.
        If TxtCuentaContable.Text <> "" Then
            Abre_Coneccion(False)
            myCommand = New SqlCommand
            myCommand.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Anio, @CuentaContable")
            myCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            myCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            ' The chart of accounts is looked up for the year of VELTEVIK_Fecha, so the same code can
            ' differ between years.
            myCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            myCommand.Parameters.AddWithValue("@CuentaContable", TxtCuentaContable.Text)
            myCommand.Connection = Conn

            myReader = myCommand.ExecuteReader()
            If myReader.Read = True Then
                ' The account id is kept for the classifier picker, which receives it through
                ' VELTEVIK_LlaveActual.
                widctacont = IIf(DBNull.Value.Equals(myReader("idctacont")), "", myReader("idctacont"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(myReader("Nombre")), "", myReader("Nombre"))

                wcclasificador = IIf(DBNull.Value.Equals(myReader("cclasificador")), "", myReader("cclasificador"))
                wccresultado = IIf(DBNull.Value.Equals(myReader("ccresultado")), "", myReader("ccresultado"))

            Else
                ' An unknown code resets both flags to "No" and widctacont to 0, so the dependent
                ' inputs below are disabled, but any text already in them is kept and will be
                ' saved.
                MsgBox("Cuenta No existe.")
                TxtNombre.Text = ""
                wcclasificador = "No"
                wccresultado = "No"
                widctacont = 0
            End If
            myReader.Close()
            Cierra_Coneccion()

            ' These enabled states follow the flags just read, so the classifier and result-centre
            ' inputs are usable only for accounts that require them.
            If wcclasificador = "Si" Then
                TxtClasificador.Enabled = True
                ButtonAyudaClasificador.Enabled = True
            Else
                TxtClasificador.Enabled = False
                ButtonAyudaClasificador.Enabled = False
            End If

            If wccresultado = "Si" Then
                TxtCResultado.Enabled = True
                ButtonAyudaCResultado.Enabled = True
            Else
                TxtCResultado.Enabled = False
                ButtonAyudaCResultado.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' The lookup runs on every loss of focus even if the text did not change, so an unknown code
    ''' repeats its message each time.
    ''' </summary>
    Private Sub TxtCuentaContable_LostFocus(sender As Object, e As EventArgs) Handles TxtCuentaContable.LostFocus
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' A second account picker that uses the same protocol as ButtonAyudaCuenta_Click: it clears
    ''' both strings, reads them after the dialog closes and then reloads the account.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim wbplan As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        wbplan.ShowDialog()
        Me.TxtCuentaContable.Text = VELTEVIK_varstr1
        Me.TxtNombre.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' The classifier picker receives the account id through VELTEVIK_LlaveActual, so a value of 0
    ''' is passed when no account is loaded. Closing it without a choice blanks the field, because
    ''' VELTEVIK_varstr1 is cleared first.
    ''' </summary>
    Private Sub ButtonAyudaClasificador_Click(sender As Object, e As EventArgs) Handles ButtonAyudaClasificador.Click
        Dim wplanclas As New FormEPlanCtaClasif

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = widctacont
        VELTEVIK_varstr1 = ""
        wplanclas.ShowDialog()

        Me.TxtClasificador.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' The help form is keyed by this form's name and opened modeless with Show, so this form stays
    ''' usable while help is open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim wfrmhelp As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEContDocLibroVentasEdit"
        wfrmhelp.Show()
    End Sub
End Class
