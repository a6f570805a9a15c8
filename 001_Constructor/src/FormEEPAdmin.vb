Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' One subcontract (EPAdminCabeza) with its summary and the screens that keep its parts: basic data,
''' assignment, advances, retentions, retention invoices and payment statements. VELTEVIK_AccionActual is
''' "Nuevo" or "Editar" and VELTEVIK_LlaveActual the IdEPAdmin (0 for a new contract, which is created
''' in the basic data screen and then given its contractor).
''' </summary>
Public Class FormEEPAdmin
    Public MOD_AccionActual As String

    Private Sub FormEEPAdmin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEPAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdEPAdmin.Text = Val(VELTEVIK_LlaveActual & "")
        If VELTEVIK_NombreCR & "" <> "" Then LblTxtObra.Text = VELTEVIK_NombreCR
        For Each Control As Control In Me.Controls
            If TypeOf Control Is TextBox Then Control.Enabled = False
        Next
        Llena_Campos()
    End Sub

    Private Sub FormEEPAdmin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A new contract starts with its basic data, then its contractor.
        If Val(TxtIdEPAdmin.Text) = 0 Then
            Abre_Datos()
            If Val(TxtIdEPAdmin.Text) <> 0 Then Elige_Contratista()
        End If
    End Sub

    ''' <summary>
    ''' The contractor of a new contract, picked from Personas as the machinery contract picks its
    ''' provider, is saved in the contract's header: the basic data screen shows the contractor it
    ''' reads back from there and sends it again on save, and has no box to choose one.
    ''' </summary>
    Private Sub Elige_Contratista()
        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0 : VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Contratista"
        VELTEVIK_LlaveActual3 = ""
        f.ShowDialog()
        If Val(VELTEVIK_varnum1 & "") = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_epadmincabeza_Grabar", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))
        cmd.Parameters.AddWithValue("@IdPer", Val(VELTEVIK_varnum1 & ""))
        cmd.Parameters.AddWithValue("@Rut", VELTEVIK_varstr1 & "")
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        Dim Existe As Boolean = Val(TxtIdEPAdmin.Text) <> 0
        If Existe Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("exec TORVEREX_epadmincabeza_editar @IdEPAdmin", Conn)
            cmd.Parameters.AddWithValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read Then
                TxtNroContrato.Text = Campo(dr, "NroContrato")
                TxtObra.Text = Campo(dr, "Obra")
                TxtNombre.Text = Campo(dr, "Nombre")
                TxtMoneda.Text = Campo(dr, "Moneda")
                TxtFEmision.Text = Campo(dr, "FEmision")
                TxtTotal.Text = Val(Campo(dr, "Total"))
                TxtTotalRetencion.Text = Val(Campo(dr, "TotalRetencion"))
                TxtEstado.Text = Campo(dr, "Estado")
                TxtEstadoAprobado.Text = Campo(dr, "EstadoAprobado")
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
        For Each Boton As Button In New Button() {ButtonAsignacion, ButtonAdelantos, ButtonRetenciones, ButtonFactRet, ButtonNuevoEP, ButtonVerEP}
            Boton.Enabled = Existe
        Next
    End Sub

    Private Sub Abre_Datos()
        Dim f As New FormEEPDatosBasicos
        VELTEVIK_AccionActual = IIf(Val(TxtIdEPAdmin.Text) = 0, "Nuevo", "Editar")
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        f.ShowDialog()
        ' The basic data screen keeps the id it saved, which is how a new contract gets one here.
        If Val(f.TxtIdEPAdmin.Text) <> 0 Then TxtIdEPAdmin.Text = Val(f.TxtIdEPAdmin.Text)
        Llena_Campos()
    End Sub

    Private Sub ButtonDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDatos.Click
        Abre_Datos()
    End Sub

    Private Sub ButtonAsignacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAsignacion.Click
        Dim f As New FormEEPAsignacion
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        f.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub ButtonAdelantos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdelantos.Click
        Dim f As New FormEEPAdelanto
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual2 = TxtMoneda.Text
        f.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub ButtonRetenciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetenciones.Click
        Dim f As New FormEEPRetencion
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual2 = TxtMoneda.Text
        f.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub ButtonFactRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactRet.Click
        Dim f As New FormBEPFacturarRet
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual2 = TxtMoneda.Text
        f.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub Abre_EPago(ByVal Accion As String, ByVal IdEPCabeza As Long)
        Dim f As New FormEEPago
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdEPCabeza
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = TxtNroContrato.Text
        f.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub ButtonNuevoEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoEP.Click
        Abre_EPago("Nuevo", 0)
    End Sub

    Private Sub ButtonVerEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerEP.Click
        Dim f As New FormBEPago
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual2 = TxtNroContrato.Text
        f.ShowDialog()
        If Val(VELTEVIK_varnum1 & "") <> 0 Then
            Abre_EPago("Editar", Val(VELTEVIK_varnum1 & ""))
        End If
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
