' Swaps one resource for another in a work's payment-statement documents by calling a stored
' procedure. On load, the work fields are filled from shared global state and the work lookup is
' disabled, so the current work is used. Each resource lookup opens a modal search form, which
' hands its selection back through the shared VELTEVIK_varstr globals. Saving checks that a work
' and both resources are set, then sends client, company, work, both resource IDs and the new name
' to the procedure.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class FormUtilEPago

    Private Sub FormUtilEPago_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormUtilEPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonAyudaObra1.Enabled = False
        TxtObra1.Text = VELTEVIK_Obra
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en los estados de pago indicados para actual " & VELTEVIK_NombreCR.Trim

        ' For Peru, only the window title and the heading switch to the valorización wording.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label12.Text = "Utilidades de Valorización"
            Me.Text = "Utilidades de Valorización"
        End If
    End Sub

    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click
        If TxtObra1.Text = "" Then
            MsgBox("Debe seleccionar Obra.")
        ElseIf TxtIdRecA1.Text.Trim = "" OrElse TxtIdRecA1.Text = 0 Then
            MsgBox("Debe seleccionar Recurso a cambiar.")
        ElseIf TxtIdRecN1.Text.Trim = "" OrElse TxtIdRecN1.Text = 0 Then
            MsgBox("Debe seleccionar Recurso a agregar.")
        Else
            Try
                Abre_Coneccion(False)
                Dim Comando As SqlCommand
                Dim ParamEntrada As SqlParameter
                ' The command runs on the shared connection Conn, which Abre_Coneccion opens just
                ' above. The 5000-second timeout allows long runs.
                Comando = New SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO", Conn)
                Comando.CommandType = CommandType.StoredProcedure
                Comando.CommandTimeout = 5000

                ParamEntrada = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                ParamEntrada.Value = VELTEVIK_Cliente
                Comando.Parameters.Add(ParamEntrada)

                ParamEntrada = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                ParamEntrada.Value = VELTEVIK_Empresa
                Comando.Parameters.Add(ParamEntrada)

                ParamEntrada = New SqlParameter("@obra", SqlDbType.VarChar, 10)
                ParamEntrada.Value = TxtObra1.Text
                Comando.Parameters.Add(ParamEntrada)

                ' @Tipo and @modulo both receive the same fixed value.
                ParamEntrada = New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
                ParamEntrada.Value = "Estado de Pago"
                Comando.Parameters.Add(ParamEntrada)

                ParamEntrada = New SqlParameter("@modulo", SqlDbType.VarChar, 20)
                ParamEntrada.Value = "Estado de Pago"
                Comando.Parameters.Add(ParamEntrada)

                ParamEntrada = New SqlParameter("@IdRecActual", SqlDbType.VarChar, 20)
                ParamEntrada.Value = TxtIdRecA1.Text
                Comando.Parameters.Add(ParamEntrada)

                ParamEntrada = New SqlParameter("@IdRecNueva", SqlDbType.VarChar, 20)
                ParamEntrada.Value = TxtIdRecN1.Text
                Comando.Parameters.Add(ParamEntrada)

                ParamEntrada = New SqlParameter("@NombreNueva", SqlDbType.VarChar, 120)
                ParamEntrada.Value = TxtNombreN1.Text
                Comando.Parameters.Add(ParamEntrada)

                ' ExecuteReader runs the procedure, but its rows are never read and the connection
                ' is closed right after.
                Comando.ExecuteReader()

                Cierra_Coneccion()
                MsgBox("Proceso Terminado.")

            Catch ex As Exception
                ' The connection is also closed on failure, and the user sees the full exception
                ' text, including the stack trace.
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

  Private Sub ButtonAyudaRecursoA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA1.Click
    Dim form As New FormBRecursos
    ' The result globals are cleared first, so a dialog closed without a pick leaves the fields
    ' empty instead of showing an earlier choice.
    VELTEVIK_varstr1 = ""
    VELTEVIK_varstr2 = ""
    VELTEVIK_varstr3 = ""
    VELTEVIK_LlaveActual6 = "" 'tipo uso de recurso : COMPRA - VENTA - VARIOS
    VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0) 'all tipo uso de recurso : PARA BUSQUEDA DE TODOS
    VELTEVIK_AccionActual = "Seleccionar"
    ' ShowDialog blocks until the search form closes. The ID and name are then read from the
    ' globals it leaves behind.
    form.ShowDialog()

    TxtIdRecA1.Text = VELTEVIK_varstr1
    TxtNombreA1.Text = VELTEVIK_varstr2
  End Sub

  Private Sub ButtonAyudaRecursoN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN1.Click
    Dim form As New FormBRecursos
    ' This is the same lookup as for the current resource. The name chosen here is sent as
    ' @NombreNueva on save.
    VELTEVIK_varstr1 = ""
    VELTEVIK_varstr2 = ""
    VELTEVIK_varstr3 = ""
    VELTEVIK_LlaveActual6 = "" 'tipo uso de recurso : COMPRA - VENTA - VARIOS
    VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0) 'all tipo uso de recurso : PARA BUSQUEDA DE TODOS
    VELTEVIK_AccionActual = "Seleccionar"
    form.ShowDialog()

    TxtIdRecN1.Text = VELTEVIK_varstr1
    TxtNombreN1.Text = VELTEVIK_varstr2
  End Sub

  Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
    ' The work lookup follows the same pattern with FormBObras, although load disables its button.
    Dim form As New FormBObras
    VELTEVIK_varstr1 = ""
    VELTEVIK_varstr2 = ""
    VELTEVIK_AccionActual = "Seleccionar"
    form.ShowDialog()

    TxtObra1.Text = VELTEVIK_varstr1
    TxtNombreObra1.Text = VELTEVIK_varstr2
  End Sub

End Class
