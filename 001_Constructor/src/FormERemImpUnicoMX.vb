' Shows, creates, edits and deletes a single record for the current client and company, identified
' by tramo, year and month, using three stored procedures. Load copies the keys from shared
' globals, fills the month list, reads any matching row, then picks a screen mode with
' Activa_Campos. The buttons move between create (1), edit (2) and view (3) modes. Saving and
' deleting are refused when Estado_PeriodoR reports the period as aEstadoPeriodo(1). Every
' database call opens the shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormERemImpUnicoMX

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object


    Private Sub FormERemImpUnico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormERemImpUnico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Keys must be in the boxes before Llena_Campos runs, because it queries by them.
    ''' Inicia_campos clears only the four value boxes, so the year and tramo set just before it
    ''' survive.
    ''' </summary>
    Private Sub FormERemImpUnico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtTramo.Text = VELTEVIK_LlaveActual
        Txtano.Text = VELTEVIK_LlaveActual2
        Inicia_campos()
        ComboMes.Text = VELTEVIK_LlaveActual3
        Llena_Campos()

        ' Val returns 0 for "" or non-numeric text, so a missing tramo opens in create mode. A
        ' value such as "5" opens the loaded row in view mode.
        If Val(TxtTramo.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)

        End If
    End Sub

    Private Sub Inicia_campos()
        Dim i As Integer
        TxtTopeMin.Text = ""
        TxtTopeMax.Text = ""
        TxtPorcentaje.Text = ""
        TxtRebaja.Text = ""

        ' Items are added only once, so calling this again from ButtonNuevo does not repeat months
        ' 1 to 12.
        If ComboMes.Items.Count = 0 Then
            For i = 1 To 12
                ComboMes.Items.Add(i)

            Next
        End If


    End Sub

    ''' <summary>
    ''' Mode 1 unlocks the key fields for a new record. Mode 2 locks them so an edit cannot change
    ''' which row is saved. Mode 3 leaves ComboMes and Txtano as they were. Any other number changes
    ''' nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboMes.Enabled = True
            Txtano.Enabled = True
            TxtTramo.Enabled = True
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then

            ComboMes.Enabled = False
            Txtano.Enabled = False
            TxtTramo.Enabled = False
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ' Buttons outside create mode are enabled from Valida_Usuario("L16", code), with codes
            ' 2, 3 and 4 gating Nuevo, Editar and Eliminar.
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then

            TxtTramo.Enabled = False
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = Valida_Usuario("L16", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
            LblAccion.Text = "Vista"

        End If
    End Sub

    Private Sub Llena_Campos()
        Dim dataSet1 As DataSet = New DataSet
        Dim cmd As SqlCommand
        Dim registros As SqlDataReader

        ' Without a non-zero tramo no query is made, so the boxes keep whatever the caller left in
        ' them.
        If Val(TxtTramo.Text) <> 0 Then
            Abre_Coneccion(False)

            cmd = New SqlCommand
            cmd.CommandText = "exec TORVEREX_RemImpUnico_EditarMX @Cliente, @Empresa, @Tramo, @Ano, @Mes"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Tramo", TxtTramo.Text)
            cmd.Parameters.AddWithValue("@Ano", Txtano.Text)
            cmd.Parameters.AddWithValue("@Mes", ComboMes.Text)


            cmd.Connection = Conn
            registros = cmd.ExecuteReader
            ' At most one row is read. A DBNull column is shown as 0, and if no row matches, the
            ' boxes keep their earlier contents.
            If registros.Read Then
                Txtano.Text = IIf(System.DBNull.Value.Equals(registros("Ano")) = True, 0, registros("Ano"))
                ComboMes.Text = IIf(System.DBNull.Value.Equals(registros("Mes")) = True, 0, registros("Mes"))
                TxtTramo.Text = IIf(System.DBNull.Value.Equals(registros("Tramo")) = True, 0, registros("Tramo"))
                TxtTopeMin.Text = IIf(System.DBNull.Value.Equals(registros("Limite_inferior")) = True, 0, registros("Limite_inferior"))
                TxtTopeMax.Text = IIf(System.DBNull.Value.Equals(registros("Limite_superior")) = True, 0, registros("Limite_superior"))
                TxtPorcentaje.Text = IIf(System.DBNull.Value.Equals(registros("Porcentaje")) = True, 0, registros("Porcentaje"))
                TxtRebaja.Text = IIf(System.DBNull.Value.Equals(registros("Cuota_fija")) = True, 0, registros("Cuota_fija"))

            End If
            ' The reader is closed before the connection it was read through.
            registros.Close()
            Cierra_Coneccion()
        End If
    End Sub


    Private Sub Grabar()
        Dim rs As SqlDataReader
        Try
            Abre_Coneccion(False)

            Dim cm As New SqlCommand("TORVEREX_RemImpUnico_GrabarMX", Conn)
            cm.CommandType = CommandType.StoredProcedure

            Dim par1 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Cliente
            cm.Parameters.Add(par1)

            Dim par2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 50)
            par2.Value = VELTEVIK_Empresa
            cm.Parameters.Add(par2)

            Dim par3 As New SqlParameter("@Ano", SqlDbType.Int)
            ' Val keeps the leading number, so "2024" becomes 2024 and text with no number becomes
            ' 0.
            par3.Value = Val(Txtano.Text)
            cm.Parameters.Add(par3)

            Dim par4 As New SqlParameter("@Mes", SqlDbType.Int)
            par4.Value = Val(ComboMes.Text)
            cm.Parameters.Add(par4)

            Dim par5 As New SqlParameter("@Tramo", SqlDbType.Int)
            par5.Value = Val(TxtTramo.Text)
            cm.Parameters.Add(par5)

            Dim par6 As New SqlParameter("@TopeMIN", SqlDbType.Money)
            ' The click handler checks only that these boxes are not empty. Text such as "abc"
            ' makes CDbl throw, which reaches the Catch and is shown as a message with nothing
            ' saved.
            par6.Value = CDbl(TxtTopeMin.Text)
            cm.Parameters.Add(par6)

            Dim par7 As New SqlParameter("@TopeMax", SqlDbType.Money)
            par7.Value = CDbl(TxtTopeMax.Text)
            cm.Parameters.Add(par7)

            Dim par8 As New SqlParameter("@Porcentaje", SqlDbType.Money)
            par8.Value = CDbl(TxtPorcentaje.Text)
            cm.Parameters.Add(par8)

            Dim par9 As New SqlParameter("@CuotaFija", SqlDbType.Money)
            par9.Value = CDbl(TxtRebaja.Text)
            cm.Parameters.Add(par9)

            rs = cm.ExecuteReader

            Cierra_Coneccion()

            ' Only a save that raised no exception returns the screen to view mode.
            Activa_Campos(3)

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' The period must be numeric before Estado_PeriodoR is asked whether it is closed.
        If Not IsNumeric(Txtano.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Periodo No Valido")
            Exit Sub
        End If

        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If

        Dim entro As Boolean

        ' Each empty box gives its own message, so all problems are reported in one click. For
        ' example, empty minimum and maximum boxes show two messages, then nothing is saved.
        entro = True
        'Se Revisa Tramo
        If TxtTramo.Text = "" Then
            MsgBox("Tramo No Valido")
            entro = False
        End If

        'Se Revisa Tope Min
        If TxtTopeMin.Text = "" Then
            MsgBox("Tope Mínimo No Valido")
            entro = False
        End If
        'Se Revisa Tope Max
        If TxtTopeMax.Text = "" Then
            MsgBox("Tope Máximo No Valido")
            entro = False
        End If

        'Se Revisa Porcentaje a Rebajar
        If TxtPorcentaje.Text = "" Then
            MsgBox("Porcentaje No Valido")
            entro = False
        End If
        'Se Revisa cuota fija
        If TxtRebaja.Text = "" Then
            MsgBox("Rebaja No Valido")
            entro = False
        End If

        If entro Then
            Grabar()
        End If

    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Clearing the tramo first makes Llena_Campos skip its query, so the value boxes stay
        ' empty for the new record. Year and month are kept.
        TxtTramo.Text = ""
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim resp As Integer
        Dim rs As SqlDataReader

        ' Unlike saving, there is no IsNumeric check here. The year and month go straight to
        ' Estado_PeriodoR.
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Eliminar")
            Exit Sub
        End If

        resp = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)


        ' With YesNo only Yes or No can come back, so every answer except No goes on to delete.
        If resp = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            Dim cm As New SqlCommand("TORVEREX_RemImpUnico_EliminarMX", Conn)
            cm.CommandType = CommandType.StoredProcedure

            Dim par1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Cliente
            cm.Parameters.Add(par1)

            Dim par2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par2.Value = VELTEVIK_Empresa
            cm.Parameters.Add(par2)

            ' Here the keys are sent as text exactly as typed, not converted with Val as in
            ' Grabar.
            Dim par3 As New SqlParameter("@ano", SqlDbType.NChar, 10)
            par3.Value = Txtano.Text
            cm.Parameters.Add(par3)

            Dim par4 As New SqlParameter("@mes", SqlDbType.NChar, 10)
            par4.Value = ComboMes.Text
            cm.Parameters.Add(par4)

            Dim par5 As New SqlParameter("@Tramo", SqlDbType.NChar, 10)
            par5.Value = TxtTramo.Text
            cm.Parameters.Add(par5)

            rs = cm.ExecuteReader

            Cierra_Coneccion()

            ' After a delete that raised no exception the form closes, since the row it showed is
            ' gone.
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormAyuda = New FormAAyuda
        ' VELTEVIK_LlaveActual is also what Load reads as the bracket number, so after this it no
        ' longer holds that value.
        VELTEVIK_LlaveActual = "FormERemImpUnico"
        FormAyuda.Show()
    End Sub

End Class
