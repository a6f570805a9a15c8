' Loads extra base lines for a payroll period from a stored procedure and holds a set of
' independent field checks for contribution data, covering pension regime, days worked, personnel
' movement, taxable income and health or accident contributions. The data loader is the only
' instance method and the only code that uses the connection string field. Each check is Shared,
' keeps no state and can run in any order. The Boolean checks report pass or fail. The String
' checks return the message for the first rule that matches, or Nothing when the line passes, so
' callers must treat Nothing as success.
Imports System.Drawing.Printing
Imports EXCEL = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports Newtonsoft.Json
Public Class DocusPrev
    ''' <summary>
    ''' The value is read from VELTEVIK_Coneccion when the instance is created, so a later change to
    ''' that value does not reach an existing object.
    ''' </summary>
    Dim cnn_bd As String = VELTEVIK_Coneccion

    ''' <summary>
    ''' All nine arguments go unchanged to the stored procedure. Any exception shows a message box
    ''' and returns Nothing instead of a DataSet, so callers must check for Nothing before reading
    ''' tables.
    ''' </summary>
    Public Function GeneraLinas_Base_Adicionales_01(ByVal TipoPago As String, ByVal CodMutual As String, ByVal SucPagoMutual As Integer, ByVal CodCaja As String, ByVal Cliente As String, ByVal Empresa As String, ByVal anio As Integer, ByVal mes As Integer, ByVal cresultado As String) As DataSet
        Dim dts As New DataSet
        Try
            Dim cnn As New SqlClient.SqlConnection(cnn_bd)
            Dim cms As New SqlClient.SqlCommand("TORVEREX_RemFicha_Lineas_Base_01Especiales", cnn)
            Dim dtp As New SqlClient.SqlDataAdapter
            cms.CommandType = CommandType.StoredProcedure
            With cms.Parameters
                .AddWithValue("@TipoPago", SqlDbType.VarChar).Value = TipoPago
                .AddWithValue("@CodMutual", SqlDbType.VarChar).Value = CodMutual
                .AddWithValue("@SucPagoMutual", SqlDbType.Int).Value = SucPagoMutual
                .AddWithValue("@Codcaja", SqlDbType.VarChar).Value = CodCaja
                .AddWithValue("@Cliente", SqlDbType.VarChar).Value = Cliente
                .AddWithValue("@Empresa", SqlDbType.VarChar).Value = Empresa
                .AddWithValue("@Ano", SqlDbType.Int).Value = anio
                .AddWithValue("@Mes", SqlDbType.Int).Value = mes
                .AddWithValue("@cresultado", SqlDbType.VarChar).Value = cresultado
            End With
            ' CommandTimeout is in seconds, so long-running procedures are allowed to finish.
            cms.CommandTimeout = 15000
            dtp.SelectCommand = cms
            ' Fill opens the closed connection itself and closes it again afterward, which is why
            ' no Open call appears here.
            dtp.Fill(dts)
            Return dts
        Catch ex As Exception
            MsgBox("Error al procesar fichas :" & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Passes only non-numeric text. For example, "123" gives False and "Ana" gives True.
    ''' </summary>
    Public Shared Function validacion_1(ByVal nombre As String) As Boolean

        If IsNumeric(nombre) = True Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Splits on single spaces and needs an exact, case-sensitive match of one token. For example,
    ''' codes "01 05 07" with "05" gives True, but with "5" gives False.
    ''' </summary>
    Public Shared Function validacion_codigos(ByVal codigos As String, ByVal valor_valida As String) As Boolean

        Dim separa As String()

        separa = codigos.Split(" "c)

        For Each valor As String In separa

            If valor = valor_valida Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function validacion_9(ByRef periodo As Integer) As Boolean
        ' Month and year are joined as text with no zero padding. March 2024 becomes 32024 and
        ' December 2024 becomes 122024, so periodo must be built the same way to match.
        Dim fecha_veltevik As Integer = Convert.ToInt32(Convert.ToString(VELTEVIK_Fecha.Month) & Convert.ToString(VELTEVIK_Fecha.Year))
        If periodo <> fecha_veltevik Then
            Return False
        End If
        Return True
    End Function
    '22
    Public Shared Function validacion_22(ByVal monto_asig_fam As Integer, ByVal dias_trabajados As Integer, ByVal mov_personal As Integer) As String
        ' All four conditions must hold. For example, amount 700000, 0 days and movement 1 returns
        ' the message, while movement 3 or 6 returns Nothing.
        If monto_asig_fam > 620000 And dias_trabajados = 0 And mov_personal <> 3 And mov_personal <> 6 Then
            Return " Monto superior a $620.000, Días trabajados(13) = 0 Movimiento de Personal(15) <> 3 ó 6, Descuento Carga Familiar > 0"
        End If
        Return Nothing
    End Function
    Public Shared Function validacion_27(ByVal regimen_prev As String, ByVal tipo_trabajador As Integer, ByVal dias_trabajados As Integer, ByVal renta_imponible As Integer, ByVal cot_obligatoria As String, ByVal cot_trab_pesado As Integer, ByVal seg_inv_veltevik As Integer) As String
        ' The outer test splits on whether taxable income is positive. The AFP contribution checks
        ' run only when it is not positive, and the regime-consistency checks run only when it is.
        If Not (renta_imponible > 0) Then
            ' cot_obligatoria is a String compared to a number, so VB converts it at run time, and
            ' non-numeric text throws an InvalidCastException. For example, AFP, type 1, 30 days,
            ' income 0 and "5000" returns this first message.
            If regimen_prev = "AFP" And tipo_trabajador <> 2 And dias_trabajados > 0 And renta_imponible = 0 And cot_obligatoria > 0 Then
                Return " Regimen Previsional(11) = AFP, Tipo de trabajador (12) <> 2, días trabajados (13) > 0, RI AFP(26) = 0, Cotizaciones Obligatorias(28) > 0"
            End If
            If regimen_prev = "AFP" And tipo_trabajador <> 2 And dias_trabajados > 0 And renta_imponible = 0 And cot_trab_pesado > 0 Then
                Return " Regimen Previsional(11) = AFP, Tipo de trabajador(12) <> 2, días trabajadores (13) > 0, RI AFP(26) = 0, Cotización Trabajo Pesado (39) > 0"
            End If
        Else
            ' Example: INP with income 500000 returns the INP message before any AFP check runs.
            If regimen_prev = "INP" And renta_imponible > 0 Then
                Return " Regimen Previsional(11) = INP > 0, RI AFP(26) >0"
            End If
            If regimen_prev = "AFP" And tipo_trabajador = 2 And dias_trabajados > 0 And renta_imponible > 0 Then
                Return " Regimen Previsional (11) = AFP, Tipo de trabajador (12) = 2, días trabajados (13) > 0, RI AFP = 0"
            End If
            If regimen_prev = "AFP" And tipo_trabajador <> 2 And dias_trabajados > 0 And renta_imponible = 0 And seg_inv_veltevik > 0 Then
                Return " Regimen Previsional (11) = AFP, Tipo de trabajador (12) < > 2, días trabajados (13) > 0, RI AFP = 0, Cotización VELTEVIK > 0"
            End If
            If renta_imponible < 0 Then
                Return " Monto negativo o alfanúmerico"
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks are tried in order, and the first match wins. AFP, type 2, 30 days and "1000" returns
    ''' the first message. The INP branch ignores worker type.
    ''' </summary>
    Public Shared Function validacion_28(ByVal regimen_prev As String, ByVal tipo_trabajador As Integer, ByVal dias_trabajados As Integer, ByVal cot_obligatoria As String) As String
        If regimen_prev = "AFP" And tipo_trabajador = 2 And dias_trabajados > 0 And cot_obligatoria > 0 Then
            Return " Regimen Previsional (11) = AFP, Tipo de trabajador (12) = 2, días trabajados (13) > 0, Cotizaciones Obligatorias (28) > 0"
        ElseIf regimen_prev = "INP" And dias_trabajados > 0 And cot_obligatoria > 0 Then
            Return " Regimen Previsional (campo 11) = INP, días trabajados(Campo 13)> 0, Cotizaciones Obligatorias > 0"
        ElseIf cot_obligatoria < 0 Then
            Return " Monto negativo o alfanúmerico"
        End If
        Return Nothing
    End Function

    Public Shared Function validacion_29(ByVal dias_trabajados As Integer, ByVal mov_personal As Integer, ByVal seg_inv_veltevik As Integer, ByVal regimen_prev As String, ByVal tipo_trabajador As Integer, ByVal renta_imponible As Integer) As String
        ' A zero-day line with movement 3 or 6 must still carry an VELTEVIK contribution.
        If dias_trabajados = 0 And (mov_personal = 3 Or mov_personal = 6) And seg_inv_veltevik = 0 Then
            Return " Días trabajados(13) = 0, Mov. De Personal(15) = 3 ó 6, VELTEVIK = 0"
        End If
        ' Runs only when the zero-day movement rule above did not fire. For example, AFP, type 1,
        ' 0 days, movement 6, income 0 and contribution 100 returns this message.
        If regimen_prev = "AFP" And tipo_trabajador <> 2 And dias_trabajados = 0 And mov_personal <> 3 And renta_imponible = 0 And seg_inv_veltevik > 0 Then
            Return " Regimen Previsional(11) = AFP, Tipo de trabajador(12) <> 2, días trabajados(13) = 0, Mov. De Personal(15) <> 3 y/o, Renta Imponible AFP(27) = 0, Cotización VELTEVIK(29) > 0"
        End If
        If renta_imponible < 0 Then
            Return " Monto negativo o alfanúmerico"
        End If
        Return Nothing
    End Function
    Public Shared Function validacion_64(ByVal reg_prov As String, ByVal tipo_trabajador As Integer, ByVal dias_trabajados As Integer, ByVal renta_imponible As Integer, ByVal coti_fonasa As Integer, ByVal coti_acci_trabajo As Integer, ByVal cargas_familiares As Integer) As String
        ' Only this first rule depends on regime and worker type. The later branches apply to any
        ' regime with positive days and zero income, and they are checked in order. For example,
        ' AFP, 20 days, income 0, Fonasa 0 and accident 300 returns the accident message.
        If reg_prov = "INP" And tipo_trabajador <> 2 And dias_trabajados > 0 And renta_imponible = 0 Then
            Return " Regimen Previsional(11)= INP, Tipo de Trabajador(12) <> 2, días trabajados(13)> 0, RI INP = 0"
        ElseIf dias_trabajados > 0 And renta_imponible = 0 And coti_fonasa > 0 Then
            Return " Días trabajados(13) > 0, Renta imponible = 0, Cotización Fonasa(70)> 0"
        ElseIf dias_trabajados > 0 And renta_imponible = 0 And coti_acci_trabajo > 0 Then
            Return " Días trabajados(13) > 0, RI INP = 0, cotización Accidente del trabajo(72)> 0"
        ElseIf dias_trabajados > 0 And renta_imponible = 0 And cargas_familiares > 0 Then
            Return " 'Días trabajados(13) > 0, RI INP = 0, Cargas familiares(73) > 0"
        ElseIf renta_imponible < 0 Then
            Return " Monto negativo o alfanúmerico"
        End If
        Return Nothing
    End Function
    Public Shared Function validacion_65(ByVal reg_prov As String, ByVal tipo_trabajador As Integer, ByVal dias_trabajados As Integer, ByVal coti_oblig_inp As Integer) As String
        ' The negative-amount message appears only when the AFP rule did not match.
        If reg_prov = "AFP" And tipo_trabajador = 2 And dias_trabajados > 0 And coti_oblig_inp = 0 Then
            Return " Régimen Previsional(11) = AFP, Tipo de trabajador(12) = 2, días trabajados(13) > 0, Cotización Obligatoria INP = 0"
        ElseIf coti_oblig_inp < 0 Then
            Return " Datos no numéricos, monto negativo"
        End If
        Return Nothing
    End Function
    Public Shared Function validacion_71(ByVal acc_trabajo_isl As Integer, ByVal cod_mutual As String, ByVal cot_acc_trabajo_mut As Integer) As String
        ' The mutual code must be exactly "00" as text, so "0" skips this branch and falls through
        ' to the numeric check.
        If acc_trabajo_isl = 0 And cod_mutual = "00" And cot_acc_trabajo_mut > 0 Then
            Return " Cotización Acc. Del Trabajo A ISL = 0, Código Mutual(96) = 0, Cotiz. Acc. Trabajo (Mutual)(98) > 0"
        ElseIf Not IsNumeric(cod_mutual) OrElse CDbl(cod_mutual) < 0 Then
            Return " Datos no numéricos, monto negativo"
        End If
        Return Nothing
    End Function

    Public Shared Function validacion_77(ByVal ri_isapre As Integer, ByVal cot_oblig_isapre As Integer, ByVal cot_adi_vol As Integer, ByVal cot_inst_salud As String) As String
        ' A positive Isapre income with a zero mandatory contribution returns the first message
        ' regardless of the additional contribution.
        If ri_isapre > 0 And cot_oblig_isapre = 0 Then
            Return " RI Isapre(77) > 0, Cotizaciones Obligatorias(80) =0"
        ElseIf ri_isapre > 0 And cot_oblig_isapre = 0 And cot_adi_vol > 0 Then
            Return " RI Isapre > 0, Cotizaciones Obligatorias(80) y/o Cotización adicional(81)> 0"
        ElseIf ri_isapre < 0 Then
            Return " Monto negativo o alfanúmerico"
        End If
        Return Nothing
    End Function
    Public Shared Function validacion_80(ByVal dias_trabajados As Integer, ByVal cod_inst_salud As String, ByVal coti_obli_isapre As Integer) As String
        ' Code "07" is compared as text. For example, 30 days, code "07" and contribution 5000
        ' skips the first two branches and returns the third message. With code "03" and
        ' contribution 0, it returns the first.
        If dias_trabajados > 0 And cod_inst_salud <> "07" And coti_obli_isapre = 0 Then
            Return " Días trabajados (campo 13) > 0, Cód. Inst. de Salud <> 07, Cotización obligatoria Isapre = 0"
        ElseIf dias_trabajados = 0 And coti_obli_isapre > 0 Then
            Return " Días trabajados (campo 13) = 0, Cotización obligatoria Isapre > 0"
        ElseIf dias_trabajados > 0 And cod_inst_salud = "07" And coti_obli_isapre > 0 Then
            Return " Días trabajados (campo 13) > 0, Cód. Inst. de Salud (campo 75) = 07, Cotización obligatoria Isapre > 0"
        End If
        Return Nothing
    End Function
End Class
