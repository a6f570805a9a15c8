' Moves a document header to a new destination (obra) and looks up today's exchange rate for the
' peso. The save button sends the client, the company, the obra typed in ComboObraCambio, and the
' document type, number and rut shown in labels to a stored procedure. It then hides
' PanelCambioObra, and the cancel button hides the panel without saving. Each database call opens
' the shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion. calcularcambio stores
' its result in wCambioAMonedaEmp.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles BtnGrabar.Click
        ' Under Option Compare Text both tests ignore case, so empty text and any text whose first
        ' ten characters read "System.Dat" skip the save entirely.
        If ComboObraCambio.Text <> "" And Mid(ComboObraCambio.Text, 1, 10) <> "System.Dat" Then
            Try
                Abre_Coneccion(False)
                Dim Comando As New SqlCommand("TORVEREX_compdoccabeza_CambiaObra", Conn)

                Comando.CommandType = System.Data.CommandType.StoredProcedure
                Comando.CommandTimeout = 15000
                Dim ParamCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                ParamCliente.Value = VELTEVIK_Cliente
                Comando.Parameters.Add(ParamCliente)

                Dim ParamEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                ParamEmpresa.Value = VELTEVIK_Empresa
                Comando.Parameters.Add(ParamEmpresa)

                Dim ParamObra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
                ParamObra.Value = ComboObraCambio.Text
                Comando.Parameters.Add(ParamObra)

                Dim ParamTipoDoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                ParamTipoDoc.Value = LbLTipoDoc.Text
                Comando.Parameters.Add(ParamTipoDoc)

                Dim ParamCodigo As New SqlParameter("@NroDoc", SqlDbType.BigInt)
                ' Val reads leading digits only, so "45abc" gives 45 and non-numeric text gives 0.
                ParamCodigo.Value = Val(LblNroDoc.Text)
                Comando.Parameters.Add(ParamCodigo)

                Dim ParamRut As New SqlParameter("@rut", SqlDbType.VarChar, 30)
                ParamRut.Value = LblRut.Text
                Comando.Parameters.Add(ParamRut)

                Comando.ExecuteReader()

            Catch ex As Exception
                MsgBox("Error al Grabar en Nuevo Destino:" _
                & ex.Message.ToString)
                ' Exit Sub still runs Finally, so the connection closes, but the panel stays open
                ' and no success message appears.
                Exit Sub
            Finally
                Cierra_Coneccion()
            End Try
            PanelCambioObra.Visible = False
            MsgBox("Documento cambiado de Destino:")
        End If
    End Sub

    Private Sub BtnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancelar.Click
        PanelCambioObra.Visible = False
    End Sub

    Private Sub calcularcambio()
        Dim wFecha As Date
        Dim Comando As SqlCommand
        Dim DtsCambio As SqlDataReader

        wFecha = DateTime.Today
        Abre_Coneccion(False)
        Comando = New SqlCommand()
        ' CommandType is left as Text, so the procedure is called by name with positional
        ' arguments, and the currency is fixed to 'Peso'.
        Comando.CommandText = "TORVEREX_calculacambiomoneda_seleccionar @cliente, @empresa, 'Peso', @fecha"
        Comando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' Today's date reaches the procedure as a day-month-year string, not as a Date value.
        Comando.Parameters.AddWithValue("@fecha", wFecha.ToString("dd-MM-yyyy"))
        Comando.Connection = Conn
        DtsCambio = Comando.ExecuteReader()
        If DtsCambio.Read Then
            ' A null column is stored as an empty string. IIf evaluates both branches before
            ' choosing one.
            wCambioAMonedaEmp = IIf(DBNull.Value.Equals(DtsCambio("CombioAMonedaEmp")), "", DtsCambio("CombioAMonedaEmp"))
        Else
            ' When no rate row exists, a rate of 1 is used.
            wCambioAMonedaEmp = 1
        End If
        DtsCambio.Close()
        Cierra_Coneccion()
    End Sub
End Class
