' Fills the module's shared label arrays, where each label is found by its position, and provides
' helpers that escape text for DataView LIKE filters and validate taxpayer identifiers. ChequeaRut
' chooses a check from VELTEVIK_Pais and from the country code that obtenerPaisCliente returns for
' the identifier. It sends Chilean numbers to VERIF_CI and Ecuadorian ones to the cedula and RUC
' checks, then returns the accepted identifier. VERIF_CI can also be called directly and reads
' VELTEVIK_Pais and VELTEVIK_Cliente again itself. Option Compare Text makes every string
' comparison here ignore case, so country names and the check letter K match in any case.
Option Compare Text

Partial Module ModuloConstructor

    Sub Inicia_Variables()

        VELTEVIK_Version = Mid(My.Application.Info.Version.ToString, 1, Len(My.Application.Info.Version.ToString) - 2)

        If VELTEVIK_NombreCR = "" Then VELTEVIK_NombreCR = ""
        ' An entry's index is what identifies it, so reordering or inserting entries changes the
        ' text that an existing index returns. Only appending at the end keeps earlier indices
        ' stable.
        aTipoCosto(0) = "Material"
        aTipoCosto(1) = "Mano de Obra"
        aTipoCosto(2) = "Subcontrato"
        aTipoCosto(3) = "Maquinaria"
        aTipoCosto(4) = "Herramienta"
        aTipoCosto(5) = "Otros"

        aTipoOC(0) = "Normal"
        aTipoOC(1) = "Sin Chequeo"
        aTipoOC(2) = "Convenio"

        aTipoCC(0) = "Por Monto"
        aTipoCC(1) = "Por Cantidad"
        aTipoCC(2) = "Por Fecha"

        ' The blank lines separate purchase documents (0 to 18) from sales documents (19 to 37).
        ' Entries 38 to 46 mix both kinds, for example 39 and 41 are purchase documents placed
        ' after the sales block, so a range test on the index does not tell purchase from sale.
        aTipoDoc(0) = "Fac.Compra"
        aTipoDoc(1) = "NCr.Compra"
        aTipoDoc(2) = "NDb.Compra"
        aTipoDoc(3) = "Fac.IvaRet"
        aTipoDoc(4) = "NCr.IvaRet"
        aTipoDoc(5) = "Fac.Elect.IvaRet"
        aTipoDoc(6) = "Fac.Exenta"
        aTipoDoc(7) = "NCr.Elect.IvaRet"
        aTipoDoc(8) = "Fac.Elect.Exenta"

        aTipoDoc(9) = "Fac.Elect."
        aTipoDoc(10) = "NCr.Elect."
        aTipoDoc(11) = "NDb.Elect."

        aTipoDoc(12) = "Bol.Compra"
        aTipoDoc(13) = "OtraCompra"
        aTipoDoc(14) = "BH Propia"
        aTipoDoc(15) = "BH Tercero"
        aTipoDoc(16) = "BH Elect."
        aTipoDoc(17) = "GDp.Compra"
        aTipoDoc(18) = "NCr.x Rec."

        aTipoDoc(19) = "Fac.Venta"
        aTipoDoc(20) = "NCr.Venta"
        aTipoDoc(21) = "NDb.Venta"
        aTipoDoc(22) = "Fac.Vta.Exenta"
        aTipoDoc(23) = "NCr.Vta.Exenta"
        aTipoDoc(24) = "NDb.Vta.Exenta"
        aTipoDoc(25) = "Fac.Vta.Elect."
        aTipoDoc(26) = "NCr.Vta.Elect."
        aTipoDoc(27) = "NDb.Vta.Elect."
        aTipoDoc(28) = "Boleta Venta"
        aTipoDoc(29) = "GDp.Venta"
        aTipoDoc(30) = "NCr.Vta x Rec."
        aTipoDoc(31) = "OtraVenta"
        aTipoDoc(32) = "Fac.Vta.IvaRet"
        aTipoDoc(33) = "Ncr.Vta.IvaRet"
        aTipoDoc(34) = "NDb.Vta.IvaRet"
        aTipoDoc(35) = "Fac.Vta.Elect.Exenta"
        aTipoDoc(36) = "NCr.Vta.Elect.Exenta"
        aTipoDoc(37) = "NDb.Vta.Elect.Exenta"
        aTipoDoc(38) = "TransBank Venta"
        aTipoDoc(39) = "NDb.Elect.IvaRet"
        aTipoDoc(40) = "Decl.Ingreso"
        aTipoDoc(41) = "Bol.Compra Exenta"
        aTipoDoc(42) = "Fac.Vta.Exporta"
        aTipoDoc(43) = "Boleta Vta.Exenta"
        aTipoDoc(44) = "Liq.Vta."
        aTipoDoc(45) = "Liq.Vta.Elect"
        aTipoDoc(46) = "SRF"

        ' This sales-only list uses different indices from aTipoDoc: "Fac.Venta" is index 1 here
        ' but 19 there. An index taken from one array gives the wrong label in the other.
        aTipoDocV(0) = "Boleta Venta"
        aTipoDocV(1) = "Fac.Venta"
        aTipoDocV(2) = "NCr.Venta"
        aTipoDocV(3) = "NDb.Venta"
        aTipoDocV(4) = "Fac.Vta.Elect."
        aTipoDocV(5) = "NCr.Vta.Elect."
        aTipoDocV(6) = "NDb.Vta.Elect."
        aTipoDocV(7) = "TransBank Venta"

        aClaseDoc(0) = "Segun O.Compra"
        aClaseDoc(1) = "Segun G.Despacho"
        aClaseDoc(2) = "Segun E.Pago"
        aClaseDoc(3) = "Segun OC.x Valor"
        aClaseDoc(4) = "Segun Adelanto EP"
        aClaseDoc(5) = "Segun Retencion EP"
        aClaseDoc(6) = "Segun Liquidac.Maq"
        aClaseDoc(7) = "Fac.Vta.E.Anticipada"

        aClaseDocVta(0) = "Segun Guia"
        aClaseDocVta(1) = "Segun N.Venta"
        aClaseDocVta(2) = "Texto Manual"
        aClaseDocVta(3) = "Desde Recurso"
        aClaseDocVta(4) = "Salidas de Bodega"
        aClaseDocVta(5) = "Desde Inventario"

        aTipoBod(0) = "Sal.P.Completa"
        aTipoBod(1) = "Sal.V.Ubicaciones"
        aTipoBod(2) = "Sal.V.Partidas"
        aTipoBod(3) = "Salida Bodega"
        aTipoBod(4) = "Devolucion Bodega"
        aTipoBod(5) = "Salida Descuento"
        aTipoBod(6) = "Devolucion Descuento"
        aTipoBod(7) = "Prestamo Personas"
        aTipoBod(8) = "Devolucion Prestamo"
        aTipoBod(9) = "Transferencia Obra"
        aTipoBod(10) = "Recepcion Obra"
        aTipoBod(11) = "Salida Combustible"

        aEstadoPresup(0) = "En Proceso"
        aEstadoPresup(1) = "Terminado"

        aEstadoAcceso(0) = "Permitido"
        aEstadoAcceso(1) = "Denegado"

        aEstadoDoc(0) = "En digitacion"
        aEstadoDoc(1) = "Pendiente"
        aEstadoDoc(2) = "Terminado"
        aEstadoDoc(3) = "Anulada"
        aEstadoDoc(4) = "Desistido"
        aEstadoDoc(5) = "Reservado"
        aEstadoDoc(6) = "Promesado"
        aEstadoDoc(7) = "Escriturado"
        aEstadoDoc(8) = "Facturado"

        aEstadoDTE(0) = "PENDIENTE"
        aEstadoDTE(1) = "EN ESPERA"
        aEstadoDTE(2) = "ACEPTADO"
        aEstadoDTE(3) = "RECHAZADO"
        aEstadoDTE(4) = "ACEPTADO CON REPAROS"

        aEstadocomercialDTE(0) = "ACEPTACION COMERCIAL"
        aEstadocomercialDTE(1) = "RECHAZO COMERCIAL"

        aTipoLibrosDTE(0) = "Compras"
        aTipoLibrosDTE(1) = "Ventas"
        aTipoLibrosDTE(2) = "Guias"

        aEstadoLibrosDTE(0) = "INGRESADO"
        aEstadoLibrosDTE(1) = "ENVIADO"
        aEstadoLibrosDTE(2) = "ACEPTADO"
        aEstadoLibrosDTE(3) = "RECHAZADO"

        aEstadoMaq(0) = "En Obra"
        aEstadoMaq(1) = "Suspendida"
        aEstadoMaq(2) = "Devuelta"

        aEstadoAprobado1Part(0) = "En digitacion"
        aEstadoAprobado1Part(1) = "Por Aprobar"
        aEstadoAprobado1Part(2) = "Aprobado"
        aEstadoAprobado1Part(3) = "Aprob.1ºPartida"
        aEstadoAprobado1Part(4) = "Rechazado"

        aEstadoAprobado(0) = "En digitacion"
        aEstadoAprobado(1) = "Por Aprobar"
        aEstadoAprobado(2) = "Aprobado"
        aEstadoAprobado(3) = "Rechazado"

        aEstadoLinea(0) = "Pendiente"
        aEstadoLinea(1) = "Terminado"

        ' aMenu and aMenuOpcion share most labels but in a different order, for example "Intranet"
        ' is 3 here and 9 in aMenuOpcion. Only aMenuOpcion has entries beyond index 10.
        aMenu(0) = "Administracion"
        aMenu(1) = "Tablas"
        aMenu(2) = "Presupuesto"
        aMenu(3) = "Intranet"
        ' The VELTEVIK_NombreCR text is copied into these labels now. It must be set before this runs,
        ' because later changes do not reach the menus.
        aMenu(4) = VELTEVIK_NombreCR.Trim
        aMenu(5) = "Compras"
        aMenu(6) = "Documentos"
        aMenu(7) = "Costos " + VELTEVIK_NombreCR.Trim
        aMenu(8) = "Avance " + VELTEVIK_NombreCR.Trim
        aMenu(9) = "Contabilidad"
        aMenu(10) = "Ayuda"

        aMenuOpcion(0) = "Administracion"
        aMenuOpcion(1) = "Tablas"
        aMenuOpcion(2) = "Presupuesto"
        aMenuOpcion(3) = "Compras"
        aMenuOpcion(4) = "Documentos"
        aMenuOpcion(5) = "Costos " + VELTEVIK_NombreCR.Trim
        aMenuOpcion(6) = "Avance " + VELTEVIK_NombreCR.Trim
        aMenuOpcion(7) = "Contabilidad"
        aMenuOpcion(8) = VELTEVIK_NombreCR.Trim
        aMenuOpcion(9) = "Intranet"

        ' VELTEVIK_Pais must already be set; otherwise index 10 gets "Remuneraciones".
        If VELTEVIK_Pais = "Peru" Then
            aMenuOpcion(10) = "Planillas"
        Else
            aMenuOpcion(10) = "Remuneraciones"
        End If

        aMenuOpcion(11) = "Venta Inmobiliaria"
        aMenuOpcion(12) = "Facturación Electrónica"
        aMenuOpcion(13) = "GeneradorInf"
        aMenuOpcion(14) = "Ventas"

        aTratamientoCosto(0) = "Varios C.Resultado/Una Cuenta"
        aTratamientoCosto(1) = "Un C.Resultado/Varias Cuenta"
        aTratamientoCosto(2) = "Varios C.Resultado/Varias Cuenta"

        aTipoLinea(0) = "Titulo"
        aTipoLinea(1) = "Partida"
        aTipoLinea(2) = "Grupo"

        aTipoUbicacion(0) = "Area"
        aTipoUbicacion(1) = "Partida"

        aTipoDocAprobadoresVI(0) = "AdminVI"
        aTipoDocAprobadoresVI(1) = "Reserva"
        aTipoDocAprobadoresVI(2) = "Financiamiento"
        aTipoDocAprobadoresVI(3) = "Promesa"
        aTipoDocAprobadoresVI(4) = "Escritura"
        aTipoDocAprobadoresVI(5) = "Cotizacion"
        aTipoDocAprobadoresVI(6) = "Proyecto"
        aTipoDocAprobadoresVI(7) = "Producto"
        aTipoDocAprobadoresVI(8) = "Desistimiento"

        aTipoDocAprobadores(0) = "Solicitud de Recurso"
        aTipoDocAprobadores(1) = "Solicitud Cotizacion"
        aTipoDocAprobadores(2) = "Orden de Compra"
        aTipoDocAprobadores(3) = "Facturas y N.Debito"
        aTipoDocAprobadores(4) = "Notas de Credito"
        aTipoDocAprobadores(5) = "Boletas y otros"
        aTipoDocAprobadores(6) = "Honorarios"
        aTipoDocAprobadores(7) = "Salidas de Bodega"
        aTipoDocAprobadores(8) = "Otros Bodega"
        aTipoDocAprobadores(9) = "Tratos"
        aTipoDocAprobadores(10) = "Asignacion EP"
        aTipoDocAprobadores(11) = "Estados de Pago"
        aTipoDocAprobadores(12) = "Liquidacion Maq"
        aTipoDocAprobadores(13) = "Guia Despacho Compra"
        aTipoDocAprobadores(14) = "Anticipo Prov."
        aTipoDocAprobadores(15) = "D_Remuneraciones"
        aTipoDocAprobadores(16) = "Inic.Partida"
        aTipoDocAprobadores(17) = "S.Recurso Fuera Ppto"
        aTipoDocAprobadores(18) = "O.Compra Fuera Ppto"
        aTipoDocAprobadores(19) = "Factura Electrónica"
        aTipoDocAprobadores(20) = "Factura No Afecta o Exenta Electrónica"
        aTipoDocAprobadores(21) = "Liquidación-Factura Electrónica"
        aTipoDocAprobadores(22) = "Factura de Compra Electrónica"
        aTipoDocAprobadores(23) = "Guía de Despacho Electrónica"
        aTipoDocAprobadores(24) = "Nota de Débito Electrónica"
        aTipoDocAprobadores(25) = "Nota de Crédito Electrónica"
        aTipoDocAprobadores(26) = "Nota de Venta"
        aTipoDocAprobadores(27) = "Retenciones"
        aTipoDocAprobadores(28) = "Adelantos Est Pago"
        aTipoDocAprobadores(29) = "Tratos Fuera Ppto"
        aTipoDocAprobadores(30) = "Asignacion EP Fuera Ppto"
        aTipoDocAprobadores(31) = "Boleta Venta"

        aTipoTraspasoCierre(0) = "Solo Saldo"
        aTipoTraspasoCierre(1) = "Analisis"
        aTipoTraspasoCierre(2) = "SaldoxRut"

        aTipoCtaBalance(0) = "Activo"
        aTipoCtaBalance(1) = "Pasivo"
        aTipoCtaBalance(2) = "Patrimonio"
        aTipoCtaBalance(3) = "Deudora"
        aTipoCtaBalance(4) = "Acreedora"
        aTipoCtaBalance(5) = "Perdida"
        aTipoCtaBalance(6) = "Ganancia"

        aEstadoCont(0) = "Pendiente"
        aEstadoCont(1) = "Centralizado"

        aTipoDigitacion(0) = "Manual"
        aTipoDigitacion(1) = "Automatica"

        aTipoTotal(0) = "Afecto"
        aTipoTotal(1) = "Exento"
        aTipoTotal(2) = "Especifico"
        aTipoTotal(3) = "Inafecto"
        aTipoTotal(4) = "Exonerado"
        aTipoTotal(5) = "ISC"

        aTipoMovto(0) = "Ingreso"
        aTipoMovto(1) = "Egreso"
        aTipoMovto(2) = "Traspaso"
        aTipoMovto(3) = "Ajuste"

        aEstadoPeriodo(0) = "Abierto"
        aEstadoPeriodo(1) = "Cerrado"

        aEstadoConcil(0) = "Pendiente"
        aEstadoConcil(1) = "Conciliado"

        aTipoPrecioBodega(0) = "Promedio"
        aTipoPrecioBodega(1) = "Ultima Compra"
        aTipoPrecioBodega(2) = "Saldo Promedio"

        aTipoDocAnticipo(0) = "Asignacion"
        aTipoDocAnticipo(1) = "O.Compra"

        aTipoDevAdelantoEP(0) = "1 cuota"
        aTipoDevAdelantoEP(1) = "Lineal al % de avance"
        aTipoDevAdelantoEP(2) = "Devuelto al 50 % de Avance"
        aTipoDevAdelantoEP(3) = "Manual"

        aUnidadesCosto(0) = "Recurso"
        aUnidadesCosto(1) = "Partida"
        aUnidadesCosto(2) = "Area"

        aTipoLineaEResutado(0) = "Cuenta"
        aTipoLineaEResutado(1) = "Titulo"
        aTipoLineaEResutado(2) = "Subtotal"
        aTipoLineaEResutado(3) = "Total"

        aMonedaCotVolAFP(0) = "Pesos"
        aMonedaCotVolAFP(1) = "UF"


        aTipoContrato(0) = "Tratos"
        aTipoContrato(1) = "Fijo"


        aEstadoRem(0) = "Vigente"
        aEstadoRem(1) = "Finiquitado"
        aEstadoRem(2) = "Inactivo"
        aEstadoCivil(0) = "Soltero"
        aEstadoCivil(1) = "Casado"
        aEstadoCivil(2) = "Divorciado"
        aEstadoCivil(3) = "Viudo"
        aSexo(0) = "Masculino"
        aSexo(1) = "Femenino"
        aSmilitar(0) = "Al Día"
        aSmilitar(1) = "Pendiente"
        aValevista(0) = "Entregado por Meson"
        aValevista(1) = "Enviado a la Empresa"
        aValevista(2) = "Enviado a su Dirección"
        aformapagorem(0) = "Efectivo"
        aformapagorem(1) = "Cheque"
        aformapagorem(2) = "Vale Vista"
        aformapagorem(3) = "Deposito en Cta"
        aformapagorem(4) = "Deposito en Otros"
        aTipodeposito(0) = "En su Cuenta"
        aTipodeposito(1) = "Via Pagos WEB"
        aTipodeposito(2) = "En Servipag"
        afichaPrivada(0) = "Si"
        afichaPrivada(1) = "No"


        aRemTipoVar(0) = "Haber"
        aRemTipoVar(1) = "Descuento"
        aRemTipoVar(2) = "Parámetro"
        aRemTipoVar(3) = "Constante"

        aRemVarTipoVigencia(0) = "Permanente"
        aRemVarTipoVigencia(1) = "Provisoria"

        aRemVarTipoFormula(0) = "Si"
        aRemVarTipoFormula(1) = "No"

        aRemVarFormato(0) = "Numerico"
        aRemVarFormato(1) = "Fecha"
        aRemVarFormato(2) = "Texto"
        aRemVarFormato(3) = "Lista"

        aComboRemVarEstado(0) = "Si"
        aComboRemVarEstado(1) = "No"

        aComboTraslado(0) = "Si"
        aComboTraslado(1) = "NO"

        aPeriodoFac(0) = "Semanal"
        aPeriodoFac(1) = "Quincenal"
        aPeriodoFac(2) = "Mensual"
        aPeriodoFac(3) = ""

        aTipoMinimo(0) = "Mensual"
        aTipoMinimo(1) = "Diario"
        aTipoMinimo(2) = "Sin Minimo"

        acomboMayorEdad(0) = "Si"
        acomboMayorEdad(1) = "No"

        aTipoSueldo(0) = "Sueldo Fijo"
        aTipoSueldo(1) = "Sueldo Variable"
        aTipoSueldo(2) = "Sueldo Mixto"

        aComboTipoPlazoContrato(0) = "Plazo Fijo"
        aComboTipoPlazoContrato(1) = "Indefinido"
        aComboTipoPlazoContrato(2) = "Por Obra"
        aComboTipoPlazoContrato(3) = "Part-Time"
        aComboTipoPlazoContrato(4) = "Por Faena"
        aComboTipoPlazoContrato(5) = "Plazo Determinado"
        aComboTipoPlazoContrato(6) = "Plazo Indeterminado"

        aComboTipoPlazoFijo(0) = "Con Fecha de Término"
        aComboTipoPlazoFijo(1) = "Por Obra o Faena"

        aComboFormaPagoApvC(0) = "Directa"
        aComboFormaPagoApvC(1) = "Indirecta"

        aComboTipoTrabajador(0) = "Activo"
        aComboTipoTrabajador(1) = "Pensionado y Cotiza"
        aComboTipoTrabajador(2) = "Pensionado y No Cotiza"
        aComboTipoTrabajador(3) = "Activo >65 Año"

        aComboNacionalidad(0) = "Chileno"
        aComboNacionalidad(1) = "Extranjero"
        aComboNacionalidad(2) = "Peruano"

        aComboContratoAdicional(0) = "Si"
        aComboContratoAdicional(1) = "No"

        aComboDerechoSegCesantia(0) = "Si"
        aComboDerechoSegCesantia(1) = "No"

        aComboAfiliadoVoluntario(0) = "Si"
        aComboAfiliadoVoluntario(1) = "No"

        aComboVigente(0) = "Si"
        aComboVigente(1) = "No"

        aComboTipoContratos(0) = "Contrato"
        aComboTipoContratos(1) = "Anexo"
        aComboTipoContratos(2) = "Finiquito"
        aComboTramoAsigFam(0) = "A"
        aComboTramoAsigFam(1) = "B"
        aComboTramoAsigFam(2) = "C"
        aComboTramoAsigFam(3) = "D"
        aComboxUso(0) = "Contrato"
        aComboxUso(1) = "Anexo"
        aComboxUso(2) = "Finiquito"
        aOpcioncalculo(0) = "Todo"
        aOpcioncalculo(1) = "Registro Seleccionado"
        aComboTipocarga(0) = "Simple"
        aComboTipocarga(1) = "Maternal"
        aComboTipocarga(2) = "Invalida"
        aComboTrabajadorJoven(0) = "No"
        aComboTrabajadorJoven(1) = "Si"

        aComboEstadoProyecto(0) = "Si"
        aComboEstadoProyecto(1) = "No"

        ' The number in front of each reason is its own code and is not the array index. Index 4
        ' holds code 9, so the position and the printed code must not be swapped for each other.
        aComboMotivoNorecuperaIVA(0) = "1:Compras No Gravadas"
        aComboMotivoNorecuperaIVA(1) = "2:Fuera de Plazo"
        aComboMotivoNorecuperaIVA(2) = "3:Gastos rechazados"
        aComboMotivoNorecuperaIVA(3) = "4:Entregas Gratuitas"
        aComboMotivoNorecuperaIVA(4) = "9:Otros"

        ' Like the entries below, this label carries its code as a text prefix ahead of the
        ' description.
        aConceptoIVARetenido(0) = "41.Iva Ret.Construcción"

        aConceptoImpEspecifico(0) = "28.Imp.Esp.Diesel"
        aConceptoImpEspecifico(1) = "35.Imp.Esp.Gasolina"
        estadolin(0) = "Pendiente"
        estadolin(1) = "Terminado"

        FormaCheque(0) = "Cheque al Portador"
        FormaCheque(1) = "Cheque a la Orden"
        FormaCheque(2) = "Cheque Nominativo"
        FormaCheque(3) = "No Negociable"

        aComboTipoUsoRec(0) = "Comprable"
        aComboTipoUsoRec(1) = "Vendible"

        aEstadoSeguimientoDoctos(0) = "Pendientes"
        aEstadoSeguimientoDoctos(1) = "Enviados"
        aEstadoSeguimientoDoctos(2) = "Recabados"

        aAsignaCosto(0) = "Abierta"
        aAsignaCosto(1) = "Cerrada"

        ' Eleven consecutive year labels sit at indices 0 to 10. The list is fixed text and does
        ' not follow the current date, so later years need new entries.
        aAno(0) = "2017"
        aAno(1) = "2018"
        aAno(2) = "2019"
        aAno(3) = "2020"
        aAno(4) = "2021"
        aAno(5) = "2022"
        aAno(6) = "2023"
        aAno(7) = "2024"
        aAno(8) = "2025"
        aAno(9) = "2026"
        aAno(10) = "2027"

    End Sub


    ''' <summary>
    ''' Returns the text ready to sit inside a quoted LIKE pattern of a DataView filter: quotes are
    ''' doubled and wildcard and bracket characters are enclosed in brackets.
    ''' </summary>
    Public Function Escapa_Like(ByVal s As String) As String
        ' The result is built one character at a time, so an empty input returns an empty string
        ' and a Nothing argument fails in the For Each. Example: 50%[a]'x becomes 50[%][[]a[]]''x.
        ' Each bracketed character is matched literally, and the doubled quote stands for one
        ' quote inside the filter string.
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In s
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Returns the identifier when it passes the current country's check; in the Chilean case it is
    ''' zero-padded first. Otherwise it shows a message and returns either an empty string (Chile)
    ''' or Nothing (Ecuador, or an exception), so callers must treat both as a rejection. Countries,
    ''' country codes or Ecuadorian formats that match no branch are returned unchanged without any
    ''' check.
    ''' </summary>
    Public Function ChequeaRut(wrut As String) As String

        Dim wrespuesta As String

        Try


            ' The country code of the identifier itself decides whether the Chilean check runs.
            ' For any code other than 1, a Chilean installation returns the input exactly as
            ' typed.
            Dim xPais As Integer = obtenerPaisCliente(wrut, VELTEVIK_Cliente, VELTEVIK_Empresa)

            If VELTEVIK_Pais = "Chile" Then

                If xPais = 1 Then
                    ' Pads on the left to ten characters. For example, "1234567-8" (nine
                    ' characters) gains one zero and becomes "01234567-8", and a ten-character
                    ' input is unchanged. An input longer than ten gives Mid a negative length,
                    ' which throws; the Catch below handles it and the function returns Nothing.
                    wrut = Mid("00000000", 1, 10 - Len(wrut)) + wrut
                    wrespuesta = ""
                    If VERIF_CI(wrut) = False Then
                        MsgBox("Rut No valido.")
                        Return wrespuesta
                    End If
                End If

            ElseIf VELTEVIK_Pais = "Ecuador" Then
                ' The length selects the form: ten characters is a cedula, and thirteen is a RUC
                ' whose third digit picks the rule (0 to 5 natural person, 6 public, 9 private). A
                ' thirteen-character value whose third digit is 7 or 8, or any other length,
                ' matches no branch and is accepted. AndAlso keeps CDbl from running on strings of
                ' other lengths, and a non-digit third character makes CDbl throw into the Catch.
                If Len(wrut) = 10 Then
                    'con solo la cedula
                    If VerificacionCedula(wrut) = False Then
                        MsgBox("Ruc No valido.")
                        ' wrespuesta has not been assigned on the Ecuadorian path, so this
                        ' rejection returns Nothing rather than an empty string.
                        Return wrespuesta
                    End If
                ElseIf Len(wrut) = 13 AndAlso CDbl(Mid$(wrut, 3, 1)) <= 5 Then
                    If Not RucPersonaNatural(wrut) Then
                        MsgBox("Ruc No valido.")
                        Return wrespuesta
                    End If

                ElseIf Len(wrut) = 13 AndAlso CDbl(Mid$(wrut, 3, 1)) = 6 Then
                    If Not RucSociedadPublica(wrut) Then
                        MsgBox("Ruc No valido.")
                        Return wrespuesta
                    End If

                ElseIf Len(wrut) = 13 AndAlso CDbl(Mid$(wrut, 3, 1)) = 9 Then
                    If Not RucSociedadPrivada_extranjeroSinCedula(wrut) Then
                        MsgBox("Ruc No valido.")
                        Return wrespuesta
                    End If

                End If

            End If

            ' This is reached only when no check rejected the input. The value returned is the
            ' possibly padded wrut, not the original argument.
            wrespuesta = wrut

        Catch ex As Exception

            ' Any exception from the lookup, the padding or a conversion ends here. The function
            ' then returns whatever wrespuesta held, which is never the identifier, because the
            ' assignment at the end of the Try did not run.
            MessageBox.Show("Error: " + ex.Message, "Constructor")

        End Try

        Return wrespuesta

    End Function


    ''' <summary>
    ''' Returns True when the identifier's check digit fits the rule for the current country.
    ''' Countries other than Chile and Guatemala, and an empty value in Guatemala (it fails the
    ''' length test and falls to the final Else), always return True. Only the Guatemalan path shows
    ''' a message itself.
    ''' </summary>
    Public Function VERIF_CI(wrut As Object) As Boolean

        ' For this one VELTEVIK_Cliente value, every input is accepted before any country rule
        ' runs.
        If VELTEVIK_Cliente = "LAMAR" Then
            Return True
        End If

        Dim wrespuesta As Boolean

        If VELTEVIK_Pais = "Chile" Then
            ' Right keeps the last ten characters after left-padding with zeros. A short input is
            ' zero-filled, and a longer one loses its leading characters before the hyphen is
            ' searched for.
            wrut = Microsoft.VisualBasic.Right("00000000" + RTrim(wrut), 10)

            Dim Factor(8) As String
            Dim Pos As Integer
            Dim Suma As Integer
            Dim Wrut1 As String
            Dim Wdv1 As String
            Dim CodDV As String
            Dim WpRut As String

            Pos = InStr(wrut, "-")

            ' Without a hyphen there is no check digit to compare against, so the input is
            ' rejected.
            If Pos > 0 Then
                Wrut1 = Mid(wrut, 1, Pos - 1)
                Wdv1 = Mid(wrut, Pos + 1, 1)
                ' The body is brought to exactly eight characters so that it lines up with the
                ' eight weights. Val turns any non-digit character into 0.
                Wrut1 = Microsoft.VisualBasic.Right("00000000" + Wrut1, 8)

                ' The weights 3,2,7,6,5,4,3,2 are applied from left to right. For the body
                ' 12345678 the products are 3+4+21+24+25+24+21+16, giving a sum of 138.
                Factor(0) = 3
                Factor(1) = 2
                Factor(2) = 7
                Factor(3) = 6
                Factor(4) = 5
                Factor(5) = 4
                Factor(6) = 3
                Factor(7) = 2
                Suma = 0

                WpRut = Wrut1
                For i As Integer = 0 To 7
                    Suma = Suma + Val(Mid(WpRut, i + 1, 1)) * Factor(i)
                Next

                Dim Resto As Integer
                ' Mod binds tighter than subtraction, so Resto is 11 minus the remainder and lies
                ' between 1 and 11. For 138, 138 Mod 11 is 6 and Resto is 5, so "12345678-5" is
                ' valid. A remainder of 0 gives 11, which maps to "0"; a remainder of 1 gives 10,
                ' which maps to "K".
                Resto = 11 - Suma Mod 11
                Select Case Resto
                    Case 11
                        CodDV = "0"
                    Case 10
                        CodDV = "K"
                    Case Else
                        CodDV = Trim(Str$(Resto))
                End Select
                'Comparar el rut
                If Not Wdv1 = CodDV Or Suma = 0 Then
                    wrespuesta = False
                Else
                    wrespuesta = True
                End If
            Else
                wrespuesta = False
            End If

        ElseIf VELTEVIK_Pais = "Guatemala" And Len(wrut) > 0 Then
            Dim nit() As String
            ' The input must contain a hyphen; otherwise it is rejected as an invalid NIT.
            nit = Split(wrut, "-")
            If UBound(nit) < 1 Then
                MsgBox("NIT inválido")
                Return False
            End If

            ' Weights start at 2 on the rightmost digit of the part before the hyphen and grow by
            ' one moving left. Only the first two hyphen-separated parts are read. Each character
            ' is converted to a number implicitly, so a non-digit throws an exception that this
            ' function does not catch.
            Dim tamano As Integer = nit(0).Length
            Dim contador1 As Integer = 0
            Dim suma As Integer = 0
            Dim multiplicador As Integer = 2
            For c As Integer = tamano To 1 Step -1
                contador1 = contador1 + (nit(0).Substring(c - 1, 1) * multiplicador)
                multiplicador += 1
            Next
            suma = contador1

            ' modulo 11 de la suma
            contador1 = Microsoft.VisualBasic.Int(contador1 / 11)
            contador1 = contador1 * 11
            suma = suma - contador1

            contador1 = Microsoft.VisualBasic.Int(suma / 11)
            contador1 = contador1 * 11
            contador1 = suma - contador1

            ' resultado de la suma 11 -
            contador1 = (11 - contador1) Mod 11

            ' AndAlso keeps CDbl from being applied to "K". A check part that is neither a number
            ' nor K makes CDbl throw. When the check part is K but the computed value is not 10,
            ' the result stays False and no message is shown.
            If nit(1).ToUpper() <> "K" AndAlso contador1 = CDbl(nit(1)) Then
                wrespuesta = True
            Else
                If nit(1).ToUpper() = "K" Then
                    If contador1 = 10 Then
                        wrespuesta = True
                    End If
                Else
                    MsgBox("NIT inválido")
                    wrespuesta = False
                End If

            End If

        Else
            wrespuesta = True

        End If

        Return wrespuesta

    End Function




End Module
