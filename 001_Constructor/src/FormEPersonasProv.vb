' Shows a person's identity and supplier payment fields, lets the user pick the payment form,
' payment option and bank from glossary dialogs, and saves the fields with one stored procedure.
' Load fixes the person id in MOD_LlaveActual, blanks the boxes, then reads the person's Rut and
' name and the supplier row over one open connection. The picker dialogs work through shared
' globals. VELTEVIK_LlaveActual carries the list number in and VELTEVIK_varstr1 the choice out,
' and the person id is written back to VELTEVIK_LlaveActual after each dialog.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Supplier payment data of the person whose IdPer arrives in VELTEVIK_LlaveActual (table
''' PerProveedores): payment form and option, bank, account, payment e-mail and days to due date.
''' </summary>
Public Class FormEPersonasProv
    ''' <summary>
    ''' The person id as a Long, kept apart from the global so the pickers can reuse
    ''' VELTEVIK_LlaveActual and put the id back afterwards.
    ''' </summary>
    Public MOD_LlaveActual As Long

    Private Sub FormEPersonasProv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPersonasProv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val yields 0 for an empty or non-numeric key, and that 0 then flows into both reads and
        ' the save.
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        If VELTEVIK_NombreID & "" <> "" Then LblTxtRut.Text = VELTEVIK_NombreID
        Inicia_campos()
        ' Inicia_campos runs first so the boxes hold blanks and 0 days when the person row or the
        ' supplier row is missing.
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtIdPer.Text = MOD_LlaveActual
        TxtIdPer.Enabled = False
        TxtRut.Enabled = False
        TxtNombre.Enabled = False
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtFormaPago.Text = ""
        TxtOpcionPago.Text = ""
        TxtBanco.Text = ""
        TxtCtaCorriente.Text = ""
        TxtEMailPago.Text = ""
        TxtDiasVcto.Text = 0
        If Not Valida_Usuario("B1", 3) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_mpersonas_editar @cliente,@empresa,@idper,''", Conn)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@idper", MOD_LlaveActual)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            TxtRut.Text = Campo(dr, "Rut")
            TxtNombre.Text = Campo(dr, "RazonSocial")
        End If
        ' The reader must be closed before cmd2 runs, since both commands share Conn and a
        ' connection serves one open reader at a time unless multiple active result sets are
        ' enabled.
        dr.Close()

        Dim cmd2 As New SqlCommand("exec TORVEREX_mperproveedores_Editar @cliente,@empresa,@idper", Conn)
        cmd2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd2.Parameters.AddWithValue("@idper", MOD_LlaveActual)
        Dim dr2 As SqlDataReader = cmd2.ExecuteReader()
        ' With no supplier row the blanks and 0 days from Inicia_campos remain, so a first save
        ' sends those values.
        If dr2.Read Then
            TxtFormaPago.Text = Campo(dr2, "FormaPago")
            TxtOpcionPago.Text = Campo(dr2, "OpcionPago")
            TxtBanco.Text = Campo(dr2, "Banco")
            TxtCtaCorriente.Text = Campo(dr2, "CtaCorriente")
            TxtEMailPago.Text = Campo(dr2, "EMailPago")
            ' Val turns the read text into a number. For example, "30" gives 30 and "" gives 0.
            TxtDiasVcto.Text = Val(Campo(dr2, "DiasVcto"))
        End If
        dr2.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Opens FormBGlosas in selection mode on list Llave and returns the chosen text, or returns
    ''' Actual when VELTEVIK_varstr1 is still empty after the dialog.
    ''' </summary>
    Private Function Elige_Glosa(ByVal Llave As Integer, ByVal Actual As String) As String
        Dim f As New FormBGlosas
        ' Cleared first so a value left by an earlier pick is not taken as a new choice.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = Llave
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Puts the person id back into the global that this call had set to the list number.
        VELTEVIK_LlaveActual = MOD_LlaveActual
        Return IIf(VELTEVIK_varstr1 <> "", VELTEVIK_varstr1, Actual)
    End Function

    Private Sub ButtonAyudaFPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFPago.Click
        ' List 13 feeds the payment form, and list 14 (below) feeds the payment option.
        TxtFormaPago.Text = Elige_Glosa(13, TxtFormaPago.Text)
    End Sub

    Private Sub ButtonAyudaOPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaOPago.Click
        TxtOpcionPago.Text = Elige_Glosa(14, TxtOpcionPago.Text)
    End Sub

    Private Sub ButtonAyudaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBanco.Click
        Dim f As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        ' Bank lists are numbered per country in FormBGlosas1, as on the payroll screen.
        VELTEVIK_LlaveActual = IIf(VELTEVIK_Pais & "" = "Chile", 1, 16)
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        VELTEVIK_LlaveActual = MOD_LlaveActual
        ' When nothing comes back, the bank box keeps its current text, which is the same outcome
        ' Elige_Glosa gives the other two boxes.
        If VELTEVIK_varstr1 <> "" Then TxtBanco.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_mperproveedores_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            ' The id comes from MOD_LlaveActual, not TxtIdPer, so the disabled box's text plays no
            ' part in the save.
            cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = MOD_LlaveActual
            cmd.Parameters.Add("@formapago", SqlDbType.VarChar, 40).Value = TxtFormaPago.Text
            cmd.Parameters.Add("@opcionpago", SqlDbType.VarChar, 40).Value = TxtOpcionPago.Text
            cmd.Parameters.Add("@banco", SqlDbType.VarChar, 50).Value = TxtBanco.Text
            cmd.Parameters.Add("@ctacorriente", SqlDbType.VarChar, 30).Value = TxtCtaCorriente.Text
            cmd.Parameters.Add("@emailpago", SqlDbType.VarChar, 100).Value = TxtEMailPago.Text
            ' Val turns typed text such as "45 dias" into 45 and a blank into 0 before it reaches
            ' the Int parameter.
            cmd.Parameters.Add("@diasvcto", SqlDbType.Int).Value = Val(TxtDiasVcto.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
