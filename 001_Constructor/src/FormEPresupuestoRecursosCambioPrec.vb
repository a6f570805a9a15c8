Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.SqlClient

Public Class FormEPresupuestoRecursosCambioPrec

    Public MOD_AccionActual As String
    Public MOD_LlaveActual, MOD_LlaveActual2, MOD_LlaveActual3 As Object

    Private Sub FormEPresupuestoRecursosCambioPrec_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEPresupuestoRecursosCambioPrec_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The keys are copied here at load because the help button overwrites VELTEVIK_LlaveActual, and
    ''' saving must still use this dialog's budget key.
    ''' </summary>
    Private Sub FormEPresupuestoRecursosCambioPrec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        MOD_LlaveActual3 = VELTEVIK_LlaveActual3
        Inicia_campos()
        Inicia_Usuario()
    End Sub

    Private Sub Inicia_campos()
        TxtIdRec.Text = CStr(MOD_LlaveActual2)
        TxtNombre.Text = Nombre_de_Recurso(TxtIdRec.Text)
        ' The current price is shown with two decimals, e.g. 1234.5 shows as 1,234.50.
        TxtPUnitario.Text = CDbl(MOD_LlaveActual3).ToString("N2")
        TxtNuevoPrecio.Text = 0
    End Sub

    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        ' Graba cambio 
        Try
            Abre_Coneccion(False)
            Dim comm As SqlCommand = New SqlCommand("TORVEREX_ObraPresupRec_ActualizarPrecio", Conn)
            comm.CommandType = CommandType.StoredProcedure

            Dim Param1 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Param1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(Param1)

            Dim Param2 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Param2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(Param2)

            Dim Param3 As SqlParameter = New SqlParameter("@idppto", SqlDbType.BigInt)
            Param3.Value = MOD_LlaveActual
            comm.Parameters.Add(Param3)

            Dim Param4 As SqlParameter = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            Param4.Value = TxtIdRec.Text
            comm.Parameters.Add(Param4)

            Dim Param5 As SqlParameter = New SqlParameter("@punitario", SqlDbType.Money)
            Param5.Value = TxtNuevoPrecio.Text
            comm.Parameters.Add(Param5)

            comm.ExecuteReader()

            Cierra_Coneccion()
            ' The new price goes back to the caller through VELTEVIK_LlaveActual3, as entered text. It
            ' is set only after the procedure runs without error. On any failure the catch shows
            ' the error, the form stays open and the caller's value is unchanged.
            VELTEVIK_LlaveActual3 = TxtNuevoPrecio.Text
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Inicia_Usuario()

        ' Without permission only saving is blocked; the dialog still opens and shows the data.
        If Not Valida_Usuario("C1", 3) Then ButtonGrabar.Enabled = False

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        'Se usa para el boton Ayuda
        Dim newAyuda As New FormAAyuda
        ' ParamAyuda utilizados por accion 
        VELTEVIK_LlaveActual = "FormEPresupuestoRecursosCambioPrec"
        newAyuda.Show()
    End Sub

End Class
