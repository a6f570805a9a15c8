' Drives a form that, for the record handed over through shared VELTEVIK_ globals, calculates two
' amounts from an entered estimated value and two chosen variable codes. On load the form copies
' the record's keys into its own fields. It then prefills the two codes from
' TORVEREX_RemObligadas_Editar, using option 7 for the first pair of boxes and option 18 for the
' second. Either code can be replaced through the FormBRemVariables picker, which exchanges data
' through the same globals. Button2 validates the record, both codes and the amount, then grabar
' runs TORVEREX_RemVariablesValor_CalculaImponible and shows its two output amounts.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports System.text.RegularExpressions


Public Class FormERemCalculoBase
    ''' <summary>
    ''' MOD_AccionActual receives the global action at load; MOD_LlaveActual is public but is never
    ''' assigned in this class.
    ''' </summary>
    Public MOD_AccionActual As String, MOD_LlaveActual As Object
    Dim xidficha, xnficha, xnomficha, xmes, xano, xresultado As String

    ''' <summary>
    ''' Runs ClearMemory on every close, whether it comes from ButtonImprimir or from the window
    ''' frame.
    ''' </summary>
    Private Sub FormERemTratoImportar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The selected record's id, number, name, year and month are copied from the shared globals
    ''' into fields here, because the variable pickers later overwrite VELTEVIK_LlaveActual2 and
    ''' VELTEVIK_LlaveActual3 with year and month.
    ''' </summary>
    Private Sub FormERemTratoImportar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        xidficha = VELTEVIK_LlaveActual2
        xnficha = VELTEVIK_LlaveActual3
        xnomficha = VELTEVIK_LlaveActual4
        xano = VELTEVIK_LlaveActual6
        xmes = VELTEVIK_LlaveActual7

        ' The boxes are cleared before Activa_Campos runs. If a default lookup finds no row or
        ' fails, its code box stays empty and Button2 refuses to calculate.
        txtnficha.Clear()
        txtnomficha.Clear()
        TxtCodVar.Text = ""
        TxtNombre.Text = ""
        TxtCodVar2.Text = ""
        TxtNombre2.Text = ""
        txtval1.Text = ""
        txtval2.Text = ""
        txtval3.Text = ""

        Activa_Campos()

    End Sub

    Private Sub Inicia_campos()

    End Sub

    Private Sub Activa_Campos()
        txtnficha.Text = xnficha
        txtnomficha.Text = xnomficha
        ' Both lookups depend on xmes and xano, so Load must assign them before this runs.
        getliquidopredeterminado()
        getbasepredeterminado()


    End Sub

    Private Sub ButtonAyudaCodVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCodVar.Click

        Dim DialogForm As New FormBRemVariables


        ' The picker reads the action, month (LlaveActual3) and year (LlaveActual2) from globals.
        ' This overwrites the keys Load copied, which is why the form keeps its own copies.
        VELTEVIK_AccionActual = "Seleccionar"

        VELTEVIK_LlaveActual3 = xmes
        VELTEVIK_LlaveActual2 = xano

        ' The return globals are cleared first, so if the picker closes without setting them, both
        ' boxes become empty and the prefilled default is lost.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        DialogForm.ShowDialog()

        TxtNombre.Text = VELTEVIK_varstr1
        TxtCodVar.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        ' This only closes the form; it requires the first code but does nothing else with it.
        If TxtCodVar.Text.Trim = "" Then
            MsgBox("Debe Seleccionar una Variable para Importar")
        Else

            Me.Close()

        End If


    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim ayuda As New FormAAyuda
        ' The help form identifies its topic through the global key.
        VELTEVIK_LlaveActual = "FormERemTratoImportar"
        ayuda.Show()
    End Sub

    ''' <summary>
    ''' Only the first row is read, and DBNull columns become empty text. Errors are swallowed, so a
    ''' failed query leaves the boxes as Load cleared them. Finally closes the connection in every
    ''' case.
    ''' </summary>
    Private Sub getliquidopredeterminado()
        Try
            Abre_Coneccion(False)

            Dim cmd1 As New System.Data.SqlClient.SqlCommand

            cmd1.CommandText = String.Format("exec TORVEREX_RemObligadas_Editar 7,@mes,@ano,@cliente,@empresa")
            cmd1.Parameters.AddWithValue("@mes", xmes)
            cmd1.Parameters.AddWithValue("@ano", xano)
            cmd1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)

            cmd1.Connection = Conn

            Dim dr As SqlDataReader = cmd1.ExecuteReader

            If dr.Read() Then
                TxtCodVar.Text = IIf(System.DBNull.Value.Equals(dr.Item("CodVar")) = True, "", dr.Item("CodVar"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
            End If
            dr.Close()

        Catch ex As Exception
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Works like getliquidopredeterminado, but option 18 fills the second pair of boxes.
    ''' </summary>
    Private Sub getbasepredeterminado()
        Try
            Abre_Coneccion(False)

            Dim cmd1 As New System.Data.SqlClient.SqlCommand

            cmd1.CommandText = String.Format("exec TORVEREX_RemObligadas_Editar 18,@mes,@ano,@cliente,@empresa")
            cmd1.Parameters.AddWithValue("@mes", xmes)
            cmd1.Parameters.AddWithValue("@ano", xano)
            cmd1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)

            cmd1.Connection = Conn

            Dim dr As SqlDataReader = cmd1.ExecuteReader

            If dr.Read() Then
                TxtCodVar2.Text = IIf(System.DBNull.Value.Equals(dr.Item("CodVar")) = True, "", dr.Item("CodVar"))
                TxtNombre2.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
            End If
            dr.Close()

        Catch ex As Exception
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Val returns 0 for empty or non-numeric text, so "" or "abc" both stop here.
        If Val(xidficha) = 0 Then
            MsgBox("Debe Seleccionar una Ficha")
            Exit Sub
        End If

        ' Both codes are required because they are sent as @CodVarLiquidoaPagar and
        ' @CodVarbasePactado.
        If TxtCodVar.Text.Trim = "" Or TxtCodVar2.Text.Trim = "" Then
            MsgBox("Debe Seleccionar Variables a Calcular")
            Exit Sub
        End If

        ' LeeValor reads the amount with the current culture's separators; empty or non-numeric
        ' text gives 0.
        If LeeValor(txtval1.Text) = 0 Then
            MsgBox("Debe Ingresar Valor Liquido Estimado")
            Exit Sub
        End If


        grabar()

    End Sub

    ''' <summary>
    ''' Under a culture with a comma decimal and a period group separator, "1.234,5" gives 1234.5,
    ''' while "12abc" fails TryParse and gives 0.
    ''' </summary>
    Private Function LeeValor(ByVal texto As String) As Decimal
        Dim valor As Decimal
        If Decimal.TryParse(texto.Trim, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, valor) Then
            Return valor
        End If
        Return 0
    End Function

    Private Sub grabar()

        xresultado = ""

        Try
            ' The wait cursor is restored in Finally, whether the call succeeds or throws.
            Cursor.Current = Cursors.WaitCursor
            Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_RemVariablesValor_CalculaImponible", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so the procedure may run over an hour before timing
            ' out.
            cmd.CommandTimeout = 5000


            Dim cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(cliente)

            Dim empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(empresa)


            ' xano and xmes are strings that SqlClient converts to bigint at execution.
            ' Non-numeric text throws and is reported by the Catch.
            Dim ano As New SqlParameter("@ano", SqlDbType.BigInt)
            ano.Value = xano
            cmd.Parameters.Add(ano)

            Dim mes As New SqlParameter("@mes", SqlDbType.BigInt)
            mes.Value = xmes
            cmd.Parameters.Add(mes)

            Dim resultado As New SqlParameter("@Cresultado", SqlDbType.VarChar, 20)
            resultado.Value = xresultado
            cmd.Parameters.Add(resultado)

            Dim idficha As New SqlParameter("@idficha", SqlDbType.BigInt)
            idficha.Value = xidficha
            cmd.Parameters.Add(idficha)

            Dim codvarliquido As New SqlParameter("@CodVarLiquidoaPagar", SqlDbType.VarChar, 10)
            codvarliquido.Value = TxtCodVar.Text
            cmd.Parameters.Add(codvarliquido)

            Dim codvarbase As New SqlParameter("@CodVarbasePactado", SqlDbType.VarChar, 10)
            codvarbase.Value = TxtCodVar2.Text
            cmd.Parameters.Add(codvarbase)


            Dim nomina As New SqlParameter("@nomina", SqlDbType.VarChar, 50)
            nomina.Value = "Todos"
            cmd.Parameters.Add(nomina)

            Dim LIquidoEstimado As New SqlParameter("@C", SqlDbType.Money)
            ' The untrimmed text is fine here because LeeValor trims it.
            LIquidoEstimado.Value = LeeValor(txtval1.Text)
            cmd.Parameters.Add(LIquidoEstimado)


            Dim basepactado As New SqlParameter("@BAsePactadoR", SqlDbType.Money)
            ' The two results come back through output parameters, which are read after the
            ' command runs.
            basepactado.Direction = ParameterDirection.Output
            cmd.Parameters.Add(basepactado)

            Dim liquidorresultante As New SqlParameter("@LiquidoR", SqlDbType.Money)
            liquidorresultante.Direction = ParameterDirection.Output
            cmd.Parameters.Add(liquidorresultante)

            cmd.ExecuteReader()

            ' The connection is closed here on success and in Catch on failure, not in Finally.
            Cierra_Coneccion()

            ' Converting with InvariantCulture gives a period decimal that Val can parse. N0 then
            ' rounds to whole units with current-culture grouping, so 1234567.4 shows as 1,234,567
            ' in en-US. A DBNull output becomes empty text and shows as 0.
            txtval2.Text = Val(Convert.ToString(basepactado.Value, System.Globalization.CultureInfo.InvariantCulture)).ToString("N0")
            txtval3.Text = Val(Convert.ToString(liquidorresultante.Value, System.Globalization.CultureInfo.InvariantCulture)).ToString("N0")

            MsgBox("Proceso Terminado")


        Catch ex As Exception
            Cierra_Coneccion()
            ' The user sees the full exception text, stack trace included.
            MsgBox(ex.ToString)

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

    Private Sub ButtonAyudaCodVar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCodVar1.Click
        Dim DialogForm As New FormBRemVariables


        VELTEVIK_AccionActual = "Seleccionar"

        VELTEVIK_LlaveActual3 = xmes
        VELTEVIK_LlaveActual2 = xano

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        DialogForm.ShowDialog()

        TxtNombre2.Text = VELTEVIK_varstr1
        TxtCodVar2.Text = VELTEVIK_varstr2
    End Sub
End Class
