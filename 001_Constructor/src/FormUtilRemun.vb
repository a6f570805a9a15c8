' Swaps one resource for another in the payroll ("Sueldos") documents of a work by running one
' stored procedure. On load, the work is fixed from shared session values. The two lookup buttons
' fill the current and new resource boxes. Every lookup hands data through shared VELTEVIK_
' globals. Each button clears those globals, sets the action to "Seleccionar", opens the lookup
' form modally, and then copies the globals back into text boxes. Saving validates the three
' fields and passes them to the procedure together with the shared client and company.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormUtilRemun

    Private Sub FormUtilRemun_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormUtilRemun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The work picker is disabled, so the work comes from the shared VELTEVIK_Obra value
        ' rather than from user choice.
        ButtonAyudaObra1.Enabled = False
        TxtObra1.Text = VELTEVIK_Obra
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)

        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en las descargas de remuneraciones indicados para actual " + VELTEVIK_NombreCR.Trim

    End Sub

    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click

        If TxtObra1.Text = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' OrElse short-circuits, so the comparison with 0 runs only on non-empty text; an id of
        ' "0" also counts as nothing selected.
        If TxtIdRecA1.Text = "" OrElse TxtIdRecA1.Text = 0 Then
            MsgBox("Debe seleccionar Recurso a cambiar.")
            Exit Sub
        End If

        If TxtIdRecN1.Text = "" OrElse TxtIdRecN1.Text = 0 Then
            MsgBox("Debe seleccionar Recurso a agregar.")
            Exit Sub
        End If

        Try

            Abre_Coneccion(False)
            Dim Ado_Com1 As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO", Conn)
            Ado_Com1.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so the procedure may run for a long time before the
            ' call gives up.
            Ado_Com1.CommandTimeout = 5000

            Dim PmtCliente = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            PmtCliente.Value = VELTEVIK_Cliente
            Ado_Com1.Parameters.Add(PmtCliente)

            Dim PmtEmpresa = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            PmtEmpresa.Value = VELTEVIK_Empresa
            Ado_Com1.Parameters.Add(PmtEmpresa)

            Dim PmtObra = New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            PmtObra.Value = TxtObra1.Text
            Ado_Com1.Parameters.Add(PmtObra)

            ' Both @Tipo and @modulo are fixed to "Sueldos", so this form only ever passes the
            ' payroll module to the shared procedure.
            Dim PmtTipo = New SqlClient.SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            PmtTipo.Value = "Sueldos"
            Ado_Com1.Parameters.Add(PmtTipo)

            Dim Pmtmodulo = New SqlClient.SqlParameter("@modulo", SqlDbType.VarChar, 20)
            Pmtmodulo.Value = "Sueldos"
            Ado_Com1.Parameters.Add(Pmtmodulo)

            Dim PmtRecActual = New SqlClient.SqlParameter("@IdRecActual", SqlDbType.VarChar, 20)
            PmtRecActual.Value = TxtIdRecA1.Text
            Ado_Com1.Parameters.Add(PmtRecActual)

            Dim PmtRecNueva = New SqlClient.SqlParameter("@IdRecNueva", SqlDbType.VarChar, 20)
            PmtRecNueva.Value = TxtIdRecN1.Text
            Ado_Com1.Parameters.Add(PmtRecNueva)

            Dim PmtNombreNueva = New SqlClient.SqlParameter("@NombreNueva", SqlDbType.VarChar, 120)
            ' The new resource's name is sent together with its id; both come from the same lookup
            ' in ButtonAyudaRecursoN1_Click.
            PmtNombreNueva.Value = TxtNombreN1.Text
            Ado_Com1.Parameters.Add(PmtNombreNueva)

            ' No returned rows are read; the command runs for its effect and the connection is
            ' closed straight after.
            Ado_Com1.ExecuteReader()
            Cierra_Coneccion()
            MsgBox("Proceso Terminado.")


        Catch ex As Exception
            ' On any failure the connection is still closed and the full exception text is shown;
            ' nothing is retried.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaRecursoA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA1.Click

        Dim FormAyudaRecursos As FormBRecursos
        FormAyudaRecursos = New FormBRecursos

        ' The globals are cleared first, so a lookup closed without setting them leaves the boxes
        ' blank instead of showing a previous lookup's values.
        VELTEVIK_varstr1 = "" 'Idrecurso
        VELTEVIK_varstr2 = "" 'Nombrerecurso
        VELTEVIK_varstr3 = "" 'tipo recurso

        VELTEVIK_LlaveActual6 = "" 'recurso no mostrar
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the lookup closes, so the globals are read only after the user's
        ' choice.
        FormAyudaRecursos.ShowDialog()


        TxtIdRecA1.Text = VELTEVIK_varstr1
        TxtNombreA1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaRecursoN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN1.Click
        Dim FormAyudaRecursos As FormBRecursos
        FormAyudaRecursos = New FormBRecursos

        VELTEVIK_varstr1 = "" 'Idrecurso
        VELTEVIK_varstr2 = "" 'Nombrerecurso
        VELTEVIK_varstr3 = "" 'tipo recurso

        VELTEVIK_LlaveActual6 = "" 'recurso no mostrar
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        VELTEVIK_AccionActual = "Seleccionar"
        FormAyudaRecursos.ShowDialog()


        ' These boxes feed @IdRecNueva and @NombreNueva when saving.
        TxtIdRecN1.Text = VELTEVIK_varstr1
        TxtNombreN1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click

        Dim FormAyudaObra As FormBObras
        FormAyudaObra = New FormBObras

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        FormAyudaObra.ShowDialog()
        ' This handler runs only if the button has been enabled, since Load disables it.
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2


    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim FormAloc As FormAAyuda
        FormAloc = New FormAAyuda
        ' The help form reads this key from shared state to know which form called it; Show is
        ' non-modal, so this form stays usable.
        VELTEVIK_LlaveActual = "FormUtilRemun"
        FormAloc.Show()

    End Sub

End Class
