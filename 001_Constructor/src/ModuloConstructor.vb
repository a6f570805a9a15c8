' Holds the application's shared session state as module-level fields, and the routines that open,
' test and close SQL Server connections using those fields. Every Abre_Coneccion variant and
' Prueba_Coneccion assigns a new SqlConnection to the shared Conn field, and Cierra_Coneccion
' closes whatever Conn holds at that moment, so callers must pair one open with one close and not
' interleave them. The query helpers read VELTEVIK_Cliente and VELTEVIK_Empresa for their
' parameters, so those values must be set before the helpers run. Failures are passed to regError,
' which writes them to a log procedure over the separate VELTEVIK_ConexionAdm connection string
' and never raises.
Imports System.Data.SqlClient
Imports System.Security.Cryptography, System.Text
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Module ModuloConstructor



    ''' <summary>
    ''' Captured once, when the module is first used. A later change to the process's current
    ''' directory does not update it.
    ''' </summary>
    Public DirectorioTrabajo As String = My.Computer.FileSystem.CurrentDirectory
    ''' <summary>
    ''' Starts as "" while most other VELTEVIK_ strings start as Nothing. Code that reads the others must
    ''' allow for Nothing, as the If(x, "") calls below do.
    ''' </summary>
    Public VELTEVIK_EstadoPeriodoRem As String = ""
    ''' <summary>
    ''' Also starts as empty text, so it can be compared or concatenated before anything assigns it.
    ''' </summary>
    Public VELTEVIK_FORMULARIO As String = ""

    'Estado Seguimiento Documentos
    Public aEstadoSeguimientoDoctos As String() = New String(3) {}
    'Modulo Caja
    Public FormaCheque As String() = New String(3) {}
    ''' <summary>
    ''' Array sizes here are upper bounds, not counts: New String(2) {} yields three slots indexed 0
    ''' to 2, and every slot starts as Nothing.
    ''' </summary>
    Public aAsignaCosto As String() = New String(2) {}

    Public aAno As String() = New String(11) {}
    Public aTipoSueldo As String() = New String(3) {}

    ''' <summary>
    ''' These URLs end without a trailing slash, so a path joined to them by plain concatenation
    ''' must begin with one.
    ''' </summary>
    Public urlbase As String = "http://203.0.113.17/APIPRIRIRIX/api"
    Public urlbaseDes As String = "http://203.0.113.109/APIPRIRIRIX3/api"
    Public urlRSS As String = "http://203.0.113.16:5593/ReportServerPriririx"

    Private Key3Des As String = "KEY3DES_PLACEHOLDER"
    Private KeyAes As String = "KEYAES_PLACEHOLDER"

    Public aTipoCosto As String() = New String(6) {}
    Public aTipoOC As String() = New String(3) {}

    Public aTipoCC As String() = New String(3) {}

    ''' <summary>
    ''' New String(46) {} gives 47 slots, indexed 0 to 46. Reading or writing past the upper bound
    ''' of this or any array here throws IndexOutOfRangeException, so shrinking an array means
    ''' checking every index that uses it.
    ''' </summary>
    Public aTipoDoc As String() = New String(46) {}
    Public aTipoDocV As String() = New String(7) {}

    Public aClaseDoc As String() = New String(7) {}

    Public aClaseDocVta As String() = New String(6) {}

    Public aEstadoPresup As String() = New String(2) {}

    Public aEstadoAcceso As String() = New String(2) {}


    Public aEstadoDoc As String() = New String(8) {}
    Public aEstadoDTE As String() = New String(4) {}
    Public aEstadocomercialDTE As String() = New String(1) {}
    Public aTipoLibrosDTE As String() = New String(2) {}
    Public aEstadoLibrosDTE As String() = New String(3) {}

    Public aEstadoMaq As String() = New String(3) {}
    Public aEstadoAprobado As String() = New String(4) {}
    Public aEstadoAprobado1Part As String() = New String(4) {}
    Public aEstadoLinea As String() = New String(2) {}

    Public aMenu As String() = New String(11) {}

    Public aMenuOpcion As String() = New String(15) {}

    Public aTratamientoCosto As String() = New String(3) {}
    Public aTipoLinea As String() = New String(3) {}

    Public aTipoUbicacion As String() = New String(2) {}
    Public aTipoDocAprobadores As String() = New String(32) {}

    Public aTipoDocAprobadoresVI As String() = New String(8) {}


    Public aTipoBod As String() = New String(12) {}

    Public aTipoTraspasoCierre As String() = New String(3) {}
    Public aTipoCtaBalance As String() = New String(7) {}
    Public aEstadoCont As String() = New String(2) {}

    Public aTipoDigitacion As String() = New String(2) {}
    Public aTipoTotal As String() = New String(6) {}
    Public aTipoMovto As String() = New String(4) {}
    Public aEstadoPeriodo As String() = New String(2) {}
    Public aEstadoConcil As String() = New String(2) {}
    Public aTipoPrecioBodega As String() = New String(3) {}

    Public aTipoDocAnticipo As String() = New String(2) {}
    Public aTipoDevAdelantoEP As String() = New String(4) {}
    Public aUnidadesCosto As String() = New String(3) {}

    Public aTipoContrato As String() = New String(2) {}
    Public aEstadoRem As String() = New String(3) {}
    Public aTipoLineaEResutado As String() = New String(3) {}

    Public aMonedaCotVolAFP As String() = New String(2) {}

    '------
    Public aEstadoCivil As String() = New String(4) {}
    Public aSexo As String() = New String(2) {}
    Public aSmilitar As String() = New String(2) {}
    Public aValevista As String() = New String(3) {}
    Public aTipodeposito As String() = New String(3) {}
    Public aformapagorem As String() = New String(5) {}


    Public afichaPrivada As String() = New String(2) {}

    Public aRemTipoVar As String() = New String(4) {}
    Public aRemVarTipoVigencia As String() = New String(2) {}
    Public aRemVarTipoFormula As String() = New String(2) {}
    Public aRemVarFormato As String() = New String(4) {}

    Public aComboRemVarEstado As String() = New String(2) {}
    Public aComboTraslado As String() = New String(2) {}

    Public aPeriodoFac As String() = New String(4) {}

    '-------------------------------------------------------------------------------------
    Public aTipoMinimo As String() = New String(3) {}
    Public acomboMayorEdad As String() = New String(2) {}
    '----------------------------------------------------------
    ' Combo su hay plazo contrato          
    Public aComboTipoPlazoContrato As String() = New String(6) {}
    Public aComboTipoPlazoFijo As String() = New String(2) {}
    '------------------------------------------------- Combo su hay forma pago apvC
    Public aComboFormaPagoApvC As String() = New String(2) {}
    '-------------------------------------------------------------
    Public aComboTipoTrabajador As String() = New String(4) {}
    Public aComboNacionalidad As String() = New String(3) {}
    Public aComboContratoAdicional As String() = New String(2) {}
    '------------------------------------------------------ modelo de AFP
    Public aComboDerechoSegCesantia As String() = New String(2) {}
    Public aComboAfiliadoVoluntario As String() = New String(2) {}
    '-------------------------------------------------
    Public aComboVigente As String() = New String(2) {}


    Public aComboTipoContratos As String() = New String(3) {}
    Public aComboTramoAsigFam As String() = New String(4) {}
    Public aComboxUso As String() = New String(3) {}


    Public aComboTipoUsoRec As String() = New String(2) {}

    '--------------------------------------------

    Public aOpcioncalculo As String() = New String(2) {}
    Public aComboTipocarga As String() = New String(3) {}

    Public aComboTrabajadorJoven As String() = New String(2) {}
    Public aComboEstadoProyecto As String() = New String(2) {}
    '-------------------------------------------- Motivo de No recuperació de Iva 
    Public aComboMotivoNorecuperaIVA As String() = New String(5) {}
    Public aConceptoIVARetenido As String() = New String(1) {}

    Public aConceptoImpEspecifico As String() = New String(2) {}

    Public estadolin As String() = New String(2) {}


