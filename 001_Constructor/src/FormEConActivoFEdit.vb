' Edits one fixed-asset row of ContActivoFijo and saves it through a stored procedure. Load copies
' the shared VELTEVIK_ keys, clears the fields, checks the save permission, then fills the form
' from the row and from the person found by RUT. Leaving a figure field reruns aplicaCalculos,
' which rewrites the derived amounts on screen. The save button validates the fields and calls
' Grabar, which closes the form on success. The person and document-type pickers return their
' choice through shared VELTEVIK_ variables, so each picker resets them first. Option Compare Text
' makes the string comparisons here case-insensitive, including the TipoDoc checks in
' ButtonGrabar_Click.
Option Compare Text

Public Class FormEConActivoFEdit

    ''' <summary>
    ''' Set from VELTEVIK_AccionActual when the form loads, so later writes to the shared variable
    ''' by the picker windows do not change it.
    ''' </summary>
    Public MOD_AccionActual As String
    Public wwidmovto As Long, wwfecha As Date, widctacont As Long, wcdocumento As String
    Public wcfemision As String, wcfvence As String, wcclasificador As String, wccresultado As String, wcconciliacion As String

    ''' <summary>
    ''' Order matters here. The shared VELTEVIK_ keys are read first because windows opened from this
    ''' form overwrite them. Defaults are set before Llena_Campos, so a missing record leaves them
    ''' in place. Inicia_Usuario may then disable saving.
    ''' </summary>
    Private Sub FormEConActivoFEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MOD_AccionActual = VELTEVIK_AccionActual
        ' This key decides whether Llena_Campos queries at all. Grabar sends it as @IdAct and then
        ' replaces it with the @IdActAct output.
        TxtIdAct.Text = VELTEVIK_LlaveActual
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Puts the document and person fields in a known state before Llena_Campos runs, so a new
    ''' record (key 0) or a key with no row shows these values.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtTipoDoc.Text = ""
        ' The integer 0 is converted to the text "0", and that value fails the Val(TxtNroDoc.Text)
        ' = 0 check on save unless a number is entered.
        TxtNroDoc.Text = 0
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtRazonSocial.Text = ""

        widctacont = 0
    End Sub

    ''' <summary>
    ''' Loads at most one row for the key in TxtIdAct, then looks up the person by RUT and reformats
    ''' the money fields. With an empty or non-numeric key Val gives 0 and nothing is read.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim com As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim ds1 As New DataSet
        If Val(TxtIdAct.Text) <> 0 Then
            Abre_Coneccion(False)
            com = New SqlClient.SqlCommand
            ' String.Format has no arguments here, so the text passes through unchanged. The key
            ' goes in as a parameter, not into the SQL text.
            com.CommandText = String.Format("select * from ContActivoFijo where IdAct = @IdAct")
            com.Parameters.AddWithValue("@IdAct", TxtIdAct.Text)
            com.Connection = Conn
            dr = com.ExecuteReader()
            ' Only the first row is used. If no row matches, the defaults from Inicia_campos stay
            ' on screen.
            If dr.Read() Then

                ' The RUT comes from the caller through VELTEVIK_LlaveActual2, not from the row.
                ' Carga_Rut below then replaces the IdPer just read with the one found for that
                ' RUT, or with 0 if none is found.
                TxtRut.Text = IIf(VELTEVIK_LlaveActual2.ToString <> "", (VELTEVIK_LlaveActual2), "")
                ' IIf evaluates both branches. That is harmless here because reading a DBNull
                ' column does not throw. Numeric columns fall back to "0" so the Double
                ' conversions below always get a number.
                txtCuenta.Text = IIf(DBNull.Value.Equals(dr("Cuenta")), "", dr("Cuenta"))
                txtNumAct.Text = IIf(DBNull.Value.Equals(dr("NumActivo")), "", dr("NumActivo"))
                TxtTipoDoc.Text = IIf(DBNull.Value.Equals(dr("TipoDoc")), "", dr("TipoDoc"))
                TxtNroDoc.Text = IIf(DBNull.Value.Equals(dr("NroDoc")), "", dr("NroDoc"))
                ' A null FechaDoc shows today's date. Grabar later takes @Ano and @Mes from this
                ' picker.
                DTPFechaDoc.Value = IIf(DBNull.Value.Equals(dr("FechaDoc")), Today, dr("FechaDoc"))
                ' An empty IdPer turns into 0 when Grabar applies Val. The value is overwritten by
                ' Carga_Rut a few lines down anyway.
                TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
                txtCantidad.Text = IIf(DBNull.Value.Equals(dr("Cantidad")), "0", dr("Cantidad"))
                txtDescripcion.Text = IIf(DBNull.Value.Equals(dr("Descripcion")), "", dr("Descripcion"))
                txtValorInicial.Text = IIf(DBNull.Value.Equals(dr("ValorInicial")), "0", dr("ValorInicial"))
                txtAltas.Text = IIf(DBNull.Value.Equals(dr("Altas")), "0", dr("Altas"))
                txtFactorCM.Text = IIf(DBNull.Value.Equals(dr("FactorCM")), "0", dr("FactorCM"))
                txtCorectMone.Text = IIf(DBNull.Value.Equals(dr("CorrecMone")), "0", dr("CorrecMone"))
                txtValorActual.Text = IIf(DBNull.Value.Equals(dr("ValorActual")), "0", dr("ValorActual"))
                txtOtroValor1.Text = IIf(DBNull.Value.Equals(dr("OtroValor1")), "0", dr("OtroValor1"))
                txtOtroValor2.Text = IIf(DBNull.Value.Equals(dr("OtroValor2")), "0", dr("OtroValor2"))
                txtNuevoValor.Text = IIf(DBNull.Value.Equals(dr("NuevoValor")), "0", dr("NuevoValor"))
                ' CInt rounds the stored life values to whole numbers. aplicaCalculos reads these
                ' fields as Integer.
                txtVidaUtilAsig.Text = CInt(IIf(DBNull.Value.Equals(dr("VidaUtilAsignada")), "0", dr("VidaUtilAsignada")))
                txtVidaUtilConsumida.Text = CInt(IIf(DBNull.Value.Equals(dr("VidaUtilConsumida")), "0", dr("VidaUtilConsumida")))
                txtDepreciacionApert.Text = IIf(DBNull.Value.Equals(dr("DepreciacionApertura")), "0", dr("DepreciacionApertura"))
                txtCmDeprecAcum.Text = IIf(DBNull.Value.Equals(dr("CmDeprecAcumulada")), "0", dr("CmDeprecAcumulada"))
                txtDeprecEjercicio.Text = IIf(DBNull.Value.Equals(dr("DepreciacionDelEjercicio")), "0", dr("DepreciacionDelEjercicio"))
                txtDeprecAcum.Text = IIf(DBNull.Value.Equals(dr("TotDepreciacionAcum")), "0", dr("TotDepreciacionAcum"))
                txtValorNetoContable.Text = IIf(DBNull.Value.Equals(dr("ValorNetoContable")), "0", dr("ValorNetoContable"))
                ' Runs only when TxtRut is non-empty. Otherwise IdPer keeps the value read from
                ' the row and the name fields stay empty.
                Carga_Rut()

                'Damos formato para visualizar con 2 decimales
                txtValorInicial.Text = CType(txtValorInicial.Text, Double).ToString("N2")
                txtCorectMone.Text = CType(txtCorectMone.Text, Double).ToString("N2")
                txtValorActual.Text = CType(txtValorActual.Text, Double).ToString("N2")
                txtNuevoValor.Text = CType(txtNuevoValor.Text, Double).ToString("N2")
                txtDepreciacionApert.Text = CType(txtDepreciacionApert.Text, Double).ToString("N2")
                txtCmDeprecAcum.Text = CType(txtCmDeprecAcum.Text, Double).ToString("N2")
                txtDeprecEjercicio.Text = CType(txtDeprecEjercicio.Text, Double).ToString("N2")
                txtDeprecAcum.Text = CType(txtDeprecAcum.Text, Double).ToString("N2")
                txtValorNetoContable.Text = CType(txtValorNetoContable.Text, Double).ToString("N2")

            End If
            ' The reader is closed before Cierra_Coneccion, and this happens only on the branch
            ' where a query ran.
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every derived figure from the fields on screen and writes each back with two
    ''' decimals. Initial value, FactorCM and both life fields read 0 when they are not numeric;
    ''' additions and opening depreciation go through Val and read 0 when empty. Nothing here is
    ''' saved.
    ''' </summary>
    Private Sub aplicaCalculos()
        'Calculamos correcion monetaria
        'dvalorInicial + (PAS_Val(TxtAltas.Text)) = solo para tener la corrección monetaria de valor inicial + cualquier alta que se haya hecho 
        Dim dvalorinicial As Double = If(IsNumeric(txtValorInicial.Text), CType(txtValorInicial.Text, Double), 0)
        ' Val reads leading numeric characters and gives 0 for empty text, unlike the IsNumeric
        ' guards used for the other fields.
        Dim dAltas As Double = Val(txtAltas.Text)
        Dim dFactorcm As Decimal = If(IsNumeric(txtFactorCM.Text), CType(txtFactorCM.Text, Decimal), 0)
        Dim dcorrecMone As Double = 0
        Dim dDeprecApert As Double = Val(txtDepreciacionApert.Text)
        Dim iVidaUtilCons As Integer = If(IsNumeric(txtVidaUtilConsumida.Text), CType(txtVidaUtilConsumida.Text, Integer), 0)
        Dim iVidaUtilAsig As Integer = If(IsNumeric(txtVidaUtilAsig.Text), CType(txtVidaUtilAsig.Text, Integer), 0)
        Dim dDeprecEjercicioAnterior As Double = Val(txtDeprecEjercicio.Text)

        ' The rounding keeps three decimals, but the field shows only two, so a value such as
        ' 12.345 is written back as 12.35.
        Dim dcorrecMoneCalc As Double = System.Math.Round((dvalorinicial + dAltas) * dFactorcm / 100, 3) 'grabar exacto
        txtCorectMone.Text = dcorrecMoneCalc.ToString("N2")
        'Calculamos valor actual
        'valorInicial+correcMone+valor altas
        Dim dvalorActual As Double = dvalorinicial + dAltas + dcorrecMoneCalc
        txtValorActual.Text = dvalorActual.ToString("N2")
        'Calculamos nuevo valor
        Dim dNuevoValor As Double = dvalorActual + dcorrecMone

        txtNuevoValor.Text = dNuevoValor.ToString("N2")
        'Calculamos cm depreciacion acumulada
        Dim dCmDeprecAcumulada As Double = System.Math.Round(dDeprecApert * dFactorcm / 100, 3)

        txtCmDeprecAcum.Text = dCmDeprecAcumulada.ToString("N2")
        'Calculamos depreciacion del ejercicio 
        'depreciaAcum.=(((nuevovalor+Depreciacionapert+CMdeprecacum) / vidautilasig) * VidaUtilconsumida) * -1 
        Dim dDeprecEjercicio As Double = (((dNuevoValor + dDeprecApert + dCmDeprecAcumulada) / iVidaUtilAsig) * iVidaUtilCons) * -1 'grabar exacto
        txtDeprecEjercicio.Text = dDeprecEjercicio.ToString("N2")
        'Calculamos  Depreciaccion acumulada 
        Dim dDeprecAcum As Double = dDeprecApert + dCmDeprecAcumulada + dDeprecEjercicio
        txtDeprecAcum.Text = dDeprecAcum.ToString("N2")
        'calculamos  ValorNetoContable 
        Dim dValorNetoContable As Double = dNuevoValor + dDeprecAcum
        txtValorNetoContable.Text = dValorNetoContable.ToString("N2")
    End Sub

    ''' <summary>
    ''' Saves through TORVEREX_ContActivoFijo_Grabar. Only the entered figures and the hidden txtFactor
    ''' go to the procedure; the derived values shown on the form are not passed. On any error the
    ''' message is shown and the form stays open.
    ''' </summary>
    Private Sub Grabar()
        ' Any failure in a conversion or in the procedure call lands in the Catch, which closes
        ' the connection and leaves the form open with the user's input intact.
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_ContActivoFijo_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmyear As New SqlClient.SqlParameter("@IdAct", SqlDbType.BigInt)
            ' A new record has key 0 here. The procedure's @IdActAct output carries back the key
            ' to use afterwards.
            prmyear.Value = Val(TxtIdAct.Text)
            cmd.Parameters.Add(prmyear)

            Dim prmyear1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 20)
            prmyear1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prmyear1)

            Dim prmyear2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 20)
            prmyear2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prmyear2)

            Dim prm10 As New SqlClient.SqlParameter("@Ano", SqlDbType.BigInt)
            ' Year and month both come from the document date, not from the current date.
            prm10.Value = DTPFechaDoc.Value.Year
            cmd.Parameters.Add(prm10)

            Dim prmtimestamp As New SqlClient.SqlParameter("@Mes", SqlDbType.Int)
            prmtimestamp.Value = DTPFechaDoc.Value.Month
            cmd.Parameters.Add(prmtimestamp)

            Dim prmue As New SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
            prmue.Value = txtCuenta.Text
            cmd.Parameters.Add(prmue)

            Dim prmTipoDoc As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            prmTipoDoc.Value = TxtTipoDoc.Text
            cmd.Parameters.Add(prmTipoDoc)

            Dim prm8 As New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
            ' CInt throws on non-numeric text, and the Catch below reports it. ButtonGrabar_Click
            ' only checks that Val of this field is not 0.
            prm8.Value = CInt(TxtNroDoc.Text)
            cmd.Parameters.Add(prm8)

            Dim prmFechaDoc As New SqlClient.SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
            ' A Date value goes into a VarChar(10) parameter, so ADO.NET converts it to text
            ' before sending.
            prmFechaDoc.Value = DTPFechaDoc.Value
            cmd.Parameters.Add(prmFechaDoc)

            Dim prmtnumactivo As New SqlClient.SqlParameter("@NumActivo", SqlDbType.BigInt)
            ' ButtonGrabar_Click only rejects an empty num. activo, so non-numeric text fails here
            ' and is reported by the Catch.
            prmtnumactivo.Value = CInt(txtNumAct.Text)
            cmd.Parameters.Add(prmtnumactivo)

            Dim prm2 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            ' Val turns an empty or missing person id into 0.
            prm2.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(prm2)

            Dim prmCantidad As New SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
            ' CDbl accepts text formatted with N2 under the same culture, such as "1,234.50".
            ' Empty text throws.
            prmCantidad.Value = CDbl(txtCantidad.Text)
            cmd.Parameters.Add(prmCantidad)

            Dim prmDescripcion As New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            prmDescripcion.Value = txtDescripcion.Text
            cmd.Parameters.Add(prmDescripcion)

            Dim prmValorInicial As New SqlClient.SqlParameter("@ValorInicial", SqlDbType.Money)
            prmValorInicial.Value = CDbl(txtValorInicial.Text)
            cmd.Parameters.Add(prmValorInicial)

            Dim prmAltas As New SqlClient.SqlParameter("@Altas", SqlDbType.Money)
            prmAltas.Value = CDbl(txtAltas.Text)
            cmd.Parameters.Add(prmAltas)

            Dim prmVidaUtilAsignada As New SqlClient.SqlParameter("@VidaUtilAsignada", SqlDbType.Money)
            prmVidaUtilAsignada.Value = CDbl(txtVidaUtilAsig.Text)
            cmd.Parameters.Add(prmVidaUtilAsignada)

            Dim prmVidaUtilConsumida As New SqlClient.SqlParameter("@VidaUtilConsumida", SqlDbType.Money)
            prmVidaUtilConsumida.Value = CDbl(txtVidaUtilConsumida.Text)
            cmd.Parameters.Add(prmVidaUtilConsumida)

            Dim prmDepreciacionApertura As New SqlClient.SqlParameter("@DepreciacionApertura", SqlDbType.Money)
            prmDepreciacionApertura.Value = CDbl(txtDepreciacionApert.Text)
            cmd.Parameters.Add(prmDepreciacionApertura)

            Dim prmFactor As New SqlClient.SqlParameter("@factor", SqlDbType.Money)
            ' txtFactor is sent as @factor. The txtFactorCM value shown on screen is not part of
            ' this call.
            prmFactor.Value = CDbl(txtFactor.Text)
            cmd.Parameters.Add(prmFactor)


            Dim prmyia As New SqlClient.SqlParameter("@IdActAct", SqlDbType.BigInt)
            prmyia.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmyia)

            ' The reader is never read. The call is made only for its side effects and for the
            ' output parameter.
            cmd.ExecuteReader()

            Cierra_Coneccion()
            ' The new or existing key is copied back into TxtIdAct just before the form closes.
            TxtIdAct.Text = prmyia.Value
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Grabar1()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_ContActivoFijo_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmyear As New SqlClient.SqlParameter("@IdAct", SqlDbType.BigInt)
            prmyear.Value = Val(TxtIdAct.Text)
            cmd.Parameters.Add(prmyear)

            Dim prmyear1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 20)
            prmyear1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prmyear1)

            Dim prmyear2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 20)
            prmyear2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prmyear2)

            Dim prm10 As New SqlClient.SqlParameter("@Ano", SqlDbType.BigInt)
            prm10.Value = DTPFechaDoc.Value.Year
            cmd.Parameters.Add(prm10)

            Dim prmtimestamp As New SqlClient.SqlParameter("@Mes", SqlDbType.Int)
            prmtimestamp.Value = DTPFechaDoc.Value.Month
            cmd.Parameters.Add(prmtimestamp)

            Dim prmue As New SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
            prmue.Value = txtCuenta.Text
            cmd.Parameters.Add(prmue)

            Dim prmtnumactivo As New SqlClient.SqlParameter("@NumActivo", SqlDbType.BigInt)
            prmtnumactivo.Value = CInt(txtNumAct.Text)
            cmd.Parameters.Add(prmtnumactivo)


            Dim prmTipoDoc As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            prmTipoDoc.Value = TxtTipoDoc.Text
            cmd.Parameters.Add(prmTipoDoc)

            Dim prm8 As New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
            ' Unlike Grabar, Val is used here, so non-numeric text is sent as 0 instead of
            ' throwing.
            prm8.Value = Val(TxtNroDoc.Text)
            cmd.Parameters.Add(prm8)



            Dim prmFechaDoc As New SqlClient.SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
            prmFechaDoc.Value = DTPFechaDoc.Value
            cmd.Parameters.Add(prmFechaDoc)



            Dim prm2 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            prm2.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(prm2)

            Dim prmCantidad As New SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
            prmCantidad.Value = CDbl(txtCantidad.Text)
            cmd.Parameters.Add(prmCantidad)

            Dim prmDescripcion As New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            prmDescripcion.Value = txtDescripcion.Text
            cmd.Parameters.Add(prmDescripcion)

            Dim prmValorInicial As New SqlClient.SqlParameter("@ValorInicial", SqlDbType.Money)
            prmValorInicial.Value = CDbl(txtValorInicial.Text)
            cmd.Parameters.Add(prmValorInicial)

            Dim prmAltas As New SqlClient.SqlParameter("@Altas", SqlDbType.Money)
            prmAltas.Value = CDbl(txtAltas.Text)
            cmd.Parameters.Add(prmAltas)

            Dim prmFactorCM As New SqlClient.SqlParameter("@FactorCM", SqlDbType.Money)
            prmFactorCM.Value = CDbl(txtFactorCM.Text)
            cmd.Parameters.Add(prmFactorCM)

            Dim prmCorrecMone As New SqlClient.SqlParameter("@CorrecMone", SqlDbType.Money)
            ' The derived fields hold N2 text written by aplicaCalculos, so CDbl parses them back
            ' using the same culture.
            prmCorrecMone.Value = CDbl(txtCorectMone.Text)
            cmd.Parameters.Add(prmCorrecMone)

            Dim prmValorActual As New SqlClient.SqlParameter("@ValorActual", SqlDbType.Money)
            prmValorActual.Value = CDbl(txtValorActual.Text)
            cmd.Parameters.Add(prmValorActual)

            Dim prmOtroValor1 As New SqlClient.SqlParameter("@OtroValor1", SqlDbType.Money)
            prmOtroValor1.Value = CDbl(txtOtroValor1.Text)
            cmd.Parameters.Add(prmOtroValor1)

            Dim prmOtroValor2 As New SqlClient.SqlParameter("@OtroValor2", SqlDbType.Money)
            prmOtroValor2.Value = CDbl(txtOtroValor2.Text)
            cmd.Parameters.Add(prmOtroValor2)

            Dim prmNuevovalor As New SqlClient.SqlParameter("@NuevoValor", SqlDbType.Money)
            prmNuevovalor.Value = CDbl(txtNuevoValor.Text)
            cmd.Parameters.Add(prmNuevovalor)

            Dim prmVidaUtilAsignada As New SqlClient.SqlParameter("@VidaUtilAsignada", SqlDbType.Money)
            prmVidaUtilAsignada.Value = CDbl(txtVidaUtilAsig.Text)
            cmd.Parameters.Add(prmVidaUtilAsignada)

            Dim prmVidaUtilConsumida As New SqlClient.SqlParameter("@VidaUtilConsumida", SqlDbType.Money)
            prmVidaUtilConsumida.Value = CDbl(txtVidaUtilConsumida.Text)
            cmd.Parameters.Add(prmVidaUtilConsumida)

            Dim prmDepreciacionApertura As New SqlClient.SqlParameter("@DepreciacionApertura", SqlDbType.Money)
            prmDepreciacionApertura.Value = CDbl(txtDepreciacionApert.Text)
            cmd.Parameters.Add(prmDepreciacionApertura)

            Dim prmDepreciacionEjercicio As New SqlClient.SqlParameter("@DepreciacionDelEjercicio", SqlDbType.Money)
            prmDepreciacionEjercicio.Value = CDbl(txtDeprecEjercicio.Text)
            cmd.Parameters.Add(prmDepreciacionEjercicio)


            Dim prmTotalDeprecAcum As New SqlClient.SqlParameter("@TotDepreciacionAcum", SqlDbType.Money)
            prmTotalDeprecAcum.Value = CDbl(txtDeprecAcum.Text)
            cmd.Parameters.Add(prmTotalDeprecAcum)

            Dim prmValorNetoContable As New SqlClient.SqlParameter("@ValorNetoContable", SqlDbType.Money)
            prmValorNetoContable.Value = CDbl(txtValorNetoContable.Text)
            cmd.Parameters.Add(prmValorNetoContable)

            Dim prmyia As New SqlClient.SqlParameter("@IdActAct", SqlDbType.BigInt)
            prmyia.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmyia)

            cmd.ExecuteReader()

            Cierra_Coneccion()
            TxtIdAct.Text = prmyia.Value
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs during Load, after the defaults and before the record is read. Only the save button is
    ''' affected; the figure fields stay editable.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If Not (Valida_Usuario("H1", 3)) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every loss of focus, even when the RUT has not changed. With text present, that
    ''' means a new query each time, and a "Persona No existe." message each time the lookup fails.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        Carga_Rut()
    End Sub

    ''' <summary>
    ''' Looks up the person for the RUT on screen and fills IdPer, name and company name. Empty RUT
    ''' text skips everything.
    ''' </summary>
    Private Sub Carga_Rut()
        If TxtRut.Text <> "" Then
            ' The RUT text is replaced by ChequeaRut's result before the query, so the lookup and
            ' the saved form both use that value.
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion(False)
            Dim com As SqlClient.SqlCommand
            com = New SqlClient.SqlCommand
            ' The empty third argument is fixed. Only client, company and RUT vary.
            com.CommandText = String.Format("exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut")
            com.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            com.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            com.Parameters.AddWithValue("@rut", TxtRut.Text & "")
            com.Connection = Conn
            Dim dr As SqlClient.SqlDataReader
            dr = com.ExecuteReader()
            ' Only the first returned row is used.
            If dr.Read() Then
                TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
                TxtRazonSocial.Text = IIf(DBNull.Value.Equals(dr("RazonSocial")), "", dr("RazonSocial"))

            Else
                MsgBox("Persona No existe.")
                ' IdPer is set to 0 so Grabar sends @idper 0 instead of keeping the id of a
                ' previous person.
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
                TxtRazonSocial.Text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' The help window is opened non-modally and given this form's name through
    ''' VELTEVIK_LlaveActual. That overwrites the key Load read earlier, which is why Load reads it
    ''' first.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEConActivoFEdit"
        f.Show()
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim F As New FormBPersonas
        ' The selection comes back through shared VELTEVIK_ variables. VELTEVIK_varnum1, VELTEVIK_varstr1 and
        ' VELTEVIK_varstr2 are reset first, so closing without a choice writes 0 and empty text into
        ' id, RUT and name; VELTEVIK_varstr4 keeps whatever it held.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut.Text
        F.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtRazonSocial.Text = VELTEVIK_varstr4
    End Sub

    ''' <summary>
    ''' VELTEVIK_varstr1 is cleared first, so closing the picker without a choice empties
    ''' TxtTipoDoc. The 1 stored in VELTEVIK_LlaveActual is converted to text.
    ''' </summary>
    Private Sub ButtonAyudaTipoDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaTipoDoc.Click
        Dim F As New FormBTipoDocCont
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 1
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        TxtTipoDoc.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure with a message. Only empty text is
    ''' tested for Cantidad and num. activo, so non-numeric entries reach Grabar and fail inside its
    ''' Catch.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        If txtCuenta.Text = "" Then
            MsgBox("Debe especificar Cuenta Contable.")
            Exit Sub
        End If
        ' With Option Compare Text this comparison ignores case. For example, "TR.REMU" also skips
        ' the RUT, document type and number checks.
        If TxtTipoDoc.Text <> "Tr.Costo Obra" And TxtTipoDoc.Text <> "Tr.Remu" Then
            If TxtRut.Text = "" Then
                MsgBox("Debe especificar RUT.")
                Exit Sub
            End If
            If TxtTipoDoc.Text = "" Then
                MsgBox("Debe especificar Tipo de Documento.")
                Exit Sub
            End If
            ' Val("") and Val("abc") are both 0, so either is rejected here. Text such as "12x"
            ' passes as 12 and then fails CInt in Grabar.
            If Val(TxtNroDoc.Text) = 0 Then
                MsgBox("Debe especificar NºDocumento.")
                Exit Sub
            End If
        End If
        If txtCantidad.Text = "" Then
            MsgBox("No puede especificar valores en campo cantidad.")
            Exit Sub
        End If
        If txtNumAct.Text = "" Then
            MsgBox("No puede especificar valores en campo num. activo")
            Exit Sub
        End If
        Grabar()
    End Sub

    ''' <summary>
    ''' Non-numeric text is cleared without recalculating, so the derived fields keep their old
    ''' values until a later field triggers aplicaCalculos, which then reads this empty field as 0.
    ''' IsNumeric accepts N2-formatted text such as "1,234.50".
    ''' </summary>
    Private Sub txtValorInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorInicial.LostFocus
        If Not IsNumeric(txtValorInicial.Text) Then
            MsgBox("Ingrese solo números")
            txtValorInicial.Clear()
        Else
            aplicaCalculos()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the initial value. Once cleared, the Val in aplicaCalculos and the CDbl in
    ''' Grabar see empty text here.
    ''' </summary>
    Private Sub txtAltas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltas.LostFocus
        If Not IsNumeric(txtAltas.Text) Then
            MsgBox("Ingrese solo números")
            txtAltas.Clear()
        Else
            aplicaCalculos()
        End If
    End Sub


    ''' <summary>
    ''' A fractional entry passes IsNumeric, but aplicaCalculos converts it to Integer with CType,
    ''' which rounds it.
    ''' </summary>
    Private Sub txtVidaUtilAsig_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVidaUtilAsig.LostFocus
        If Not IsNumeric(txtVidaUtilAsig.Text) Then
            MsgBox("Ingrese solo números")
            txtVidaUtilAsig.Clear()
        Else
            aplicaCalculos()
        End If
    End Sub

    Private Sub txtVidaUtilConsumida_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVidaUtilConsumida.LostFocus
        If Not IsNumeric(txtVidaUtilConsumida.Text) Then
            MsgBox("Ingrese solo números")
            txtVidaUtilConsumida.Clear()
        Else
            aplicaCalculos()
        End If
    End Sub

    ''' <summary>
    ''' The value can be negative, and the calculation keeps its sign. In the worked example, -300
    ''' gives a CM depreciation of -15.
    ''' </summary>
    Private Sub txtDepreciacionApert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepreciacionApert.LostFocus
        If Not IsNumeric(txtDepreciacionApert.Text) Then
            MsgBox("Ingrese solo números")
            txtDepreciacionApert.Clear()
        Else
            aplicaCalculos()
        End If
    End Sub

    Private Sub txtFactorCM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFactorCM.LostFocus
        If Not IsNumeric(txtFactorCM.Text) Then
            MsgBox("Ingrese solo números")
            txtFactorCM.Clear()
        Else
            aplicaCalculos()
        End If
    End Sub

End Class
