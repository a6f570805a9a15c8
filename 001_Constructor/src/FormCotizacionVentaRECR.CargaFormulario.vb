' Sets up the quotation form when it opens and fills its exchange-rate box. On load it copies the
' shared VELTEVIK_ values into the form, runs the start-up and fill routines in turn, then calls
' Activa_Campos with 2 when a header key is present or 1 when not. calcularcambio reads a rate for
' LblMoneda's currency from a stored procedure into TxtCambio. Closing the form calls ClearMemory.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormCotizacionVentaRECR
    Inherits System.Windows.Forms.Form

    Private Sub FormCotizacionVentaRECR_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormCotizacionVentaRECR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormCotizacionVentaRECR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        widcotcabeza = VELTEVIK_LlaveActual2
        ComboTipoUso.Text = VELTEVIK_LlaveActual8

        txtCotDetalle.Text = VELTEVIK_LlaveActual

        Inicia_campos()
        Inicia_Usuario()
        Llena_CamposCabeza()
        Llena_Campos()

        ' Val gives 0 for empty or non-numeric text, so "" or "abc" picks mode 1 while "15" picks
        ' mode 2.
        If Val(widcotcabeza) <> 0 Then
            Activa_Campos(2)
        Else
            Activa_Campos(1)
        End If
        Llena_ClaseN1()
    End Sub

    ''' <summary>
    ''' Looks up the exchange rate of the currency in LblMoneda for the client, company and
    ''' VELTEVIK_Fecha, and shows it in TxtCambio with five decimals, or 1 when the company-currency rate
    ''' is negative.
    ''' </summary>
    Private Sub calcularcambio()
        Dim comandosql As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        ' An empty currency leaves TxtCambio as it was and opens no connection.
        If LblMoneda.Text = "" Then

        Else

            Abre_Coneccion(False)

            comandosql = New SqlClient.SqlCommand
            comandosql.CommandText = "TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha"
            comandosql.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            comandosql.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            comandosql.Parameters.AddWithValue("@Moneda", LblMoneda.Text)
            comandosql.Parameters.AddWithValue("@Fecha", CStr(VELTEVIK_Fecha))
            comandosql.Connection = Conn

            dr = comandosql.ExecuteReader

            ' With no row the rate falls back to 1, and the reader and connection are closed
            ' before leaving.
            If dr.Read Then
                parDoc = IIf(DBNull.Value.Equals(dr("parDoc")), "", dr("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(dr("CombioAMonedaEmp")), "", dr("CombioAMonedaEmp"))
            Else
                TxtCambio.Text = 1
                dr.Close()
                Cierra_Coneccion()
                Exit Sub
            End If

            dr.Close()

            Cierra_Coneccion()

            ' Val of an empty string is 0, so a missing company rate goes on to the parDoc checks.
            If Val(CambioAMonedaEmp) < 0 Then
                TxtCambio.Text = "1,00000"
                Exit Sub
            ElseIf CStr(parDoc) = "" Then
                TxtCambio.Text = 1
            Else
                TxtCambio.Text = CDbl(parDoc)
                ' Reformats the rate to five decimals, so 3.5 shows as 3.50000 in the current
                ' culture's format.
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N5")
            End If
        End If
    End Sub

End Class
