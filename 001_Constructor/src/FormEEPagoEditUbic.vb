' Edits one location row that belongs to a parent detail record. On load it copies keys and
' default price, factor and unit from shared VELTEVIK globals, zeroes the amounts, applies the
' user's permission and then reads any saved row. Leaving the advance-quantity box recomputes the
' accumulated quantity and both totals from the price. Saving first compares the parent's summed
' advances with its assigned quantity and total, using wcantini and wvalini to replace this row's
' loaded values with the edited ones. It then writes every field through a stored procedure and
' closes the form.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEEPagoEditUbic

    Public MOD_AccionActual As String
    Public zIdEPDetalle
    ''' <summary>
    ''' Advance quantity as it was loaded. Chequea_CantAsignada subtracts it so the edited quantity
    ''' takes its place in the parent's sum. It stays 0 when no row was loaded.
    ''' </summary>
    Public wcantini As Double
    ''' <summary>
    ''' Advance total as it was loaded, used the same way as wcantini for the total check.
    ''' </summary>
    Public wvalini As Double

    Private Sub FormEEPagoEditUbic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEEPagoEditUbic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEPagoEditUbic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The globals are read before Inicia_campos runs. Inicia_campos never touches price,
        ' factor or unit, so these defaults survive unless Llena_Campos finds a saved row.
        MOD_AccionActual = VELTEVIK_AccionActual
        zIdEPDetalle = VELTEVIK_LlaveActual2
        TxtPrecio.Text = VELTEVIK_LlaveActual3
        TxtFactor.Text = VELTEVIK_LlaveActual4
        TxtUnidad.Text = VELTEVIK_LlaveActual5

        TxtIdEPDetalleUbic.Text = VELTEVIK_LlaveActual

        ' Reset first, so a new row whose Id is 0 shows zeros when Llena_Campos exits early.
        Inicia_campos()
        Inicia_Usuario()

        Llena_Campos()

    End Sub

    Private Sub Inicia_campos()

        TxtGrupoUbic.Text = ""
        TxtUbicacion.Text = ""

        TxtCantAvance.Text = 0
        TxtCantAnterior.Text = 0
        TxtCantAcum.Text = 0

        TxtTotAvance.Text = 0
        TxtTotAnterior.Text = 0
        TxtTotAcum.Text = 0

        wcantini = 0
        wvalini = 0

        ' The caption changes only when the country, compared in upper case, is PERU; otherwise
        ' the designer captions stay.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label12.Text = "Valorización - Ubicación"
            Me.Text = "Valorización - Ubicación"
        End If

    End Sub

    Private Sub Llena_Campos()
        Dim rs As SqlDataReader
        Dim dts As New DataSet

        ' An Id that is empty, 0 or non-numeric means a new row, so nothing is read.
        If Val(TxtIdEPDetalleUbic.Text) = 0 Then Exit Sub

        Abre_Coneccion(False)
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandText = "exec TORVEREX_epdetalleubic_editar @IdEPDetalleUbic"
        cmd.Parameters.Add("@IdEPDetalleUbic", SqlDbType.BigInt).Value = CLng(Val(TxtIdEPDetalleUbic.Text))
        cmd.Connection = Conn
        rs = cmd.ExecuteReader
        If rs.Read = True Then
            TxtGrupoUbic.Text = IIf(DBNull.Value.Equals(rs("GrupoUbic")), "", rs("GrupoUbic"))
            TxtUbicacion.Text = IIf(DBNull.Value.Equals(rs("Ubicacion")), "", rs("Ubicacion"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(rs("Precio")), "", rs("Precio"))
            TxtFactor.Text = IIf(DBNull.Value.Equals(rs("Factor")), "", rs("Factor"))

            TxtCantAvance.Text = IIf(DBNull.Value.Equals(rs("CantAvance")), "", rs("CantAvance"))
            TxtCantAnterior.Text = IIf(DBNull.Value.Equals(rs("CantAnterior")), "", rs("CantAnterior"))
            TxtCantAcum.Text = IIf(DBNull.Value.Equals(rs("CantAcum")), "", rs("CantAcum"))

            TxtTotAvance.Text = IIf(DBNull.Value.Equals(rs("TotAvance")), "", rs("TotAvance"))
            TxtTotAnterior.Text = IIf(DBNull.Value.Equals(rs("TotAnterior")), "", rs("TotAnterior"))
            TxtTotAcum.Text = IIf(DBNull.Value.Equals(rs("TotAcum")), "", rs("TotAcum"))

            wcantini = IIf(DBNull.Value.Equals(rs("CantAvance")), "", rs("CantAvance"))
            wvalini = IIf(DBNull.Value.Equals(rs("TotAvance")), "", rs("TotAvance"))

            ' Reformats the values just read to two decimals for price and totals and four for
            ' quantities, the same formats Calcula writes.
            TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
            TxtCantAvance.Text = CDbl(TxtCantAvance.Text).ToString("N4")
            TxtCantAnterior.Text = CDbl(TxtCantAnterior.Text).ToString("N4")
            TxtCantAcum.Text = CDbl(TxtCantAcum.Text).ToString("N4")
            TxtTotAvance.Text = CDbl(TxtTotAvance.Text).ToString("N2")
            TxtTotAnterior.Text = CDbl(TxtTotAnterior.Text).ToString("N2")
            TxtTotAcum.Text = CDbl(TxtTotAcum.Text).ToString("N2")

        End If
        rs.Close()

        Cierra_Coneccion()

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' The save runs only when the assigned-amount check passes; a rejected edit leaves the
        ' form open with its values.
        If Chequea_CantAsignada() = False Then Exit Sub

        Grabar()
    End Sub

    Private Function Chequea_CantAsignada() As Boolean
        Dim rs As SqlDataReader
        Dim zAsigna As Double
        Dim zTotAsigna As Double
        Dim zTotAvance As Double
        Dim zCantAvance As Double


        '=================================
        'leemos sumaria de
        '=================================

        Abre_Coneccion(False)
        Dim cmd As SqlCommand = New SqlCommand
        ' The Id is passed through Val and appended to the text, so the command always gets a
        ' number. The format string has no placeholders.
        cmd.CommandText = String.Format("exec TORVEREX_epdetalle_Suma " & Val(zIdEPDetalle))
        cmd.Connection = Conn
        rs = cmd.ExecuteReader
        ' If the sum returns no row, every figure becomes 0, so any positive advance is then
        ' rejected against an assignment of 0.
        If rs.Read Then
            zCantAvance = IIf(DBNull.Value.Equals(rs("CantAvance")), "", rs("CantAvance"))
            zTotAvance = IIf(DBNull.Value.Equals(rs("TotAvance")), "", rs("TotAvance"))
            zAsigna = IIf(DBNull.Value.Equals(rs("CantAsigna")), "", rs("CantAsigna"))
            zTotAsigna = IIf(DBNull.Value.Equals(rs("TotAsigna")), "", rs("TotAsigna"))
        Else
            zCantAvance = 0
            zTotAvance = 0
            zAsigna = 0
            zTotAsigna = 0
        End If

        rs.Close()
        Cierra_Coneccion()

        Chequea_CantAsignada = True
        ' Loaded advance 10, edited to 15, parent sum 40, assigned 50: 15 - 10 + 40 = 45 passes.
        ' Edited to 25: 55 > 50 is rejected with a message.
        If CDbl(TxtCantAvance.Text) - wcantini + zCantAvance > zAsigna Then
            MsgBox("ATENCION. Cantidad de avance :" & Str(CDbl(TxtCantAvance.Text) - wcantini + zCantAvance) & " supera a la cantidad asignada :" & zAsigna.ToString("N2"))
            Chequea_CantAsignada = False
            Exit Function
        End If
        ' This total check runs only after the quantity check passes, so at most one message
        ' appears per click.
        If CDbl(TxtTotAvance.Text) - wvalini + zTotAvance > zTotAsigna Then
            MsgBox("ATENCION. Total de avance :" & Str(CDbl(TxtTotAvance.Text) - wvalini + zTotAvance) & " supera al total asignado :" & zTotAsigna.ToString("N2"))
            Chequea_CantAsignada = False
            Exit Function
        End If


    End Function

    Private Sub Grabar()
        Try


            '=================================
            'Crea comando para invocar procedimiento
            '=================================
            Abre_Coneccion(False)
            ' The current Id is sent as given (0 for a row not yet saved), and the procedure
            ' returns the row's Id through the output parameter added below.
            Dim cmd As New SqlCommand("TORVEREX_epdetalleubic_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim paramIdEPDetalleUbic As New SqlParameter("@IdEPDetalleUbic", SqlDbType.BigInt)
            paramIdEPDetalleUbic.Value = Val(TxtIdEPDetalleUbic.Text)
            cmd.Parameters.Add(paramIdEPDetalleUbic)

            Dim paramIdEPDetalle As New SqlParameter("@IdEPDetalle", SqlDbType.BigInt)
            paramIdEPDetalle.Value = zIdEPDetalle
            cmd.Parameters.Add(paramIdEPDetalle)

            Dim paramGrupoUbic As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
            paramGrupoUbic.Value = TxtGrupoUbic.Text
            cmd.Parameters.Add(paramGrupoUbic)

            Dim paramUbicacion As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            paramUbicacion.Value = TxtUbicacion.Text
            cmd.Parameters.Add(paramUbicacion)

            Dim paramPrecio As New SqlParameter("@precio", SqlDbType.Money)
            ' CDbl reads the grouped text written by Llena_Campos or Calcula, such as "1,234.50"
            ' under a culture that uses those separators.
            paramPrecio.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(paramPrecio)

            Dim paramFactor As New SqlParameter("@Factor", SqlDbType.Money)
            paramFactor.Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add(paramFactor)

            Dim paramCantAvance As New SqlParameter("@CantAvance", SqlDbType.Money)
            paramCantAvance.Value = CDbl(TxtCantAvance.Text)
            cmd.Parameters.Add(paramCantAvance)

            Dim paramCantAnterior As New SqlParameter("@CantAnterior", SqlDbType.Money)
            paramCantAnterior.Value = CDbl(TxtCantAnterior.Text)
            cmd.Parameters.Add(paramCantAnterior)

            Dim paramCantAcum As New SqlParameter("@CantAcum", SqlDbType.Money)
            paramCantAcum.Value = CDbl(TxtCantAcum.Text)
            cmd.Parameters.Add(paramCantAcum)

            Dim paramTotAvance As New SqlParameter("@TotAvance", SqlDbType.Money)
            paramTotAvance.Value = CDbl(TxtTotAvance.Text)
            cmd.Parameters.Add(paramTotAvance)

            Dim paramTotAnterior As New SqlParameter("@TotAnterior", SqlDbType.Money)
            paramTotAnterior.Value = CDbl(TxtTotAnterior.Text)
            cmd.Parameters.Add(paramTotAnterior)

            Dim paramTotAcum As New SqlParameter("@TotAcum", SqlDbType.Money)
            paramTotAcum.Value = CDbl(TxtTotAcum.Text)
            cmd.Parameters.Add(paramTotAcum)


            Dim paramIdEPDetalleUbicAct As New SqlParameter("@IdEPDetalleUbicAct", SqlDbType.BigInt)
            paramIdEPDetalleUbicAct.Direction = ParameterDirection.Output


            cmd.Parameters.Add(paramIdEPDetalleUbicAct)
            cmd.ExecuteReader()
            Cierra_Coneccion()

            ' The returned Id is copied back into the box just before the form closes.
            TxtIdEPDetalleUbic.Text = paramIdEPDetalleUbicAct.Value
            Me.Close()

        Catch ex As Exception
            ' Any failure while building or running the save shows the full exception, and the
            ' form stays open.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Inicia_Usuario()

        ' If the permission check for "F18" with 3 fails, the form can still be opened and viewed,
        ' but nothing can be saved.
        If Valida_Usuario("F18", 3) = False Then
            ButtonGrabar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Totals are recomputed only when the advance box loses focus; other boxes do not trigger it.
    ''' </summary>
    Private Sub TxtCantAvance_LostFocus(sender As Object, e As EventArgs) Handles TxtCantAvance.LostFocus
        Calcula()
    End Sub

    Private Sub Calcula()

        Try

            ' Advance 15 and previous 10 give 5.0000. At price 2.50, TotAvance is 15 × 2.50 =
            ' 37.50 and TotAcum is 5 × 2.50 = 12.50. TotAcum reads the CantAcum text written just
            ' above, so the order of these lines matters.
            TxtCantAcum.Text = (CDbl(TxtCantAvance.Text) - CDbl(TxtCantAnterior.Text)).ToString("N4")
            TxtTotAvance.Text = (CDbl(TxtCantAvance.Text) * CDbl(TxtPrecio.Text)).ToString("N2")
            TxtTotAcum.Text = (CDbl(TxtCantAcum.Text) * CDbl(TxtPrecio.Text)).ToString("N2")

        Catch ex As Exception
            ' Non-numeric input shows the exception; lines after the failing one keep their
            ' earlier values.
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click

        Dim Menu_Ayuda As New FormAAyuda

        ' Overwrites the shared key with this form's name before the help form opens. This form
        ' already copied the key into TxtIdEPDetalleUbic on load, so its own row is not affected.
        VELTEVIK_LlaveActual = "FormEEPagoEditUbic"

        Menu_Ayuda.Show()


    End Sub
End Class
