' Runs two warehouse maintenance jobs as stored procedures, each on a connection opened by
' Abre_Coneccion and released by Cierra_Coneccion. The first tab rebuilds movement prices for the
' whole project, or for one resource when an id is entered. The second tab swaps one resource for
' another in movements of the chosen type, then rebuilds prices for the new resource only.
' Resource and project pickers are modal dialogs that return their choice through shared
' VELTEVIK_varstr globals, which each handler clears before opening. Option Compare Text makes
' every string comparison in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Warehouse utilities screen. Both tabs work on the current project (VELTEVIK_Obra) and pass
''' VELTEVIK_Cliente and VELTEVIK_Empresa to each stored procedure.
''' </summary>
Public Class FormUtilBodega

    Private Sub FormUtilBodega_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' ClearMemory runs on every close, whatever the close reason.
        ClearMemory()
    End Sub

    Private Sub FormUtilBodega_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Utilidades de " & VELTEVIK_AliasBodega
        Label12.Text = "Utilidades de " & VELTEVIK_AliasBodega
        ' The project boxes are ReadOnly. With these selector buttons disabled, the project can't
        ' be changed and stays VELTEVIK_Obra.
        ButtonAyudaObra1.Enabled = False
        ButtonAyudaObra2.Enabled = False
        TxtObra1.Text = VELTEVIK_Obra
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtObra2.Text = VELTEVIK_Obra
        TxtNombreObra2.Text = Nombre_de_Obra(VELTEVIK_Obra)
        ' The list is cleared before filling, so a second load doesn't duplicate entries. Index 2
        ' of aTipoBod is skipped, which leaves ten types, and the chosen text goes to the
        ' procedure as @Tipo.
        ComboTipo2.Items.Clear()
        ComboTipo2.Items.Add(aTipoBod(0))
        ComboTipo2.Items.Add(aTipoBod(1))
        ComboTipo2.Items.Add(aTipoBod(3))
        ComboTipo2.Items.Add(aTipoBod(4))
        ComboTipo2.Items.Add(aTipoBod(5))
        ComboTipo2.Items.Add(aTipoBod(6))
        ComboTipo2.Items.Add(aTipoBod(7))
        ComboTipo2.Items.Add(aTipoBod(8))
        ComboTipo2.Items.Add(aTipoBod(9))
        ComboTipo2.Items.Add(aTipoBod(10))
        ' A type is preselected, so the type check in ButtonGrabar2_Click only stops the run if
        ' this first entry has blank text.
        ComboTipo2.SelectedIndex = 0
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraRecursos.Text = VELTEVIK_NombreCR.Trim
        LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en los movimientos indicados para actual " & VELTEVIK_NombreCR.Trim
    End Sub

    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click
        ' The box is filled from VELTEVIK_Obra at load, so this only stops the run when that
        ' global was blank or a picker returned nothing.
        If TxtObra1.Text = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' A blank resource id picks the whole-project rebuild. Any other text calls the
        ' single-resource procedure with that id as @IdRec.
        If TxtIdRec1.Text = "" Then
            Try
                Abre_Coneccion(False)
                Dim Comando As New SqlCommand("TORVEREX_Rehace_MovBodegaPrecio", Conn)
                Comando.CommandType = CommandType.StoredProcedure
                ' The timeout is in seconds, so 5000 allows about 83 minutes before the call
                ' fails.
                Comando.CommandTimeout = 5000

                Dim Param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Param1.Value = VELTEVIK_Cliente
                Comando.Parameters.Add(Param1)

                Dim Param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Param2.Value = VELTEVIK_Empresa
                Comando.Parameters.Add(Param2)

                Dim Param3 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                Param3.Value = TxtObra1.Text
                Comando.Parameters.Add(Param3)

                ' The returned rows are never read; the call is made only to run the procedure
                ' before the connection is closed.
                Comando.ExecuteReader()

                Cierra_Coneccion()
                MsgBox("Proceso Terminado.")
            Catch ex As Exception
                ' On failure the full exception text is shown, and the connection is still closed
                ' so the next run can reopen it.
                MsgBox(ex.ToString)
                Cierra_Coneccion()
            End Try
        Else
            Try
                Abre_Coneccion(False)
                Dim Comando As New SqlCommand("TORVEREX_Rehace_MovBodegaPrecioUno", Conn)
                Comando.CommandType = CommandType.StoredProcedure
                Comando.CommandTimeout = 5000

                Dim Param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Param1.Value = VELTEVIK_Cliente
                Comando.Parameters.Add(Param1)

                Dim Param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Param2.Value = VELTEVIK_Empresa
                Comando.Parameters.Add(Param2)

                Dim Param3 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                Param3.Value = TxtObra1.Text
                Comando.Parameters.Add(Param3)

                Dim Param6 As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                Param6.Value = TxtIdRec1.Text
                Comando.Parameters.Add(Param6)

                Comando.ExecuteReader()

                Cierra_Coneccion()
                MsgBox("Proceso Terminado.")
            Catch ex As Exception
                MsgBox(ex.ToString)
                Cierra_Coneccion()
            End Try
        End If

    End Sub

    Private Sub ButtonGrabar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar2.Click
        If TxtObra2.Text = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' OrElse stops an empty box from being converted. The comparison with 0 turns the text
        ' into a number, so "0" and "00" both count as no selection.
        If TxtIdRecA2.Text = "" OrElse TxtIdRecA2.Text = 0 Then
            MsgBox("Debe seleccionar Recurso a cambiar.")
            Exit Sub
        End If

        If TxtIdRecN2.Text = "" OrElse TxtIdRecN2.Text = 0 Then
            MsgBox("Debe seleccionar Recurso a agregar.")
            Exit Sub
        End If

        If ComboTipo2.Text = "" Then
            MsgBox("Debe seleccionar Tipo de Movimiento.")
            Exit Sub
        End If

        ' If the swap fails, control jumps to the outer Catch, and the price rebuild below is
        ' skipped.
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            Comando.CommandTimeout = 5000

            Dim Param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Param1.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(Param1)

            Dim Param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Param2.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(Param2)

            Dim Param3 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            Param3.Value = TxtObra2.Text
            Comando.Parameters.Add(Param3)

            Dim Param4 As New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            Param4.Value = ComboTipo2.Text
            Comando.Parameters.Add(Param4)

            Dim Param5 As New SqlParameter("@modulo", SqlDbType.VarChar, 20)
            ' The module is fixed to "Bodega", so only warehouse movements are targeted from this
            ' screen.
            Param5.Value = "Bodega"
            Comando.Parameters.Add(Param5)

            Dim Param6 As New SqlParameter("@IdRecActual", SqlDbType.VarChar, 20)
            Param6.Value = TxtIdRecA2.Text
            Comando.Parameters.Add(Param6)

            Dim Param7 As New SqlParameter("@IdRecNueva", SqlDbType.VarChar, 20)
            Param7.Value = TxtIdRecN2.Text
            Comando.Parameters.Add(Param7)

            ' The new name comes from the picker's second value and may be up to 120 characters.
            Dim Param8 As New SqlParameter("@NombreNueva", SqlDbType.VarChar, 120)
            Param8.Value = TxtNombreN2.Text
            Comando.Parameters.Add(Param8)

            Comando.ExecuteNonQuery()

            ' The connection is closed after the swap and reopened for the rebuild, so each
            ' procedure runs on its own open and close.
            Cierra_Coneccion()

            ' The rebuild has its own handler. A rebuild error is shown and the connection closed,
            ' but "Proceso Terminado." still follows, because the swap has already run.
            Try
                Abre_Coneccion(False)
                Dim Comando1 As New SqlCommand("TORVEREX_Rehace_MovBodegaPrecioUno", Conn)
                Comando1.CommandType = CommandType.StoredProcedure
                Comando1.CommandTimeout = 5000

                Dim Param1_3 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Param1_3.Value = VELTEVIK_Cliente
                Comando1.Parameters.Add(Param1_3)

                Dim Param2_3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Param2_3.Value = VELTEVIK_Empresa
                Comando1.Parameters.Add(Param2_3)

                Dim Param3_3 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                Param3_3.Value = TxtObra2.Text
                Comando1.Parameters.Add(Param3_3)

                Dim Param6_3 As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                ' Only the new resource's prices are recomputed. The resource that was replaced is
                ' not rebuilt here.
                Param6_3.Value = TxtIdRecN2.Text
                Comando1.Parameters.Add(Param6_3)

                ' Unlike the first tab, this call uses ExecuteNonQuery, so no reader is left open
                ' when the connection is closed.
                Comando1.ExecuteNonQuery()

                Cierra_Coneccion()
            Catch ex As Exception
                MsgBox(ex.ToString)
                Cierra_Coneccion()
            End Try

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonAyudaRecursoA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA2.Click
        ' FormBRecursos returns its pick through the VELTEVIK_varstr globals. They are cleared first,
        ' so unless the dialog sets them, both fields end up blank rather than keeping a stale
        ' pick.
        Dim Formularioseleccion As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        Formularioseleccion.ShowDialog()
        ' ShowDialog blocks until the picker closes, so the globals read here hold whatever it
        ' left behind.
        TxtIdRecA2.Text = VELTEVIK_varstr1
        TxtNombreA2.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaRecursoN2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN2.Click
        Dim Formularioseleccion As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        Formularioseleccion.ShowDialog()
        TxtIdRecN2.Text = VELTEVIK_varstr1
        TxtNombreN2.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Both boxes are overwritten with the dialog result, so closing it without a pick blanks the
    ''' project, and ButtonGrabar1 then refuses to run.
    ''' </summary>
    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        Dim Formularioseleccion As New FormBObras
        ' FormBObras returns the project code and name through VELTEVIK_varstr1 and VELTEVIK_varstr2. They
        ' are cleared first for the same reason as above.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formularioseleccion.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaObra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra2.Click
        Dim Formularioseleccion As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formularioseleccion.ShowDialog()
        TxtObra2.Text = VELTEVIK_varstr1
        TxtNombreObra2.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' The picked id decides the branch in ButtonGrabar1. If the picker returns nothing, the box is
    ''' blanked and the next run rebuilds the whole project instead of one resource.
    ''' </summary>
    Private Sub ButtonAyudaRecurso1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso1.Click
        Dim Formularioseleccion As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        Formularioseleccion.ShowDialog()
        TxtIdRec1.Text = VELTEVIK_varstr1
        TxtNombre1.Text = VELTEVIK_varstr2
    End Sub
End Class