#Region "  Variables Generales del Sistema"

    Public VELTEVIK_AccionActual As String
    Public VelteVik_DesdeParametros As String   ' se usa para saber cuando la grilla de icc se ejecuta desde parametros.inicial
    ''' <summary>
    ''' Declared without As, so these first four keys are Object, like VELTEVIK_LlaveActual5 to 10.
    ''' </summary>
    Public VELTEVIK_LlaveActual
    Public VELTEVIK_LlaveActual2
    Public VELTEVIK_LlaveActual3
    Public VELTEVIK_LlaveActual4
    ''' <summary>
    ''' In VB a single As at the end of a declarator list applies to every name in the list. So all
    ''' six names here are Object, the varnum list below is all Double (each starting at 0), and the
    ''' varstr list is all String (each starting as Nothing).
    ''' </summary>
    Public VELTEVIK_LlaveActual5, VELTEVIK_LlaveActual6, VELTEVIK_LlaveActual7, VELTEVIK_LlaveActual8, VELTEVIK_LlaveActual9, VELTEVIK_LlaveActual10 As Object
    Public VELTEVIK_VariableOC As String
    Public VELTEVIK_varnum1, VELTEVIK_varnum2, VELTEVIK_varnum3, VELTEVIK_varnum4, VELTEVIK_varnum5, VELTEVIK_varnum6 As Double
    Public VELTEVIK_varstr1, VELTEVIK_varstr2, VELTEVIK_varstr3, VELTEVIK_varstr4, VELTEVIK_varstr5, VELTEVIK_varstr6, VELTEVIK_varstr7, VELTEVIK_varstr8, VELTEVIK_varstr9, VELTEVIK_varstr10 As String
    Public VELTEVIK_EmisionDTETipoGuia As Object
    Public VELTEVIK_VarPais As String
    Public VELTEVIK_VarEmpresa As String
    Public VELTEVIK_NombreInvitador As String
    Public VELTEVIK_RazonSocialInvitador As String
    Public VELTEVIK_TipoInvitacion As String
    Public VELTEVIK_OrigenTipoTexto As String
    Public VELTEVIK_ConfirmaEnvioInvitacion As String
    Public VELTEVIK_ReplicaPersona As String   ' esto indica la replicacion cuando la identificacion
    ' de la persona es modificada.

    'Variables asociadas a parametros_generales
    Public VELTEVIK_Alias_IVA As String
    Public VELTEVIK_CodPais As String
    Public VELTEVIK_Pais As String
    Public VELTEVIK_NombreNivel1 As String
    Public VELTEVIK_NombreNivel2 As String
    Public VELTEVIK_NombreNivel3 As String
    Public VELTEVIK_NombreNivel4 As String

    Public VELTEVIK_CantidadNiveles As String

    Public VELTEVIK_NombreID As String
    Public VELTEVIK_CodAreaPais As String
    Public VELTEVIK_DecimalesMoneda As String
    Public VELTEVIK_NombreMoneda As String
    Public VELTEVIK_SignoMoneda As String
    Public VELTEVIK_Continente As String
    Public VELTEVIK_SiglaInternet As String
    Public VELTEVIK_SistemaNum As String
    Public VELTEVIK_Idioma As String
    ''' <summary>
    ''' Starts as Nothing rather than as an empty array, so reading its Length before it is assigned
    ''' throws NullReferenceException.
    ''' </summary>
    Public VELTEVIK_Bandera() As Byte

    Public VELTEVIK_NombreIdPersona As String
    Public VELTEVIK_NombreLegal As String
    Public VELTEVIK_NombreComercial As String
    Public VELTEVIK_Cliente As String
    Public VELTEVIK_Empresa As String
    Public VELTEVIK_Moneda As String
    Public VELTEVIK_Usuario As String
    Public VELTEVIK_UsuarioNombre As String
    Public VELTEVIK_Periodo As String
    Public VELTEVIK_EstadoPeriodo As String
    ''' <summary>
    ''' A Date is a value type and starts at its default value, not Nothing, so an Is Nothing test
    ''' cannot show whether it was ever set. The same holds for IngMaqMaximaFecha.
    ''' </summary>
    Public VELTEVIK_Fecha As Date
    Public VELTEVIK_Obra As String
    Public VELTEVIK_Sucursal As String
    Public VELTEVIK_Proyecto As String
    Public VELTEVIK_CResultado As String
    Public VELTEVIK_VELTEVIKVersion As String
    Public VELTEVIK_Version As String
    ''' <summary>
    ''' These counters start at 0 until something assigns them.
    ''' </summary>
    Public VELTEVIK_CantEmpresas As Integer
    Public VELTEVIK_CantUsuarios As Integer
    Public VELTEVIK_CantObras As Integer

    Public IngMaqMaximaFecha As Date

    Public VELTEVIK_NombreCR As String

    ''' <summary>
    ''' A compile-time constant. It is fixed and cannot be reassigned at run time, unlike the fields
    ''' around it.
    ''' </summary>
    Public Const VELTEVIK_Persona As String = "Persona"
    Public VELTEVIK_Alias_Sueldo As String
    Public VELTEVIK_Alias_Impuesto As String
    Public VELTEVIK_IVACredito As String
    Public VELTEVIK_Presupuesto As String
    Public VELTEVIK_AliasFiniquito As String
    Public VELTEVIK_AliasLiquidacion As String
    Public VELTEVIK_AliasBodega As String

    '--------------------------- Parametros generales para armar documentos -------------
    'Cliente, Empresa, Operacion, Grupo
    'variables para documentos
    Public VELTEVIK_AliasDoc_EspNoRec, VELTEVIK_AliasDoc_EspRec, VELTEVIK_AliasDoc_Neto, VELTEVIK_AliasDoc_Texto1, VELTEVIK_Visible_AliasDoc_Texto1 As String
    Public VELTEVIK_AliasDoc_Texto2, VELTEVIK_Visible_AliasDoc_Texto2, VELTEVIK_AliasDoc_Texto3, VELTEVIK_Visible_AliasDoc_Texto3, VELTEVIK_AliasDoc_Texto4, VELTEVIK_Visible_AliasDoc_Texto4 As String
    Public VELTEVIK_AliasDoc_Texto5, VELTEVIK_Visible_AliasDoc_Texto5, VELTEVIK_AliasDoc_Texto6, VELTEVIK_Visible_AliasDoc_Texto6 As String
    ' Encabezado de totales cabeza
    Public VELTEVIK_AliasDoc_SumasCab, VELTEVIK_Visible_AliasDoc_SumasCab, VELTEVIK_AliasDoc_Anticipo As String
    Public VELTEVIK_Visible_AliasDoc_Anticipo As String
    Public VELTEVIK_AliasDoc_Descuentos, VELTEVIK_Visible_AliasDoc_Descuentos As String
    Public VELTEVIK_AliasDoc_SubtotCompras, VELTEVIK_Visible_AliasDoc_SubtotCompras As String
    Public VELTEVIK_AliasDoc_Afectos, VELTEVIK_Visible_AliasDoc_Afectos, VELTEVIK_AliasDoc_Exento, VELTEVIK_Visible_AliasDoc_Exento As String
    Public VELTEVIK_AliasDoc_Exento2, VELTEVIK_Visible_AliasDoc_Exento2 As String
    Public VELTEVIK_AliasDoc_Especifico As String
    Public VELTEVIK_Visible_AliasDoc_Especifico As String
    Public VELTEVIK_AliasDoc_Especifico2 As String
    Public VELTEVIK_Visible_AliasDoc_Especifico2 As String
    Public VELTEVIK_AliasDoc_TotalIVA As String
    Public VELTEVIK_Visible_AliasDoc_TotalIVA As String
    Public VELTEVIK_AliasDoc_IvaCredito As String
    Public VELTEVIK_Visible_AliasDoc_IvaCredito As String

    Public VELTEVIK_AliasDoc_RetIVA, VELTEVIK_Visible_AliasDoc_RetIVA, VELTEVIK_AliasDoc_RetImpRenta, VELTEVIK_Visible_AliasDoc_RetImpRenta, VELTEVIK_Visible_AliasDoc_RetHon As String
    Public VELTEVIK_AliasDoc_RetHon As String

    Public VELTEVIK_AliasDoc_OtrosTributos, VELTEVIK_Visible_AliasDoc_OtrosTributos, VELTEVIK_AliasDoc_OtrosTributo2, VELTEVIK_Visible_AliasDoc_OtrosTributo2 As String
    Public VELTEVIK_AliasDoc_Fecha1, VELTEVIK_Visible_AliasDoc_Fecha1, VELTEVIK_AliasDoc_Fecha2, VELTEVIK_Visible_AliasDoc_Fecha2 As String
    Public VELTEVIK_AliasDoc_Numerico1, VELTEVIK_Visible_AliasDoc_Numerico1, VELTEVIK_AliasDoc_Numerico2, VELTEVIK_Visible_AliasDoc_Numerico2, VELTEVIK_AliasDoc_Numerico3, VELTEVIK_Visible_AliasDoc_Numerico3 As String

    Public VELTEVIK_Visible_Nota1, VELTEVIK_Visible_Nota2, VELTEVIK_Visible_Nota3, VELTEVIK_Visible_Nota4 As String
    Public VELTEVIK_Visible_SubTotalFinal, VELTEVIK_AliasDoc_SubTotalFinal As String

    'Declaracion Variables
    Public VELTEVIK_MontoCalculo_DocCompra As Decimal
    ''' <summary>
    ''' All seven names share the closing As Decimal, and each starts at 0.
    ''' </summary>
    Public VELTEVIK_RetIVA, VELTEVIK_ImpRent, VELTEVIK_RetIR, VELTEVIK_MontoBase, VELTEVIK_MontoNeto, VELTEVIK_MontoIVA, VELTEVIK_APagar As Decimal

    Public VELTEVIK_Alias_Nomina As String
    Public VELTEVIK_Alias_Licencia As String
    Public VELTEVIK_Alias_Cartola As String
    Public VELTEVIK_Alias_Estado_Pago As String

    Public VELTEVIK_CodigoProducto As String
    Public VELTEVIK_DescripProducto As String
    Public VELTEVIK_CodigoUnidad As String
    Public VELTEVIK_DescripUnidad As String
    Public VELTEVIK_CFDI_COD As String
    Public VELTEVIK_CFDI_DESC As String
    Public VELTEVIK_CFDI_FISICA As String
    Public VELTEVIK_CFDI_Moral As String

    Public VELTEVIK_BISE_COD As String
    Public VELTEVIK_BISE_DESC As String
    Public VELTEVIK_BISE_PORC As String


    Public VELTEVIK_REGFIS_COD As String
    Public VELTEVIK_REGFIS_DESC As String
    Public VELTEVIK_REGFIS_FISICA As String
    Public VELTEVIK_REGFIS_Moral As String

    Public VELTEVIK_METPAG_COD As String
    Public VELTEVIK_METPAG_DESC As String

    Public VELTEVIK_Alias_PrevisionSeguro As String
    Public VELTEVIK_Alias_CodAFP As String
    Public VELTEVIK_Alias_MontoBase As String
    Public VELTEVIK_Visible_Alias_MontoBase As String
    Public VELTEVIK_CodFormaPago As String
    Public VELTEVIK_DescFromaPago As String
    ''' <summary>
    ''' Int16 limits this value to the range -32768 to 32767.
    ''' </summary>
    Public VELTEVIK_OpcionObra As Int16
    Public VELTEVIK_UsarCtaFavortita As String
    Public VELTEVIK_NombreDoc As String
    Public VELTEVIK_TipoDoc As String
    Public VELTEVIK_CodigoDoc As String
    Public VELTEVIK_PaisTipoDoc As String

    Public VELTEVIK_GrupoAprobador As String

    Public VELTEVIK_Libro As String
    Public VELTEVIK_Operacion As String
    Public VELTEVIK_OpBodega As String
    Public VELTEVIK_CReferencia As String
    Public VELTEVIK_CDTE As String
    Public VELTEVIK_EsGuia As String
    Public VELTEVIK_ConRetencion As String
    Public VELTEVIK_FVigencia As String
    Public VELTEVIK_Nota1 As String
    Public VELTEVIK_Nota2 As String
    Public VELTEVIK_Nota3 As String
    Public VELTEVIK_Nota4 As String
    Public VELTEVIK_OpGasto, VELTEVIK_Tabla As String
    Public VELTEVIK_SolicitaNumero As String
    Public VELTEVIK_Iva As String

    Public VELTEVIK_EsLiquidacion As String
    Public VELTEVIK_IdDTECabeza As String 'Ejemplo DDMMAARUTSIN0001
    Public VELTEVIK_idper As Integer
    Public VELTEVIK_nomper As String

    '-------------------------- PARAMETROS DE CONECCION SERVIDOR     -----------------------------

    Public VELTEVIK_Coneccion As String
    ''' <summary>
    ''' regError and Abre_Coneccion_ADM read VELTEVIK_ConexionAdm. Abre_Coneccion_Soporte reads
    ''' VELTEVIK_ConexionSOPORTE. Abre_Coneccion and the query helpers read VELTEVIK_Coneccion.
    ''' </summary>
    Public VELTEVIK_ConexionAdm As String
    Public VELTEVIK_ConexionSOPORTE As String

    'imagenes
    Public VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos, VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave As String
    'las mismas del servidor pero con el servidor de priririx

    Public VELTEVIK_Torverex_ftp, VELTEVIK_Torverex_bdatos, VELTEVIK_Torverex_usuario, VELTEVIK_Torverex_clave As String

    Public VELTEVIK_RSSU As String
    Public VELTEVIK_RSSC As String
    ''' <summary>
    ''' Shared by every open and close routine in this module. Each open replaces the reference, so
    ''' a connection still open when another routine opens can no longer be closed through Conn.
    ''' </summary>
    Public Conn As SqlConnection

    'rutas de archivos windows
    Public VELTEVIK_RutaLibrosElectronicos As String
    Public VELTEVIK_RutaInformes As String
    Public VELTEVIK_RutaAuxiliares As String
    Public VELTEVIK_RutaAyuda As String
    Public VELTEVIK_RutaTemporales As String

    'Archivos adjuntos
    Public VELTEVIK_RutaAdjuntos As String
    Public VELTEVIK_RutaAdjuntosNombre As String
    Public VELTEVIK_RutaAdjuntosClave As String


    '-------------------------------------------------------------------------------------------------------
    Private Declare Auto Function SetProcessWorkingSetSize _
        Lib "kernel32.dll" (ByVal procHandle As IntPtr, _
                            ByVal min As Int32,
                            ByVal max As Int32) _
        As Boolean
    ''' <summary>
    ''' Empty at start; FormEPresupuestoArea's copy replaces it.
    ''' </summary>
    Public setglobal1 As New Hashtable

