' Replaces one resource with another in the tax documents of a project by running a stored
' procedure. On load, the project and its name are taken from globals. The two resource lookup
' buttons each open a selection dialog and read the chosen id and name back from shared global
' variables. Save checks that a project and both resources are filled, then sends them to the
' procedure together with the client and company globals. Option Compare Text makes the string
' comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormUtilDocumentos

    Private Sub FormUtilDocumentos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormUtilDocumentos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonAyudaObra1.Enabled = False
        TxtObra1.Text = VELTEVIK_Obra
        ' The project name is looked up from the same global code that fills the project box.
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)

        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en los documentos tributarios indicados para actual " & VELTEVIK_NombreCR.Trim

    End Sub

#Region "Cambio de Recursos en Documentos"
    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click
        If TxtObra1.Text = "" Then MsgBox("Debe seleccionar Obra.") : Exit Sub
        ' The = 0 test compares the text as a number, so an id of "0" counts as not selected, the
        ' same as an empty box.
        If TxtIdRecA1.Text = "" OrElse TxtIdRecA1.Text = 0 Then MsgBox("Debe seleccionar Recurso a cambiar.") : Exit Sub
        If TxtIdRecN1.Text = "" OrElse TxtIdRecN1.Text = 0 Then MsgBox("Debe seleccionar Recurso a agregar.") : Exit Sub

        Try
            Call Abre_Coneccion(False)

            ' The procedure receives client and company from globals, the project from the box,
            ' and the fixed value "Documentos" as both type and module.
            Dim com As New SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO", Conn)
            com.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 5000 allows about 83 minutes before the call fails
            ' and the catch block runs.
            com.CommandTimeout = 5000
            Dim param1 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Cliente
            com.Parameters.Add(param1)
            Dim param2 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Empresa
            com.Parameters.Add(param2)

            Dim param3 As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            param3.Value = TxtObra1.Text
            com.Parameters.Add(param3)
            Dim param4 As SqlParameter = New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            param4.Value = "Documentos"
            com.Parameters.Add(param4)
            Dim param5 As SqlParameter = New SqlParameter("@modulo", SqlDbType.VarChar, 20)
            param5.Value = "Documentos"
            com.Parameters.Add(param5)
            Dim param6 As SqlParameter = New SqlParameter("@IdRecActual", SqlDbType.VarChar, 20)
            param6.Value = TxtIdRecA1.Text
            com.Parameters.Add(param6)
            Dim param7 As SqlParameter = New SqlParameter("@IdRecNueva", SqlDbType.VarChar, 20)
            param7.Value = TxtIdRecN1.Text
            com.Parameters.Add(param7)
            Dim param8 As SqlParameter = New SqlParameter("@NombreNueva", SqlDbType.VarChar, 120)
            ' The new resource's name is taken from the text box that the lookup dialog fills.
            param8.Value = TxtNombreN1.Text
            com.Parameters.Add(param8)
            com.ExecuteNonQuery()
            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            ' The connection is closed whether or not the procedure raises an error; on error the
            ' full exception text is shown.
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaRecursoA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA1.Click
        Dim f1 As New FormBRecursos
        ' The dialog exchanges data through these globals. They are reset here, and the mode is
        ' set to "Seleccionar". After the dialog closes, varstr1 and varstr2 are read as the
        ' chosen id and name.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        TxtIdRecA1.Text = VELTEVIK_varstr1
        TxtNombreA1.Text = VELTEVIK_varstr2
    End Sub
    Private Sub ButtonAyudaRecursoN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN1.Click
        ' This repeats the lookup for the new resource, filling the boxes that Save checks and
        ' sends as @IdRecNueva and @NombreNueva.
        Dim f1 As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        TxtIdRecN1.Text = VELTEVIK_varstr1
        TxtNombreN1.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' The button is disabled on load, so the project normally stays the one set from VELTEVIK_Obra.
    ''' </summary>
    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        Dim f1 As New FormBObras
        ' The project lookup uses the same global exchange but resets only varstr1 and varstr2.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2
    End Sub

#End Region

End Class
