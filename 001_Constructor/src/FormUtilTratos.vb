' Swaps one resource for another in the Trato documents of the project shown on the form by
' running the TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO stored procedure. The picker buttons open
' FormBRecursos or FormBObras as modal dialogs and share the VELTEVIK_varstr1/VELTEVIK_varstr2
' globals with them: each handler clears the globals, shows the dialog, then copies them into the
' textboxes. The save handler first checks that the project and both resource ids are filled in,
' and only then opens the connection. Option Compare Text makes string comparisons such as
' TxtObra1.Text = "" case-insensitive.
Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class FormUtilTratos

    Private Sub FormUtilTratos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormUtilTratos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The project is fixed to the open one (VELTEVIK_Obra) and its picker is disabled, so the
        ' replacement only touches the current project's contracts.
        ButtonAyudaObra1.Enabled = False
        TxtObra1.Text = VELTEVIK_Obra
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en los tratos indicados para actual " & VELTEVIK_NombreCR.Trim

    End Sub

    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click

        If TxtObra1.Text = "" Then
            MsgBox("Debe seleccionar Obra.")
            Return
        End If

        ' OrElse short-circuits, so CDbl never runs on blank text. An id of "0" counts the same as
        ' an empty one, and either case returns before any database work.
        If TxtIdRecA1.Text.Trim = "" OrElse CDbl(TxtIdRecA1.Text) = 0 Then
            MsgBox("Debe seleccionar Recurso a cambiar.")
            Return
        End If

        If TxtIdRecN1.Text.Trim = "" OrElse CDbl(TxtIdRecN1.Text) = 0 Then
            MsgBox("Debe seleccionar Recurso a agregar.")
            Return
        End If

        Try
            Abre_Coneccion(False)

            ' Conn is the shared connection that Abre_Coneccion opens just above.
            Dim comando As New SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO", Conn)

            comando.CommandType = System.Data.CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 5000 allows the procedure well over an hour to
            ' finish.
            comando.CommandTimeout = 5000

            Dim param11 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param11.Value = VELTEVIK_Cliente
            comando.Parameters.Add(param11)

            Dim param12 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param12.Value = VELTEVIK_Empresa
            comando.Parameters.Add(param12)

            Dim param13 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            param13.Value = TxtObra1.Text
            comando.Parameters.Add(param13)

            ' @Tipo and @modulo both receive "Trato", so the procedure is scoped to this one
            ' document kind.
            Dim param14 As New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            param14.Value = "Trato"
            comando.Parameters.Add(param14)

            Dim param15 As New SqlParameter("@modulo", SqlDbType.VarChar, 20)
            param15.Value = "Trato"
            comando.Parameters.Add(param15)

            ' The resource ids go over as the raw textbox strings in VarChar parameters, not as
            ' numbers.
            Dim param16 As New SqlParameter("@IdRecActual", SqlDbType.VarChar, 20)
            param16.Value = TxtIdRecA1.Text
            comando.Parameters.Add(param16)

            Dim param17 As New SqlParameter("@IdRecNueva", SqlDbType.VarChar, 20)
            param17.Value = TxtIdRecN1.Text
            comando.Parameters.Add(param17)

            Dim param18 As New SqlParameter("@NombreNueva", SqlDbType.VarChar, 120)
            param18.Value = TxtNombreN1.Text
            comando.Parameters.Add(param18)

            ' The reader is closed right away, so any rows the procedure returns are discarded.
            ' The completion message appears only after the call returns without an exception.
            comando.ExecuteReader().Close()

            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            ' The connection is closed on failure as well. The full exception text is shown in
            ' place of the completion message.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub
    Private Sub ButtonAyudaRecursoA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA1.Click
        Dim ObjRep As New FormBRecursos

        ' These globals are cleared first so that a dialog closed without a choice leaves them
        ' empty, which then blanks the textboxes below.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' Only the current-resource picker sets VELTEVIK_LlaveActual8; the new-resource picker leaves
        ' whatever value it last held.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog is modal, so the globals are read only after the picker has closed.
        ObjRep.ShowDialog()

        TxtIdRecA1.Text = VELTEVIK_varstr1
        TxtNombreA1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaRecursoN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN1.Click
        Dim ObjRep As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        ObjRep.ShowDialog()

        TxtIdRecN1.Text = VELTEVIK_varstr1
        TxtNombreN1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        Dim ObjObras As New FormBObras

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ObjObras.ShowDialog()

        ' Load disables ButtonAyudaObra1, and a disabled button does not raise Click, so this
        ' handler does not run while the form stays in that state.
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2

    End Sub

End Class
