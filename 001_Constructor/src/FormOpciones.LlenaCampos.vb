' Fills the options form in one pass from a single call to the stored procedure
' TORVEREX_opciones_Editar, keyed by the current client and company values. The shared connection
' is opened first, and a reader on it supplies the first returned row. Each column is mapped onto
' its control, and a NULL becomes a per-field default, usually blank and sometimes "0", "No" or
' "Obra". The reader and then the connection are released in a Finally block, and only after that
' does LlenaCamposVi run. Option Compare Text makes the string tests below case-insensitive, so a
' stored "si" or "TRUE" matches "Si" or "True".
Option Compare Text
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient
Imports Utilidades.Utiles
Partial Public Class FormOpciones
    Inherits Form

#Region "Carga de Datos"
    ''' <summary>
    ''' Loads the stored options for the current VELTEVIK_Cliente and VELTEVIK_Empresa into the form. If no
    ''' row comes back, it shows defaults instead. It ends by calling LlenaCamposVi so the dependent
    ''' fields are built from whatever the controls hold at that point.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim ds As New DataSet

        ' The connection is opened before the command is built because Comando is bound to the
        ' shared Conn below. Cierra_Coneccion in the Finally block is its matching close.
        Abre_Coneccion(False)

        Dim Comando As New SqlCommand
        Dim dr As SqlDataReader

        ' The command runs as plain text that executes the procedure, and both arguments are
        ' passed as named parameters rather than spliced into the SQL string.
        Comando.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        ' Concatenating with "" turns a Nothing value into an empty string and any other value
        ' into its string form. Each parameter therefore always carries a String value.
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")

        Comando.Connection = Conn
        ' The reader is opened just before the Try, so the Finally block always has a reader to
        ' close and a connection to release once reading starts.
        dr = Comando.ExecuteReader
        Try

        ' Only the first row is used, and any further rows are ignored. With no row at all, the
        ' Else branch sets defaults instead.
        If dr.Read Then

            'Opciones General
            ComboGralAprob.Text = IIf(IsDBNull(dr("MailAprobador")), "", dr("MailAprobador"))
            TxtGralContacto.Text = IIf(IsDBNull(dr("MailContactenos")), "", dr("MailContactenos"))
            TxtNotasOC.Text = IIf(IsDBNull(dr("NotasOC")), "", dr("NotasOC"))
            TxtCorreoSaliente.Text = IIf(IsDBNull(dr("CorreoSaliente")), "", dr("CorreoSaliente"))
            TxtSMTPSaliente.Text = IIf(IsDBNull(dr("SMTPSaliente")), "", dr("SMTPSaliente"))
            TxtClaveSaliente.Text = IIf(IsDBNull(dr("ClaveSaliente")), "", dr("ClaveSaliente"))
            ' A NULL port shows "0" rather than blank, unlike most fields here.
            txtpuertosaliente.Text = IIf(IsDBNull(dr("puertocsaliente")), "0", dr("puertocsaliente"))
            'Opciones Autorizaciones
            ComboRecNiv.Text = IIf(IsDBNull(dr("RecCantNiveles")), "", dr("RecCantNiveles"))
            TxtRecNiv1.Text = IIf(IsDBNull(dr("RecCantNivel1")), "", dr("RecCantNivel1"))
            TxtRecNiv2.Text = IIf(IsDBNull(dr("RecCantNivel2")), "", dr("RecCantNivel2"))
            TxtRecNiv3.Text = IIf(IsDBNull(dr("RecCantNivel3")), "", dr("RecCantNivel3"))
            TxtRecNiv4.Text = IIf(IsDBNull(dr("RecCantNivel4")), "", dr("RecCantNivel4"))
            TxtRecNiv5.Text = IIf(IsDBNull(dr("RecCantNivel5")), "", dr("RecCantNivel5"))
            ComboRecCta.Text = IIf(IsDBNull(dr("RecNivelCuenta")), "", dr("RecNivelCuenta"))

            ComboParNiv.Text = IIf(IsDBNull(dr("ParCantNiveles")), "", dr("ParCantNiveles"))
            TxtParNiv1.Text = IIf(IsDBNull(dr("ParCantNivel1")), "", dr("ParCantNivel1"))
            TxtParNiv2.Text = IIf(IsDBNull(dr("ParCantNivel2")), "", dr("ParCantNivel2"))
            TxtParNiv3.Text = IIf(IsDBNull(dr("ParCantNivel3")), "", dr("ParCantNivel3"))
            TxtParNiv4.Text = IIf(IsDBNull(dr("ParCantNivel4")), "", dr("ParCantNivel4"))
            TxtParNiv5.Text = IIf(IsDBNull(dr("ParCantNivel5")), "", dr("ParCantNivel5"))

            ' Five quantity columns are followed by eight order-code columns, so the two groups do
            ' not pair one to one.
            ComboConNiv.Text = IIf(IsDBNull(dr("CtaCantNiveles")), "", dr("CtaCantNiveles"))
            TxtConNiv1.Text = IIf(IsDBNull(dr("CtaCantNivel1")), "", dr("CtaCantNivel1"))
            TxtConNiv2.Text = IIf(IsDBNull(dr("CtaCantNivel2")), "", dr("CtaCantNivel2"))
            TxtConNiv3.Text = IIf(IsDBNull(dr("CtaCantNivel3")), "", dr("CtaCantNivel3"))
            TxtConNiv4.Text = IIf(IsDBNull(dr("CtaCantNivel4")), "", dr("CtaCantNivel4"))
            TxtConNiv5.Text = IIf(IsDBNull(dr("CtaCantNivel5")), "", dr("CtaCantNivel5"))
            ComboConNiv1.Text = IIf(IsDBNull(dr("CtaOrdenCodigo1")), "", dr("CtaOrdenCodigo1"))
            ComboConNiv2.Text = IIf(IsDBNull(dr("CtaOrdenCodigo2")), "", dr("CtaOrdenCodigo2"))
            ComboConNiv3.Text = IIf(IsDBNull(dr("CtaOrdenCodigo3")), "", dr("CtaOrdenCodigo3"))
            ComboConNiv4.Text = IIf(IsDBNull(dr("CtaOrdenCodigo4")), "", dr("CtaOrdenCodigo4"))
            ComboConNiv5.Text = IIf(IsDBNull(dr("CtaOrdenCodigo5")), "", dr("CtaOrdenCodigo5"))
            ComboConNiv6.Text = IIf(IsDBNull(dr("CtaOrdenCodigo6")), "", dr("CtaOrdenCodigo6"))
            ComboConNiv7.Text = IIf(IsDBNull(dr("CtaOrdenCodigo7")), "", dr("CtaOrdenCodigo7"))
            ComboConNiv8.Text = IIf(IsDBNull(dr("CtaOrdenCodigo8")), "", dr("CtaOrdenCodigo8"))

            ComboConValidaV.Text = IIf(IsDBNull(dr("ValidaVouchers")), "", dr("ValidaVouchers"))

            ComboValidaOCVC.Text = IIf(IsDBNull(dr("ValidaOCVC")), "", dr("ValidaOCVC"))
            ComboValidaOCVV.Text = IIf(IsDBNull(dr("ValidaOCVV")), "", dr("ValidaOCVV"))
            ComboValidaOCVT.Text = IIf(IsDBNull(dr("ValidaOCVT")), "", dr("ValidaOCVT"))
            ComboValidaGDVT.Text = IIf(IsDBNull(dr("ValidaGDVT")), "", dr("ValidaGDVT"))

            TxtIVA.Text = IIf(IsDBNull(dr("IVA")), "", dr("IVA"))
            TxtRetencion.Text = IIf(IsDBNull(dr("Retencion")), "", dr("Retencion"))
            TxtRetConstructora.Text = IIf(IsDBNull(dr("RetConstructora")), "", dr("RetConstructora"))
            TxtCuentaCostos.Text = IIf(IsDBNull(dr("CuentaCostos")), "", dr("CuentaCostos"))
            TxtNombreCuentaCostos.Text = IIf(IsDBNull(dr("NombreCuentaCostos")), "", dr("NombreCuentaCostos"))
            ComboTratamientoCosto.Text = IIf(IsDBNull(dr("TratamientoCosto")), "", dr("TratamientoCosto"))
            ComboTipoPrecioBodega.Text = IIf(IsDBNull(dr("TipoPrecioBodega")), "", dr("TipoPrecioBodega"))
            TxtImpFacIvaRet.Text = IIf(IsDBNull(dr("ImpFacIvaRet")), "", dr("ImpFacIvaRet"))
            TxtImpOCompra.Text = IIf(IsDBNull(dr("ImpOCompra")), "", dr("ImpOCompra"))
            TxtImpCuadroComparativo.Text = IIf(IsDBNull(dr("ImpCuadroComparativo")), "", dr("ImpCuadroComparativo"))

            TxtCuentaFacAdelantoEP.Text = IIf(IsDBNull(dr("CuentaFacAdelantoEP")), "", dr("CuentaFacAdelantoEP"))
            TxtNombreCuentaFacAdelantoEP.Text = IIf(IsDBNull(dr("NombreCuentaFacAdelantoEP")), "", dr("NombreCuentaFacAdelantoEP"))
            TxtClasificadorCuentaAdelantoEP.Text = IIf(IsDBNull(dr("ClasificadorCuentaAdelantoEP")), "", dr("ClasificadorCuentaAdelantoEP"))
            TxtCuentaFacRetencEP.Text = IIf(IsDBNull(dr("CuentaFacRetencEP")), "", dr("CuentaFacRetencEP"))
            TxtNombreCuentaFacRetencEP.Text = IIf(IsDBNull(dr("NombreCuentaFacRetencEP")), "", dr("NombreCuentaFacRetencEP"))
            TxtClasificadorCuentaRetencEP.Text = IIf(IsDBNull(dr("ClasificadorCuentaRetencEP")), "", dr("ClasificadorCuentaRetencEP"))

            ComboRepetirNroDoc.Text = IIf(IsDBNull(dr("RepetirNroDoc")), "", dr("RepetirNroDoc"))
            ComboExigeObraInfBodega.Text = IIf(IsDBNull(dr("ExigeObraInfBodega")), "", dr("ExigeObraInfBodega"))
            ComboStockNegativo.Text = IIf(IsDBNull(dr("StockNegativo")), "", dr("StockNegativo"))

            'Global BD Begin

            TxtDefNombreClase.Text = IIf(IsDBNull(dr("DefNombreClase")), "", dr("DefNombreClase"))
            TxtDefNombreGrupo.Text = IIf(IsDBNull(dr("DefNombreGrupo")), "", dr("DefNombreGrupo"))
            TxtDefNombrePartida.Text = IIf(IsDBNull(dr("DefNombrePartida")), "", dr("DefNombrePartida"))
            TxtBodCentral.Text = IIf(IsDBNull(dr("BodCentral")), "", dr("BodCentral"))
            ComboTipoCalculoPU.Text = IIf(IsDBNull(dr("TipoCalculoPU")), "", dr("TipoCalculoPU"))
            ComboCAdicionalesOC.Text = IIf(IsDBNull(dr("CAdicionalesOC")), "", dr("CAdicionalesOC"))
            TxtPorcDesviacionOC.Text = IIf(IsDBNull(dr("PorcDesviacionOC")), "", dr("PorcDesviacionOC"))
            TxtCantUbic1Part.Text = IIf(IsDBNull(dr("CantUbic1Part")), "", dr("CantUbic1Part"))
            ' A NULL here shows "0" rather than blank.
            ComboAnosAnteriores.Text = IIf(IsDBNull(dr("AnosAnteriores")), "0", dr("AnosAnteriores"))
            ComboModificaVouchersAut.Text = IIf(IsDBNull(dr("ModificaVouchersAut")), "", dr("ModificaVouchersAut"))
            ComboModificaCRObra.Text = IIf(IsDBNull(dr("ModificaCRObra")), "", dr("ModificaCRObra"))
            TxtUbicDoctoPredet.Text = IIf(IsDBNull(dr("UbicDoctoPredet")), "", dr("UbicDoctoPredet"))
            ComboTrataAnticipo.Text = IIf(IsDBNull(dr("TrataAnticipo")), "", dr("TrataAnticipo"))
            ComboComprasFP.Text = IIf(IsDBNull(dr("ComprasFP")), "", dr("ComprasFP"))
            Txttipomonedaopciones.Text = IIf(IsDBNull(dr("TipoMonedaPredet")), "", dr("TipoMonedaPredet"))

            ' This runs after the raw values are filled, so IVA, Retencion and RetConstructora
            ' are formatted when they hold a value; empty text (a NULL column) is left blank.
            ' N2 uses the current culture, e.g. 1234.5 shows as "1,234.50" under en-US.
            If TxtIVA.Text <> "" Then TxtIVA.Text = CDbl(TxtIVA.Text).ToString("N2")
            If TxtRetencion.Text <> "" Then TxtRetencion.Text = CDbl(TxtRetencion.Text).ToString("N2")
            If TxtRetConstructora.Text <> "" Then TxtRetConstructora.Text = CDbl(TxtRetConstructora.Text).ToString("N2")

            txtimpfacturaventa.Text = IIf(IsDBNull(dr("impfacturaventa")), "", dr("impfacturaventa")) 'Agregado 06/11/2019

            ComboTipoConexBD.Text = IIf(IsDBNull(dr("TipoConexBD")), "", dr("TipoConexBD"))
            TxtAliasSBase.Text = IIf(IsDBNull(dr("AliasSBase")), "", dr("AliasSBase"))
            TxtRangoFPago.Text = IIf(IsDBNull(dr("RangoFPago")), "", dr("RangoFPago"))
            ' This field is taken from the local application setting, not from the row. The no-row
            ' branch sets it blank instead.
            TxtCarpetaBD.Text = My.Settings.TORVEREX_DirectorioLocal
            ComboReplicaPersonas.Text = IIf(IsDBNull(dr("ReplicaPersonas")), "", dr("ReplicaPersonas"))
            ComboEditaUsuCotizacion.Text = IIf(IsDBNull(dr("EditaUsuCotizacion")), "", dr("EditaUsuCotizacion"))
            comboAsignAreaPart.Text = IIf(IsDBNull(dr("AsignaAreaPart")), "", dr("AsignaAreaPart"))
            ' A NULL column yields "", which leaves the box unchecked. Because of Option Compare
            ' Text, "SI", "si" and "Si" all check it.
            If IIf(IsDBNull(dr("Calendario")), "", dr("Calendario")) = "Si" Then
                ChkCalendario.Checked = True
            Else
                ChkCalendario.Checked = False
            End If
            ComboTipoFVence.Text = IIf(IsDBNull(dr("TipoFVence")), "", dr("TipoFVence"))
            ComboCtrlAsignaEP.Text = IIf(IsDBNull(dr("CtrlAsignaEP")), "", dr("CtrlAsignaEP"))
            ComboEsFElect.Text = IIf(IsDBNull(dr("EsFElect")), "", dr("EsFElect"))
            ComboActivarFElect.Text = IIf(IsDBNull(dr("ActivarFElect")), "", dr("ActivarFElect"))
            ComboConNVenta.Text = IIf(IsDBNull(dr("ConNVenta")), "", dr("ConNVenta"))
            ' Only a value whose text equals "True", in any letter case, checks the box. NULL or
            ' any other value leaves it unchecked.
            If IIf(IsDBNull(dr("Ssl")), "", dr("Ssl")) = "True" Then
                ChkSSL.Checked = True
            Else
                ChkSSL.Checked = False
            End If
            ComboBloqRet.Text = IIf(IsDBNull(dr("BloqRet")), "", dr("BloqRet"))
            ComboBloqAde.Text = IIf(IsDBNull(dr("BloqAde")), "", dr("BloqAde"))
            ComboAprobFacEP.Text = IIf(IsDBNull(dr("AprobFacEP")), "", dr("AprobFacEP"))
            ComboAprobFacRet.Text = IIf(IsDBNull(dr("AprobFacRet")), "", dr("AprobFacRet"))
            ComboAprobFacAde.Text = IIf(IsDBNull(dr("AprobFacAde")), "", dr("AprobFacAde"))
            ComboAprobFacLiq.Text = IIf(IsDBNull(dr("AprobFacLiq")), "", dr("AprobFacLiq"))
            combocalcfin.Text = IIf(IsDBNull(dr("CalFin")), "", dr("CalFin"))
            TxtIdRec_Petroleo.Text = IIf(IsDBNull(dr("IdRec_Petroleo")), "", dr("IdRec_Petroleo"))
            TxtIdRec_Bencina.Text = IIf(IsDBNull(dr("IdRec_Bencina")), "", dr("IdRec_Bencina"))
            ' NULL shows "No", the same value the no-row branch uses.
            ComboEditaPrecBod.Text = IIf(IsDBNull(dr("EditaPrecBod")), "No", dr("EditaPrecBod"))
            TxtImpVoucher.Text = IIf(IsDBNull(dr("ImpVoucher")), "", dr("ImpVoucher"))
            TxtImpCotizacion.Text = IIf(IsDBNull(dr("ImpCotizacion")), "", dr("ImpCotizacion"))

            ' These are the same reception columns as the authorization block above, copied into a
            ' second set of controls.
            ComboVIRecNiv.Text = IIf(IsDBNull(dr("RecCantNiveles")), "", dr("RecCantNiveles"))
            TxtVIRecNiv1.Text = IIf(IsDBNull(dr("RecCantNivel1")), "", dr("RecCantNivel1"))
            TxtVIRecNiv2.Text = IIf(IsDBNull(dr("RecCantNivel2")), "", dr("RecCantNivel2"))
            TxtVIRecNiv3.Text = IIf(IsDBNull(dr("RecCantNivel3")), "", dr("RecCantNivel3"))
            TxtVIRecNiv4.Text = IIf(IsDBNull(dr("RecCantNivel4")), "", dr("RecCantNivel4"))
            TxtVIRecNiv5.Text = IIf(IsDBNull(dr("RecCantNivel5")), "", dr("RecCantNivel5"))
            ComboVIRecCta.Text = IIf(IsDBNull(dr("RecNivelCuenta")), "", dr("RecNivelCuenta"))
            ComboSubcontratosFP.Text = IIf(IsDBNull(dr("SubcontratosFP")), "", dr("SubcontratosFP"))
            ComboTratosFP.Text = IIf(IsDBNull(dr("TratosFP")), "", dr("TratosFP"))
            ComboVendible.Text = IIf(IsDBNull(dr("Vendible")), "", dr("Vendible"))
            TxtPais.Text = IIf(IsDBNull(dr("Pais")), "", dr("Pais"))
            TxtMoneda.Text = IIf(IsDBNull(dr("Moneda")), "", dr("Moneda"))
            ' Moneda feeds both TxtMoneda and cbmonedaPais, and TipoMonedaPredet feeds both
            ' Txttipomonedaopciones and cbmonedaemp, so each pair starts with the same text.
            cbmonedaPais.Text = IIf(IsDBNull(dr("Moneda")), "", dr("Moneda"))   'CboVPais, cbMoneda Pais , CboVMoneda Empresa
            cbmonedaemp.Text = IIf(IsDBNull(dr("TipoMonedaPredet")), "", dr("TipoMonedaPredet"))   'CboVPais, cbMoneda Pais , CboVMoneda Empresa

            ComboContUsaRef.Text = IIf(IsDBNull(dr("ContUsaRef")), "", dr("ContUsaRef"))
            TxtNombreCR.Text = IIf(IsDBNull(dr("NombreCR")), "", dr("NombreCR"))
            ComboImpVoucherHojaContinua.Text = IIf(IsDBNull(dr("ImpVoucherHojaContinua")), "", dr("ImpVoucherHojaContinua"))
            ComboDigitaContDTE.Text = IIf(IsDBNull(dr("DigitaContDTE")), "", dr("DigitaContDTE"))

            ComboVIPieRes.Text = IIf(IsDBNull(dr("PieReserva")), "", dr("PieReserva"))
            ComboRecuperaIVA.Text = IIf(IsDBNull(dr("RecuperaIVA")), "", dr("RecuperaIVA"))
            ComboOCDesdeNV.Text = IIf(IsDBNull(dr("OCDesdeNV")), "", dr("OCDesdeNV"))
            ComboNotaVenta.Text = IIf(IsDBNull(dr("NotaVenta")), "", dr("NotaVenta"))
            comboDteAnalisis.Text = IIf(IsDBNull(dr("DteAnalisisCuenta")), "", dr("DteAnalisisCuenta"))
            ' A NULL name falls back to "Obra" here, while the no-row branch leaves this combo
            ' empty.
            CboNombreObra.Text = IIf(IsDBNull(dr("NObraSucursal")), "Obra", dr("NObraSucursal"))


            ' The two radio buttons are each set from their own column with the same "True" test,
            ' so the two results do not depend on each other.
            If IIf(IsDBNull(dr("DTEarmdocumento")), "", dr("DTEarmdocumento")) = "True" Then
                rbarm1.Checked = True
            Else
                rbarm1.Checked = False
            End If

            If IIf(IsDBNull(dr("DTEarmimportador")), "", dr("DTEarmimportador")) = "True" Then
                rbarm2.Checked = True
            Else
                rbarm2.Checked = False
            End If
            ' A NULL shows "No" here, while the no-row branch leaves it empty.
            comboCantidadF.Text = IIf(IsDBNull(dr("CalCantxFecha")), "No", dr("CalCantxFecha")) 'Este campo se llenara en la tabla Maestro.Opcion
            txtiddet.Text = IIf(IsDBNull(dr("IdDet")), "", dr("IdDet"))
            TxtCodigoArea.Text = IIf(IsDBNull(dr("CodigoArea")), "", dr("CodigoArea"))
            TxtPartida.Text = IIf(IsDBNull(dr("Partida")), "", dr("Partida"))

            ' The area and item lookup runs only when both IdDet and CodigoArea came back
            ' non-empty. Val keeps only the leading number, so "12" gives 12 and "12x" also gives
            ' 12. CShort throws OverflowException for a value above 32767.
            If txtiddet.Text <> "" And TxtCodigoArea.Text <> "" Then
                CargaAreaPartida(CShort(Val(txtiddet.Text)), TxtCodigoArea.Text)
            End If
            ' These three fields are filled after the lookup call, so they are not affected by
            ' anything it changes on the form.
            ComboUsarCtasFavoritas.Text = IIf(IsDBNull(dr("UsarCtasFavoritas")), "", dr("UsarCtasFavoritas"))
            ComboValidaIniPartida.Text = IIf(IsDBNull(dr("ValidaInicioPartida")), "", dr("ValidaInicioPartida"))
            ComboValidaVoucherDesc.Text = IIf(IsDBNull(dr("ValidaVoucherDesc")), "", dr("ValidaVoucherDesc"))
        Else
            'Limpieza de Controles
            'Opciones General
            ComboGralAprob.Text = ""
            TxtGralContacto.Text = ""
            TxtCorreoSaliente.Text = ""
            TxtSMTPSaliente.Text = ""
            TxtClaveSaliente.Text = ""
            'Opciones Autorizaciones
            ComboRecNiv.Text = "0"
            TxtRecNiv1.Text = "0"
            TxtRecNiv2.Text = "0"
            TxtRecNiv3.Text = "0"
            TxtRecNiv4.Text = "0"
            TxtRecNiv5.Text = "0"
            ComboRecCta.Text = "0"
            ComboParNiv.Text = "0"
            TxtParNiv1.Text = "0"
            TxtParNiv2.Text = "0"
            TxtParNiv3.Text = "0"
            TxtParNiv4.Text = "0"
            TxtParNiv5.Text = "0"
            ComboConNiv.Text = "0"
            TxtConNiv1.Text = "0"
            TxtConNiv2.Text = "0"
            TxtConNiv3.Text = "0"
            TxtConNiv4.Text = "0"
            TxtConNiv5.Text = "0"
            ComboConNiv1.Text = ""
            ComboConNiv2.Text = ""
            ComboConNiv3.Text = ""
            ComboConNiv4.Text = ""
            ComboConNiv5.Text = ""
            ComboConNiv6.Text = ""
            ComboConNiv7.Text = ""
            ComboConNiv8.Text = ""
            ComboValidaOCVC.Text = ""
            ComboValidaOCVV.Text = ""
            ComboValidaOCVT.Text = ""
            ComboValidaGDVT.Text = ""
            ' These defaults stay as plain "0" because the N2 formatting is applied only when a
            ' row was read.
            TxtIVA.Text = "0"
            TxtRetencion.Text = "0"
            TxtRetConstructora.Text = "0"
            TxtCuentaCostos.Text = ""
            TxtNombreCuentaCostos.Text = ""
            ComboTratamientoCosto.Text = ""
            ComboTipoPrecioBodega.Text = ""
            TxtImpFacIvaRet.Text = ""
            TxtImpOCompra.Text = ""
            TxtImpCuadroComparativo.Text = ""
            TxtCuentaFacAdelantoEP.Text = ""
            TxtNombreCuentaFacAdelantoEP.Text = ""
            TxtClasificadorCuentaAdelantoEP.Text = ""
            TxtCuentaFacRetencEP.Text = ""
            TxtNombreCuentaFacRetencEP.Text = ""
            TxtClasificadorCuentaRetencEP.Text = ""
            ComboRepetirNroDoc.Text = ""
            ComboExigeObraInfBodega.Text = ""
            ComboStockNegativo.Text = ""
            'Global Begin
            TxtDefNombreClase.Text = ""
            TxtDefNombreGrupo.Text = ""
            TxtDefNombrePartida.Text = ""
            TxtBodCentral.Text = ""
            ' VELTEVIK_NombreCR must not be Nothing, or Trim throws NullReferenceException. For
            ' example, " Obra " gives "Por Obra".
            ComboTipoCalculoPU.Text = "Por " & VELTEVIK_NombreCR.Trim
            ComboCAdicionalesOC.Text = ""
            TxtPorcDesviacionOC.Text = ""
            ' An Integer is assigned to Text here and converted implicitly, so the box shows "0".
            TxtCantUbic1Part.Text = 0
            ComboModificaVouchersAut.Text = ""
            ComboModificaCRObra.Text = ""
            TxtUbicDoctoPredet.Text = ""
            ComboTrataAnticipo.Text = ""
            ComboComprasFP.Text = ""
            Txttipomonedaopciones.Text = ""
            ComboTipoConexBD.Text = ""
            TxtAliasSBase.Text = ""
            ' The payment range defaults to 30 and is displayed as "30".
            TxtRangoFPago.Text = 30
            ' The folder box is blanked here, whereas a loaded row takes it from the local
            ' setting.
            TxtCarpetaBD.Text = ""
            ChkCalendario.Checked = False
            ComboTipoFVence.Text = ""
            ComboCtrlAsignaEP.Text = ""
            ComboEsFElect.Text = ""
            ComboActivarFElect.Text = ""
            ComboConNVenta.Text = ""
            ChkSSL.Checked = False
            ComboBloqRet.Text = ""
            ComboBloqAde.Text = ""
            ComboAprobFacEP.Text = ""
            ComboAprobFacRet.Text = ""
            ComboAprobFacAde.Text = ""
            ComboAprobFacLiq.Text = ""
            combocalcfin.Text = ""
            TxtIdRec_Bencina.Text = ""
            TxtIdRec_Petroleo.Text = ""
            ComboEditaPrecBod.Text = "No"
            TxtImpVoucher.Text = ""
            TxtImpCotizacion.Text = ""
            ComboSubcontratosFP.Text = ""
            ComboTratosFP.Text = ""
            ComboVendible.Text = ""
            TxtPais.Text = ""
            TxtMoneda.Text = ""
            ComboContUsaRef.Text = ""
            ComboOCDesdeNV.Text = "" 'Para no crear componente y que salga en el formulario lo agrego aquí
            ComboNotaVenta.Text = ""
            comboDteAnalisis.Text = ""
            CboNombreObra.Text = ""
            TxtNombreCR.Text = ""
            ComboImpVoucherHojaContinua.Text = ""
            ComboDigitaContDTE.Text = ""
            rbarm1.Checked = False
            rbarm2.Checked = False
            ComboVIPieRes.Text = ""
            comboCantidadF.Text = ""
            ComboUsarCtasFavoritas.Text = ""
            ComboValidaIniPartida.Text = "" 'Colocado en el Machote
            ComboValidaVoucherDesc.Text = ""

        End If

        Finally
        ' The Finally block runs even if a column name is missing from the result or a conversion
        ' such as CDbl fails. The reader is closed before the connection is released. Any
        ' exception still propagates, so LlenaCamposVi is skipped in that case.
        dr.Close()


        Cierra_Coneccion()
        End Try

        ' This runs after the connection is closed, on the values left in the controls by either
        ' branch.
        LlenaCamposVi()

    End Sub
#End Region

End Class
