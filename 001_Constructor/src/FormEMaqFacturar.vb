' Registers the supplier invoice for one machinery liquidation. Load copies the liquidation key
' and currency from the shared VELTEVIK_ globals into read-only boxes and shows the liquidation's
' net total. ButtonGrabar then sends the chosen document type, number and date to
' TORVEREX_MaqLiquidacion_Facturar. A note is written against the liquidation only after the
' procedure succeeds, and the form then closes; on an error the message is shown and the form
' stays open.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Creates the supplier's purchase document for an approved machinery liquidation
''' (VELTEVIK_LlaveActual = IdMLiq, VELTEVIK_LlaveActual2 = its currency). The document is linked
''' to the liquidation, so FormEMaqLiquidacion finds it afterwards through
''' TORVEREX_CompDocCabeza_buscarmaq.
''' </summary>
Public Class FormEMaqFacturar
    Public MOD_AccionActual As String

    Private Sub FormEMaqFacturar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEMaqFacturar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val turns a missing or non-numeric key into 0, so the box always holds a number.
        TxtIdMLiq.Text = Val(VELTEVIK_LlaveActual & "")
        TxtMoneda.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdMLiq.ReadOnly = True
        TxtMoneda.ReadOnly = True
        TxtTotal.ReadOnly = True
        TxtNroDoc.Text = ""
        DTPFecha.Value = VELTEVIK_Fecha
        ' DropDownList blocks typed text, so @TipoDoc is always one of the four aTipoDoc entries
        ' added below (indexes 0, 6, 8 and 9), with the first preselected.
        ComboTipoDoc.DropDownStyle = ComboBoxStyle.DropDownList
        ComboTipoDoc.Items.Clear()
        For Each i As Integer In New Integer() {0, 6, 8, 9}
            ComboTipoDoc.Items.Add(aTipoDoc(i))
        Next
        ComboTipoDoc.SelectedIndex = 0
        Llena_Total()
    End Sub

    Private Sub Llena_Total()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_MaqLiquidacion_Editar @IdMLiq", Conn)
        cmd.Parameters.Add("@IdMLiq", SqlDbType.BigInt).Value = Val(TxtIdMLiq.Text)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        ' The total reads 0 when the liquidation returns no row or a null Neto; otherwise N2 shows
        ' two decimals, e.g. 1234.5 becomes 1,234.50 with the current culture's separators.
        TxtTotal.Text = "0"
        If dr.Read Then
            If Not DBNull.Value.Equals(dr("Neto")) Then TxtTotal.Text = CDbl(dr("Neto")).ToString("N2")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Val returns 0 for an empty, non-numeric or zero number, so all three are rejected before
        ' the database is touched.
        If Val(TxtNroDoc.Text) = 0 Then MsgBox("Debe ingresar número de documento.") : Exit Sub
        ' The year and month of the document date must give a period state equal to the first
        ' entry of aEstadoPeriodo.
        If Estado_Periodo(Year(DTPFecha.Value), Month(DTPFecha.Value)) <> aEstadoPeriodo(0) Then
            MsgBox("Periodo no está abierto.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_MaqLiquidacion_Facturar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdMLiq", SqlDbType.BigInt).Value = Val(TxtIdMLiq.Text)
            cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = ComboTipoDoc.Text
            cmd.Parameters.Add("@NroDoc", SqlDbType.BigInt).Value = Val(TxtNroDoc.Text)
            cmd.Parameters.Add("@Fecha", SqlDbType.DateTime).Value = DTPFecha.Value.Date
            cmd.Parameters.Add("@Moneda", SqlDbType.VarChar, 10).Value = TxtMoneda.Text
            cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
            Dim pId As New SqlParameter("@IdCabezaAct", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.Output
            cmd.Parameters.Add(pId)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Runs after the connection is closed and only when the procedure did not throw; the
            ' note text reads, for example, Factura <type> Nº123.
            Graba_Notas("Liquidacion Maq", Val(TxtIdMLiq.Text), "Factura", "Factura " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
