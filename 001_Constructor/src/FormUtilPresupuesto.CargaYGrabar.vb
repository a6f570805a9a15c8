' A form that runs batch maintenance jobs on construction budgets through stored procedures:
' replacing one resource with another, updating component prices with a deviation, carrying prices
' from one budget to another, importing an area from an origin budget into a destination budget,
' duplicating a work item, and refreshing matrices. Load fills each tab's budget fields from
' shared globals. The lookup buttons open selection dialogs and exchange values with them only
' through shared VELTEVIK_ globals, which are reset before ShowDialog and read after it returns.
' Each Grabar handler opens the shared connection with Abre_Coneccion, sends the client and
' company codes plus its own values to one procedure, closes the connection, and reports either
' completion or the exception text. Option Compare Text makes every string comparison here
' case-insensitive, including the ComboTipo4 choice and the empty-text checks.
Option Compare Text

Partial Public Class FormUtilPresupuesto
    Inherits System.Windows.Forms.Form

    Private Sub FormUtilPresupuesto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The current budget arrives in these shared globals. Lookup handlers below overwrite
        ' VELTEVIK_LlaveActual, so it must be read here before any dialog opens.
        xIdPpto = VELTEVIK_LlaveActual
        xNroPpto = VELTEVIK_LlaveActual2
        xNombrePpto = VELTEVIK_LlaveActual3

        Me.TxtIdPpto1.Text = CType(xIdPpto, String)
        Me.TxtNroPpto1.Text = CType(xNroPpto, String)
        Me.TxtNombrePpto1.Text = xNombrePpto

        Me.TxtIdPpto2.Text = CType(xIdPpto, String)
        Me.TxtNroPpto2.Text = CType(xNroPpto, String)
        Me.TxtNombrePpto2.Text = xNombrePpto

        Me.TxtIdPptoD3.Text = CType(xIdPpto, String)
        Me.TxtNroPptoD3.Text = CType(xNroPpto, String)
        Me.TxtNombrePptoD3.Text = xNombrePpto

        ' The origin budgets on tabs 3 and 4 start at 0 so that Grabar3 and Grabar4 refuse to run
        ' until an origin is picked with its lookup button; the destination defaults to the
        ' current budget.
        Me.TxtIdPptoO3.Text = CType(0, String)
        Me.TxtNroPptoO3.Text = CType(0, String)
        Me.TxtNombrePptoO3.Text = ""

        Me.TxtIdPptoD4.Text = CType(xIdPpto, String)
        Me.TxtNroPptoD4.Text = CType(xNroPpto, String)
        Me.TxtNombrePptoD4.Text = xNombrePpto

        Me.TxtIdPptoO4.Text = CType(0, String)
        Me.TxtNroPptoO4.Text = CType(0, String)
        Me.TxtNombrePptoO4.Text = ""

        ' Both combos are filled in code at every load, so their item texts must match the
        ' literals the handlers compare against, for example "Presupuesto de Origen" in
        ' ButtonGrabar4_Click.
        Me.ComboTipo4.Items.Add("Presupuesto de Origen")
        Me.ComboTipo4.Items.Add("Presupuesto de Destino")
        ' Index 1 is "Presupuesto de Destino", so by default Grabar4 runs the Importar1 procedure
        ' rather than Importar.
        Me.ComboTipo4.SelectedIndex = 1

        Me.TxtIdPpto5.Text = CType(xIdPpto, String)
        Me.TxtNroPpto5.Text = CType(xNroPpto, String)
        Me.TxtNombrePpto5.Text = xNombrePpto

        Me.TxtIdPpto6.Text = CType(xIdPpto, String)
        Me.TxtNroPpto6.Text = CType(xNroPpto, String)
        Me.TxtNombrePpto6.Text = xNombrePpto

        Me.ComboVariaCant8.Items.Add("Si")
        Me.ComboVariaCant8.Items.Add("No")
        Me.ComboVariaCant8.SelectedIndex = 0

        Me.LabelCambioCArea.Text = "Cambia Codigo de area Actual por otro Nuevo en Presupuesto especifico"

    End Sub

    ''' <summary>
    ''' Sends the budget id and the two resource codes to TORVEREX_obrapresup_CambiaRecurso; the
    ''' codes are filled by the two resource lookups below.
    ''' </summary>
    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click

        ' Val returns 0 for empty or non-numeric text, so "" and "abc" both fail this check, while
        ' "125x" passes as 125.
        If Val(Me.TxtIdPpto1.Text) = 0 Then
            MsgBox("Debe especificar presupuesto.")
            Exit Sub
        End If
        If Me.TxtIdRecAnt1.Text = "" Or Me.TxtIdRecDes1.Text = "" Then
            MsgBox("Debe especificar ambos recursos.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_obrapresup_CambiaRecurso", Conn)
            COMANDO.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 5000 allows roughly 83 minutes for a long-running
            ' batch procedure.
            COMANDO.CommandTimeout = 5000
            Dim par0 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par0.Value = VELTEVIK_Cliente
            COMANDO.Parameters.Add(par0)

            Dim par1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Empresa
            COMANDO.Parameters.Add(par1)

            Dim par2 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            par2.Value = Val(Me.TxtIdPpto1.Text)
            COMANDO.Parameters.Add(par2)

            Dim par3 As New SqlClient.SqlParameter("@IdRecAnt", SqlDbType.VarChar, 20)
            par3.Value = Me.TxtIdRecAnt1.Text
            COMANDO.Parameters.Add(par3)

            Dim par4 As New SqlClient.SqlParameter("@IdRecDes", SqlDbType.VarChar, 20)
            par4.Value = Me.TxtIdRecDes1.Text
            COMANDO.Parameters.Add(par4)

            ' ExecuteReader is used only to run the procedure; no rows are read, so success is
            ' judged only by the absence of an exception.
            COMANDO.ExecuteReader()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            ' The connection is closed on both paths, because every other handler and Chequea_Area
            ' reopen the same shared Conn.
            Cierra_Coneccion()
            ' ex.ToString shows the type, message and stack trace, including any error raised
            ' inside the stored procedure.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Recalculates component prices of one budget, passing the deviation typed in TxtDesviacion2
    ''' as a Money parameter.
    ''' </summary>
    Private Sub ButtonGrabar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar2.Click

        If Val(Me.TxtIdPpto2.Text) = 0 Then
            MsgBox("Debe especificar presupuesto.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_obrapresup_ActualizarPreciosComp", Conn)
            COMANDO.CommandType = CommandType.StoredProcedure
            COMANDO.CommandTimeout = 5000
            Dim par0 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par0.Value = VELTEVIK_Cliente
            COMANDO.Parameters.Add(par0)

            Dim par1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Empresa
            COMANDO.Parameters.Add(par1)

            Dim par2 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            par2.Value = Val(Me.TxtIdPpto2.Text)
            COMANDO.Parameters.Add(par2)

            Dim par3 As New SqlClient.SqlParameter("@desviacion", SqlDbType.Money)
            ' Unlike Val, CType throws on empty or non-numeric text, so an empty deviation ends in
            ' the Catch message instead of sending 0. Parsing follows the current culture, so
            ' "1,5" reads as 1.5 only where the comma is the decimal separator.
            par3.Value = CType(Me.TxtDesviacion2.Text, Double)
            COMANDO.Parameters.Add(par3)

            COMANDO.ExecuteReader()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Passes an origin and a destination budget to TORVEREX_obrapresup_ActualizarPrecios; both ids
    ''' must be nonzero.
    ''' </summary>
    Private Sub ButtonGrabar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar3.Click

        If Val(Me.TxtIdPptoD3.Text) = 0 Or Val(Me.TxtIdPptoO3.Text) = 0 Then
            MsgBox("Debe especificar ambos presupuestos.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_obrapresup_ActualizarPrecios", Conn)
            COMANDO.CommandType = CommandType.StoredProcedure
            COMANDO.CommandTimeout = 5000
            Dim par0 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par0.Value = VELTEVIK_Cliente
            COMANDO.Parameters.Add(par0)

            Dim par1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Empresa
            COMANDO.Parameters.Add(par1)

            Dim par2 As New SqlClient.SqlParameter("@idpptoO", SqlDbType.BigInt)
            par2.Value = Val(Me.TxtIdPptoO3.Text)
            COMANDO.Parameters.Add(par2)

            Dim par3 As New SqlClient.SqlParameter("@idpptoD", SqlDbType.BigInt)
            par3.Value = Val(Me.TxtIdPptoD3.Text)
            COMANDO.Parameters.Add(par3)

            COMANDO.ExecuteReader()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Imports one area from the origin budget into the destination under a possibly new code, then
    ''' renumbers the destination. The checks run in order, from the cheapest field tests to the
    ''' database lookups, and the first failing one stops the save.
    ''' </summary>
    Private Sub ButtonGrabar4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar4.Click

        If Val(Me.TxtIdPptoD4.Text) = 0 Or Val(Me.TxtIdPptoO4.Text) = 0 Then
            MsgBox("Debe especificar ambos presupuestos.")
            Exit Sub
        End If

        If Me.TxtCodigoArea4.Text = "" Then
            MsgBox("Debe especificar Area.")
            Exit Sub
        End If

        If Me.TxtAreaNueva4.Text = "" Then
            MsgBox("Debe especificar Codigo de Area nueva.")
            Exit Sub
        End If

        ' Chequea_Area opens and closes its own connection, so it runs before the Try opens
        ' another one. It returns False when the new code is already in the destination budget.
        If Chequea_Area() = False Then
            MsgBox("Codigo de Area nueva ya existe en Presupuesto de Destino.")
            Exit Sub
        End If

        ' VERIF_CODIGO returning True blocks the import with the substring message.
        Dim band As Boolean = VERIF_CODIGO()
        If band Then
            MsgBox("Codigo de Area No valido. No debe ser subcadena de otro codigo.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim COMANDO As SqlClient.SqlCommand
            ' Because of Option Compare Text, a case-only difference still selects Importar; any
            ' other text, including the default destination choice, selects Importar1.
            If Me.ComboTipo4.Text = "Presupuesto de Origen" Then
                COMANDO = New SqlClient.SqlCommand("TORVEREX_obrapresupArea_Importar", Conn)
            Else
                COMANDO = New SqlClient.SqlCommand("TORVEREX_obrapresupArea_Importar1", Conn)
            End If
            COMANDO.CommandType = CommandType.StoredProcedure
            COMANDO.CommandTimeout = 5000
            Dim par0 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par0.Value = VELTEVIK_Cliente
            COMANDO.Parameters.Add(par0)

            Dim par1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Empresa
            COMANDO.Parameters.Add(par1)

            Dim par2 As New SqlClient.SqlParameter("@idpptoO", SqlDbType.BigInt)
            par2.Value = Val(Me.TxtIdPptoO4.Text)
            COMANDO.Parameters.Add(par2)

            Dim par3 As New SqlClient.SqlParameter("@idpptoD", SqlDbType.BigInt)
            par3.Value = Val(Me.TxtIdPptoD4.Text)
            COMANDO.Parameters.Add(par3)

            Dim par4 As New SqlClient.SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            par4.Value = TxtCodigoArea4.Text
            COMANDO.Parameters.Add(par4)

            Dim par5 As New SqlClient.SqlParameter("@areanueva", SqlDbType.VarChar, 10)
            par5.Value = TxtAreaNueva4.Text
            COMANDO.Parameters.Add(par5)

            COMANDO.ExecuteReader()

            ' The import's connection is closed and reopened before the reorder. If the import
            ' throws, the Catch skips the reorder entirely.
            Cierra_Coneccion()

            Abre_Coneccion(False)

            ' This command sets no CommandTimeout, so the SqlCommand default of 30 seconds
            ' applies. It receives only the destination id, since that is the budget that changed.
            Dim COMANDO2 As New SqlClient.SqlCommand("TORVEREX_obrapresupArea_Reordena", Conn)
            COMANDO2.CommandType = CommandType.StoredProcedure

            Dim par6 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            par6.Value = Val(Me.TxtIdPptoD4.Text)
            COMANDO2.Parameters.Add(par6)

            COMANDO2.ExecuteReader()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Duplicates the work item in TxtPartida5 without checking input first. An empty budget field
    ''' reaches the procedure as 0 through Val.
    ''' </summary>
    Private Sub ButtonGrabar5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar5.Click

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_mpartidas_Duplicar", Conn)
            COMANDO.CommandType = CommandType.StoredProcedure
            COMANDO.CommandTimeout = 5000
            Dim par0 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par0.Value = VELTEVIK_Cliente
            COMANDO.Parameters.Add(par0)

            Dim par1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Empresa
            COMANDO.Parameters.Add(par1)

            Dim par3 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            par3.Value = Me.TxtPartida5.Text
            COMANDO.Parameters.Add(par3)

            ' The same work item code is sent as both @Partida and @PartidaIni.
            Dim par4 As New SqlClient.SqlParameter("@PartidaIni", SqlDbType.VarChar, 15)
            par4.Value = Me.TxtPartida5.Text
            COMANDO.Parameters.Add(par4)

            Dim par5 As New SqlClient.SqlParameter("@IdPptoIni", SqlDbType.BigInt)
            par5.Value = Val(Me.TxtIdPpto5.Text)
            COMANDO.Parameters.Add(par5)

            COMANDO.ExecuteReader()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Takes no values from the form; only the client and company codes scope the procedure.
    ''' </summary>
    Private Sub ButtonGrabar6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar6.Click

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_mpartidas_actualizarmatrices", Conn)
            COMANDO.CommandType = CommandType.StoredProcedure
            COMANDO.CommandTimeout = 5000
            Dim par0 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par0.Value = VELTEVIK_Cliente
            COMANDO.Parameters.Add(par0)

            Dim par1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Empresa
            COMANDO.Parameters.Add(par1)

            COMANDO.ExecuteReader()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Every budget lookup follows the same pattern. It resets the return globals, opens the dialog
    ''' modally, and copies the globals into that tab's three fields. Closing the dialog without a
    ''' choice therefore leaves id 0, number 0 and an empty name.
    ''' </summary>
    Private Sub ButtonAyudaPptoO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoO3.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the dialog closes, so the globals read below already hold its
        ' result.
        f.ShowDialog()
        Me.TxtIdPptoO3.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPptoO3.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePptoO3.Text = VELTEVIK_varstr1

    End Sub


    Private Sub ButtonAyudaPptoD3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoD3.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdPptoD3.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPptoD3.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePptoD3.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaPpto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto1.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdPpto1.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPpto1.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePpto1.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaRecAnt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecAnt1.Click

        Dim f As New FormBRecursosPresupuestoSR
        ' A budget is required first because the dialog lists resources of the budget passed in
        ' VELTEVIK_LlaveActual.
        If Val(Me.TxtIdPpto1.Text) = 0 Then
            MsgBox("Debe seleccionar Presupuesto.")
            Exit Sub
        End If
        ' The resource codes are read back from varstr1 and varstr2 after the dialog closes; they
        ' are reset first so that a cancelled dialog clears the field.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        ' This overwrites the budget key that Load read from the same global.
        VELTEVIK_LlaveActual = Val(Me.TxtIdPpto1.Text)
        VELTEVIK_LlaveActual2 = "SR"
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdRecAnt1.Text = VELTEVIK_varstr1
        Me.TxtNombreRecAnt1.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' The replacement resource is chosen from FormBRecursos, which is not restricted to a budget.
    ''' The first entry of aComboTipoUsoRec is passed in LlaveActual8.
    ''' </summary>
    Private Sub ButtonAyudaRecDes1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecDes1.Click

        Dim f As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdRecDes1.Text = VELTEVIK_varstr1
        Me.TxtNombreRecDes1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaPpto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto2.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdPpto2.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPpto2.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePpto2.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaPptoO4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoO4.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdPptoO4.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPptoO4.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePptoO4.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaPpto6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto6.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdPpto6.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPpto6.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePpto6.Text = VELTEVIK_varstr1

    End Sub


    Private Sub ButtonAyudaPptoD4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoD4.Click

        Dim f As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdPptoD4.Text = CType(VELTEVIK_varnum1, String)
        Me.TxtNroPptoD4.Text = CType(VELTEVIK_varnum2, String)
        Me.TxtNombrePptoD4.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' The area list is scoped to the origin budget of tab 4. If no origin has been picked yet, the
    ''' key passed is 0.
    ''' </summary>
    Private Sub ButtonAyudaArea4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaArea4.Click

        Dim f As New FormBArea
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = Val(Me.TxtIdPptoO4.Text)
        f.ShowDialog()
        Me.TxtCodigoArea4.Text = VELTEVIK_varstr1
        Me.TxtNombreArea4.Text = VELTEVIK_varstr2
        ' The new code starts equal to the chosen code, so an unchanged code reaches Chequea_Area
        ' as is and is rejected if the destination already has that area.
        Me.TxtAreaNueva4.Text = VELTEVIK_varstr1

    End Sub


    ''' <summary>
    ''' Returns True when the destination budget has no row for the new area code, and False when
    ''' the procedure returns at least one row; only the existence of a first row is checked.
    ''' </summary>
    Private Function Chequea_Area() As Boolean
        Abre_Coneccion(False)
        Dim cm As New SqlClient.SqlCommand
        ' The command is plain text calling the procedure with named placeholders, so the two
        ' parameters below bind by name rather than by position.
        cm.CommandText = "exec TORVEREX_obrapresuparea_editar1 @idppto, @areanueva"
        cm.Parameters.Add("@idppto", SqlDbType.BigInt).Value = Val(Me.TxtIdPptoD4.Text)
        ' No size is given for this VarChar, so the size is inferred from the value's length.
        cm.Parameters.Add("@areanueva", SqlDbType.VarChar).Value = Me.TxtAreaNueva4.Text
        cm.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
        If dr.Read Then
            Chequea_Area = False
        Else
            Chequea_Area = True
        End If
        ' The reader is closed before the shared connection, because Cierra_Coneccion acts on the
        ' same Conn the reader is using.
        dr.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Picking a work item also returns the budget it belongs to, so this lookup overwrites the tab
    ''' 5 budget fields that Load filled with the current budget.
    ''' </summary>
    Private Sub ButtonAyudaPartida5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPartida5.Click

        Dim f As New FormBPartidas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        ' VELTEVIK_LlaveActual is cleared before the work item lookup opens.
        VELTEVIK_LlaveActual = ""
        f.ShowDialog()
        Me.TxtPartida5.Text = VELTEVIK_varstr1
        Me.TxtNombrePartida5.Text = VELTEVIK_varstr2
        ' A numeric global is assigned directly to Text here, relying on implicit conversion to
        ' String instead of the CType used elsewhere.
        Me.TxtIdPpto5.Text = VELTEVIK_varnum2
        Me.TxtNroPpto5.Text = VELTEVIK_varnum3
        Me.TxtNombrePpto5.Text = VELTEVIK_varstr4

    End Sub

End Class
