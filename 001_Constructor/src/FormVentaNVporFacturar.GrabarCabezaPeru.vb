' Turns one sales-note DataRow into an electronic invoice header by calling a stored procedure,
' and gets back the id of the new header. GrabarCabezaP first calls ObtieneDatosIdPer with the
' row's idPer. That method runs two search procedures and packs the customer and branch fields
' into one pipe-separated string, which GrabarCabezaP splits by position. The amounts come from
' montoValorizado and the "IVA" option. GuardaReferecnias fills the parameters of a reference
' record that points at a header id and at the row's docRef. All three methods share the form's
' Conn through Abre_Coneccion and Cierra_Coneccion, and each one opens and closes it around its
' own commands.
#Region "Imports"

Imports System.Data.SqlClient

Imports Infragistics.Win.UltraWinEditors.UltraNumericEditor
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json

#End Region

Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

#Region "Funciones API"


#End Region

#Region "Funciones Privadas"

    ''' <summary>
    ''' Builds one electronic invoice header from a sales note row and returns the new header id. When
    ''' anything inside the Try fails, the error is shown in a message box and passed on to the caller.
    ''' </summary>
    Private Function GrabarCabezaP(ByVal oRegistro As DataRow) As Integer
        ' Starts at 0 and is set only from the output parameter once the procedure has run. If
        ' anything fails, the exception is rethrown, so no value is returned.
        Dim resultado As Integer
        ' The lookup runs before the Try, so errors from it skip this method's message box. The
        ' split string holds Rut, RazonSocial, Giro, formaPago, Direccion, Comuna and Provincia at
        ' indices 0 to 6, plus a trailing empty element. The lookup closes its connection before
        ' the Try opens a new one.
        Dim datos As String() = ObtieneDatosIdPer(oRegistro("idPer").ToString).Split("|")
        ' Turns the option from a percentage into a fraction. For example, an option of 18 gives
        ' 0.18, which is used for @IVA and @MntTotal below.
        Dim iva As Double = Lee_Opciones("IVA") / 100

        Try
            ' Conn must be open before the command is built on it and run, and the Finally closes
            ' it again.
            Abre_Coneccion(False)

            Dim nombre_sp As String = "TORVEREX_FE_DocCabeza_GrabarM"
            Dim CMD As SqlCommand = New SqlCommand(nombre_sp, Conn)
            CMD.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 30000 lets the procedure run for over eight hours
            ' before SqlClient gives up.
            CMD.CommandTimeout = 30000


            ' @idDTECabeza bigint, 1
            Dim PRM_idDTECabeza As SqlParameter = New SqlParameter("@idDTECabeza", SqlDbType.BigInt)
            ' Both ids are sent as 0. The id of the stored header comes back through
            ' @IdDTECabezaAct, not through these parameters.
            PRM_idDTECabeza.Value = 0
            CMD.Parameters.Add(PRM_idDTECabeza)

            ' @idCabeza bigint, 2
            Dim PRM_idCabeza As SqlParameter = New SqlParameter("@idCabeza", SqlDbType.BigInt)
            PRM_idCabeza.Value = 0
            CMD.Parameters.Add(PRM_idCabeza)

            ' @TipoDTE varchar(10), 3
            Dim PRM_TipoDTE As SqlParameter = New SqlParameter("@TipoDTE", SqlDbType.VarChar, 10)
            PRM_TipoDTE.Value = "01"
            CMD.Parameters.Add(PRM_TipoDTE)

            ' @FchEmis varchar(10), 4
            Dim PRM_FchEmis As SqlParameter = New SqlParameter("@FchEmis", SqlDbType.VarChar, 10)
            ' ToShortDateString formats with the current culture, so the text the procedure
            ' receives changes with the machine's regional settings.
            PRM_FchEmis.Value = DTPFechaDoc.Value.ToShortDateString
            CMD.Parameters.Add(PRM_FchEmis)

            ' @IndNoRebaja int, 5
            Dim PRM_IndNoRebaja As SqlParameter = New SqlParameter("@IndNoRebaja", SqlDbType.Int)
            PRM_IndNoRebaja.Value = 0
            CMD.Parameters.Add(PRM_IndNoRebaja)

            ' @TipoDespacho int, 8
            Dim PRM_TipoDespacho As SqlParameter = New SqlParameter("@TipoDespacho", SqlDbType.Int)
            ' Parameters given DBNull here and further down are still added, so the procedure gets
            ' SQL NULL for them and not its own defaults.
            PRM_TipoDespacho.Value = DBNull.Value
            CMD.Parameters.Add(PRM_TipoDespacho)

            ' @IndTraslado int, 9
            Dim PRM_IndTraslado As SqlParameter = New SqlParameter("@IndTraslado", SqlDbType.Int)
            PRM_IndTraslado.Value = DBNull.Value
            CMD.Parameters.Add(PRM_IndTraslado)

            ' @IndServicio int, 7
            Dim PRM_IndServicio As SqlParameter = New SqlParameter("@IndServicio", SqlDbType.Int)
            PRM_IndServicio.Value = DBNull.Value
            CMD.Parameters.Add(PRM_IndServicio)

            ' @MntBruto int, 10
            Dim PRM_MntBruto As SqlParameter = New SqlParameter("@MntBruto", SqlDbType.Int)
            PRM_MntBruto.Value = DBNull.Value
            CMD.Parameters.Add(PRM_MntBruto)

            ' @Fmapago int, 11
            Dim PRM_Fmapago As SqlParameter = New SqlParameter("@Fmapago", SqlDbType.Int)
            ' The numeric code is fixed, while the payment text in @TermPagoGlosa comes from the
            ' row.
            PRM_Fmapago.Value = 2
            CMD.Parameters.Add(PRM_Fmapago)

            ' @MedioPago varchar(2), 12
            Dim PRM_MedioPago As SqlParameter = New SqlParameter("@MedioPago", SqlDbType.VarChar, 2)
            PRM_MedioPago.Value = DBNull.Value
            CMD.Parameters.Add(PRM_MedioPago)

            ' @TermPagoGlosa varchar(100), 31
            Dim PRM_TermPagoGlosa As SqlParameter = New SqlParameter("@TermPagoGlosa", SqlDbType.VarChar, 100)
            ' Taken from the row's formaPago column, not from the formaPago field returned by
            ' ObtieneDatosIdPer.
            PRM_TermPagoGlosa.Value = oRegistro("formaPago").ToString
            CMD.Parameters.Add(PRM_TermPagoGlosa)

            ' @FchVenc varchar(10), 13
            Dim PRM_FchVenc As SqlParameter = New SqlParameter("@FchVenc", SqlDbType.VarChar, 10)
            ' The due date is never earlier than the issue date. A fechaVence before DTPFechaDoc
            ' is replaced by the issue date. A value CDate cannot parse throws, and the Catch then
            ' passes it on.
            PRM_FchVenc.Value = IIf(CDate(oRegistro("fechaVence").ToString) < DTPFechaDoc.Value, DTPFechaDoc.Value.ToString, oRegistro("fechaVence").ToString)
            CMD.Parameters.Add(PRM_FchVenc)

            ' @sucursal varchar(20), 14
            Dim PRM_sucursal As SqlParameter = New SqlParameter("@sucursal", SqlDbType.VarChar, 20)
            PRM_sucursal.Value = DBNull.Value
            CMD.Parameters.Add(PRM_sucursal)

            '@CdgSIISucur int, 35
            Dim PRM_CdgSIISucur As SqlParameter = New SqlParameter("@CdgSIISucur", SqlDbType.BigInt, 6)
            PRM_CdgSIISucur.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CdgSIISucur)

            ' @DirOrigen varchar(60), 15
            Dim PRM_DirOrigen As SqlParameter = New SqlParameter("@DirOrigen", SqlDbType.VarChar, 60)
            PRM_DirOrigen.Value = DBNull.Value
            CMD.Parameters.Add(PRM_DirOrigen)

            ' @CmnaOrigen varchar(20), 16
            Dim PRM_CmnaOrigen As SqlParameter = New SqlParameter("@CmnaOrigen", SqlDbType.VarChar, 20)
            PRM_CmnaOrigen.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CmnaOrigen)

            ' @CiudadOrigen varchar(20), 17
            Dim PRM_CiudadOrigen As SqlParameter = New SqlParameter("@CiudadOrigen", SqlDbType.VarChar, 20)
            PRM_CiudadOrigen.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CiudadOrigen)

            ' @CdgVendedor varchar(60), 18
            Dim PRM_CdgVendedor As SqlParameter = New SqlParameter("@CdgVendedor", SqlDbType.VarChar, 60)
            PRM_CdgVendedor.Value = VELTEVIK_UsuarioNombre
            CMD.Parameters.Add(PRM_CdgVendedor)

            ' @RUTRecep varchar(10), 19
            Dim PRM_RUTRecep As SqlParameter = New SqlParameter("@RUTRecep", SqlDbType.VarChar, 10)
            ' When the customer search finds no row, datos(0) to datos(3) are empty strings, so
            ' the header is sent with an empty RUT and name and not with NULL.
            PRM_RUTRecep.Value = datos(0)
            CMD.Parameters.Add(PRM_RUTRecep)

            ' @CdgIntRecep int, 36
            Dim PRM_CdgIntRecep As SqlParameter = New SqlParameter("@CdgIntRecep", SqlDbType.BigInt)
            ' CInt throws on an idPer that is not numeric or is beyond Integer range, even though
            ' the parameter is bigint. It is the same key that was used for the customer lookup.
            PRM_CdgIntRecep.Value = CInt(oRegistro("idPer").ToString)
            CMD.Parameters.Add(PRM_CdgIntRecep)

            ' @RznSocRecep varchar(100), 20
            Dim PRM_RznSocRecep As SqlParameter = New SqlParameter("@RznSocRecep", SqlDbType.VarChar, 100)
            ' datos(1) and datos(2) come from the RazonSocial and Giro columns of the customer
            ' search.
            PRM_RznSocRecep.Value = datos(1)
            CMD.Parameters.Add(PRM_RznSocRecep)

            ' @GiroRecep varchar(40), 21
            Dim PRM_GiroRecep As SqlParameter = New SqlParameter("@GiroRecep", SqlDbType.VarChar, 40)
            PRM_GiroRecep.Value = datos(2)
            CMD.Parameters.Add(PRM_GiroRecep)


            Dim PRM_Contacto As SqlParameter = New SqlParameter("@Contacto", SqlDbType.VarChar, 40)
            PRM_Contacto.Value = oRegistro("Contacto").ToString
            CMD.Parameters.Add(PRM_Contacto)

            '@CorreoRecep varchar(80), 37
            Dim PRM_CorreoRecep As SqlParameter = New SqlParameter("@CorreoRecep", SqlDbType.VarChar, 80)
            PRM_CorreoRecep.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CorreoRecep)

            ' @DirRecep varchar(70), 25
            Dim PRM_DirRecep As SqlParameter = New SqlParameter("@DirRecep", SqlDbType.VarChar, 70)
            ' datos(4) to datos(6) come from the main branch search, and @CiudadRecep is filled
            ' from its Provincia column. If no branch row exists, all three are empty strings.
            PRM_DirRecep.Value = datos(4)
            CMD.Parameters.Add(PRM_DirRecep)

            ' @CmnaRecep varchar(20), 26
            Dim PRM_CmnaRecep As SqlParameter = New SqlParameter("@CmnaRecep", SqlDbType.VarChar, 20)
            PRM_CmnaRecep.Value = datos(5)
            CMD.Parameters.Add(PRM_CmnaRecep)

            ' @CiudadRecep varchar(20), 27
            Dim PRM_CiudadRecep As SqlParameter = New SqlParameter("@CiudadRecep", SqlDbType.VarChar, 20)
            PRM_CiudadRecep.Value = datos(6)
            CMD.Parameters.Add(PRM_CiudadRecep)

            ' @RUTSolicita varchar(10), 28
            Dim PRM_RUTSolicita As SqlParameter = New SqlParameter("@RUTSolicita", SqlDbType.VarChar, 10)
            PRM_RUTSolicita.Value = DBNull.Value
            CMD.Parameters.Add(PRM_RUTSolicita)

            ' @Patente varchar(8), 29
            Dim PRM_Patente As SqlParameter = New SqlParameter("@Patente", SqlDbType.VarChar, 8)
            PRM_Patente.Value = DBNull.Value
            CMD.Parameters.Add(PRM_Patente)

            ' @RUTTrans varchar(10), 30
            Dim PRM_RUTTrans As SqlParameter = New SqlParameter("@RUTTrans", SqlDbType.VarChar, 10)
            PRM_RUTTrans.Value = DBNull.Value
            CMD.Parameters.Add(PRM_RUTTrans)

            ' @RUTChofer varchar(10), 31
            Dim PRM_RUTChofer As SqlParameter = New SqlParameter("@RUTChofer", SqlDbType.VarChar, 10)
            PRM_RUTChofer.Value = DBNull.Value
            CMD.Parameters.Add(PRM_RUTChofer)

            ' @NombreChofer varchar(30), 32
            Dim PRM_NombreChofer As SqlParameter = New SqlParameter("@NombreChofer", SqlDbType.VarChar, 30)
            PRM_NombreChofer.Value = DBNull.Value
            CMD.Parameters.Add(PRM_NombreChofer)

            ' @DirDest varchar(70), 33
            Dim PRM_DirDest As SqlParameter = New SqlParameter("@DirDest", SqlDbType.VarChar, 70)
            PRM_DirDest.Value = DBNull.Value
            CMD.Parameters.Add(PRM_DirDest)

            ' @CmnaDest varchar(20), 34
            Dim PRM_CmnaDest As SqlParameter = New SqlParameter("@CmnaDest", SqlDbType.VarChar, 20)
            PRM_CmnaDest.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CmnaDest)

            ' @CiudadDest varchar(20), 35
            Dim PRM_CiudadDest As SqlParameter = New SqlParameter("@CiudadDest", SqlDbType.VarChar, 20)
            PRM_CiudadDest.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CiudadDest)

            ' @MntNeto bigint, 
            Dim PRM_MntNeto As SqlParameter = New SqlParameter("@MntNeto", SqlDbType.BigInt)
            ' CDbl parses the text with the current culture. The Double goes into a bigint
            ' parameter, so only a whole amount reaches the procedure.
            PRM_MntNeto.Value = CDbl(oRegistro("montoValorizado").ToString)
            CMD.Parameters.Add(PRM_MntNeto)

            ' @MntExe bigint, 38
            Dim PRM_MntExe As SqlParameter = New SqlParameter("@MntExe", SqlDbType.BigInt)
            PRM_MntExe.Value = 0
            CMD.Parameters.Add(PRM_MntExe)

            ' @TasaIVA decimal, 
            Dim PRM_TasaIVA As SqlParameter = New SqlParameter("@TasaIVA", SqlDbType.Decimal)
            ' The rate is sent as the raw option value, for example 18, while @IVA is computed
            ' with the fraction held in iva, 0.18.
            PRM_TasaIVA.Value = CDbl(Lee_Opciones("IVA"))
            CMD.Parameters.Add(PRM_TasaIVA)

            ' @IVA bigint, 
            Dim PRM_IVA As SqlParameter = New SqlParameter("@IVA", SqlDbType.BigInt)
            ' Net amount times the fraction. For example, 1000 at 0.18 gives 180, and any decimals
            ' are lost in the bigint parameter.
            PRM_IVA.Value = CDbl(oRegistro("montoValorizado").ToString) * iva
            CMD.Parameters.Add(PRM_IVA)

            ' @IVAProp bigint, 
            Dim PRM_IVAProp As SqlParameter = New SqlParameter("@IVAProp", SqlDbType.BigInt)
            PRM_IVAProp.Value = DBNull.Value
            CMD.Parameters.Add(PRM_IVAProp)

            ' @IVATerc bigint, 
            Dim PRM_IVATerc As SqlParameter = New SqlParameter("@IVATerc", SqlDbType.BigInt)
            PRM_IVATerc.Value = DBNull.Value
            CMD.Parameters.Add(PRM_IVATerc)

            ' @IVANoRet bigint, 
            Dim PRM_IVANoRet As SqlParameter = New SqlParameter("@IVANoRet", SqlDbType.BigInt)
            PRM_IVANoRet.Value = DBNull.Value
            CMD.Parameters.Add(PRM_IVANoRet)

            ' @CredEC bigint, 
            Dim PRM_CredEC As SqlParameter = New SqlParameter("@CredEC", SqlDbType.BigInt)
            PRM_CredEC.Value = DBNull.Value
            CMD.Parameters.Add(PRM_CredEC)

            ' @MntTotal bigint, 
            Dim PRM_MntTotal As SqlParameter = New SqlParameter("@MntTotal", SqlDbType.BigInt)
            ' Computed again from the unrounded Double and not from @IVA. For example, 1000 + 1000
            ' * 0.18 = 1180, and 1001 at 0.18 gives 1181.18 before the bigint conversion.
            PRM_MntTotal.Value = CDbl(oRegistro("montoValorizado").ToString) + CDbl(oRegistro("montoValorizado").ToString) * iva
            CMD.Parameters.Add(PRM_MntTotal)

            'tipo de moneda 
            Dim PRM_TpoMoneda2 As SqlParameter = New SqlParameter("@TpoMoneda2", SqlDbType.VarChar, 15)
            PRM_TpoMoneda2.Value = oRegistro("moneda").ToString
            CMD.Parameters.Add(PRM_TpoMoneda2)

            'tipo de cambio
            Dim PRM_TpoCambio As SqlParameter = New SqlParameter("@TpoCambio", SqlDbType.Money)
            ' An empty or non-numeric valorCambio makes CDbl throw, which sends control to the
            ' Catch.
            PRM_TpoCambio.Value = CDbl(oRegistro("valorCambio").ToString)
            CMD.Parameters.Add(PRM_TpoCambio)


            Dim PRM_EstadoDoc As SqlParameter = New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            PRM_EstadoDoc.Value = aEstadoDoc(1) ' Vigente
            CMD.Parameters.Add(PRM_EstadoDoc)

            Dim PRM_EstadoAprobado As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            ' Copied as text from the row, so the approval state of the sales note carries over to
            ' the header.
            PRM_EstadoAprobado.Value = oRegistro("estadoAprobado").ToString
            CMD.Parameters.Add(PRM_EstadoAprobado)


            Dim PRM_cliente As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ' The same VELTEVIK_Cliente and VELTEVIK_Empresa values also scope the two searches in
            ' ObtieneDatosIdPer and the reference parameters in GuardaReferecnias.
            PRM_cliente.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(PRM_cliente)


            Dim PRM_empresa As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            PRM_empresa.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(PRM_empresa)


            Dim PRM_obra As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            PRM_obra.Value = VELTEVIK_Obra
            CMD.Parameters.Add(PRM_obra)

            Dim PRM_suma As SqlParameter = New SqlParameter("@suma", SqlDbType.Money)
            ' Same source as @MntNeto, but as Money it keeps the decimals that the bigint
            ' parameter drops.
            PRM_suma.Value = CDbl(oRegistro("montoValorizado").ToString)
            CMD.Parameters.Add(PRM_suma)

            Dim PRM_especifico As SqlParameter = New SqlParameter("@especifico", SqlDbType.Money)
            PRM_especifico.Value = 0
            CMD.Parameters.Add(PRM_especifico)

            Dim PRM_ivaret As SqlParameter = New SqlParameter("@ivaret", SqlDbType.Money)
            PRM_ivaret.Value = 0
            CMD.Parameters.Add(PRM_ivaret)

            Dim PRM_Descripcion As SqlParameter = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            ' Joins obraCab and docRef with two spaces. For example, "Obra A" and "[123]" give
            ' "Obra A  [123]", with the brackets kept, unlike @folioref in GuardaReferecnias.
            PRM_Descripcion.Value = oRegistro("obraCab").ToString + "  " + oRegistro("docRef").ToString
            CMD.Parameters.Add(PRM_Descripcion)

            Dim PRM_ClaseDoc As SqlParameter = New SqlParameter("@ClaseDoc", SqlDbType.VarChar, 20)
            PRM_ClaseDoc.Value = "Segun N.Venta"
            CMD.Parameters.Add(PRM_ClaseDoc)

            'Tipo Doc. Adquisicion
            Dim PRM_TipoDocAdq As New SqlParameter("@TipoDocAdq", SqlDbType.VarChar, 20) With {.Value = DBNull.Value}
            CMD.Parameters.Add(PRM_TipoDocAdq)

            ' The series is a fixed literal and does not depend on the row.
            Dim Prm_Serie As New SqlParameter("@Serie", SqlDbType.VarChar, 20) With {.Value = "E001"}
            CMD.Parameters.Add(Prm_Serie)

            Dim PRM_Ubigeo As New SqlParameter("@Ubigeo", SqlDbType.VarChar, 10) With {.Value = DBNull.Value}
            CMD.Parameters.Add(PRM_Ubigeo)

            Dim PRM_Region As New SqlParameter("@Region", SqlDbType.VarChar, 200) With {.Value = DBNull.Value}
            CMD.Parameters.Add(PRM_Region)

            Dim PRM_Pais As New SqlParameter("@Pais", SqlDbType.VarChar, 200) With {.Value = DBNull.Value}
            CMD.Parameters.Add(PRM_Pais)

            ' These decimal parameters are declared with precision 18 and scale 2, and all of them
            ' are sent as 0.
            Dim PRM_Anticipo As New SqlParameter("@Anticipo", SqlDbType.Decimal) With {.Precision = 18, .Scale = 2, .Value = 0}
            CMD.Parameters.Add(PRM_Anticipo)

            Dim PRM_Especifico2 As New SqlParameter("@Especifico2", SqlDbType.Decimal) With {.Precision = 18, .Scale = 2, .Value = 0}
            CMD.Parameters.Add(PRM_Especifico2)

            Dim PRM_Otrostributos As New SqlParameter("@Otrostributos", SqlDbType.Decimal) With {.Precision = 18, .Scale = 2, .Value = 0}
            CMD.Parameters.Add(PRM_Otrostributos)

            Dim PRM_Otrostributos2 As New SqlParameter("@Otrostributos2", SqlDbType.Decimal) With {.Precision = 18, .Scale = 2, .Value = 0}
            CMD.Parameters.Add(PRM_Otrostributos2)

            Dim PRM_Exento1 As New SqlParameter("@Exento1", SqlDbType.Decimal) With {.Precision = 18, .Scale = 2, .Value = 0}
            CMD.Parameters.Add(PRM_Exento1)


            Dim PRM_IdDTECabezaAct As New SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            ' Output only. The procedure writes the id of the header it stored here, and this
            ' becomes the method's return value.
            PRM_IdDTECabezaAct.Direction = ParameterDirection.Output
            CMD.Parameters.Add(PRM_IdDTECabezaAct)

            ' No rows are read from the reader. The call is needed for the procedure's side
            ' effects and its output parameter.
            CMD.ExecuteReader()

            Cierra_Coneccion()

            ' Value is an Object holding a bigint that is converted implicitly to Integer. A
            ' DBNull, or an id beyond Integer range, throws here, still inside the Try.
            resultado = PRM_IdDTECabezaAct.Value
        Catch ex As Exception
            ' The full exception text is shown to the user, then Throw rethrows it with its stack
            ' trace, and the Finally still runs before the caller sees it.
            MsgBox(ex.ToString)
            Throw
        Finally
            ' Runs on both the success and the failure path, so on success Cierra_Coneccion is
            ' called a second time after the call inside the Try.
            Cierra_Coneccion()
        End Try

        ' Reached only when no exception occurred, so it is the id read from the output parameter.
        Return resultado
    End Function


    ''' <summary>
    ''' Returns seven fields, each followed by "|": Rut, RazonSocial, Giro, formaPago, Direccion,
    ''' Comuna and Provincia. For example, a customer without a main branch gives "R|S|G|F||||", and
    ''' with no rows at all the result is "|||||||", so positions 0 to 6 always exist after Split.
    ''' </summary>
    Private Function ObtieneDatosIdPer(sIdper As String) As String
        Abre_Coneccion(False)
        Dim CMD = New SqlClient.SqlCommand()
        ' Runs as a text command with positional arguments. Empty strings fill every argument
        ' between @empresa and @idper. String.Format is given no arguments, so the text passes
        ' through unchanged.
        CMD.CommandText = String.Format("exec TORVEREX_mpersonas_Buscar @cliente,@empresa,'','','','','','','','','','',@idper")
        ' Concatenating with "" turns a Nothing value into an empty string, so the parameter never
        ' holds Nothing.
        CMD.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        CMD.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        CMD.Parameters.AddWithValue("@idper", sIdper & "")
        CMD.Connection = Conn
        Dim dr As SqlDataReader = CMD.ExecuteReader()
        Dim cadena As String = ""
        ' If no customer row is found, four empty fields are appended so the branch fields below
        ' keep their positions.
        If dr.Read() Then
            ' Each column that is DBNull becomes "" before the separator is added, so a NULL never
            ' shifts the positions of later fields.
            cadena = If(DBNull.Value.Equals(dr("Rut")), "", dr("Rut")) & "|"
            cadena += If(DBNull.Value.Equals(dr("RazonSocial")), "", dr("RazonSocial")) & "|"
            cadena += If(DBNull.Value.Equals(dr("Giro")), "", dr("Giro")) & "|"
            cadena += If(DBNull.Value.Equals(dr("formaPago")), "", dr("formaPago")) & "|"
        Else
            cadena = "||||"
        End If
        ' The first reader is closed and the connection is reopened before the second search. The
        ' reader must be closed because a connection without multiple active result sets cannot
        ' run another command while one is open.
        dr.Close()
        Cierra_Coneccion()
        Abre_Coneccion(False)
        CMD = New SqlClient.SqlCommand()
        ' Looks up the customer's main branch with the same cliente, empresa and idper values as
        ' the first search.
        CMD.CommandText = String.Format("exec TORVEREX_mpersucursalesprincipal_Buscar @cliente,@empresa,@idper")
        CMD.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        CMD.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        CMD.Parameters.AddWithValue("@idper", sIdper & "")
        CMD.Connection = Conn
        Dim dr2 As SqlDataReader = CMD.ExecuteReader()
        ' Only the first branch row is used, and any further rows are ignored.
        If dr2.Read() Then
            cadena += If(DBNull.Value.Equals(dr2("Direccion")), "", dr2("Direccion")) & "|"
            cadena += If(DBNull.Value.Equals(dr2("Comuna")), "", dr2("Comuna")) & "|"
            cadena += If(DBNull.Value.Equals(dr2("Provincia")), "", dr2("Provincia")) & "|"
        Else
            ' Three empty fields stand in for Direccion, Comuna and Provincia, keeping indices 4
            ' to 6 in place for GrabarCabezaP.
            cadena += "|"
            cadena += "|"
            cadena += "|"
        End If
        dr2.Close()
        Cierra_Coneccion()
        Return cadena
    End Function

    ''' <summary>
    ''' Fills the parameters for a reference record tied to the header id in idcab, such as the
    ''' value GrabarCabezaP returns. Errors are shown but not rethrown, so the caller carries on as
    ''' if nothing happened.
    ''' </summary>
    Private Sub GuardaReferecnias(oRegistro As DataRow, idcab As Integer)

        Try

            Abre_Coneccion(False)

            Dim nombre_sp As String = "[TORVEREX_FEventadocref_grabar]"

            Dim CMD As SqlCommand = New SqlCommand(nombre_sp, Conn)
            CMD.CommandType = CommandType.StoredProcedure

            '@IdDTERef bigint, 1
            Dim PRM_IdDTERef As SqlParameter = New SqlParameter("@IdDTERef", SqlDbType.BigInt)
            ' Sent as 0. The ids come back through the two output parameters declared at the end.
            PRM_IdDTERef.Value = 0
            CMD.Parameters.Add(PRM_IdDTERef)

            '@IdDTECabeza bigint, 2
            Dim PRM_IdDTECabeza As SqlParameter = New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            PRM_IdDTECabeza.Value = idcab
            CMD.Parameters.Add(PRM_IdDTECabeza)


            '@tpodocref varchar(3), 3
            Dim PRM_tpodocref As SqlParameter = New SqlParameter("@tpodocref", SqlDbType.VarChar, 3)
            PRM_tpodocref.Value = "801" ' Nro de orden de compra
            CMD.Parameters.Add(PRM_tpodocref)


            '@indglobal int, 4
            Dim PRM_indglobal As SqlParameter = New SqlParameter("@indglobal", SqlDbType.Int)
            PRM_indglobal.Value = DBNull.Value
            CMD.Parameters.Add(PRM_indglobal)

            '@folioref varchar(18), 
            Dim PRM_folioref As SqlParameter = New SqlParameter("@folioref", SqlDbType.VarChar, 18)
            ' Strips square brackets from docRef, so "[123]" becomes "123". The result must fit
            ' the 18-character parameter.
            PRM_folioref.Value = oRegistro("docRef").ToString.Replace("[", "").Replace("]", "")
            CMD.Parameters.Add(PRM_folioref)

            '@fchref varchar(10), 7
            Dim PRM_fchref As SqlParameter = New SqlParameter("@fchref", SqlDbType.VarChar, 10)
            ' The row value is passed as text in whatever format ToString gives, into a
            ' 10-character parameter.
            PRM_fchref.Value = oRegistro("fechaEmision").ToString
            CMD.Parameters.Add(PRM_fchref)

            '@codref int, 9
            Dim PRM_codref As SqlParameter = New SqlParameter("@codref", SqlDbType.Int)
            PRM_codref.Value = DBNull.Value
            CMD.Parameters.Add(PRM_codref)

            '@razonref varchar(90), 9
            Dim PRM_razonref As SqlParameter = New SqlParameter("@razonref", SqlDbType.VarChar, 90)
            ' The reason text is the row's obraCab value, which is also the first part of the
            ' header's @Descripcion.
            PRM_razonref.Value = oRegistro("obraCab").ToString
            CMD.Parameters.Add(PRM_razonref)

            'cliente
            Dim PRM_CLIENTE As SqlParameter = New SqlParameter("@CLIENTE", SqlDbType.VarChar, 20)
            PRM_CLIENTE.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(PRM_CLIENTE)

            'empresa
            Dim PRM_EMPRESA As SqlParameter = New SqlParameter("@EMPRESA", SqlDbType.VarChar, 20)
            PRM_EMPRESA.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(PRM_EMPRESA)

            '@tipodoc int, 11
            Dim PRM_TIPODOC As SqlParameter = New SqlParameter("@TIPODOC", SqlDbType.Int)
            ' The document type is sent as a fixed 0.
            PRM_TIPODOC.Value = 0
            CMD.Parameters.Add(PRM_TIPODOC)


            '@IdDTERefAct bigint output, 12 output
            Dim PRM_IdDTERefAct As SqlParameter = New SqlParameter("@IdDTERefAct", SqlDbType.BigInt)
            ' Two output parameters, one for the reference id and one for a header id.
            PRM_IdDTERefAct.Direction = ParameterDirection.Output
            CMD.Parameters.Add(PRM_IdDTERefAct)

            '@IdDTECabeza2 bigint output, 13 output
            Dim PRM_IdDTECabeza2 As SqlParameter = New SqlParameter("@IdDTECabeza2", SqlDbType.BigInt)
            PRM_IdDTECabeza2.Direction = ParameterDirection.Output
            CMD.Parameters.Add(PRM_IdDTECabeza2)

            ' Closes the connection opened at the start of the Try. The close is skipped if an
            ' exception is raised before this point.
            Cierra_Coneccion()


        Catch ex As Exception
            ' The exception is only shown to the user and is not passed on, unlike in
            ' GrabarCabezaP.
            MsgBox(ex.ToString)
        End Try
    End Sub


#End Region

End Class