#End Region

    ''' <summary>
    ''' Same names as the Opciones_Control columns except Tipocontrol. Here the three flags are
    ''' Boolean, while that table holds them as Int32.
    ''' </summary>
    Public aOCCliente As String
    Public aOCEmpresa As String
    Public aOCFormulario As String
    Public aOCModulo As String
    Public aOCControl As String
    Public aOCObligatorio As Boolean
    Public aOCVisible As Boolean
    Public aOCEnabled As Boolean


#Region "Subroutines generales para procesar Coneccion a Servidor"

    ''' <summary>
    ''' Opens the shared Conn with VELTEVIK_Coneccion. Unless Inicio is True, it first calls
    ''' MarcarActividadSQL and, if that returns False, calls DesplegarLogin; the open is attempted
    ''' in either case. A SqlException is shown and logged but not rethrown, so the method returns
    ''' normally with Conn not open, and the caller's next command fails. Any other exception is
    ''' logged and replaced by one that carries only the user message.
    ''' </summary>
    Public Sub Abre_Coneccion(Optional ByVal Inicio As Boolean = False)
        If Inicio = False Then
            If MarcarActividadSQL() = False Then
                'No hubo actividad informada en SQLActividad, debe reiniciar
                DesplegarLogin()
            End If
        End If


        Try
            ' A new SqlConnection is created on every call. The one previously held in Conn is not
            ' closed here, so the earlier open must already have been matched by Cierra_Coneccion.
            Conn = New SqlConnection
            ' VELTEVIK_Coneccion must be set first. An empty value makes Open throw
            ' InvalidOperationException, which goes down the general-exception path and is
            ' rethrown.
            Conn.ConnectionString = VELTEVIK_Coneccion
            Conn.Open()
        Catch ex As SqlException
            MsgBox("No se logra establecer conexión con Servidor Priririx. Revise su conexión a internet e intente nuevamente.")
            regError(ex)
        Catch ex As Exception
            regError(ex)
            ' The original exception is logged but not attached as InnerException, so callers see
            ' only this text.
            Throw New Exception("No se logra establecer conexión con Servidor Priririx. Revise su conexión a internet e intente nuevamente.")
        End Try
    End Sub

    ''' <summary>
    ''' Closes whatever Conn currently holds. Calling Close on an already closed SqlConnection does
    ''' nothing. If no open routine has run yet, Conn is Nothing and this call throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub Cierra_Coneccion()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' The user sees only a fixed message; the exception details go to the log through regError.
    ''' </summary>
    Public Sub ErrorGenerico(ByVal ex As Exception)
        MsgBox("Error en el Proceso, intente nuevamente.")
        regError(ex)
    End Sub

    ''' <summary>
    ''' Records an exception through the stored procedure torverex_adminLogError_grabar, along with
    ''' the current client, company and user. Every failure inside, including failure to reach the
    ''' log database, is discarded. That makes it safe to call from other Catch blocks without
    ''' raising a second exception.
    ''' </summary>
    Public Sub regError(ByVal mensaje As Exception)
        Try
            Dim strClienteError As Object
            ' IIf evaluates both branches before choosing. That is harmless here, and it turns a
            ' Nothing session value into empty text so the parameter is sent with a value.
            strClienteError = IIf(VELTEVIK_Cliente Is Nothing, "", VELTEVIK_Cliente)
            Dim strEmpresaError As Object
            strEmpresaError = IIf(VELTEVIK_Empresa Is Nothing, "", VELTEVIK_Empresa)
            Dim strUsuarioError As Object
            strUsuarioError = IIf(VELTEVIK_Usuario Is Nothing, "", VELTEVIK_Usuario)

            Dim ExceptionMsg As String = ""
            ' Only the inner exception's stack trace and message go to @Exception, joined with no
            ' separator. When there is no inner exception, an empty string is sent.
            If Not mensaje.InnerException Is Nothing Then
                ExceptionMsg = mensaje.InnerException.StackTrace + mensaje.InnerException.Message
            End If

            Dim w_ConnADM As String
            w_ConnADM = VELTEVIK_ConexionAdm
            ' Logging uses its own connection built from VELTEVIK_ConexionAdm. It therefore never
            ' touches or replaces Conn, and it works even while Conn is open or failed.
            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(w_ConnADM)
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("torverex_adminLogError_grabar")
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 20)).Value = strClienteError
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 20)).Value = strEmpresaError
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 30)).Value = strUsuarioError
                    ' Left returns the whole string when it is shorter than the limit. A
                    ' 1500-character text is cut to its first 1000 characters to fit
                    ' VarChar(1000), while a 40-character text passes unchanged.
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@Exception", SqlDbType.VarChar, 1000)).Value = Microsoft.VisualBasic.Left(ExceptionMsg, 1000)
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@Mensaje", SqlDbType.VarChar, 1000)).Value = Microsoft.VisualBasic.Left(mensaje.Message.ToString(), 1000)
                    ' An exception object that was never thrown has a Nothing StackTrace. Calling
                    ' ToString on it then fails, and the outer Catch drops the whole log entry.
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@Stacktrace", SqlDbType.VarChar, 1000)).Value = Microsoft.VisualBasic.Left(mensaje.StackTrace.ToString(), 1000)
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@Source", SqlDbType.VarChar, 500)).Value = Microsoft.VisualBasic.Left(mensaje.Source.ToString(), 500)
                    cmd.Connection = cn
                    Try
                        cmd.Connection.Open()
                        ' ExecuteReader only runs the procedure here; the returned reader is never
                        ' read. Closing the connection in Finally also closes the reader.
                        cmd.ExecuteReader()
                    Catch ex As Exception
                    Finally
                        cmd.Connection.Close()
                    End Try
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns True when w_Coneccion can be opened, and False on any exception, including a
    ''' malformed string rejected when it is assigned. No return type is declared, so the result is
    ''' a Boolean boxed as Object. The method replaces the shared Conn and closes it in Finally if
    ''' it is open, so afterwards Conn holds a closed connection.
    ''' </summary>
    Public Function Prueba_Coneccion(ByVal w_Coneccion As String)
        Try
            Conn = New SqlConnection
            Conn.ConnectionString = w_Coneccion
            Conn.Open()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Opens Conn with VELTEVIK_ConexionSOPORTE. Unlike Abre_Coneccion, it makes no activity check
    ''' and logs nothing. A SqlException shows its ErrorCode and Number, with Chr(13) breaking the
    ''' line, and then returns with Conn not open. Any other exception is rethrown with the original
    ''' message appended.
    ''' </summary>
    Public Sub Abre_Coneccion_Soporte()
        Try
            Conn = New SqlConnection
            Conn.ConnectionString = VELTEVIK_ConexionSOPORTE
            Conn.Open()
        Catch ex As SqlException
            MsgBox("Error al establecer conexion a Servidor. Compruebe su Conexion de Red :" & Chr(13) & "Codigo :" & ex.ErrorCode.ToString & " Nro." & ex.Number.ToString)
        Catch ex As Exception
            Throw New Exception("Error de Comunicacion. Compruebe su Conexion:" & Chr(13) & ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same error handling as Abre_Coneccion, but it connects with VELTEVIK_ConexionAdm and skips
    ''' the activity check and login prompt.
    ''' </summary>
    Public Sub Abre_Coneccion_ADM()
        Try
            Conn = New SqlConnection
            Conn.ConnectionString = VELTEVIK_ConexionAdm
            Conn.Open()
        Catch ex As SqlException
            MsgBox("No se logra establecer conexión con Servidor Priririx. Revise su conexión a internet e intente nuevamente.")
            regError(ex)
        Catch ex As Exception
            regError(ex)
            Throw New Exception("No se logra establecer conexión con Servidor Priririx. Revise su conexión a internet e intente nuevamente.")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Reports whether the period Mes/Anyo for the current Cliente and Empresa has its LibroDiario
    ''' flag set. The answer comes from the first row returned by TORVEREX_FEPeriodos_buscar. No
    ''' row, or a DBNull flag, gives False. Opening goes through Abre_Coneccion, so the activity
    ''' check runs. Finally closes the reader and Conn, and a query exception still reaches the
    ''' caller after that cleanup.
    ''' </summary>
    Public Function PeriodoLAuxiliar(ByVal Mes As String, ByVal Anyo As String) As Boolean
        Dim Consulta_sql As String

        Consulta_sql = " exec TORVEREX_FEPeriodos_buscar  @Cliente, @Empresa, @Mes, @Anyo"

        Call Abre_Coneccion()

        Dim Comando As New SqlCommand
        ' String.Format with no arguments returns the text unchanged only because the text has no
        ' braces. A brace added to this SQL would make it throw FormatException.
        Comando.CommandText = String.Format(Consulta_sql)
        ' CommandTimeout is measured in seconds, so 15000 allows about 4 hours 10 minutes before
        ' the command is abandoned.
        Comando.CommandTimeout = 15000
        Comando.Connection = Conn
        ' If(x, "") sends empty text instead of Nothing. A parameter whose Value is Nothing is
        ' treated as not supplied, and the procedure call would then fail for a missing argument.
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Comando.Parameters.AddWithValue("@Mes", If(Mes, ""))
        Comando.Parameters.AddWithValue("@Anyo", If(Anyo, ""))
        Dim dr As SqlDataReader
        Try
        dr = Comando.ExecuteReader()

        If dr.Read() Then
            ' IIf reads dr("LibroDiario") even when it is DBNull, then converts the chosen Object
            ' to Boolean. For example, DBNull gives False, a bit value of 1 gives True, and 0
            ' gives False.
            Dim cLibroAux As Boolean = IIf(System.DBNull.Value.Equals(dr("LibroDiario")) = True, False, dr("LibroDiario"))
            If cLibroAux = False Then
                PeriodoLAuxiliar = False
            Else
                PeriodoLAuxiliar = True
            End If
        Else
            PeriodoLAuxiliar = False
        End If
        Finally
            If dr IsNot Nothing Then dr.Close()
            Call Cierra_Coneccion()
        End Try

    End Function

    ''' <summary>
    ''' Same query and flow as PeriodoLAuxiliar, but it answers from the Voucher column of the first
    ''' row. Asking for both flags therefore opens the connection and runs the procedure twice.
    ''' </summary>
    Public Function PeriodoLVoucher(ByVal Mes As String, ByVal Anyo As String) As Boolean
        Dim Consulta_sql As String

        Consulta_sql = " exec TORVEREX_FEPeriodos_buscar  @Cliente, @Empresa, @Mes, @Anyo"

        Call Abre_Coneccion()

        Dim Comando As New SqlCommand
        Comando.CommandText = String.Format(Consulta_sql)
        Comando.CommandTimeout = 15000
        Comando.Connection = Conn
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Comando.Parameters.AddWithValue("@Mes", If(Mes, ""))
        Comando.Parameters.AddWithValue("@Anyo", If(Anyo, ""))
        Dim dr As SqlDataReader
        Try
        dr = Comando.ExecuteReader()

        If dr.Read() Then
            Dim cLibroAux As Boolean = IIf(System.DBNull.Value.Equals(dr("Voucher")) = True, False, dr("Voucher"))
            If cLibroAux = False Then
                PeriodoLVoucher = False
            Else
                PeriodoLVoucher = True
            End If
        Else
            PeriodoLVoucher = False
        End If
        Finally
            If dr IsNot Nothing Then dr.Close()
            Call Cierra_Coneccion()
        End Try

    End Function

    ''' <summary>
    ''' Returns a DataSet whose single table lists the control options that
    ''' TORVEREX_MOpcionesControles_Buscar gives for Cliente, Empresa and Formulario, one table row
    ''' per reader row. An empty result still yields the table with zero rows, while any failure
    ''' shows the exception text and returns Nothing. Callers must therefore tell Nothing apart from
    ''' an empty table.
    ''' </summary>
    Public Function Opciones_Control(ByVal Cliente As String, ByVal Empresa As String, ByVal Formulario As String) As DataSet
        Dim ContReg As Integer = 0
        Dim DSP As New DataSet
        Dim dt_coneccion As New DataTable
        Dim dcCollection As DataColumn

        DSP.Tables.Clear()
        ' The schema is built before the query runs, which is why even a zero-row result has every
        ' column. Obligatorio, Visible and Enabled are Int32; the other six columns are String.
        dcCollection = New DataColumn("Cliente", Type.GetType("System.String"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Empresa", Type.GetType("System.String"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Modulo", Type.GetType("System.String"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Formulario", Type.GetType("System.String"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Control", Type.GetType("System.String"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Obligatorio", Type.GetType("System.Int32"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Visible", Type.GetType("System.Int32"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Enabled", Type.GetType("System.Int32"))
        dt_coneccion.Columns.Add(dcCollection)
        dcCollection = New DataColumn("Tipocontrol", Type.GetType("System.String"))
        dt_coneccion.Columns.Add(dcCollection)

        Dim dr_coneccion As DataRow
        dr_coneccion = dt_coneccion.NewRow()

        '-- al método le agrego una tabla por defecto
        DSP.Tables.Add(dt_coneccion)
        ' Opening and reading both sit inside this Try. An exception from either one shows a
        ' message box and ends in the Nothing return.
        Try
            '----------- buscar opciones y rellenar la tabla en el dataset
            Abre_Coneccion()
            ' If Abre_Coneccion swallowed a SqlException, Conn is not open. ExecuteReader then
            ' throws InvalidOperationException, which lands in the Catch and makes the method
            ' return Nothing.
            Dim Comando As New SqlCommand
            Comando.CommandText = String.Format("exec TORVEREX_MOpcionesControles_Buscar @Cliente, @Empresa, @Formulario")
            Comando.CommandTimeout = 15000
            Comando.Connection = Conn
            Comando.Parameters.AddWithValue("@Cliente", If(Cliente, ""))
            Comando.Parameters.AddWithValue("@Empresa", If(Empresa, ""))
            Comando.Parameters.AddWithValue("@Formulario", If(Formulario, ""))
            Dim lector_coneccion As SqlDataReader
            lector_coneccion = Comando.ExecuteReader()

            While lector_coneccion.Read()
                ' Rows.Add() with no values appends a blank row. ContReg counts the rows added so
                ' far, and the table started empty, so Rows(ContReg) is always the row just added.
                ' For example, after three reads ContReg is 3 and rows 0 to 2 are filled.
                DSP.Tables(0).Rows.Add()
                ' Column lookup by name falls back to case-insensitive matching, so "cliente"
                ' finds the Cliente column. The text columns receive "" when the database value is
                ' DBNull.
                DSP.Tables.Item(0).Rows(ContReg).Item("cliente") = IIf(System.DBNull.Value.Equals(lector_coneccion("cliente")) = True, "", lector_coneccion("cliente"))
                DSP.Tables.Item(0).Rows(ContReg).Item("Empresa") = IIf(System.DBNull.Value.Equals(lector_coneccion("Empresa")) = True, "", lector_coneccion("Empresa"))
                DSP.Tables.Item(0).Rows(ContReg).Item("Modulo") = IIf(System.DBNull.Value.Equals(lector_coneccion("Modulo")) = True, "", lector_coneccion("Modulo"))
                DSP.Tables.Item(0).Rows(ContReg).Item("Formulario") = IIf(System.DBNull.Value.Equals(lector_coneccion("Formulario")) = True, "", lector_coneccion("Formulario"))
                DSP.Tables.Item(0).Rows(ContReg).Item("Control") = IIf(System.DBNull.Value.Equals(lector_coneccion("Control")) = True, "", lector_coneccion("Control"))
                ' The three flags are copied without a DBNull check. A null from the database
                ' stays DBNull in the row, which these columns accept because they allow DBNull by
                ' default.
                DSP.Tables.Item(0).Rows(ContReg).Item("Obligatorio") = lector_coneccion("Obligatorio")
                DSP.Tables.Item(0).Rows(ContReg).Item("Visible") = lector_coneccion("Visible")
                DSP.Tables.Item(0).Rows(ContReg).Item("Enabled") = lector_coneccion("Enabled")
                DSP.Tables.Item(0).Rows(ContReg).Item("Tipocontrol") = IIf(System.DBNull.Value.Equals(lector_coneccion("Tipocontrol")) = True, "", lector_coneccion("Tipocontrol"))
                ContReg = ContReg + 1

            End While
            ' The reader must be closed before Conn is closed through Cierra_Coneccion so the
            ' connection is released cleanly.
            lector_coneccion.Close()

            Cierra_Coneccion()

            Return DSP
        Catch ex As Exception
            ' Closes Conn directly, which also closes any reader left open when the loop threw. If
            ' the open itself failed, Conn holds the new unopened connection, and Close on it does
            ' nothing.
            If Conn IsNot Nothing Then Conn.Close()
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

End Module
