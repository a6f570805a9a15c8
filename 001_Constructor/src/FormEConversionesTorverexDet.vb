' Lets the user record one currency's average exchange rate for a month. Load fills the currency,
' year and month from shared VELTEVIK_ values and builds a plural prompt, then Inicia_campos sets
' the rate to 0. Saving passes the four fields to a stored procedure through the shared connection
' and closes the form only when that call succeeds.
Imports System.Data
Imports System.Data.SqlClient

Public Class FormEConversionesTorverexDet

    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Private Sub FormEConversionesTorverexDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEConversionesTorverexDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Letra As String
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtMoneda.Text = VELTEVIK_LlaveActual
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtMes.Text = Month(VELTEVIK_Fecha)
        Letra = "s"
        ' Names ending in a vowel take "s" and others take "es", so "Euro" gives "Euros" and
        ' "Dolar" gives "Dolares".
        If InStr("aeiou", VELTEVIK_NombreMoneda.Substring(VELTEVIK_NombreMoneda.Length - 1, 1), CompareMethod.Text) = 0 Then
            Letra = "e" & Letra
        End If
        Label3.Text = "Ingrese el valor promedio del mes en " & VELTEVIK_NombreMoneda & Letra
        Call Inicia_campos()
    End Sub

    Private Sub Inicia_campos()

        TxtCambio.Text = "0"

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        'Grabar
        Try
            Call Abre_Coneccion(False)
            Dim org As New SqlCommand("TORVEREX_mconversionesaura_Grabar", Conn)
            org.CommandType = CommandType.StoredProcedure
            Dim Par1 As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            Par1.Value = TxtMoneda.Text
            org.Parameters.Add(Par1)
            Dim Par2 As New SqlParameter("@Ano", SqlDbType.BigInt)
            ' Val yields 0 for non-numeric text rather than failing.
            Par2.Value = Val(TxtAno.Text)
            org.Parameters.Add(Par2)
            Dim Par3 As New SqlParameter("@Mes", SqlDbType.BigInt)
            Par3.Value = Val(TxtMes.Text)
            org.Parameters.Add(Par3)
            Dim Par4 As New SqlParameter("@Cambio", SqlDbType.Money)
            ' CDbl throws on non-numeric text, so the Catch shows the error and the form stays
            ' open.
            Par4.Value = CDbl(TxtCambio.Text)
            org.Parameters.Add(Par4)
            org.ExecuteReader()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Cierra_Coneccion runs whether saving succeeded or failed.
            Call Cierra_Coneccion()
        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Mat_ayuda As New FormAAyuda
        ' Overwrites the shared key that Load read the currency code from.
        VELTEVIK_LlaveActual = "FormEConversionesTorverexDet"
        Mat_ayuda.Show()
    End Sub
End Class
