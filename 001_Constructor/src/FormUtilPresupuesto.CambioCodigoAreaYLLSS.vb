' Handlers for budget utility actions. They check an area code, change a budget's area code, fill
' budget and resource fields through modal search forms, and apply a new percentage to resource
' rows, calling stored procedures for the database work. Lookup handlers pass values to and from
' the search forms through shared ModuloConstructor fields: they set them before ShowDialog and
' read them after. The resource lookup needs a budget id from the budget lookup first. With Option
' Compare Text, the text comparisons below ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop
Imports Constructor.ModuloConstructor

Partial Public Class FormUtilPresupuesto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when the new-code box is read-only and True when it is empty. Otherwise it
    ''' returns True only if the checking procedure sends back at least one row. Val reads the
    ''' leading number of the id text, so "12abc" gives 12 and non-numeric text gives 0.
    ''' </summary>
    Private Function VERIF_CODIGO() As Boolean
        Dim Sql As String
        Dim Existe As SqlDataReader
        Dim Cmd As SqlCommand
        Dim dsValida As New DataSet

        If TxtAreaNueva4.ReadOnly = True Then
            VERIF_CODIGO = False
            Exit Function
        End If

        If Not TxtAreaNueva4.Text = "" Then
            Call Abre_Coneccion(False)
            Sql = "exec TORVEREX_obrapresuparea_ChequeoCodigo @IdPpto, @Codigo"
            Cmd = New SqlCommand()
            Cmd.CommandText = String.Format(Sql)
            Cmd.Connection = Conn
            Cmd.Parameters.AddWithValue("@IdPpto", Val(TxtIdPptoD4.Text))
            Cmd.Parameters.AddWithValue("@Codigo", TxtAreaNueva4.Text)
            Try
                Existe = Cmd.ExecuteReader()
                If Existe.Read Then
                    VERIF_CODIGO = True
                Else
                    VERIF_CODIGO = False
                End If
                Existe.Close()
            Finally
                ' Finally closes the connection even when the reader call throws; the exception
                ' still leaves this function.
                Call Cierra_Coneccion()
            End Try
        Else
            VERIF_CODIGO = True

        End If

    End Function

    Private Sub ButtonGrabar7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar7.Click

        ' Both guards use text comparison, so a new code of "a1" against a current "A1" counts as
        ' unchanged and is rejected.
        If TxtCodigoAreaActual6.Text = "" Then
            MsgBox("Debe seleccionar Codigo de area actual a modificar.")
            Exit Sub
        End If

        If TxtCodigoAreaNuevo6.Text = TxtCodigoAreaActual6.Text Then
            MsgBox("Debe seleccionar Codigo de area Nuevo.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            ' CommandTimeout is in seconds, so a long update can run well past the default before
            ' failing.
            Dim Cmd As New SqlCommand("TORVEREX_UTIL_CAMBIA_CODIGOAREA", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 5000

            Dim Parameter1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Parameter1.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Parameter1)
            Dim Parameter2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Parameter2.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(Parameter2)

            Dim Parameter10 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            ' Here the id goes in as raw text, unlike the Val conversions elsewhere; it is
            ' converted to BigInt only when the command runs.
            Parameter10.Value = TxtIdPpto6.Text
            Cmd.Parameters.Add(Parameter10)

            Dim Parameter11 As New SqlClient.SqlParameter("@CodigoActual", SqlDbType.VarChar, 10)
            Parameter11.Value = TxtCodigoAreaActual6.Text
            Cmd.Parameters.Add(Parameter11)

            Dim Parameter12 As New SqlClient.SqlParameter("@CodigoNuevo", SqlDbType.VarChar, 10)
            Parameter12.Value = TxtCodigoAreaNuevo6.Text
            Cmd.Parameters.Add(Parameter12)

            ' ExecuteReader is used only to run the procedure; any returned rows are dropped when
            ' Close is called.
            Cmd.ExecuteReader().Close()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            ' No Finally block here, so the Catch closes the connection itself before showing the
            ' full exception text.
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaPpto8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto8.Click
        Dim frm As New FormBPresupuesto

        ' The shared fields are cleared first, so a lookup that sets nothing reads back 0 and ""
        ' instead of values left by an earlier lookup.
        ModuloConstructor.VELTEVIK_varnum1 = 0
        ModuloConstructor.VELTEVIK_varnum2 = 0

        ModuloConstructor.VELTEVIK_varstr1 = ""

        ModuloConstructor.VELTEVIK_AccionActual = "Seleccionar"

        frm.ShowDialog()

        ' The numeric shared values are converted to text implicitly, so an empty result shows
        ' "0".
        TxtIdPpto8.Text = ModuloConstructor.VELTEVIK_varnum1
        TxtNroPpto8.Text = ModuloConstructor.VELTEVIK_varnum2
        TxtNombrePpto8.Text = ModuloConstructor.VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaRecurso8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso8.Click
        Dim frm As New FormBRecursosPresupuestoSR

        ' Val of empty or non-numeric text is 0, so a resource search cannot start before a budget
        ' id is filled.
        If Val(TxtIdPpto8.Text) = 0 Then
            MsgBox("Debe seleccionar Presupuesto.")
            Exit Sub
        End If

        ModuloConstructor.VELTEVIK_varstr1 = ""
        ModuloConstructor.VELTEVIK_varstr2 = ""
        ModuloConstructor.VELTEVIK_varstr3 = ""
        ModuloConstructor.VELTEVIK_varnum1 = 0

        ' The budget id and the fixed "SR" value go to the search form through the shared key
        ' fields.
        ModuloConstructor.VELTEVIK_LlaveActual = Val(TxtIdPpto8.Text)
        ModuloConstructor.VELTEVIK_LlaveActual2 = "SR"
        ModuloConstructor.VELTEVIK_AccionActual = "Seleccionar"

        frm.ShowDialog()

        ' Only the first two string fields are read back; the other fields cleared above are not
        ' used here.
        TxtIdRec8.Text = ModuloConstructor.VELTEVIK_varstr1
        TxtNombreRec8.Text = ModuloConstructor.VELTEVIK_varstr2
    End Sub

    Private Sub ButtonGrabar8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar8.Click
        If Not IsNumeric(TxtPorcLlss8.Text) Then
            MsgBox("Porcentaje de LLSS No valido.")
            Exit Sub
        End If
        ' Option Compare Text lets "si" or "NO" pass this check, and the combo text is sent
        ' unchanged as @Ajuste.
        If Not (ComboVariaCant8.Text = "Si") And Not (ComboVariaCant8.Text = "No") Then
            MsgBox("Con Ajuste de Cantidad No valido.")
            Exit Sub
        End If

        ' The three confirmations can stack: budget id 0, an empty resource and a percentage of
        ' "0" give three prompts, and No to any of them aborts. The procedure is still called with
        ' id 0 or an empty resource.
        If Val(TxtIdPpto8.Text) = 0 Then
            If MsgBox("Esto modificará la mano de obra de las PARTIDAS MATRICES. ¿ Desea Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        If TxtIdRec8.Text = "" Then
            If MsgBox("Esto mofificará TODA LA MANO DE OBRA del presupuesto seleccionado. ¿ Desea Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        If Val(TxtPorcLlss8.Text) = 0 Then
            If MsgBox("Esto mofificará toda la mano de obra seleccionada dejandola en 0. ¿ Desea Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_UTIL_CAMBIA_PORCLLSS_OBRAPRESUPREC", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 5000

            Dim Parameter1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Parameter1.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Parameter1)
            Dim Parameter2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Parameter2.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(Parameter2)

            Dim Parameter3 As New SqlClient.SqlParameter("@IdPpto", SqlDbType.BigInt)
            Parameter3.Value = Val(TxtIdPpto8.Text)
            Cmd.Parameters.Add(Parameter3)

            Dim Parameter4 As New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            Parameter4.Value = TxtIdRec8.Text
            Cmd.Parameters.Add(Parameter4)

            Dim Parameter5 As New SqlClient.SqlParameter("@neo_llss", SqlDbType.Money)
            ' The text already passed IsNumeric, so this conversion to Double is expected to
            ' succeed; the value is sent as Money.
            Parameter5.Value = CType(TxtPorcLlss8.Text, Double)
            Cmd.Parameters.Add(Parameter5)

            Dim Parameter6 As New SqlClient.SqlParameter("@Ajuste", SqlDbType.VarChar, 2)
            Parameter6.Value = ComboVariaCant8.Text
            Cmd.Parameters.Add(Parameter6)

            Cmd.ExecuteNonQuery()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
