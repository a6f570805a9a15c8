' Load copies the advance number, currency and action from the session values and resets the
' fields. It then reads the advance (TORVEREX_epadelantos_editar), the contract through the
' advance's IdEPAdmin (TORVEREX_epadmincabeza_editar), and the supplier's Rut
' (TORVEREX_mpersonas_editar). These must run in that order because each uses the key the previous
' one found. The user enters the document type and number and adjusts the amounts. ButtonGrabar
' checks for a duplicate and then sends everything in one stored-procedure call.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Invoice for an advance of a subcontract; VELTEVIK_LlaveActual is the IdEPAdelanto and
''' VELTEVIK_LlaveActual2 the currency.
''' The invoice is saved as a purchase document linked to its origin (TORVEREX_compdoccabeza_GrabarEP).
''' </summary>
Public Class FormEEPAdelantoFacturar
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Long
    Public MOD_Moneda As String
    ''' <summary>
    ''' Keys found at load: wIdEPAdmin from the advance and wIdPer from its contract. Both are 0
    ''' until found and are sent as they stand when saving.
    ''' </summary>
    Private wIdEPAdmin As Long
    Private wIdPer As Long

    Private Sub FormEEPAdelantoFacturar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEPAdelantoFacturar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        MOD_Moneda = VELTEVIK_LlaveActual2 & ""
        If VELTEVIK_NombreID & "" <> "" Then LblTxtRut.Text = VELTEVIK_NombreID
        Inicia_campos()
        Carga_Origen()
        Carga_Contrato()
    End Sub

    Private Sub Inicia_campos()
        ' These four boxes are filled only by the code; they are cleared and disabled so the user
        ' cannot edit them.
        For Each Caja As TextBox In New TextBox() {TxtRut, TxtNombre, TxtMoneda, TxtOrigen}
            Caja.Text = ""
            Caja.Enabled = False
        Next
        ' The currency passed in is shown first; Carga_Contrato fills it from the contract only
        ' when it is empty.
        TxtMoneda.Text = MOD_Moneda
        ComboTipoDoc.Items.Clear()
        ' Four entries are taken from aTipoDoc by position, in this order, and the first is
        ' preselected.
        For Each i As Integer In New Integer() {0, 6, 9, 8}
            ComboTipoDoc.Items.Add(aTipoDoc(i))
        Next
        ComboTipoDoc.SelectedIndex = 0
        TxtNroDoc.Text = 0
        DtpFechaDoc.Value = VELTEVIK_Fecha
        DtpFechaVence.Value = VELTEVIK_Fecha
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtTotal.Text = 0
        wIdEPAdmin = 0
        wIdPer = 0
    End Sub

    Private Sub Carga_Origen()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_epadelantos_editar @IdEPAdelanto", Conn)
        cmd.Parameters.AddWithValue("@IdEPAdelanto", MOD_LlaveActual)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            wIdEPAdmin = Val(Campo(dr, "IdEPAdmin"))
            TxtOrigen.Text = "Adelanto " & Campo(dr, "Descripcion")
            TxtNeto.Text = Val(Campo(dr, "Neto"))
            ' IVA is the net times the Iva option over 100, and Math.Round rounds a tie to even.
            ' With an option of 19, a net of 100000 gives 19000, and a net of 150 gives 28.5,
            ' which rounds to 28.
            TxtIva.Text = Math.Round(CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0)) * Val(Lee_Opciones("Iva")) / 100)
            ' Total here is net plus IVA. Exento starts at 0, so this matches the sum used when
            ' the boxes lose focus and when saving.
            TxtTotal.Text = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0)) + CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Carga_Contrato()
        ' Without an IdEPAdmin from the advance there is no contract to read, so the name and Rut
        ' stay empty and wIdPer stays 0.
        If wIdEPAdmin = 0 Then Return
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_epadmincabeza_editar @IdEPAdmin", Conn)
        cmd.Parameters.AddWithValue("@IdEPAdmin", wIdEPAdmin)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            wIdPer = Val(Campo(dr, "IdPer"))
            TxtNombre.Text = Campo(dr, "Nombre")
            If TxtMoneda.Text = "" Then TxtMoneda.Text = Campo(dr, "Moneda")
        End If
        ' The first reader is closed before the second command runs, because both use the same
        ' connection.
        dr.Close()
        ' The person lookup uses wIdPer as found and passes an empty string as the fourth
        ' argument.
        Dim cmd2 As New SqlCommand("exec TORVEREX_mpersonas_editar @cliente,@empresa,@idper,''", Conn)
        cmd2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd2.Parameters.AddWithValue("@idper", wIdPer)
        Dim dr2 As SqlDataReader = cmd2.ExecuteReader()
        If dr2.Read Then TxtRut.Text = Campo(dr2, "Rut")
        dr2.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Only net, exento and IVA trigger the sum. A value typed directly into TxtTotal stays until
    ''' one of these loses focus or the invoice is saved.
    ''' </summary>
    Private Sub Montos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNeto.Leave, TxtExento.Leave, TxtIva.Leave
        TxtTotal.Text = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0)) + CDbl(IIf(IsNumeric(TxtExento.Text), TxtExento.Text, 0)) + CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Val(TxtNroDoc.Text) = 0 Then
            MsgBox("Debe ingresar Nº de Documento.")
            Return
        End If
        ' A non-empty result from Busca_NroDoc for this type, number and Rut stops the save; the
        ' last argument is passed as 0.
        If Busca_NroDoc(ComboTipoDoc.Text, Val(TxtNroDoc.Text), TxtRut.Text, 0) <> "" Then
            MsgBox("Documento ya existe.")
            Return
        End If
        ' Recomputed just before saving, so the stored Total is the sum of the three amounts sent,
        ' for example 100000 + 0 + 19000 = 119000.
        TxtTotal.Text = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0)) + CDbl(IIf(IsNumeric(TxtExento.Text), TxtExento.Text, 0)) + CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_compdoccabeza_GrabarEP", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@Obra", SqlDbType.VarChar, 10).Value = VELTEVIK_Obra & ""
            ' The invoice is tied to its origin by the fixed kind EPAdelanto and the advance
            ' number.
            cmd.Parameters.Add("@Origen", SqlDbType.VarChar, 20).Value = "EPAdelanto"
            cmd.Parameters.Add("@IdOrigen", SqlDbType.BigInt).Value = MOD_LlaveActual
            cmd.Parameters.Add("@IdEPAdmin", SqlDbType.BigInt).Value = wIdEPAdmin
            cmd.Parameters.Add("@IdPer", SqlDbType.BigInt).Value = wIdPer
            cmd.Parameters.Add("@Rut", SqlDbType.VarChar, 30).Value = TxtRut.Text
            cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = ComboTipoDoc.Text
            cmd.Parameters.Add("@NroDoc", SqlDbType.BigInt).Value = Val(TxtNroDoc.Text)
            cmd.Parameters.Add("@FechaDoc", SqlDbType.DateTime).Value = DtpFechaDoc.Value.Date
            cmd.Parameters.Add("@FechaVence", SqlDbType.DateTime).Value = DtpFechaVence.Value.Date
            cmd.Parameters.Add("@Moneda", SqlDbType.VarChar, 20).Value = TxtMoneda.Text
            ' Non-numeric amounts are sent as 0 instead of failing the conversion.
            cmd.Parameters.Add("@Neto", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0))
            cmd.Parameters.Add("@Exento", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtExento.Text), TxtExento.Text, 0))
            cmd.Parameters.Add("@Iva", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
            cmd.Parameters.Add("@Total", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtTotal.Text), TxtTotal.Text, 0))
            cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
            cmd.Parameters.Add("@IdCabezaAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            ' Success closes the form. On an error, the connection is closed, the full exception
            ' is shown and the form stays open.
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
