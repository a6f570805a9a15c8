' Sends one worker record, passed in entirely as strings, to the stored procedure
' TORVEREX_ValidaImportaFichas and returns the short code that the procedure writes to its
' @validacion output. Grabar converts each string to the SQL type of its parameter. Numbers that
' do not parse become 0 and dates that do not parse become the current date and time, so a blank
' field never stops the call from being built. The order of calls is fixed: show the wait cursor,
' call Abre_Coneccion, build and run the command on the shared Conn, call Cierra_Coneccion, then
' restore the cursor. That cleanup runs on the success path and again in the Catch. Any exception
' is shown in a message box and becomes an empty return value.
Option Strict Off
Option Explicit On
Imports System.data.sqlclient
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class FormEFichaImporta
    Inherits System.Windows.Forms.Form

    Private Function Grabar(ByVal Cliente As String, ByVal Empresa As String, ByVal IdFicha As String, _
                            ByVal NFicha As String, ByVal IdPer As String, ByVal Rut As String, _
                            ByVal Nombre As String, ByVal Mes As String, ByVal Ano As String, _
                            ByVal Apellido1 As String, ByVal Apellido2 As String, ByVal Nombres As String, _
                            ByVal FNacimiento As String, ByVal Nacionalidad As String, ByVal Estudios As String, _
                            ByVal ECivil As String, ByVal Sexo As String, ByVal SMilitar As String, ByVal Estado As String, _
                            ByVal FPago As String, ByVal ValeVista As String, ByVal Banco As String, ByVal Sucursal As String, _
                            ByVal NCuenta As String, ByVal AFP As String, ByVal PorcFondoAFP As String, _
                            ByVal PorcAdicAFP As String, ByVal CCotVolAFP As String, ByVal MonedaCotVolAFP As String, _
                            ByVal PorcCotVolAFP As String, ByVal CINP As String, ByVal PorcCotINP As String, _
                            ByVal CodExCaja As String, ByVal CodRegImpo As String, ByVal CIsapre As String, _
                            ByVal Isapre As String, ByVal PorcIsapre As String, ByVal PesosIsapre As String, _
                            ByVal UFIsapre As String, ByVal CLey18566 As String, ByVal PorcLey18566 As String, _
                            ByVal PesosLey18566 As String, ByVal CCajaComp As String, ByVal CajaComp As String, _
                            ByVal Obra As String, ByVal Labor As String, ByVal Cargo1 As String, _
                            ByVal Area As String, ByVal Partida As String, ByVal Recurso As String, _
                            ByVal TipoDeposito As String, ByVal Formapagorem As String, ByVal ValeVista1 As String, ByVal TipoCuenta As String, _
                            ByVal CodINE As String, ByVal TipoMO As String, ByVal NumTarjeta As String, _
                            ByVal FichaPrivada As String, ByVal FIVaca As String, ByVal AnoOEmp As String, _
                            ByVal VacProg As String, ByVal DiasVaca As String, ByVal FIngreso As String, _
                            ByVal FTermContrato As String, ByVal FContratoVig As String, ByVal FInicioContra As String, ByVal CertSueldo As String, _
                            ByVal CertHono As String, ByVal CerHonSA As String, ByVal CAFP As String, _
                            ByVal NombreAreaAct As String, ByVal NombrePartidaAct As String, _
                            ByVal IdRec As String, ByVal TipoTrabajador As String, ByVal CodAfp As String, _
                            ByVal CodAfpPrevired As String, ByVal CodIsapre As String, ByVal CodIsaprePrev As String, _
                            ByVal CodCaja As String, ByVal CodCajaPrev As String, ByVal NombrePTP As String, ByVal PorcenPTP As String, _
                            ByVal AfiliadoVoluntario As String, ByVal NumFun As String, ByVal RutPagadorSub As String, _
                            ByVal PagadorSubsidio As String, ByVal TipoPlazoContrato As String, ByVal Cresultado As String, _
                            ByVal DerechoSegCesantia As String, ByVal CotVolInp As String, ByVal AporSustTasa As String, _
                            ByVal AporSustNumPer As String, ByVal AporSustDesde As String, ByVal AporSustHasta As String, _
                            ByVal TramoAsigFam As String, ByVal MayorEdad As String, ByVal ContratoAdicional As String, _
                            ByVal CentralizaGeneral As String, _
                            ByVal TrabajadorJoven As String, _
                            ByVal IngresoVacaciones As String, ByVal FhastaVacaciones As String, ByVal DiasCorridoVaca As String, ByVal DiasVacaCorre As String,
                            ByVal DiasVacaTomados As String, ByVal SaldoDiasVaca As String, ByVal EsContratoAdicional As String, ByVal IdSucursal As String, ByVal TotalCargas As String, _
                            ByVal InstitucionAPVIndiv As String, ByVal CodsAPVIndiv As String, ByVal NumContratoAPVIndiv As String, _
                            ByVal FormaPagoAPVIndiv As String, ByVal MontoAPVIndiv As String, ByVal MontoAPVUFIndiv As String, ByVal MontoAPVPorcIndiv As String, _
                            ByVal InstitucionAPVColecTraba As String, ByVal CodsAPVColecTraba As String, ByVal NumContratoAPVColecTraba As String, _
                            ByVal FormaPagoAPVColecTraba As String, ByVal MontoAPVColecTraba As String, ByVal MontoAPVUFColecTraba As String, ByVal MontoAPVPorcColecTraba As String, _
                            ByVal InstitucionAPVColecEmp As String, ByVal CodsAPVColecEmp As String, ByVal NumContratoAPVColecEmp As String, _
                            ByVal FormaPagoAPVColecEmp As String, ByVal MontoAPVColecEmp As String, ByVal MontoAPVUFColecEmp As String, ByVal MontoAPVPorcColecEmp As String, _
                            ByVal InstitucionAPVDepConv As String, ByVal CodsAPVDepConv As String, ByVal NumContratoAPVDepConv As String, _
                            ByVal FormaPagoAPVDepConv As String, ByVal MontoAPVDepConv As String, ByVal MontoAPVUFDepConv As String, ByVal MontoAPVPorcDepConv As String, _
                            ByVal InstitucionAPVIndiv2 As String, ByVal CodsAPVIndiv2 As String, ByVal NumContratoAPVIndiv2 As String, _
                            ByVal FormaPagoAPVIndiv2 As String, ByVal MontoAPVIndiv2 As String, ByVal MontoAPVUFIndiv2 As String, ByVal MontoAPVPorcIndiv2 As String, _
                            ByVal Cgratificacion As String, ByVal Estratero As String, ByVal unidad As String, ByVal factor As String, _
                            ByVal unidad2 As String, ByVal afpsc As String, ByVal codafpsc As String, ByVal validacion As String) As String

        ' The Try starts before the connection call, so a failure to open the connection also ends
        ' in the Catch and yields an empty string.
        Try
            ' The form's cursor is set before any database work and is put back just before each
            ' of the two Return statements, so it never stays as a wait cursor after this function
            ' exits.
            Cursor = Cursors.WaitCursor
            ' The command below is created on Conn, so this connection call has to come before it.
            ' Cierra_Coneccion is its counterpart on both exit paths.
            Abre_Coneccion(False)
            ' Holds the output value between running the command and closing the connection, so
            ' the result can be returned after cleanup.
            Dim validacion1 As String

            ' With CommandType.StoredProcedure, SqlClient calls the procedure by name and binds
            ' every parameter by its name. The order in which parameters are added below therefore
            ' does not matter. Each quoted name must match a procedure parameter exactly, or
            ' execution throws and the Catch returns an empty string.
            Dim Comm As New sqlclient.SqlCommand("TORVEREX_ValidaImportaFichas", Conn)
            Comm.CommandType = CommandType.StoredProcedure

            ' Text parameters get the argument string unchanged. The size given to a VarChar
            ' parameter caps how many characters are sent, so a 14-character Cliente arrives as
            ' its first 10 characters and is not rejected. If an argument is Nothing, SqlClient
            ' sends no value for that parameter, so the procedure uses its default or raises an
            ' error that lands in the Catch.
            Dim Param0 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            Param0.Value = Cliente
            Comm.Parameters.Add(Param0)

            Dim Param1 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            Param1.Value = Empresa
            Comm.Parameters.Add(Param1)

            ' IsNumeric guards the conversion: "125" becomes 125, while "", Nothing or "N/A"
            ' become 0. CLng rounds fractional text to the nearest whole number with ties to even,
            ' so "7.5" becomes 8 and "6.5" becomes 6. Both IsNumeric and CLng read the decimal and
            ' group separators of the current culture. Text that passes IsNumeric but is too large
            ' for a Long makes CLng overflow, and that ends in the Catch.
            Dim Param2 As New SqlClient.SqlParameter("@IdFicha", SqlDbType.BigInt)
            Param2.Value = CLng(IIf(IsNumeric(IdFicha), IdFicha, 0))
            Comm.Parameters.Add(Param2)

            Dim Param3 As New SqlClient.SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            Param3.Value = NFicha
            Comm.Parameters.Add(Param3)

            ' Follows the same numeric rule as @IdFicha, so a blank person id is sent as 0 and not
            ' as NULL.
            Dim Param4 As New SqlClient.SqlParameter("@IdPer", SqlDbType.BigInt)
            Param4.Value = CLng(IIf(IsNumeric(IdPer), IdPer, 0))
            Comm.Parameters.Add(Param4)

            ' The Rut text goes through without any format check, capped at 30 characters.
            Dim Param5 As New SqlClient.SqlParameter("@Rut", SqlDbType.VarChar, 30)
            Param5.Value = Rut
            Comm.Parameters.Add(Param5)

            Dim Param6 As New SqlClient.SqlParameter("@Nombre", SqlDbType.VarChar, 50)
            Param6.Value = Nombre
            Comm.Parameters.Add(Param6)

            ' The month is parsed with CInt and has no range check here, so "13" is sent as 13 and
            ' a blank month as 0.
            Dim Param7 As New SqlClient.SqlParameter("@Mes", SqlDbType.Int)
            Param7.Value = CInt(IIf(IsNumeric(Mes), Mes, 0))
            Comm.Parameters.Add(Param7)

            ' The year follows the month's rule: "2024" becomes 2024 and any non-numeric text
            ' becomes 0.
            Dim Param8 As New SqlClient.SqlParameter("@Ano", SqlDbType.Int)
            Param8.Value = CInt(IIf(IsNumeric(Ano), Ano, 0))
            Comm.Parameters.Add(Param8)

            ' The name parts have different caps: both surnames get 20 characters and the given
            ' names get 25. Longer text is cut, not refused.
            Dim Param10 As New SqlClient.SqlParameter("@Apellido1", SqlDbType.VarChar, 20)
            Param10.Value = Apellido1
            Comm.Parameters.Add(Param10)

            Dim Param11 As New SqlClient.SqlParameter("@Apellido2", SqlDbType.VarChar, 20)
            Param11.Value = Apellido2
            Comm.Parameters.Add(Param11)

            Dim Param12 As New SqlClient.SqlParameter("@Nombres", SqlDbType.VarChar, 25)
            Param12.Value = Nombres
            Comm.Parameters.Add(Param12)

            ' Dates are validated with IsDate using the current culture. Any text that is not a
            ' date, blank included, is replaced by Now, the current date and time. A missing birth
            ' date is therefore sent as today and not as NULL. For example, "1980-13-01" fails
            ' IsDate because there is no month 13, so today's date is sent.
            Dim Param13 As New SqlClient.SqlParameter("@FNacimiento", SqlDbType.DateTime)
            Param13.Value = CDate(If(IsDate(FNacimiento), FNacimiento, Now))
            Comm.Parameters.Add(Param13)

            ' The descriptive fields from here to @NCuenta are sent as free text capped at 20
            ' characters, except @ValeVista, which allows 30.
            Dim Param14 As New SqlClient.SqlParameter("@Nacionalidad", SqlDbType.VarChar, 20)
            Param14.Value = Nacionalidad
            Comm.Parameters.Add(Param14)

            Dim Param15 As New SqlClient.SqlParameter("@Estudios", SqlDbType.VarChar, 20)
            Param15.Value = Estudios
            Comm.Parameters.Add(Param15)

            Dim Param16 As New SqlClient.SqlParameter("@ECivil", SqlDbType.VarChar, 20)
            Param16.Value = ECivil
            Comm.Parameters.Add(Param16)

            Dim Param17 As New SqlClient.SqlParameter("@Sexo", SqlDbType.VarChar, 20)
            Param17.Value = Sexo
            Comm.Parameters.Add(Param17)

            Dim Param18 As New SqlClient.SqlParameter("@SMilitar", SqlDbType.VarChar, 20)
            Param18.Value = SMilitar
            Comm.Parameters.Add(Param18)

            Dim Param19 As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 20)
            Param19.Value = Estado
            Comm.Parameters.Add(Param19)

            Dim Param20 As New SqlClient.SqlParameter("@FPago", SqlDbType.VarChar, 20)
            Param20.Value = FPago
            Comm.Parameters.Add(Param20)

            Dim Param21 As New SqlClient.SqlParameter("@ValeVista", SqlDbType.VarChar, 30)
            Param21.Value = ValeVista
            Comm.Parameters.Add(Param21)

            Dim Param22 As New SqlClient.SqlParameter("@Banco", SqlDbType.VarChar, 20)
            Param22.Value = Banco
            Comm.Parameters.Add(Param22)

            ' The branch is sent here as text. The numeric @IdSucursal further down is a separate
            ' BigInt parameter.
            Dim Param23 As New SqlClient.SqlParameter("@Sucursal", SqlDbType.VarChar, 20)
            Param23.Value = Sucursal
            Comm.Parameters.Add(Param23)

            Dim Param24 As New SqlClient.SqlParameter("@NCuenta", SqlDbType.VarChar, 20)
            Param24.Value = NCuenta
            Comm.Parameters.Add(Param24)

            ' The institution name goes as text of up to 50 characters. Its codes are sent
            ' separately as @CodAfp and @CodAfpPrevired.
            Dim Param25 As New SqlClient.SqlParameter("@AFP", SqlDbType.VarChar, 50)
            Param25.Value = AFP
            Comm.Parameters.Add(Param25)

            ' Money parameters receive a Double. Numeric text is converted with CDbl, and anything
            ' else falls back to the string "0", which CDbl turns into 0. SQL Server money keeps
            ' four decimal places, so "10.5" arrives as 10.5000.
            Dim Param26 As New SqlClient.SqlParameter("@PorcFondoAFP", SqlDbType.Money)
            Param26.Value = CDbl(IIf(IsNumeric(PorcFondoAFP), PorcFondoAFP, "0"))
            Comm.Parameters.Add(Param26)

            Dim Param27 As New SqlClient.SqlParameter("@PorcAdicAFP", SqlDbType.Money)
            Param27.Value = CDbl(IIf(IsNumeric(PorcAdicAFP), PorcAdicAFP, "0"))
            Comm.Parameters.Add(Param27)

            ' Two-character flags such as this one are passed as text. A value like "ABC" would
            ' arrive as "AB", so the caller must already supply the short codes the procedure
            ' expects.
            Dim Param28 As New SqlClient.SqlParameter("@CCotVolAFP", SqlDbType.VarChar, 2)
            Param28.Value = CCotVolAFP
            Comm.Parameters.Add(Param28)

            Dim Param29 As New SqlClient.SqlParameter("@MonedaCotVolAFP", SqlDbType.VarChar, 20)
            Param29.Value = MonedaCotVolAFP
            Comm.Parameters.Add(Param29)

            ' A blank voluntary percentage is sent as 0, so the procedure cannot tell an empty
            ' field from an explicit zero.
            Dim Param30 As New SqlClient.SqlParameter("@PorcCotVolAFP", SqlDbType.Money)
            Param30.Value = CDbl(IIf(IsNumeric(PorcCotVolAFP), PorcCotVolAFP, "0"))
            Comm.Parameters.Add(Param30)

            Dim Param31 As New SqlClient.SqlParameter("@CINP", SqlDbType.VarChar, 2)
            Param31.Value = CINP
            Comm.Parameters.Add(Param31)

            ' Uses the same money fallback as the other percentages: non-numeric text becomes 0.
            Dim Param32 As New SqlClient.SqlParameter("@PorcCotINP", SqlDbType.Money)
            Param32.Value = CDbl(IIf(IsNumeric(PorcCotINP), PorcCotINP, "0"))
            Comm.Parameters.Add(Param32)

            Dim Param33 As New SqlClient.SqlParameter("@CodExCaja", SqlDbType.VarChar, 20)
            Param33.Value = CodExCaja
            Comm.Parameters.Add(Param33)

            Dim Param34 As New SqlClient.SqlParameter("@CodRegImpo", SqlDbType.VarChar, 20)
            Param34.Value = CodRegImpo
            Comm.Parameters.Add(Param34)

            Dim Param35 As New SqlClient.SqlParameter("@CIsapre", SqlDbType.VarChar, 2)
            Param35.Value = CIsapre
            Comm.Parameters.Add(Param35)

            Dim Param36 As New SqlClient.SqlParameter("@Isapre", SqlDbType.VarChar, 20)
            Param36.Value = Isapre
            Comm.Parameters.Add(Param36)

            ' The percentage, peso and UF amounts for the same institution are parsed
            ' independently. A blank in one becomes 0 without affecting the other two.
            Dim Param37 As New SqlClient.SqlParameter("@PorcIsapre", SqlDbType.Money)
            Param37.Value = CDbl(IIf(IsNumeric(PorcIsapre), PorcIsapre, "0"))
            Comm.Parameters.Add(Param37)

            Dim Param38 As New SqlClient.SqlParameter("@PesosIsapre", SqlDbType.Money)
            Param38.Value = CDbl(IIf(IsNumeric(PesosIsapre), PesosIsapre, "0"))
            Comm.Parameters.Add(Param38)

            Dim Param39 As New SqlClient.SqlParameter("@UFIsapre", SqlDbType.Money)
            Param39.Value = CDbl(IIf(IsNumeric(UFIsapre), UFIsapre, "0"))
            Comm.Parameters.Add(Param39)

            Dim Param40 As New SqlClient.SqlParameter("@CLey18566", SqlDbType.VarChar, 2)
            Param40.Value = CLey18566
            Comm.Parameters.Add(Param40)

            ' Follows the same pattern as the Isapre block: one two-character flag followed by a
            ' percentage and a peso amount, each defaulting to 0 on its own.
            Dim Param41 As New SqlClient.SqlParameter("@PorcLey18566", SqlDbType.Money)
            Param41.Value = CDbl(IIf(IsNumeric(PorcLey18566), PorcLey18566, "0"))
            Comm.Parameters.Add(Param41)

            Dim Param42 As New SqlClient.SqlParameter("@PesosLey18566", SqlDbType.Money)
            Param42.Value = CDbl(IIf(IsNumeric(PesosLey18566), PesosLey18566, "0"))
            Comm.Parameters.Add(Param42)

            Dim Param43 As New SqlClient.SqlParameter("@CCajaComp", SqlDbType.VarChar, 2)
            Param43.Value = CCajaComp
            Comm.Parameters.Add(Param43)

            Dim Param44 As New SqlClient.SqlParameter("@CajaComp", SqlDbType.VarChar, 20)
            Param44.Value = CajaComp
            Comm.Parameters.Add(Param44)

            ' The Obra code is capped at 10 characters, while the labor, position, area, item and
            ' resource texts below allow 30 to 50.
            Dim Param45 As New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            Param45.Value = Obra
            Comm.Parameters.Add(Param45)

            Dim Param46 As New SqlClient.SqlParameter("@Labor", SqlDbType.VarChar, 30)
            Param46.Value = Labor
            Comm.Parameters.Add(Param46)

            Dim Param47 As New SqlClient.SqlParameter("@Cargo1", SqlDbType.VarChar, 50)
            Param47.Value = Cargo1
            Comm.Parameters.Add(Param47)

            Dim Param48 As New SqlClient.SqlParameter("@Area", SqlDbType.VarChar, 50)
            Param48.Value = Area
            Comm.Parameters.Add(Param48)

            Dim Param49 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 50)
            Param49.Value = Partida
            Comm.Parameters.Add(Param49)

            Dim Param50 As New SqlClient.SqlParameter("@Recurso", SqlDbType.VarChar, 50)
            Param50.Value = Recurso
            Comm.Parameters.Add(Param50)

            ' The variable numbering does not follow the order in which parameters are added. Only
            ' the quoted names reach the procedure, so the numbers can be ignored when adding or
            ' moving parameters.
            Dim Param65 As New SqlClient.SqlParameter("@TipoDeposito", SqlDbType.VarChar, 50)
            Param65.Value = TipoDeposito
            Comm.Parameters.Add(Param65)

            Dim Param66 As New SqlClient.SqlParameter("@Formapagorem", SqlDbType.VarChar, 50)
            Param66.Value = Formapagorem
            Comm.Parameters.Add(Param66)

            Dim Param67 As New SqlClient.SqlParameter("@ValeVista1", SqlDbType.VarChar, 30)
            Param67.Value = ValeVista1
            Comm.Parameters.Add(Param67)

            Dim Param51 As New SqlClient.SqlParameter("@TipoCuenta", SqlDbType.VarChar, 30)
            Param51.Value = TipoCuenta
            Comm.Parameters.Add(Param51)

            ' The INE code is sent as text of up to 30 characters, so leading zeros survive,
            ' unlike values parsed into numbers.
            Dim ParamINE As New SqlClient.SqlParameter("@CodINE", SqlDbType.VarChar, 30)
            ParamINE.Value = CodINE
            Comm.Parameters.Add(ParamINE)


            Dim ParamMO As New SqlClient.SqlParameter("@TipoMO", SqlDbType.VarChar, 50)
            ParamMO.Value = TipoMO
            Comm.Parameters.Add(ParamMO)

            Dim ParamNumTarjeta As New SqlClient.SqlParameter("@NumTarjeta", SqlDbType.VarChar, 30)
            ParamNumTarjeta.Value = NumTarjeta
            Comm.Parameters.Add(ParamNumTarjeta)


            ' The private-record flag is the same kind of two-character text as the other flags.
            Dim Param52 As New SqlClient.SqlParameter("@FichaPrivada", SqlDbType.VarChar, 2)
            Param52.Value = FichaPrivada
            Comm.Parameters.Add(Param52)

            ' The vacation start date falls back to Now when it is blank or unparsable, just like
            ' the birth date.
            Dim Param53 As New SqlClient.SqlParameter("@FIVaca", SqlDbType.DateTime)
            Param53.Value = CDate(If(IsDate(FIVaca), FIVaca, Now))
            Comm.Parameters.Add(Param53)

            ' Parsed as money and not as BigInt, so a fractional value such as "2.5" arrives
            ' unrounded as 2.5000.
            Dim Param54 As New SqlClient.SqlParameter("@AnoOEmp", SqlDbType.Money)
            Param54.Value = CDbl(IIf(IsNumeric(AnoOEmp), AnoOEmp, "0"))
            Comm.Parameters.Add(Param54)

            ' The scheduled-vacation date uses the date fallback, so an empty value becomes the
            ' current moment.
            Dim Param55 As New SqlClient.SqlParameter("@VacProg", SqlDbType.DateTime)
            Param55.Value = CDate(If(IsDate(VacProg), VacProg, Now))
            Comm.Parameters.Add(Param55)

            ' Vacation days are money here, so "14.5" keeps its half day. The day counts further
            ' down are BigInt and are rounded by CLng.
            Dim Param56 As New SqlClient.SqlParameter("@DiasVaca", SqlDbType.Money)
            Param56.Value = CDbl(IIf(IsNumeric(DiasVaca), DiasVaca, "0"))
            Comm.Parameters.Add(Param56)

            ' Each of the four contract dates falls back to its own call to Now. A row with no
            ' termination date therefore sends the current moment as @FTermContrato, a few
            ' instants apart from the other fallback dates.
            Dim Param57 As New SqlClient.SqlParameter("@FIngreso", SqlDbType.DateTime)
            Param57.Value = CDate(If(IsDate(FIngreso), FIngreso, Now))
            Comm.Parameters.Add(Param57)

            Dim Param58 As New SqlClient.SqlParameter("@FTermContrato", SqlDbType.DateTime)
            Param58.Value = CDate(If(IsDate(FTermContrato), FTermContrato, Now))
            Comm.Parameters.Add(Param58)

            Dim Param591 As New SqlClient.SqlParameter("@FContratoVig", SqlDbType.DateTime)
            Param591.Value = CDate(If(IsDate(FContratoVig), FContratoVig, Now))
            Comm.Parameters.Add(Param591)

            Dim ParamFInic As New SqlClient.SqlParameter("@FInicioContra", SqlDbType.DateTime)
            ParamFInic.Value = CDate(If(IsDate(FInicioContra), FInicioContra, Now))
            Comm.Parameters.Add(ParamFInic)

            ' The certificate flags and @CAFP are two-character texts with the same truncation
            ' rule as the other flags.
            Dim Param59 As New SqlClient.SqlParameter("@CertSueldo", SqlDbType.VarChar, 2)
            Param59.Value = CertSueldo
            Comm.Parameters.Add(Param59)

            Dim Param60 As New SqlClient.SqlParameter("@CertHono", SqlDbType.VarChar, 2)
            Param60.Value = CertHono
            Comm.Parameters.Add(Param60)

            Dim Param61 As New SqlClient.SqlParameter("@CerHonSA", SqlDbType.VarChar, 2)
            Param61.Value = CerHonSA
            Comm.Parameters.Add(Param61)

            Dim Param62 As New SqlClient.SqlParameter("@CAFP", SqlDbType.VarChar, 2)
            Param62.Value = CAFP
            Comm.Parameters.Add(Param62)

            ' The current area and item names travel as text next to @Area and @Partida. Each is
            ' capped at 50 characters.
            Dim ParamNomAA As New SqlClient.SqlParameter("@NombreAreaAct", SqlDbType.VarChar, 50)
            ParamNomAA.Value = NombreAreaAct
            Comm.Parameters.Add(ParamNomAA)

            Dim ParamNomPA As New SqlClient.SqlParameter("@NombrePartidaAct", SqlDbType.VarChar, 50)
            ParamNomPA.Value = NombrePartidaAct
            Comm.Parameters.Add(ParamNomPA)

            ' This id is sent as text and not parsed, unlike @IdFicha and @IdPer, so a non-numeric
            ' value reaches the procedure unchanged.
            Dim ParamIdRec As New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            ParamIdRec.Value = IdRec
            Comm.Parameters.Add(ParamIdRec)

            Dim ParamTT As New SqlClient.SqlParameter("@TipoTrabajador", SqlDbType.VarChar, 25)
            ParamTT.Value = TipoTrabajador
            Comm.Parameters.Add(ParamTT)

            ' The six institution codes that follow come in pairs, one plain and one with the Prev
            ' or Previred suffix. Each is capped at 10 characters and passed as text, so leading
            ' zeros are kept.
            Dim ParamCodAfp As New SqlClient.SqlParameter("@CodAfp", SqlDbType.VarChar, 10)
            ParamCodAfp.Value = CodAfp
            Comm.Parameters.Add(ParamCodAfp)

            Dim ParamCodAfpP As New SqlClient.SqlParameter("@CodAfpPrevired", SqlDbType.VarChar, 10)
            ParamCodAfpP.Value = CodAfpPrevired
            Comm.Parameters.Add(ParamCodAfpP)

            Dim ParamCodIsa As New SqlClient.SqlParameter("@CodIsapre", SqlDbType.VarChar, 10)
            ParamCodIsa.Value = CodIsapre
            Comm.Parameters.Add(ParamCodIsa)

            Dim ParamCodIsaP As New SqlClient.SqlParameter("@CodIsaprePrev", SqlDbType.VarChar, 10)
            ParamCodIsaP.Value = CodIsaprePrev
            Comm.Parameters.Add(ParamCodIsaP)

            Dim ParamCodCaja As New SqlClient.SqlParameter("@CodCaja", SqlDbType.VarChar, 10)
            ParamCodCaja.Value = CodCaja
            Comm.Parameters.Add(ParamCodCaja)

            Dim ParamCodCajaP As New SqlClient.SqlParameter("@CodCajaPrev", SqlDbType.VarChar, 10)
            ParamCodCajaP.Value = CodCajaPrev
            Comm.Parameters.Add(ParamCodCajaP)

            Dim ParamNPTP As New SqlClient.SqlParameter("@NombrePTP", SqlDbType.VarChar, 40)
            ParamNPTP.Value = NombrePTP
            Comm.Parameters.Add(ParamNPTP)

            ' This value is sent as text of up to 40 characters with no numeric check, unlike the
            ' other percentages, which are parsed into money.
            Dim ParamPorcPTP As New SqlClient.SqlParameter("@PorcenPTP", SqlDbType.VarChar, 40)
            ParamPorcPTP.Value = PorcenPTP
            Comm.Parameters.Add(ParamPorcPTP)

            Dim ParamAV As New SqlClient.SqlParameter("@AfiliadoVoluntario", SqlDbType.VarChar, 2)
            ParamAV.Value = AfiliadoVoluntario
            Comm.Parameters.Add(ParamAV)

            ' Capped at 16 characters, so any longer number is cut before it reaches the
            ' procedure.
            Dim ParamNumFun As New SqlClient.SqlParameter("@NumFun", SqlDbType.VarChar, 16)
            ParamNumFun.Value = NumFun
            Comm.Parameters.Add(ParamNumFun)

            ' Capped at 30 characters like @Rut, and likewise not checked for format.
            Dim ParamRutPSubsidio As New SqlClient.SqlParameter("@RutPagadorSub", SqlDbType.VarChar, 30)
            ParamRutPSubsidio.Value = RutPagadorSub
            Comm.Parameters.Add(ParamRutPSubsidio)

            Dim ParamPagadorSubsidio As New SqlClient.SqlParameter("@PagadorSubsidio", SqlDbType.VarChar, 50)
            ParamPagadorSubsidio.Value = PagadorSubsidio
            Comm.Parameters.Add(ParamPagadorSubsidio)

            Dim ParamTipoPlazoContrato As New SqlClient.SqlParameter("@TipoPlazoContrato", SqlDbType.VarChar, 10)
            ParamTipoPlazoContrato.Value = TipoPlazoContrato
            Comm.Parameters.Add(ParamTipoPlazoContrato)

            ' The result text is passed in as an input of up to 20 characters. It is separate from
            ' the @validacion output read back later.
            Dim ParamCResultado As New SqlClient.SqlParameter("@Cresultado", SqlDbType.VarChar, 20)
            ParamCResultado.Value = Cresultado
            Comm.Parameters.Add(ParamCResultado)

            Dim ParamDSC As New SqlClient.SqlParameter("@DerechoSegCesantia", SqlDbType.VarChar, 2)
            ParamDSC.Value = DerechoSegCesantia
            Comm.Parameters.Add(ParamDSC)

            ' The voluntary INP contribution uses the money fallback, so non-numeric text becomes
            ' 0.
            Dim ParamCotVolInp As New SqlClient.SqlParameter("@CotVolInp", SqlDbType.Money)
            ParamCotVolInp.Value = CDbl(IIf(IsNumeric(CotVolInp), CotVolInp, "0"))
            Comm.Parameters.Add(ParamCotVolInp)
            Dim ParamAporSustTasa As New SqlClient.SqlParameter("@AporSustTasa", SqlDbType.Money)
            ParamAporSustTasa.Value = CDbl(IIf(IsNumeric(AporSustTasa), AporSustTasa, "0"))
            Comm.Parameters.Add(ParamAporSustTasa)

            ' The number of periods is rounded by CLng, so "2.5" becomes 2 under ties to even, and
            ' blank text becomes 0.
            Dim ParamAporSustNumPer As New SqlClient.SqlParameter("@AporSustNumPer", SqlDbType.BigInt)
            ParamAporSustNumPer.Value = CLng(IIf(IsNumeric(AporSustNumPer), AporSustNumPer, 0))
            Comm.Parameters.Add(ParamAporSustNumPer)

            ' When both range ends are blank, each falls back to its own Now. The range sent then
            ' starts and ends at almost the same moment instead of being empty.
            Dim ParamAporSustDesde As New SqlClient.SqlParameter("@AporSustDesde", SqlDbType.DateTime)
            ParamAporSustDesde.Value = CDate(If(IsDate(AporSustDesde), AporSustDesde, Now))
            Comm.Parameters.Add(ParamAporSustDesde)

            Dim ParamAporSustHasta As New SqlClient.SqlParameter("@AporSustHasta", SqlDbType.DateTime)
            ParamAporSustHasta.Value = CDate(If(IsDate(AporSustHasta), AporSustHasta, Now))
            Comm.Parameters.Add(ParamAporSustHasta)

            ' Only one character is sent, so "AB" would arrive as "A".
            Dim ParamTramoAsigFam As New SqlClient.SqlParameter("@TramoAsigFam", SqlDbType.VarChar, 1)
            ParamTramoAsigFam.Value = TramoAsigFam
            Comm.Parameters.Add(ParamTramoAsigFam)


            ' The age flag and the two contract flags below use the same two-character cap. Note
            ' that @ContratoAdicional and @EsContratoAdicional are separate parameters.
            Dim ParamMayorEdd As New SqlClient.SqlParameter("@MayorEdad", SqlDbType.VarChar, 2)
            ParamMayorEdd.Value = MayorEdad
            Comm.Parameters.Add(ParamMayorEdd)

            Dim ParamContratoAdicional As New SqlClient.SqlParameter("@ContratoAdicional", SqlDbType.VarChar, 2)
            ParamContratoAdicional.Value = ContratoAdicional
            Comm.Parameters.Add(ParamContratoAdicional)

            ' Capped at 20 characters and sent as free text.
            Dim ParamCentralizaGeneral As New SqlClient.SqlParameter("@CentralizaGeneral", SqlDbType.VarChar, 20)
            ParamCentralizaGeneral.Value = CentralizaGeneral
            Comm.Parameters.Add(ParamCentralizaGeneral)

            Dim ParamTrabajadorJoven As New SqlClient.SqlParameter("@TrabajadorJoven", SqlDbType.VarChar, 2)
            ParamTrabajadorJoven.Value = TrabajadorJoven
            Comm.Parameters.Add(ParamTrabajadorJoven)

            ' The vacation period dates both fall back to Now independently, as the other date
            ' fields do.
            Dim ParamIngresoVacaciones As New SqlClient.SqlParameter("@IngresoVacaciones", SqlDbType.DateTime)
            ParamIngresoVacaciones.Value = CDate(If(IsDate(IngresoVacaciones), IngresoVacaciones, Now))
            Comm.Parameters.Add(ParamIngresoVacaciones)

            Dim ParamFhastaVacaciones As New SqlClient.SqlParameter("@FhastaVacaciones", SqlDbType.DateTime)
            ParamFhastaVacaciones.Value = CDate(If(IsDate(FhastaVacaciones), FhastaVacaciones, Now))
            Comm.Parameters.Add(ParamFhastaVacaciones)

            ' The four day counts are BigInt and are rounded by CLng: "14.5" becomes 14 and "15.5"
            ' becomes 16 because ties go to the even number. Blank text becomes 0.
            Dim ParamDiasCorridoVaca As New SqlClient.SqlParameter("@DiasCorridoVaca", SqlDbType.BigInt)
            ParamDiasCorridoVaca.Value = CLng(IIf(IsNumeric(DiasCorridoVaca), DiasCorridoVaca, 0))
            Comm.Parameters.Add(ParamDiasCorridoVaca)

            Dim ParamDiasVacaCorre As New SqlClient.SqlParameter("@DiasVacaCorre", SqlDbType.BigInt)
            ParamDiasVacaCorre.Value = CLng(IIf(IsNumeric(DiasVacaCorre), DiasVacaCorre, 0))
            Comm.Parameters.Add(ParamDiasVacaCorre)

            Dim ParamDiasVacaTomados As New SqlClient.SqlParameter("@DiasVacaTomados", SqlDbType.BigInt)
            ParamDiasVacaTomados.Value = CLng(IIf(IsNumeric(DiasVacaTomados), DiasVacaTomados, 0))
            Comm.Parameters.Add(ParamDiasVacaTomados)

            Dim ParamSaldoDiasVaca As New SqlClient.SqlParameter("@SaldoDiasVaca", SqlDbType.BigInt)
            ParamSaldoDiasVaca.Value = CLng(IIf(IsNumeric(SaldoDiasVaca), SaldoDiasVaca, 0))
            Comm.Parameters.Add(ParamSaldoDiasVaca)

            Dim ParamEsContratoAdicional As New SqlClient.SqlParameter("@EsContratoAdicional", SqlDbType.VarChar, 2)
            ParamEsContratoAdicional.Value = EsContratoAdicional
            Comm.Parameters.Add(ParamEsContratoAdicional)

            ' The numeric branch id follows the BigInt rule, so a text branch id that is not a
            ' number is sent as 0.
            Dim ParamIdSucursal As New SqlClient.SqlParameter("@IdSucursal", SqlDbType.BigInt)
            ParamIdSucursal.Value = CLng(IIf(IsNumeric(IdSucursal), IdSucursal, 0))
            Comm.Parameters.Add(ParamIdSucursal)

            ' The total count follows the same BigInt rule: a blank cell gives 0 and a fraction is
            ' rounded.
            Dim ParamTotalCargas As New SqlClient.SqlParameter("@TotalCargas", SqlDbType.BigInt)
            ParamTotalCargas.Value = CLng(IIf(IsNumeric(TotalCargas), TotalCargas, 0))
            Comm.Parameters.Add(ParamTotalCargas)

            'APV Individual
            Dim ParamInstitucionAPVIndiv As New SqlClient.SqlParameter("@InstitucionAPVIndiv", SqlDbType.VarChar, 50)
            ' This block and the four that follow (collective worker, collective employer, agreed
            ' deposits, second individual) each send the same seven fields: institution, code,
            ' contract number, payment form and three amounts. Each field is converted by the same
            ' rule as its counterpart in the other blocks.
            ParamInstitucionAPVIndiv.Value = InstitucionAPVIndiv
            Comm.Parameters.Add(ParamInstitucionAPVIndiv)

            Dim ParamCodINTAPVIndiv As New SqlClient.SqlParameter("@CodIntsAPVIndiv", SqlDbType.VarChar, 3)
            ' The argument CodsAPVIndiv feeds the parameter @CodIntsAPVIndiv. The two names
            ' differ, so searching for one will not find the other. Only three characters are
            ' sent.
            ParamCodINTAPVIndiv.Value = CodsAPVIndiv
            Comm.Parameters.Add(ParamCodINTAPVIndiv)

            Dim ParamNumContratoAPVIndiv As New SqlClient.SqlParameter("@NumContratoAPVIndiv", SqlDbType.Money)
            ' The contract number is parsed as a money amount. Leading zeros are lost, so "00123"
            ' arrives as 123, and any contract number containing letters becomes 0.
            ParamNumContratoAPVIndiv.Value = CDbl(IIf(IsNumeric(NumContratoAPVIndiv), NumContratoAPVIndiv, "0"))
            Comm.Parameters.Add(ParamNumContratoAPVIndiv)

            Dim ParamFormaPagoAPVIndiv As New SqlClient.SqlParameter("@FormaPagoAPVIndiv", SqlDbType.VarChar, 1)
            ' The payment form is a single character, so anything longer is cut to its first
            ' letter.
            ParamFormaPagoAPVIndiv.Value = FormaPagoAPVIndiv
            Comm.Parameters.Add(ParamFormaPagoAPVIndiv)

            Dim ParamMontoAPVIndiv As New SqlClient.SqlParameter("@MontoAPVIndiv", SqlDbType.Money)
            ' The peso, UF and percentage amounts are parsed separately. A row that fills only one
            ' of them sends 0 for the other two.
            ParamMontoAPVIndiv.Value = CDbl(IIf(IsNumeric(MontoAPVIndiv), MontoAPVIndiv, "0"))
            Comm.Parameters.Add(ParamMontoAPVIndiv)

            Dim ParamMontoAPVUFIndiv As New SqlClient.SqlParameter("@MontoAPVUFIndiv", SqlDbType.Money)
            ParamMontoAPVUFIndiv.Value = CDbl(IIf(IsNumeric(MontoAPVUFIndiv), MontoAPVUFIndiv, "0"))
            Comm.Parameters.Add(ParamMontoAPVUFIndiv)

            Dim ParamMontoAPVPorcIndiv As New SqlClient.SqlParameter("@MontoAPVPorcIndiv", SqlDbType.Money)
            ParamMontoAPVPorcIndiv.Value = CDbl(IIf(IsNumeric(MontoAPVPorcIndiv), MontoAPVPorcIndiv, "0"))
            Comm.Parameters.Add(ParamMontoAPVPorcIndiv)

            'APV Colectivo trabajador
            Dim ParamInstitucionAPVColecTraba As New SqlClient.SqlParameter("@InstitucionAPVColecTraba", SqlDbType.VarChar, 50)
            ' The collective-worker block mirrors the individual block above. Its code argument
            ' CodsAPVColecTraba maps to @CodIntsAPVColecTraba.
            ParamInstitucionAPVColecTraba.Value = InstitucionAPVColecTraba
            Comm.Parameters.Add(ParamInstitucionAPVColecTraba)

            Dim ParamCodINTAPVColecTraba As New SqlClient.SqlParameter("@CodIntsAPVColecTraba", SqlDbType.VarChar, 3)
            ParamCodINTAPVColecTraba.Value = CodsAPVColecTraba
            Comm.Parameters.Add(ParamCodINTAPVColecTraba)

            Dim ParamNumContratoAPVColecTraba As New SqlClient.SqlParameter("@NumContratoAPVColecTraba", SqlDbType.Money)
            ' Like the individual contract number, this value loses leading zeros and becomes 0
            ' when it is not numeric.
            ParamNumContratoAPVColecTraba.Value = CDbl(IIf(IsNumeric(NumContratoAPVColecTraba), NumContratoAPVColecTraba, "0"))
            Comm.Parameters.Add(ParamNumContratoAPVColecTraba)

            Dim ParamFormaPagoAPVColecTraba As New SqlClient.SqlParameter("@FormaPagoAPVColecTraba", SqlDbType.VarChar, 1)
            ParamFormaPagoAPVColecTraba.Value = FormaPagoAPVColecTraba
            Comm.Parameters.Add(ParamFormaPagoAPVColecTraba)

            Dim ParamMontoAPVColecTraba As New SqlClient.SqlParameter("@MontoAPVColecTraba", SqlDbType.Money)
            ParamMontoAPVColecTraba.Value = CDbl(IIf(IsNumeric(MontoAPVColecTraba), MontoAPVColecTraba, "0"))
            Comm.Parameters.Add(ParamMontoAPVColecTraba)

            Dim ParamMontoAPVUFColecTraba As New SqlClient.SqlParameter("@MontoAPVUFColecTraba", SqlDbType.Money)
            ParamMontoAPVUFColecTraba.Value = CDbl(IIf(IsNumeric(MontoAPVUFColecTraba), MontoAPVUFColecTraba, "0"))
            Comm.Parameters.Add(ParamMontoAPVUFColecTraba)

            Dim ParamMontoAPVPorcColecTraba As New SqlClient.SqlParameter("@MontoAPVPorcColecTraba", SqlDbType.Money)
            ParamMontoAPVPorcColecTraba.Value = CDbl(IIf(IsNumeric(MontoAPVPorcColecTraba), MontoAPVPorcColecTraba, "0"))
            Comm.Parameters.Add(ParamMontoAPVPorcColecTraba)

            'APV Colectivo empresa
            Dim ParamInstitucionAPVColecEmp As New SqlClient.SqlParameter("@InstitucionAPVColecEmp", SqlDbType.VarChar, 50)
            ' The collective-employer block follows the same seven-field pattern. CodsAPVColecEmp
            ' feeds @CodIntsAPVColecEmp.
            ParamInstitucionAPVColecEmp.Value = InstitucionAPVColecEmp
            Comm.Parameters.Add(ParamInstitucionAPVColecEmp)

            Dim ParamCodINTAPVColecEmp As New SqlClient.SqlParameter("@CodIntsAPVColecEmp", SqlDbType.VarChar, 3)
            ParamCodINTAPVColecEmp.Value = CodsAPVColecEmp
            Comm.Parameters.Add(ParamCodINTAPVColecEmp)

            Dim ParamNumContratoAPVColecEmp As New SqlClient.SqlParameter("@NumContratoAPVColecEmp", SqlDbType.Money)
            ' Parsed as money, so "00456" is sent as 456.
            ParamNumContratoAPVColecEmp.Value = CDbl(IIf(IsNumeric(NumContratoAPVColecEmp), NumContratoAPVColecEmp, "0"))
            Comm.Parameters.Add(ParamNumContratoAPVColecEmp)

            Dim ParamFormaPagoAPVColecEmp As New SqlClient.SqlParameter("@FormaPagoAPVColecEmp", SqlDbType.VarChar, 1)
            ParamFormaPagoAPVColecEmp.Value = FormaPagoAPVColecEmp
            Comm.Parameters.Add(ParamFormaPagoAPVColecEmp)

            Dim ParamMontoAPVColecEmp As New SqlClient.SqlParameter("@MontoAPVColecEmp", SqlDbType.Money)
            ParamMontoAPVColecEmp.Value = CDbl(IIf(IsNumeric(MontoAPVColecEmp), MontoAPVColecEmp, "0"))
            Comm.Parameters.Add(ParamMontoAPVColecEmp)

            Dim ParamMontoAPVUFColecEmp As New SqlClient.SqlParameter("@MontoAPVUFColecEmp", SqlDbType.Money)
            ParamMontoAPVUFColecEmp.Value = CDbl(IIf(IsNumeric(MontoAPVUFColecEmp), MontoAPVUFColecEmp, "0"))
            Comm.Parameters.Add(ParamMontoAPVUFColecEmp)

            Dim ParamMontoAPVPorcColecEmp As New SqlClient.SqlParameter("@MontoAPVPorcColecEmp", SqlDbType.Money)
            ParamMontoAPVPorcColecEmp.Value = CDbl(IIf(IsNumeric(MontoAPVPorcColecEmp), MontoAPVPorcColecEmp, "0"))
            Comm.Parameters.Add(ParamMontoAPVPorcColecEmp)

            'Depositos Convenidos
            Dim ParamInstitucionAPVDepConv As New SqlClient.SqlParameter("@InstitucionAPVDepConv", SqlDbType.VarChar, 50)
            ' The agreed-deposits block uses the same layout. CodsAPVDepConv feeds
            ' @CodIntsAPVDepConv and is cut to three characters.
            ParamInstitucionAPVDepConv.Value = InstitucionAPVDepConv
            Comm.Parameters.Add(ParamInstitucionAPVDepConv)

            Dim ParamCodINTAPVDepConv As New SqlClient.SqlParameter("@CodIntsAPVDepConv", SqlDbType.VarChar, 3)
            ParamCodINTAPVDepConv.Value = CodsAPVDepConv
            Comm.Parameters.Add(ParamCodINTAPVDepConv)

            Dim ParamNumContratoAPVDepConv As New SqlClient.SqlParameter("@NumContratoAPVDepConv", SqlDbType.Money)
            ' The deposit contract number follows the same money parse and 0 fallback.
            ParamNumContratoAPVDepConv.Value = CDbl(IIf(IsNumeric(NumContratoAPVDepConv), NumContratoAPVDepConv, "0"))
            Comm.Parameters.Add(ParamNumContratoAPVDepConv)

            Dim ParamFormaPagoAPVDepConv As New SqlClient.SqlParameter("@FormaPagoAPVDepConv", SqlDbType.VarChar, 1)
            ParamFormaPagoAPVDepConv.Value = FormaPagoAPVDepConv
            Comm.Parameters.Add(ParamFormaPagoAPVDepConv)

            Dim ParamMontoAPVDepConv As New SqlClient.SqlParameter("@MontoAPVDepConv", SqlDbType.Money)
            ParamMontoAPVDepConv.Value = CDbl(IIf(IsNumeric(MontoAPVDepConv), MontoAPVDepConv, "0"))
            Comm.Parameters.Add(ParamMontoAPVDepConv)

            Dim ParamMontoAPVUFDepConv As New SqlClient.SqlParameter("@MontoAPVUFDepConv", SqlDbType.Money)
            ParamMontoAPVUFDepConv.Value = CDbl(IIf(IsNumeric(MontoAPVUFDepConv), MontoAPVUFDepConv, "0"))
            Comm.Parameters.Add(ParamMontoAPVUFDepConv)

            Dim ParamMontoAPVPorcDepConv As New SqlClient.SqlParameter("@MontoAPVPorcDepConv", SqlDbType.Money)
            ParamMontoAPVPorcDepConv.Value = CDbl(IIf(IsNumeric(MontoAPVPorcDepConv), MontoAPVPorcDepConv, "0"))
            Comm.Parameters.Add(ParamMontoAPVPorcDepConv)

            'APV Individual 2
            Dim ParamInstitucionAPVIndiv2 As New SqlClient.SqlParameter("@InstitucionAPVIndiv2", SqlDbType.VarChar, 50)
            ' The second individual block repeats the first block's fields under names ending in
            ' 2.
            ParamInstitucionAPVIndiv2.Value = InstitucionAPVIndiv2
            Comm.Parameters.Add(ParamInstitucionAPVIndiv2)

            Dim ParamCodINTAPVIndiv2 As New SqlClient.SqlParameter("@CodIntsAPVIndiv2", SqlDbType.VarChar, 3)
            ParamCodINTAPVIndiv2.Value = CodsAPVIndiv2
            Comm.Parameters.Add(ParamCodINTAPVIndiv2)

            Dim ParamNumContratoAPVIndiv2 As New SqlClient.SqlParameter("@NumContratoAPVIndiv2", SqlDbType.Money)
            ParamNumContratoAPVIndiv2.Value = CDbl(IIf(IsNumeric(NumContratoAPVIndiv2), NumContratoAPVIndiv2, "0"))
            Comm.Parameters.Add(ParamNumContratoAPVIndiv2)

            Dim ParamFormaPagoAPVIndiv2 As New SqlClient.SqlParameter("@FormaPagoAPVIndiv2", SqlDbType.VarChar, 3)
            ' This payment form allows three characters, while the matching field in the other
            ' four blocks sends only one.
            ParamFormaPagoAPVIndiv2.Value = FormaPagoAPVIndiv2
            Comm.Parameters.Add(ParamFormaPagoAPVIndiv2)

            Dim ParamMontoAPVIndiv2 As New SqlClient.SqlParameter("@MontoAPVIndiv2", SqlDbType.Money)
            ParamMontoAPVIndiv2.Value = CDbl(IIf(IsNumeric(MontoAPVIndiv2), MontoAPVIndiv2, "0"))
            Comm.Parameters.Add(ParamMontoAPVIndiv2)

            Dim ParamMontoAPVUFIndiv2 As New SqlClient.SqlParameter("@MontoAPVUFIndiv2", SqlDbType.Money)
            ParamMontoAPVUFIndiv2.Value = CDbl(IIf(IsNumeric(MontoAPVUFIndiv2), MontoAPVUFIndiv2, "0"))
            Comm.Parameters.Add(ParamMontoAPVUFIndiv2)

            Dim ParamMontoAPVPorcIndiv2 As New SqlClient.SqlParameter("@MontoAPVPorcIndiv2", SqlDbType.Money)
            ' The last amount of the second individual block uses the usual money fallback.
            ParamMontoAPVPorcIndiv2.Value = CDbl(IIf(IsNumeric(MontoAPVPorcIndiv2), MontoAPVPorcIndiv2, "0"))
            Comm.Parameters.Add(ParamMontoAPVPorcIndiv2)

            Dim ParamCGrati As New SqlClient.SqlParameter("@Cgratificacion", SqlDbType.VarChar, 2)
            ' The bonus flag and @Estratero are two-character texts like the other flags.
            ParamCGrati.Value = Cgratificacion
            Comm.Parameters.Add(ParamCGrati)

            Dim ParamEstratero As New SqlClient.SqlParameter("@Estratero", SqlDbType.VarChar, 2)
            ParamEstratero.Value = Estratero
            Comm.Parameters.Add(ParamEstratero)

            Dim ParamUnidad As New SqlClient.SqlParameter("@unidad", SqlDbType.VarChar, 20)
            ' Both unit texts, this one and @unidad2, are capped at 20 characters.
            ParamUnidad.Value = unidad
            Comm.Parameters.Add(ParamUnidad)

            Dim ParamFactor As New SqlClient.SqlParameter("@factor", SqlDbType.Money)
            ' Here the If operator is used instead of IIf. Both branches are strings, so CDbl
            ' always receives text and behaves exactly like the money fields above: "1.5" becomes
            ' 1.5 and blank text becomes 0.
            ParamFactor.Value = CDbl(If(IsNumeric(factor), factor, "0"))
            Comm.Parameters.Add(ParamFactor)

            Dim ParamUnidad2 As New SqlClient.SqlParameter("@unidad2", SqlDbType.VarChar, 20)
            ParamUnidad2.Value = unidad2
            Comm.Parameters.Add(ParamUnidad2)

            Dim ParamAfpsc As New SqlClient.SqlParameter("@afpsc", SqlDbType.VarChar, 50)
            ' The name is capped at 50 characters and the code sent below at 4.
            ParamAfpsc.Value = afpsc
            Comm.Parameters.Add(ParamAfpsc)

            Dim ParamCodAfpsc As New SqlClient.SqlParameter("@codafpsc", SqlDbType.VarChar, 4)
            ParamCodAfpsc.Value = codafpsc
            Comm.Parameters.Add(ParamCodAfpsc)

            ' This is the only output parameter. Its declared size of 5 limits the result read
            ' back to five characters, and it carries no input value.
            Dim Param69 As New SqlClient.SqlParameter("@validacion", SqlDbType.VarChar, 5)
            Param69.Direction = ParameterDirection.Output
            Comm.Parameters.Add(Param69)

            ' Runs the procedure. The output value is filled in only after this call returns. Any
            ' SQL error, such as a parameter name the procedure does not know or a required one
            ' with no value, throws here. That skips the cleanup below, which is why the Catch
            ' repeats it.
            Comm.ExecuteNonQuery()
            ' With Option Strict Off, the Object value converts to String implicitly. A NULL
            ' output arrives as DBNull, whose conversion to String throws, so that case also ends
            ' in the Catch with an empty result.
            validacion1 = Param69.Value
            ' Clears the local reference before the connection is closed. The output value has
            ' already been copied out.
            Comm = Nothing
            ' The connection is closed only after the output parameter has been read, so the value
            ' is already in validacion1.
            Cierra_Coneccion()
            ' Restores the cursor before returning on the success path.
            Cursor = Cursors.Default
            Return validacion1
        Catch ex As Exception
            ' Shows the full exception text, including its type and stack trace. The message box
            ' is modal, so cleanup waits until the user closes it.
            MessageBox.Show(ex.ToString)
            ' Closes the connection that the success path would have closed, because the exception
            ' skipped that step.
            Cierra_Coneccion()
            Cursor = Cursors.Default
            ' The empty string is the failure result. A successful call returns whatever the
            ' procedure placed in @validacion.
            Return ""
        End Try
    End Function
End Class
