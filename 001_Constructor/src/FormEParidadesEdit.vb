' Saves a currency conversion value for a date by calling a stored procedure with the client,
' company and key held in the VELTEVIK_ globals. Load keeps its own copies of the action and key,
' then sets the date and a zero value. The save button sends these values and closes the form only
' when the call succeeds.
Imports System.Data.SqlClient
Public Class FormEParidadesEdit
    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    Private Sub FormEParidadesEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEParidadesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied at load because the help button later overwrites VELTEVIK_LlaveActual, and the save
        ' must still send the original key as @moneda.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        Inicia_campos()
    End Sub

    Private Sub Inicia_campos()
        ' The date starts from the shared VELTEVIK_Fecha, and the peso value starts at "0", so an
        ' untouched field still converts.
        DTPFecha.Value = VELTEVIK_Fecha
        TxtValorPesos.Text = "0"
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Try

            Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_mconversionmoneda_Grabar", Conn)

            cmd.CommandType = CommandType.StoredProcedure

            Dim param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param1)

            Dim param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param2)

            Dim param3 As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            param3.Value = MOD_LlaveActual
            cmd.Parameters.Add(param3)

            Dim param4 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            param4.Value = DTPFecha.Value
            cmd.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@valorpesos", SqlDbType.Money)
            ' CDbl throws on empty or non-numeric text, and the Catch then closes the connection
            ' and shows the exception while the form stays open.
            param5.Value = CDbl(TxtValorPesos.Text)
            cmd.Parameters.Add(param5)

            ' This runs the procedure, and the returned reader is not read.
            cmd.ExecuteReader()

            Cierra_Coneccion()

            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ventana_ingresar_consulta As New FormAAyuda
        ' The shared key is overwritten with this form's name before the help window opens.
        VELTEVIK_LlaveActual = "FormEParidadesEdit"
        ventana_ingresar_consulta.Show()
    End Sub
End Class
