' Creates or edits one payment row. Load resets every field; a new payment then takes its document
' id and amount from VELTEVIK_varnum1 and VELTEVIK_varnum2, and an existing one is read through
' Llena_Campos. The help buttons open glossary pickers that return their choice in
' VELTEVIK_varstr1, borrowing VELTEVIK_LlaveActual and VELTEVIK_AccionActual while open and
' restoring the action afterwards. ButtonGrabar_Click requires a form of payment and a non-zero
' amount, sends all fields to one stored procedure and closes on success. Option Compare Text
' makes the string = comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' One payment of a sales document (table FEVentaPago). VELTEVIK_AccionActual is "Nuevo" or "Editar",
''' VELTEVIK_LlaveActual the payment id (0 for a new one) and VELTEVIK_LlaveActual2 the kind of document
''' ("Doc" or "Dt"); a new payment takes the document id from VELTEVIK_varnum1 and its amount from
''' VELTEVIK_varnum2.
''' </summary>
Public Class FormDTEVentaPagoE
    Public MOD_AccionActual As String
    Public MOD_TipoDoc As String

    Private Sub FormDTEVentaPagoE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormDTEVentaPagoE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_TipoDoc = VELTEVIK_LlaveActual2 & ""
        ' The id is copied into the text box before any picker reuses VELTEVIK_LlaveActual, so the
        ' save keeps the payment id the form was opened with.
        TxtIdDetalle.Text = Val(VELTEVIK_LlaveActual & "")
        TxtIdDetalle.Enabled = False
        TxtIdCabeza.Enabled = False
        ComboAprobado.Items.Clear()
        ComboAprobado.Items.Add("Si")
        ComboAprobado.Items.Add("No")
        ' Index 1 is No, so a new payment starts as not approved.
        ComboAprobado.SelectedIndex = 1
        TxtFormaPago.Text = ""
        TxtOpcionPago.Text = ""
        TxtBanco.Text = ""
        TxtNroCuenta.Text = ""
        TxtTipoCuenta.Text = ""
        TxtDespacho.Text = ""
        TxtNotas.Text = ""
        DtpFActualiza.Value = VELTEVIK_Fecha
        ' Id 0 means a new payment: the header id and amount come from the caller instead of the
        ' database.
        If Val(TxtIdDetalle.Text) = 0 Then
            TxtIdCabeza.Text = VELTEVIK_varnum1
            TxtMonto.Text = VELTEVIK_varnum2
        Else
            Llena_Campos()
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_FEVentaPago_editar @IdDetalle", Conn)
        cmd.Parameters.AddWithValue("@IdDetalle", Val(TxtIdDetalle.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            ' Val turns a non-numeric value into 0 instead of raising an error.
            TxtIdCabeza.Text = Val(Campo(dr, "IdCabeza"))
            TxtFormaPago.Text = Campo(dr, "FormaPago")
            TxtOpcionPago.Text = Campo(dr, "OpcionPago")
            If IsDate(Campo(dr, "FActualiza")) Then DtpFActualiza.Value = CDate(Campo(dr, "FActualiza"))
            TxtMonto.Text = Val(Campo(dr, "MontoCredito"))
            TxtBanco.Text = Campo(dr, "Banco")
            TxtNroCuenta.Text = Campo(dr, "NroCuenta")
            TxtTipoCuenta.Text = Campo(dr, "TipoCuenta")
            ' With Option Compare Text, any casing of Si shows Si; every other value, empty
            ' included, shows No.
            ComboAprobado.Text = IIf(Campo(dr, "Aprobado") = "Si", "Si", "No")
            TxtDespacho.Text = Campo(dr, "Despacho")
            TxtNotas.Text = Campo(dr, "Notas")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Opens FormBGlosas in selection mode under the given key and returns the picked text. If the
    ''' picker leaves VELTEVIK_varstr1 empty, as when it is closed without a choice, the field's
    ''' current text is returned and stays as it was.
    ''' </summary>
    Private Function Elige_Glosa(ByVal Llave As Integer, ByVal Actual As String) As String
        Dim f As New FormBGlosas
        ' Cleared first so a value left by an earlier picker is not taken as a new choice.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = Llave
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Restores the action this form was opened with, because the picker received Seleccionar
        ' through the same global.
        VELTEVIK_AccionActual = MOD_AccionActual
        Return IIf(VELTEVIK_varstr1 <> "", VELTEVIK_varstr1, Actual)
    End Function

    Private Sub ButtonAyudaFPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFPago.Click
        TxtFormaPago.Text = Elige_Glosa(13, TxtFormaPago.Text)
    End Sub

    Private Sub ButtonAyudaOPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaOPago.Click
        TxtOpcionPago.Text = Elige_Glosa(14, TxtOpcionPago.Text)
    End Sub

    Private Sub ButtonAyudaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBanco.Click
        Dim f As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        ' The picker key depends on whether VELTEVIK_Pais equals Chile, compared
        ' case-insensitively; a Nothing country becomes empty text and takes the other key.
        VELTEVIK_LlaveActual = IIf(VELTEVIK_Pais & "" = "Chile", 1, 16)
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        ' Keeps the current bank when nothing was picked.
        If VELTEVIK_varstr1 <> "" Then TxtBanco.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtFormaPago.Text.Trim = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Return
        End If
        ' A non-numeric amount is replaced by 0 before CDbl, so "abc" and "0" are both rejected
        ' here.
        If CDbl(IIf(IsNumeric(TxtMonto.Text), TxtMonto.Text, 0)) = 0 Then
            MsgBox("Debe especificar Monto.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_FEVentaPago_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdDetalle", SqlDbType.BigInt).Value = Val(TxtIdDetalle.Text)
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 10).Value = MOD_TipoDoc
            cmd.Parameters.Add("@IdCabeza", SqlDbType.BigInt).Value = Val(TxtIdCabeza.Text)
            cmd.Parameters.Add("@FormaPago", SqlDbType.VarChar, 40).Value = TxtFormaPago.Text
            cmd.Parameters.Add("@OpcionPago", SqlDbType.VarChar, 40).Value = TxtOpcionPago.Text
            cmd.Parameters.Add("@FActualiza", SqlDbType.DateTime).Value = DtpFActualiza.Value.Date
            ' Same conversion as the check above, so the saved amount is the validated one.
            cmd.Parameters.Add("@MontoCredito", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtMonto.Text), TxtMonto.Text, 0))
            cmd.Parameters.Add("@Banco", SqlDbType.VarChar, 50).Value = TxtBanco.Text
            cmd.Parameters.Add("@NroCuenta", SqlDbType.VarChar, 30).Value = TxtNroCuenta.Text
            cmd.Parameters.Add("@TipoCuenta", SqlDbType.VarChar, 30).Value = TxtTipoCuenta.Text
            cmd.Parameters.Add("@Aprobado", SqlDbType.VarChar, 2).Value = ComboAprobado.Text
            cmd.Parameters.Add("@Despacho", SqlDbType.VarChar, 50).Value = TxtDespacho.Text
            cmd.Parameters.Add("@Notas", SqlDbType.VarChar, 200).Value = TxtNotas.Text
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdDetalleAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The output parameter returns the payment id for both new and existing rows.
            TxtIdDetalle.Text = prmAct.Value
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
