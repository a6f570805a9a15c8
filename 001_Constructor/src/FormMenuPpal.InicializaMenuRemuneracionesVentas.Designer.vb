Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InicializaMenuRemuneracionesVentas()
        '
        'ImpresiónDeFoliosToolStripMenuItem
        '
        Me.ImpresiónDeFoliosToolStripMenuItem.Name = "ImpresiónDeFoliosToolStripMenuItem"
        Me.ImpresiónDeFoliosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImpresiónDeFoliosToolStripMenuItem.Text = "Impresión de Folios"
        '
        'PeriodosToolStripMenuItem
        '
        Me.PeriodosToolStripMenuItem.Name = "PeriodosToolStripMenuItem"
        Me.PeriodosToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.PeriodosToolStripMenuItem.Text = "Periodos Contables"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(306, 22)
        Me.ToolStripMenuItem7.Text = "-------Configuraciones--------"
        '
        'VouchersDeAperturaToolStripMenuItem
        '
        Me.VouchersDeAperturaToolStripMenuItem.Name = "VouchersDeAperturaToolStripMenuItem"
        Me.VouchersDeAperturaToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.VouchersDeAperturaToolStripMenuItem.Text = "Creacion Vouchers de Apertura"
        '
        'ParametrosAnualesToolStripMenuItem
        '
        Me.ParametrosAnualesToolStripMenuItem.Name = "ParametrosAnualesToolStripMenuItem"
        Me.ParametrosAnualesToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ParametrosAnualesToolStripMenuItem.Text = "Parametros Anuales"
        '
        'ParametrosDeContabilizacionToolStripMenuItem
        '
        Me.ParametrosDeContabilizacionToolStripMenuItem.Name = "ParametrosDeContabilizacionToolStripMenuItem"
        Me.ParametrosDeContabilizacionToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ParametrosDeContabilizacionToolStripMenuItem.Text = "Parametros de Contabilizacion"
        '
        'ConfigurarEResultadosToolStripMenuItem
        '
        Me.ConfigurarEResultadosToolStripMenuItem.Name = "ConfigurarEResultadosToolStripMenuItem"
        Me.ConfigurarEResultadosToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ConfigurarEResultadosToolStripMenuItem.Text = "Configurar Balances Personalizados"
        '
        'ConfiguraciónDeReportesContableToolStripMenuItem
        '
        Me.ConfiguraciónDeReportesContableToolStripMenuItem.Name = "ConfiguraciónDeReportesContableToolStripMenuItem"
        Me.ConfiguraciónDeReportesContableToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ConfiguraciónDeReportesContableToolStripMenuItem.Text = "Configuración de Reportes Contables - Perú"
        '
        'ReasignacionCResultadosToolStripMenuItem
        '
        Me.ReasignacionCResultadosToolStripMenuItem.Name = "ReasignacionCResultadosToolStripMenuItem"
        Me.ReasignacionCResultadosToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ReasignacionCResultadosToolStripMenuItem.Text = "Reasignacion C.Resultados"
        '
        'CalendarioDePagosToolStripMenuItem
        '
        Me.CalendarioDePagosToolStripMenuItem.Name = "CalendarioDePagosToolStripMenuItem"
        Me.CalendarioDePagosToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.CalendarioDePagosToolStripMenuItem.Text = "Calendario de Pagos"
        '
        'ComparaContabilidadToolStripMenuItem
        '
        Me.ComparaContabilidadToolStripMenuItem.Name = "ComparaContabilidadToolStripMenuItem"
        Me.ComparaContabilidadToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ComparaContabilidadToolStripMenuItem.Text = "Compara Contabilidad"
        '
        'ImpuestoALaRentaToolStripMenuItem
        '
        Me.ImpuestoALaRentaToolStripMenuItem.Name = "ImpuestoALaRentaToolStripMenuItem"
        Me.ImpuestoALaRentaToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ImpuestoALaRentaToolStripMenuItem.Text = "Impuesto a la Renta"
        '
        'ActivoFijoToolStripMenuItem
        '
        Me.ActivoFijoToolStripMenuItem.Name = "ActivoFijoToolStripMenuItem"
        Me.ActivoFijoToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ActivoFijoToolStripMenuItem.Text = "Activo Fijo"
        Me.ActivoFijoToolStripMenuItem.Visible = False
        '
        'BloqueoDocumentoDeCompraToolStripMenuItem
        '
        Me.BloqueoDocumentoDeCompraToolStripMenuItem.Name = "BloqueoDocumentoDeCompraToolStripMenuItem"
        Me.BloqueoDocumentoDeCompraToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.BloqueoDocumentoDeCompraToolStripMenuItem.Text = "Bloqueo documento de compra"
        '
        'LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem
        '
        Me.LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem.Name = "LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem"
        Me.LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem.Text = "Limitación de tipo movimiento en voucher"
        '
        'DTEToolStripMenuItem
        '
        Me.DTEToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.DTEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AceptacionYRechazoToolStripMenuItem, Me.RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem, Me.ConsiliacionSIIToolStripMenuItem, Me.VentaToolStripMenuItem1, Me.EmisiónDTEGuásDespachoToolStripMenuItem, Me.ImportarGuiasParaFacturarToolStripMenuItem, Me.FacturarGuíasElectronicasToolStripMenuItem, Me.FacturacionAnticipadaToolStripMenuItem, Me.InformesToolStripMenuItemDTE, Me.LibrosDTEToolStripMenuItem, Me.ToolStripMenuItem11, Me.ConfiguracionToolStripMenuItem})
        Me.DTEToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DTEToolStripMenuItem.Name = "DTEToolStripMenuItem"
        Me.DTEToolStripMenuItem.Size = New System.Drawing.Size(102, 26)
        Me.DTEToolStripMenuItem.Text = "Fact.Electronica"
        '
        'AceptacionYRechazoToolStripMenuItem
        '
        Me.AceptacionYRechazoToolStripMenuItem.Name = "AceptacionYRechazoToolStripMenuItem"
        Me.AceptacionYRechazoToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.AceptacionYRechazoToolStripMenuItem.Text = "Recepción DTE"
        '
        'RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem
        '
        Me.RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem.Name = "RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem"
        Me.RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem.Text = "Recepción Guías de Despacho Electronicas"
        '
        'ConsiliacionSIIToolStripMenuItem
        '
        Me.ConsiliacionSIIToolStripMenuItem.Name = "ConsiliacionSIIToolStripMenuItem"
        Me.ConsiliacionSIIToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConsiliacionSIIToolStripMenuItem.Text = "Conciliación Recepción con SII"
        '
        'VentaToolStripMenuItem1
        '
        Me.VentaToolStripMenuItem1.Name = "VentaToolStripMenuItem1"
        Me.VentaToolStripMenuItem1.Size = New System.Drawing.Size(298, 22)
        Me.VentaToolStripMenuItem1.Text = "Emisión DTE"
        '
        'EmisiónDTEGuásDespachoToolStripMenuItem
        '
        Me.EmisiónDTEGuásDespachoToolStripMenuItem.Name = "EmisiónDTEGuásDespachoToolStripMenuItem"
        Me.EmisiónDTEGuásDespachoToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.EmisiónDTEGuásDespachoToolStripMenuItem.Text = "Emisión DTE Guías de Despacho"
        '
        'ImportarGuiasParaFacturarToolStripMenuItem
        '
        Me.ImportarGuiasParaFacturarToolStripMenuItem.Name = "ImportarGuiasParaFacturarToolStripMenuItem"
        Me.ImportarGuiasParaFacturarToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ImportarGuiasParaFacturarToolStripMenuItem.Text = "Importar Guías para Facturar"
        '
        'FacturarGuíasElectronicasToolStripMenuItem
        '
        Me.FacturarGuíasElectronicasToolStripMenuItem.Name = "FacturarGuíasElectronicasToolStripMenuItem"
        Me.FacturarGuíasElectronicasToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.FacturarGuíasElectronicasToolStripMenuItem.Text = "Facturar Guías Electronicas"
        '
        'FacturacionAnticipadaToolStripMenuItem
        '
        Me.FacturacionAnticipadaToolStripMenuItem.Name = "FacturacionAnticipadaToolStripMenuItem"
        Me.FacturacionAnticipadaToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.FacturacionAnticipadaToolStripMenuItem.Text = "Facturacion Anticipada"
        '
        'InformesToolStripMenuItemDTE
        '
        Me.InformesToolStripMenuItemDTE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasDTEToolStripMenuItem, Me.FacturasToolStripMenuItem})
        Me.InformesToolStripMenuItemDTE.Name = "InformesToolStripMenuItemDTE"
        Me.InformesToolStripMenuItemDTE.Size = New System.Drawing.Size(298, 22)
        Me.InformesToolStripMenuItemDTE.Text = "Informes"
        '
        'VentasDTEToolStripMenuItem
        '
        Me.VentasDTEToolStripMenuItem.Name = "VentasDTEToolStripMenuItem"
        Me.VentasDTEToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.VentasDTEToolStripMenuItem.Text = "Ventas DTE"
        '
        'FacturasToolStripMenuItem
        '
        Me.FacturasToolStripMenuItem.Name = "FacturasToolStripMenuItem"
        Me.FacturasToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.FacturasToolStripMenuItem.Text = "Facturas"
        '
        'LibrosDTEToolStripMenuItem
        '
        Me.LibrosDTEToolStripMenuItem.Name = "LibrosDTEToolStripMenuItem"
        Me.LibrosDTEToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.LibrosDTEToolStripMenuItem.Text = "Libros"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(298, 22)
        Me.ToolStripMenuItem11.Text = "------------------"
        '
        'ConfiguracionToolStripMenuItem
        '
        Me.ConfiguracionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministracionDeFoliosToolStripMenuItem, Me.ParametrosToolStripMenuItem, Me.CuentasVariasToolStripMenuItem})
        Me.ConfiguracionToolStripMenuItem.Name = "ConfiguracionToolStripMenuItem"
        Me.ConfiguracionToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConfiguracionToolStripMenuItem.Text = "Configuración"
        '
        'AdministracionDeFoliosToolStripMenuItem
        '
        Me.AdministracionDeFoliosToolStripMenuItem.Name = "AdministracionDeFoliosToolStripMenuItem"
        Me.AdministracionDeFoliosToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AdministracionDeFoliosToolStripMenuItem.Text = "Administracion de Folios"
        '
        'ParametrosToolStripMenuItem
        '
        Me.ParametrosToolStripMenuItem.Name = "ParametrosToolStripMenuItem"
        Me.ParametrosToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ParametrosToolStripMenuItem.Text = "Parametros "
        '
        'CuentasVariasToolStripMenuItem
        '
        Me.CuentasVariasToolStripMenuItem.Name = "CuentasVariasToolStripMenuItem"
        Me.CuentasVariasToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.CuentasVariasToolStripMenuItem.Text = "Cuentas Varias"
        '
        'RemuneracionesToolStripMenuItem1
        '
        Me.RemuneracionesToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.RemuneracionesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModeloDeCálculoToolStripMenuItem, Me.ConfiguracionesToolStripMenuItem, Me.IngresoPrefichaToolStripMenuItem, Me.INGRESOToolStripMenuItem, Me.AbrirMesToolStripMenuItem1, Me.ValoresDelMesToolStripMenuItem, Me.IngresoDatosAFichaToolStripMenuItem, Me.MovimientosDelPersonalToolStripMenuItem2, Me.ProcesoCálculoToolStripMenuItem1, Me.EmisiónDeLiquidacionesToolStripMenuItem, Me.EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem, Me.EmisiónDeEstadosDePagoToolStripMenuItem, Me.NóminaDePagoToolStripMenuItem, Me.CentralizarToolStripMenuItem, Me.SubirAPreviredToolStripMenuItem, Me.CierreMesToolStripMenuItem1, Me.ToolStripMenuItem1, Me.ToolStripMenuItem8, Me.CambioCentroResultadoToolStripMenuItem, Me.PeríodoRemuneracionesToolStripMenuItem, Me.RevisiónCalculoToolStripMenuItem, Me.BusquedaXRutToolStripMenuItem})
        Me.RemuneracionesToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.RemuneracionesToolStripMenuItem1.Name = "RemuneracionesToolStripMenuItem1"
        Me.RemuneracionesToolStripMenuItem1.Size = New System.Drawing.Size(107, 26)
        Me.RemuneracionesToolStripMenuItem1.Text = "Remuneraciones"
        '
        'ModeloDeCálculoToolStripMenuItem
        '
        Me.ModeloDeCálculoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VariablesToolStripMenuItem, Me.VariablesObligadasToolStripMenuItem})
        Me.ModeloDeCálculoToolStripMenuItem.Name = "ModeloDeCálculoToolStripMenuItem"
        Me.ModeloDeCálculoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ModeloDeCálculoToolStripMenuItem.Text = "Modelo de Cálculo"
        '
        'VariablesToolStripMenuItem
        '
        Me.VariablesToolStripMenuItem.Name = "VariablesToolStripMenuItem"
        Me.VariablesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VariablesToolStripMenuItem.Text = "Variables"
        '
        'VariablesObligadasToolStripMenuItem
        '
        Me.VariablesObligadasToolStripMenuItem.Name = "VariablesObligadasToolStripMenuItem"
        Me.VariablesObligadasToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VariablesObligadasToolStripMenuItem.Text = "Variables Obligadas"
        '
        'ConfiguracionesToolStripMenuItem
        '
        Me.ConfiguracionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VistaIngresoVariablesToolStripMenuItem, Me.AtribucionesUsuariosToolStripMenuItem1, Me.InformesToolStripMenuItem10, Me.ContratosToolStripMenuItem1, Me.LiquidacionesToolStripMenuItem, Me.FiniquitoToolStripMenuItem, Me.CalendarioLabroralToolStripMenuItem})
        Me.ConfiguracionesToolStripMenuItem.Name = "ConfiguracionesToolStripMenuItem"
        Me.ConfiguracionesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ConfiguracionesToolStripMenuItem.Text = "Configuraciones"
        '
        'VistaIngresoVariablesToolStripMenuItem
        '
        Me.VistaIngresoVariablesToolStripMenuItem.Name = "VistaIngresoVariablesToolStripMenuItem"
        Me.VistaIngresoVariablesToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VistaIngresoVariablesToolStripMenuItem.Text = "Vista Ingreso Variables"
        '
        'AtribucionesUsuariosToolStripMenuItem1
        '
        Me.AtribucionesUsuariosToolStripMenuItem1.Name = "AtribucionesUsuariosToolStripMenuItem1"
        Me.AtribucionesUsuariosToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.AtribucionesUsuariosToolStripMenuItem1.Text = "Atribuciones Usuarios "
        '
        'InformesToolStripMenuItem10
        '
        Me.InformesToolStripMenuItem10.Name = "InformesToolStripMenuItem10"
        Me.InformesToolStripMenuItem10.Size = New System.Drawing.Size(192, 22)
        Me.InformesToolStripMenuItem10.Text = "Informes"
        '
        'ContratosToolStripMenuItem1
        '
        Me.ContratosToolStripMenuItem1.Name = "ContratosToolStripMenuItem1"
        Me.ContratosToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.ContratosToolStripMenuItem1.Text = "Contratos"
        '
        'LiquidacionesToolStripMenuItem
        '
        Me.LiquidacionesToolStripMenuItem.Name = "LiquidacionesToolStripMenuItem"
        Me.LiquidacionesToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.LiquidacionesToolStripMenuItem.Text = "Liquidaciones"
        '
        'FiniquitoToolStripMenuItem
        '
        Me.FiniquitoToolStripMenuItem.Name = "FiniquitoToolStripMenuItem"
        Me.FiniquitoToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.FiniquitoToolStripMenuItem.Text = "Finiquito"
        '
        'CalendarioLabroralToolStripMenuItem
        '
        Me.CalendarioLabroralToolStripMenuItem.Name = "CalendarioLabroralToolStripMenuItem"
        Me.CalendarioLabroralToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CalendarioLabroralToolStripMenuItem.Text = "Calendario Laboral"
        '
        'IngresoPrefichaToolStripMenuItem
        '
        Me.IngresoPrefichaToolStripMenuItem.Name = "IngresoPrefichaToolStripMenuItem"
        Me.IngresoPrefichaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.IngresoPrefichaToolStripMenuItem.Text = "Preficha"
        '
        'INGRESOToolStripMenuItem
        '
        Me.INGRESOToolStripMenuItem.Name = "INGRESOToolStripMenuItem"
        Me.INGRESOToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.INGRESOToolStripMenuItem.Text = "Fichas"
        '
        'AbrirMesToolStripMenuItem1
        '
        Me.AbrirMesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrearNuevoPeríodoToolStripMenuItem, Me.EditarPeríodoToolStripMenuItem})
        Me.AbrirMesToolStripMenuItem1.Name = "AbrirMesToolStripMenuItem1"
        Me.AbrirMesToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.AbrirMesToolStripMenuItem1.Text = "Abrir o Cerrar Mes"
        '
        'CrearNuevoPeríodoToolStripMenuItem
        '
        Me.CrearNuevoPeríodoToolStripMenuItem.Name = "CrearNuevoPeríodoToolStripMenuItem"
        Me.CrearNuevoPeríodoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CrearNuevoPeríodoToolStripMenuItem.Text = "Abrir o Cerrar Mes"
        '
        'EditarPeríodoToolStripMenuItem
        '
        Me.EditarPeríodoToolStripMenuItem.Name = "EditarPeríodoToolStripMenuItem"
        Me.EditarPeríodoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.EditarPeríodoToolStripMenuItem.Text = "Editar Fichas Período "
        '
        'ValoresDelMesToolStripMenuItem
        '
        Me.ValoresDelMesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConstantesDelMesToolStripMenuItem, Me.ImpuestoUnicoToolStripMenuItem, Me.AFPToolStripMenuItem2, Me.IsapresToolStripMenuItem1, Me.NóminasToolStripMenuItem, Me.ImpuestoRentToolStripMenuItem, Me.Impuesto5taCategoríaToolStripMenuItem, Me.TablaISRToolStripMenuItem, Me.TablaISRSubsidioToolStripMenuItem, Me.TablaFactoresVacaToolStripMenuItem12, Me.IMSSToolStripMenuItem})
        Me.ValoresDelMesToolStripMenuItem.Name = "ValoresDelMesToolStripMenuItem"
        Me.ValoresDelMesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ValoresDelMesToolStripMenuItem.Text = "Parámetros del Mes"
        '
        'ConstantesDelMesToolStripMenuItem
        '
        Me.ConstantesDelMesToolStripMenuItem.Name = "ConstantesDelMesToolStripMenuItem"
        Me.ConstantesDelMesToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ConstantesDelMesToolStripMenuItem.Text = "Constantes del mes"
        '
        'ImpuestoUnicoToolStripMenuItem
        '
        Me.ImpuestoUnicoToolStripMenuItem.Name = "ImpuestoUnicoToolStripMenuItem"
        Me.ImpuestoUnicoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImpuestoUnicoToolStripMenuItem.Text = "Impuesto Unico"
        '
        'AFPToolStripMenuItem2
        '
        Me.AFPToolStripMenuItem2.Name = "AFPToolStripMenuItem2"
        Me.AFPToolStripMenuItem2.Size = New System.Drawing.Size(209, 22)
        Me.AFPToolStripMenuItem2.Text = "A.F.P."
        '
        'IsapresToolStripMenuItem1
        '
        Me.IsapresToolStripMenuItem1.Name = "IsapresToolStripMenuItem1"
        Me.IsapresToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.IsapresToolStripMenuItem1.Text = "Isapres"
        '
        'NóminasToolStripMenuItem
        '
        Me.NóminasToolStripMenuItem.Name = "NóminasToolStripMenuItem"
        Me.NóminasToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.NóminasToolStripMenuItem.Text = "Nóminas"
        '
        'ImpuestoRentToolStripMenuItem
        '
        Me.ImpuestoRentToolStripMenuItem.Name = "ImpuestoRentToolStripMenuItem"
        Me.ImpuestoRentToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImpuestoRentToolStripMenuItem.Text = "Impuesto Rent"
        '
        'Impuesto5taCategoríaToolStripMenuItem
        '
        Me.Impuesto5taCategoríaToolStripMenuItem.Name = "Impuesto5taCategoríaToolStripMenuItem"
        Me.Impuesto5taCategoríaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.Impuesto5taCategoríaToolStripMenuItem.Text = "Impuesto 5ta Categoría"
        '
        'TablaISRToolStripMenuItem
        '
        Me.TablaISRToolStripMenuItem.Name = "TablaISRToolStripMenuItem"
        Me.TablaISRToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.TablaISRToolStripMenuItem.Text = "Tabla ISR"
        '
        'TablaISRSubsidioToolStripMenuItem
        '
        Me.TablaISRSubsidioToolStripMenuItem.Name = "TablaISRSubsidioToolStripMenuItem"
        Me.TablaISRSubsidioToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.TablaISRSubsidioToolStripMenuItem.Text = "Tabla ISR Subsidio"
        '
        'TablaFactoresVacaToolStripMenuItem12
        '
        Me.TablaFactoresVacaToolStripMenuItem12.Name = "TablaFactoresVacaToolStripMenuItem12"
        Me.TablaFactoresVacaToolStripMenuItem12.Size = New System.Drawing.Size(209, 22)
        Me.TablaFactoresVacaToolStripMenuItem12.Text = "Tabla Factores Vacaciones"
        '
        'IMSSToolStripMenuItem
        '
        Me.IMSSToolStripMenuItem.Name = "IMSSToolStripMenuItem"
        Me.IMSSToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.IMSSToolStripMenuItem.Text = "IMSS"
        '
        'IngresoDatosAFichaToolStripMenuItem
        '
        Me.IngresoDatosAFichaToolStripMenuItem.Name = "IngresoDatosAFichaToolStripMenuItem"
        Me.IngresoDatosAFichaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.IngresoDatosAFichaToolStripMenuItem.Text = "Ingreso Valores Del Mes"
        '
        'MovimientosDelPersonalToolStripMenuItem2
        '
        Me.MovimientosDelPersonalToolStripMenuItem2.Name = "MovimientosDelPersonalToolStripMenuItem2"
        Me.MovimientosDelPersonalToolStripMenuItem2.Size = New System.Drawing.Size(290, 22)
        Me.MovimientosDelPersonalToolStripMenuItem2.Text = "Movimientos del Personal"
        '
        'ProcesoCálculoToolStripMenuItem1
        '
        Me.ProcesoCálculoToolStripMenuItem1.Name = "ProcesoCálculoToolStripMenuItem1"
        Me.ProcesoCálculoToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.ProcesoCálculoToolStripMenuItem1.Text = "Proceso Cálculo"
        '
        'EmisiónDeLiquidacionesToolStripMenuItem
        '
        Me.EmisiónDeLiquidacionesToolStripMenuItem.Name = "EmisiónDeLiquidacionesToolStripMenuItem"
        Me.EmisiónDeLiquidacionesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EmisiónDeLiquidacionesToolStripMenuItem.Text = "Emisión de Liquidaciones"
        '
        'EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem
        '
        Me.EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Name = "EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem"
        Me.EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Text = "Enviar Liquidaciones de Sueldo por Email"
        '
        'EmisiónDeEstadosDePagoToolStripMenuItem
        '
        Me.EmisiónDeEstadosDePagoToolStripMenuItem.Name = "EmisiónDeEstadosDePagoToolStripMenuItem"
        Me.EmisiónDeEstadosDePagoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EmisiónDeEstadosDePagoToolStripMenuItem.Text = "Emisión de Listado de Pago"
        '
        'NóminaDePagoToolStripMenuItem
        '
        Me.NóminaDePagoToolStripMenuItem.Name = "NóminaDePagoToolStripMenuItem"
        Me.NóminaDePagoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NóminaDePagoToolStripMenuItem.Text = "Nómina de Pago"
        '
        'CentralizarToolStripMenuItem
        '
        Me.CentralizarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CentralizarACostoToolStripMenuItem, Me.CentralizaToolStripMenuItem, Me.ParámetrosToolStripMenuItem1})
        Me.CentralizarToolStripMenuItem.Name = "CentralizarToolStripMenuItem"
        Me.CentralizarToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.CentralizarToolStripMenuItem.Text = "Centralizar"
        '
        'CentralizarACostoToolStripMenuItem
        '
        Me.CentralizarACostoToolStripMenuItem.Name = "CentralizarACostoToolStripMenuItem"
        Me.CentralizarACostoToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CentralizarACostoToolStripMenuItem.Text = "Centralizar a Costo"
        '
        'CentralizaToolStripMenuItem
        '
        Me.CentralizaToolStripMenuItem.Name = "CentralizaToolStripMenuItem"
        Me.CentralizaToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CentralizaToolStripMenuItem.Text = "Centralizar"
        '
        'ParámetrosToolStripMenuItem1
        '
        Me.ParámetrosToolStripMenuItem1.Name = "ParámetrosToolStripMenuItem1"
        Me.ParámetrosToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ParámetrosToolStripMenuItem1.Text = "Parámetros"
        '
        'SubirAPreviredToolStripMenuItem
        '
        Me.SubirAPreviredToolStripMenuItem.Name = "SubirAPreviredToolStripMenuItem"
        Me.SubirAPreviredToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SubirAPreviredToolStripMenuItem.Text = "Subir a Previred"
        '
        'CierreMesToolStripMenuItem1
        '
        Me.CierreMesToolStripMenuItem1.Name = "CierreMesToolStripMenuItem1"
        Me.CierreMesToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.CierreMesToolStripMenuItem1.Text = "Cierre Mes"
        Me.CierreMesToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesToolStripMenuItem11, Me.AnalisisPrevisionalToolStripMenuItem, Me.AnalisisPrevisionalDetalladoToolStripMenuItem, Me.ListadoGeneralDeFichasToolStripMenuItem, Me.ProvisiónDeFiniquitoToolStripMenuItem, Me.VacacionesToolStripMenuItem, Me.TerminoDeContratoToolStripMenuItem, Me.PlameRemuneracionesToolStripMenuItem, Me.InformeINEToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem1.Text = "Informes"
        '
        'InformesToolStripMenuItem11
        '
        Me.InformesToolStripMenuItem11.Name = "InformesToolStripMenuItem11"
        Me.InformesToolStripMenuItem11.Size = New System.Drawing.Size(227, 22)
        Me.InformesToolStripMenuItem11.Text = "Informes"
        '
        'AnalisisPrevisionalToolStripMenuItem
        '
        Me.AnalisisPrevisionalToolStripMenuItem.Name = "AnalisisPrevisionalToolStripMenuItem"
        Me.AnalisisPrevisionalToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AnalisisPrevisionalToolStripMenuItem.Text = "Analisis Previsional"
        '
        'AnalisisPrevisionalDetalladoToolStripMenuItem
        '
        Me.AnalisisPrevisionalDetalladoToolStripMenuItem.Name = "AnalisisPrevisionalDetalladoToolStripMenuItem"
        Me.AnalisisPrevisionalDetalladoToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AnalisisPrevisionalDetalladoToolStripMenuItem.Text = "Analisis Previsional Detallado"
        '
        'ListadoGeneralDeFichasToolStripMenuItem
        '
        Me.ListadoGeneralDeFichasToolStripMenuItem.Name = "ListadoGeneralDeFichasToolStripMenuItem"
        Me.ListadoGeneralDeFichasToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ListadoGeneralDeFichasToolStripMenuItem.Text = "Listado General de Fichas"
        '
        'ProvisiónDeFiniquitoToolStripMenuItem
        '
        Me.ProvisiónDeFiniquitoToolStripMenuItem.Name = "ProvisiónDeFiniquitoToolStripMenuItem"
        Me.ProvisiónDeFiniquitoToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ProvisiónDeFiniquitoToolStripMenuItem.Text = "Provisión de Finiquito"
        '
        'VacacionesToolStripMenuItem
        '
        Me.VacacionesToolStripMenuItem.Name = "VacacionesToolStripMenuItem"
        Me.VacacionesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.VacacionesToolStripMenuItem.Text = "Vacaciones"
        '
        'TerminoDeContratoToolStripMenuItem
        '
        Me.TerminoDeContratoToolStripMenuItem.Name = "TerminoDeContratoToolStripMenuItem"
        Me.TerminoDeContratoToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.TerminoDeContratoToolStripMenuItem.Text = "Termino de Contrato"
        '
        'PlameRemuneracionesToolStripMenuItem
        '
        Me.PlameRemuneracionesToolStripMenuItem.Name = "PlameRemuneracionesToolStripMenuItem"
        Me.PlameRemuneracionesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.PlameRemuneracionesToolStripMenuItem.Text = "Plame Remuneraciones"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem8.Text = "--------------"
        '
        'CambioCentroResultadoToolStripMenuItem
        '
        Me.CambioCentroResultadoToolStripMenuItem.Name = "CambioCentroResultadoToolStripMenuItem"
        Me.CambioCentroResultadoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.CambioCentroResultadoToolStripMenuItem.Text = "Cambio Centro Resultado"
        '
        'PeríodoRemuneracionesToolStripMenuItem
        '
        Me.PeríodoRemuneracionesToolStripMenuItem.Name = "PeríodoRemuneracionesToolStripMenuItem"
        Me.PeríodoRemuneracionesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.PeríodoRemuneracionesToolStripMenuItem.Text = "Período Remuneraciones"
        '
        'RevisiónCalculoToolStripMenuItem
        '
        Me.RevisiónCalculoToolStripMenuItem.Name = "RevisiónCalculoToolStripMenuItem"
        Me.RevisiónCalculoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RevisiónCalculoToolStripMenuItem.Text = "Revisión Calculo"
        '
        'BusquedaXRutToolStripMenuItem
        '
        Me.BusquedaXRutToolStripMenuItem.Name = "BusquedaXRutToolStripMenuItem"
        Me.BusquedaXRutToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.BusquedaXRutToolStripMenuItem.Text = "Busqueda Fichas x Rut"
        '
        'VentaInmobiliaríaToolStripMenuItem
        '
        Me.VentaInmobiliaríaToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.VentaInmobiliaríaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TablasToolStripMenuItem1, Me.ConfiguracionesToolStripMenuItem1, Me.RecursosToolStripMenuItem3, Me.ProyectoToolStripMenuItem, Me.VerCaracterísticasToolStripMenuItem, Me.SeguimientoProductosToolStripMenuItem, Me.ActividadesToolStripMenuItem, Me.CotizacionesToolStripMenuItem, Me.ClientesToolStripMenuItem, Me.AgendaClientesToolStripMenuItem, Me.AgendaUnificadaToolStripMenuItem, Me.TesoreríaToolStripMenuItem, Me.DireccionYRolesToolStripMenuItem, Me.FacturacionToolStripMenuItem, Me.BusquedasToolStripMenuItem, Me.ToolStripMenuItem14, Me.SeguimientoDocumentacionToolStripMenuItem, Me.RecalculoToolStripMenuItem, Me.EstadisticasToolStripMenuItem1})
        Me.VentaInmobiliaríaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.VentaInmobiliaríaToolStripMenuItem.Name = "VentaInmobiliaríaToolStripMenuItem"
        Me.VentaInmobiliaríaToolStripMenuItem.Size = New System.Drawing.Size(89, 26)
        Me.VentaInmobiliaríaToolStripMenuItem.Text = "Venta Inmob."
        '
        'TablasToolStripMenuItem1
        '
        Me.TablasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClasesToolStripMenuItem})
        Me.TablasToolStripMenuItem1.Name = "TablasToolStripMenuItem1"
        Me.TablasToolStripMenuItem1.Size = New System.Drawing.Size(229, 22)
        Me.TablasToolStripMenuItem1.Text = "Tablas"
        '
        'ClasesToolStripMenuItem
        '
        Me.ClasesToolStripMenuItem.Name = "ClasesToolStripMenuItem"
        Me.ClasesToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ClasesToolStripMenuItem.Text = "Familias Productos"
        '
        'ConfiguracionesToolStripMenuItem1
        '
        Me.ConfiguracionesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametrosRecursosToolStripMenuItem, Me.ParametrosProyectosToolStripMenuItem, Me.ParametrosCotizaciónToolStripMenuItem, Me.ParametrosReservaToolStripMenuItem, Me.ParametrosPromesaToolStripMenuItem, Me.ParametrosToolStripMenuItemEscritura, Me.ParametrosDocumentacionToolStripMenuItem, Me.CuentasContablesToolStripMenuItem, Me.TipoDeDesistimientoToolStripMenuItem})
        Me.ConfiguracionesToolStripMenuItem1.Name = "ConfiguracionesToolStripMenuItem1"
        Me.ConfiguracionesToolStripMenuItem1.Size = New System.Drawing.Size(229, 22)
        Me.ConfiguracionesToolStripMenuItem1.Text = "Configuraciones"
        '
        'ParametrosRecursosToolStripMenuItem
        '
        Me.ParametrosRecursosToolStripMenuItem.Name = "ParametrosRecursosToolStripMenuItem"
        Me.ParametrosRecursosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosRecursosToolStripMenuItem.Text = "Parámetros Productos"
        '
        'ParametrosProyectosToolStripMenuItem
        '
        Me.ParametrosProyectosToolStripMenuItem.Name = "ParametrosProyectosToolStripMenuItem"
        Me.ParametrosProyectosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosProyectosToolStripMenuItem.Text = "Parámetros Proyectos"
        '
        'ParametrosCotizaciónToolStripMenuItem
        '
        Me.ParametrosCotizaciónToolStripMenuItem.Name = "ParametrosCotizaciónToolStripMenuItem"
        Me.ParametrosCotizaciónToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosCotizaciónToolStripMenuItem.Text = "Parámetros Cotización"
        '
        'ParametrosReservaToolStripMenuItem
        '
        Me.ParametrosReservaToolStripMenuItem.Name = "ParametrosReservaToolStripMenuItem"
        Me.ParametrosReservaToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosReservaToolStripMenuItem.Text = "Parámetros Reserva"
        '
        'ParametrosPromesaToolStripMenuItem
        '
        Me.ParametrosPromesaToolStripMenuItem.Name = "ParametrosPromesaToolStripMenuItem"
        Me.ParametrosPromesaToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosPromesaToolStripMenuItem.Text = "Parámetros Promesa"
        '
        'ParametrosToolStripMenuItemEscritura
        '
        Me.ParametrosToolStripMenuItemEscritura.Name = "ParametrosToolStripMenuItemEscritura"
        Me.ParametrosToolStripMenuItemEscritura.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosToolStripMenuItemEscritura.Text = "Parámetros Escritura"
        '
        'ParametrosDocumentacionToolStripMenuItem
        '
        Me.ParametrosDocumentacionToolStripMenuItem.Name = "ParametrosDocumentacionToolStripMenuItem"
        Me.ParametrosDocumentacionToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrosDocumentacionToolStripMenuItem.Text = "Parámetros Documentacion"
        '
        'CuentasContablesToolStripMenuItem
        '
        Me.CuentasContablesToolStripMenuItem.Name = "CuentasContablesToolStripMenuItem"
        Me.CuentasContablesToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CuentasContablesToolStripMenuItem.Text = "Cuentas Contables"
        '
        'TipoDeDesistimientoToolStripMenuItem
        '
        Me.TipoDeDesistimientoToolStripMenuItem.Name = "TipoDeDesistimientoToolStripMenuItem"
        Me.TipoDeDesistimientoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.TipoDeDesistimientoToolStripMenuItem.Text = "Tipo de Desistimiento"
        '
        'RecursosToolStripMenuItem3
        '
        Me.RecursosToolStripMenuItem3.Name = "RecursosToolStripMenuItem3"
        Me.RecursosToolStripMenuItem3.Size = New System.Drawing.Size(229, 22)
        Me.RecursosToolStripMenuItem3.Text = "Productos"
        '
        'ProyectoToolStripMenuItem
        '
        Me.ProyectoToolStripMenuItem.Name = "ProyectoToolStripMenuItem"
        Me.ProyectoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ProyectoToolStripMenuItem.Text = "Proyectos"
        '
        'VerCaracterísticasToolStripMenuItem
        '
        Me.VerCaracterísticasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProyectoToolStripMenuItem1, Me.ProductosToolStripMenuItem1, Me.ProyectoDatosProductosToolStripMenuItem})
        Me.VerCaracterísticasToolStripMenuItem.Name = "VerCaracterísticasToolStripMenuItem"
        Me.VerCaracterísticasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.VerCaracterísticasToolStripMenuItem.Text = "Ver Características"
        '
        'ProyectoToolStripMenuItem1
        '
        Me.ProyectoToolStripMenuItem1.Name = "ProyectoToolStripMenuItem1"
        Me.ProyectoToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.ProyectoToolStripMenuItem1.Text = "Proyecto"
        '
        'ProductosToolStripMenuItem1
        '
        Me.ProductosToolStripMenuItem1.Name = "ProductosToolStripMenuItem1"
        Me.ProductosToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.ProductosToolStripMenuItem1.Text = "Productos"
        '
        'ProyectoDatosProductosToolStripMenuItem
        '
        Me.ProyectoDatosProductosToolStripMenuItem.Name = "ProyectoDatosProductosToolStripMenuItem"
        Me.ProyectoDatosProductosToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ProyectoDatosProductosToolStripMenuItem.Text = "Proyecto Datos Productos"
        '
        'SeguimientoProductosToolStripMenuItem
        '
        Me.SeguimientoProductosToolStripMenuItem.Name = "SeguimientoProductosToolStripMenuItem"
        Me.SeguimientoProductosToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SeguimientoProductosToolStripMenuItem.Text = "Seguimiento Prospectos"
        '
        'ActividadesToolStripMenuItem
        '
        Me.ActividadesToolStripMenuItem.Name = "ActividadesToolStripMenuItem"
        Me.ActividadesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ActividadesToolStripMenuItem.Text = "Agenda Prospectos"
        '
        'CotizacionesToolStripMenuItem
        '
        Me.CotizacionesToolStripMenuItem.Name = "CotizacionesToolStripMenuItem"
        Me.CotizacionesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CotizacionesToolStripMenuItem.Text = "Cotizaciones"
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ClientesToolStripMenuItem.Text = "Admin. Clientes"
        '
        'AgendaClientesToolStripMenuItem
        '
        Me.AgendaClientesToolStripMenuItem.Name = "AgendaClientesToolStripMenuItem"
        Me.AgendaClientesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AgendaClientesToolStripMenuItem.Text = "Agenda Clientes"
        '
        'AgendaUnificadaToolStripMenuItem
        '
        Me.AgendaUnificadaToolStripMenuItem.Name = "AgendaUnificadaToolStripMenuItem"
        Me.AgendaUnificadaToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AgendaUnificadaToolStripMenuItem.Text = "Agenda Unificada"
        '
        'TesoreríaToolStripMenuItem
        '
        Me.TesoreríaToolStripMenuItem.Name = "TesoreríaToolStripMenuItem"
        Me.TesoreríaToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.TesoreríaToolStripMenuItem.Text = "Tesorería"
        '
        'DireccionYRolesToolStripMenuItem
        '
        Me.DireccionYRolesToolStripMenuItem.Name = "DireccionYRolesToolStripMenuItem"
        Me.DireccionYRolesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.DireccionYRolesToolStripMenuItem.Text = "Dirección y Roles"
        '
        'FacturacionToolStripMenuItem
        '
        Me.FacturacionToolStripMenuItem.Name = "FacturacionToolStripMenuItem"
        Me.FacturacionToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.FacturacionToolStripMenuItem.Text = "Facturación"
        '
        'BusquedasToolStripMenuItem
        '
        Me.BusquedasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReservasToolStripMenuItem1, Me.PromesasToolStripMenuItem1, Me.EscriturasToolStripMenuItem1})
        Me.BusquedasToolStripMenuItem.Name = "BusquedasToolStripMenuItem"
        Me.BusquedasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BusquedasToolStripMenuItem.Text = "Busquedas"
        '
        'ReservasToolStripMenuItem1
        '
        Me.ReservasToolStripMenuItem1.Name = "ReservasToolStripMenuItem1"
        Me.ReservasToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.ReservasToolStripMenuItem1.Text = "Reservas"
        '
        'PromesasToolStripMenuItem1
        '
        Me.PromesasToolStripMenuItem1.Name = "PromesasToolStripMenuItem1"
        Me.PromesasToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.PromesasToolStripMenuItem1.Text = "Promesas"
        '
        'EscriturasToolStripMenuItem1
        '
        Me.EscriturasToolStripMenuItem1.Name = "EscriturasToolStripMenuItem1"
        Me.EscriturasToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.EscriturasToolStripMenuItem1.Text = "Escrituras"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentaToolStripMenuItem2, Me.TesoreriaToolStripMenuItem, Me.ResumenDeComprasToolStripMenuItem})
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem14.Text = "Informes por Pantalla"
        '
        'VentaToolStripMenuItem2
        '
        Me.VentaToolStripMenuItem2.Name = "VentaToolStripMenuItem2"
        Me.VentaToolStripMenuItem2.Size = New System.Drawing.Size(190, 22)
        Me.VentaToolStripMenuItem2.Text = "Venta"
        '
        'TesoreriaToolStripMenuItem
        '
        Me.TesoreriaToolStripMenuItem.Name = "TesoreriaToolStripMenuItem"
        Me.TesoreriaToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TesoreriaToolStripMenuItem.Text = "Tesoreria"
        '
        'ResumenDeComprasToolStripMenuItem
        '
        Me.ResumenDeComprasToolStripMenuItem.Name = "ResumenDeComprasToolStripMenuItem"
        Me.ResumenDeComprasToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ResumenDeComprasToolStripMenuItem.Text = "Resumen de Compras"
        '
        'SeguimientoDocumentacionToolStripMenuItem
        '
        Me.SeguimientoDocumentacionToolStripMenuItem.Name = "SeguimientoDocumentacionToolStripMenuItem"
        Me.SeguimientoDocumentacionToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SeguimientoDocumentacionToolStripMenuItem.Text = "Seguimiento Documentacion"
        '
        'RecalculoToolStripMenuItem
        '
        Me.RecalculoToolStripMenuItem.Name = "RecalculoToolStripMenuItem"
        Me.RecalculoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.RecalculoToolStripMenuItem.Text = "Recalculo"
        '
        'EstadisticasToolStripMenuItem1
        '
        Me.EstadisticasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MetasDeVentaProyectadasToolStripMenuItem})
        Me.EstadisticasToolStripMenuItem1.Name = "EstadisticasToolStripMenuItem1"
        Me.EstadisticasToolStripMenuItem1.Size = New System.Drawing.Size(229, 22)
        Me.EstadisticasToolStripMenuItem1.Text = "Estadisticas"
        '
        'MetasDeVentaProyectadasToolStripMenuItem
        '
        Me.MetasDeVentaProyectadasToolStripMenuItem.Name = "MetasDeVentaProyectadasToolStripMenuItem"
        Me.MetasDeVentaProyectadasToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MetasDeVentaProyectadasToolStripMenuItem.Text = "Metas de Venta Proyectadas"
        '
        'GeneradorDeInformesToolStripMenuItem
        '
        Me.GeneradorDeInformesToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.GeneradorDeInformesToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.GeneradorDeInformesToolStripMenuItem.Name = "GeneradorDeInformesToolStripMenuItem"
        Me.GeneradorDeInformesToolStripMenuItem.Size = New System.Drawing.Size(77, 26)
        Me.GeneradorDeInformesToolStripMenuItem.Text = "G.Informes"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CotizacionToolStripMenuItem2, Me.ProductosToolStripMenuItem, Me.NotasVentaToolStripMenuItem, Me.NotasVentaEmpresaToolStripMenuItem, Me.VentaToolStripMenuItem, Me.EmisiónDTEToolStripMenuItem, Me.EmisiónDTEEmpresaToolStripMenuItem, Me.EmisiónDTEEmpresaToolStripMenuItem1, Me.EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem, Me.CalendarioToolStripMenuItem, Me.PorFacturarToolStripMenuItem1, Me.NotasDeVentaPorFacturarEmpresaToolStripMenuItem, Me.PorFacturarToolStripMenuItem, Me.DocumentosPorCobrarEmpresaToolStripMenuItem, Me.SeguimientoToolStripMenuItem, Me.AgendaToolStripMenuItem, Me.CotizacionToolStripMenuItem1, Me.TablasToolStripMenuItem2, Me.EnviarMailMasivoToolStripMenuItem, Me.ListadoActividadesToolStripMenuItem, Me.ConfigurarToolStripMenuItem, Me.InformesToolStripMenuItem7, Me.EnviarInvitacionesPortalToolStripMenuItem, Me.ResporteGestionNvToolStripMenuItem, Me.DescargaDeRemuneracionesNotaVentaToolStripMenuItem})
        Me.ToolStripMenuItem9.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(53, 26)
        Me.ToolStripMenuItem9.Text = "Ventas"
        '
        'CotizacionToolStripMenuItem2
        '
        Me.CotizacionToolStripMenuItem2.Name = "CotizacionToolStripMenuItem2"
        Me.CotizacionToolStripMenuItem2.Size = New System.Drawing.Size(290, 22)
        Me.CotizacionToolStripMenuItem2.Text = "Cotizacion"
        '
        'ProductosToolStripMenuItem
        '
        Me.ProductosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProductosToolStripMenuItem2, Me.ClaseToolStripMenuItem, Me.UnidadToolStripMenuItem})
        Me.ProductosToolStripMenuItem.Name = "ProductosToolStripMenuItem"
        Me.ProductosToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ProductosToolStripMenuItem.Text = "Productos"
        '
        'ProductosToolStripMenuItem2
        '
        Me.ProductosToolStripMenuItem2.Name = "ProductosToolStripMenuItem2"
        Me.ProductosToolStripMenuItem2.Size = New System.Drawing.Size(128, 22)
        Me.ProductosToolStripMenuItem2.Text = "Productos"
        '
        'ClaseToolStripMenuItem
        '
        Me.ClaseToolStripMenuItem.Name = "ClaseToolStripMenuItem"
        Me.ClaseToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.ClaseToolStripMenuItem.Text = "Clase"
        '
        'UnidadToolStripMenuItem
        '
        Me.UnidadToolStripMenuItem.Name = "UnidadToolStripMenuItem"
        Me.UnidadToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.UnidadToolStripMenuItem.Text = "Unidad"
        '
        'NotasVentaToolStripMenuItem
        '
        Me.NotasVentaToolStripMenuItem.Name = "NotasVentaToolStripMenuItem"
        Me.NotasVentaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NotasVentaToolStripMenuItem.Text = "Notas Venta"
        '
        'NotasVentaEmpresaToolStripMenuItem
        '
        Me.NotasVentaEmpresaToolStripMenuItem.Name = "NotasVentaEmpresaToolStripMenuItem"
        Me.NotasVentaEmpresaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NotasVentaEmpresaToolStripMenuItem.Text = "Notas Venta Empresa"
        '
        'VentaToolStripMenuItem
        '
        Me.VentaToolStripMenuItem.Name = "VentaToolStripMenuItem"
        Me.VentaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.VentaToolStripMenuItem.Text = "Venta"
        '
        'EmisiónDTEToolStripMenuItem
        '
        Me.EmisiónDTEToolStripMenuItem.Name = "EmisiónDTEToolStripMenuItem"
        Me.EmisiónDTEToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EmisiónDTEToolStripMenuItem.Text = "Emisión DTE"
        '
        'EmisiónDTEEmpresaToolStripMenuItem
        '
        Me.EmisiónDTEEmpresaToolStripMenuItem.Name = "EmisiónDTEEmpresaToolStripMenuItem"
        Me.EmisiónDTEEmpresaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EmisiónDTEEmpresaToolStripMenuItem.Text = "Emisión DTE Empresa"
        '
        'EmisiónDTEEmpresaToolStripMenuItem1
        '
        Me.EmisiónDTEEmpresaToolStripMenuItem1.Name = "EmisiónDTEEmpresaToolStripMenuItem1"
        Me.EmisiónDTEEmpresaToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.EmisiónDTEEmpresaToolStripMenuItem1.Text = "Emisión DTE Guías de Despacho"
        '
        'EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem
        '
        Me.EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem.Name = "EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem"
        Me.EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem.Text = "Emisión DTE Guías de Despacho Empresa"
        '
        'CalendarioToolStripMenuItem
        '
        Me.CalendarioToolStripMenuItem.Name = "CalendarioToolStripMenuItem"
        Me.CalendarioToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.CalendarioToolStripMenuItem.Text = "Calendario"
        '
        'PorFacturarToolStripMenuItem1
        '
        Me.PorFacturarToolStripMenuItem1.Name = "PorFacturarToolStripMenuItem1"
        Me.PorFacturarToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.PorFacturarToolStripMenuItem1.Text = "Notas de Venta por Facturar"
        '
        'NotasDeVentaPorFacturarEmpresaToolStripMenuItem
        '
        Me.NotasDeVentaPorFacturarEmpresaToolStripMenuItem.Name = "NotasDeVentaPorFacturarEmpresaToolStripMenuItem"
        Me.NotasDeVentaPorFacturarEmpresaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NotasDeVentaPorFacturarEmpresaToolStripMenuItem.Text = "Notas de Venta por Facturar Empresa"
        '
        'PorFacturarToolStripMenuItem
        '
        Me.PorFacturarToolStripMenuItem.Name = "PorFacturarToolStripMenuItem"
        Me.PorFacturarToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.PorFacturarToolStripMenuItem.Text = "Documentos por Cobrar"
        '
        'DocumentosPorCobrarEmpresaToolStripMenuItem
        '
        Me.DocumentosPorCobrarEmpresaToolStripMenuItem.Name = "DocumentosPorCobrarEmpresaToolStripMenuItem"
        Me.DocumentosPorCobrarEmpresaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DocumentosPorCobrarEmpresaToolStripMenuItem.Text = "Documentos por Cobrar Empresa"
        '
        'SeguimientoToolStripMenuItem
        '
        Me.SeguimientoToolStripMenuItem.Name = "SeguimientoToolStripMenuItem"
        Me.SeguimientoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SeguimientoToolStripMenuItem.Text = "Seguimiento"
        '
        'AgendaToolStripMenuItem
        '
        Me.AgendaToolStripMenuItem.Name = "AgendaToolStripMenuItem"
        Me.AgendaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.AgendaToolStripMenuItem.Text = "Agenda"
        '
        'CotizacionToolStripMenuItem1
        '
        Me.CotizacionToolStripMenuItem1.Name = "CotizacionToolStripMenuItem1"
        Me.CotizacionToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.CotizacionToolStripMenuItem1.Text = "Cotizacion"
        '
        'TablasToolStripMenuItem2
        '
        Me.TablasToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EstadosToolStripMenuItem, Me.MediosInformaciónToolStripMenuItem, Me.OtrasGlosasToolStripMenuItem, Me.VentasToolStripMenuItem2})
        Me.TablasToolStripMenuItem2.Name = "TablasToolStripMenuItem2"
        Me.TablasToolStripMenuItem2.Size = New System.Drawing.Size(290, 22)
        Me.TablasToolStripMenuItem2.Text = "Tablas"
        '
        'EstadosToolStripMenuItem
        '
        Me.EstadosToolStripMenuItem.Name = "EstadosToolStripMenuItem"
        Me.EstadosToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.EstadosToolStripMenuItem.Text = "Estados"
        '
        'MediosInformaciónToolStripMenuItem
        '
        Me.MediosInformaciónToolStripMenuItem.Name = "MediosInformaciónToolStripMenuItem"
        Me.MediosInformaciónToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.MediosInformaciónToolStripMenuItem.Text = "Medios Información"
        '
        'OtrasGlosasToolStripMenuItem
        '
        Me.OtrasGlosasToolStripMenuItem.Name = "OtrasGlosasToolStripMenuItem"
        Me.OtrasGlosasToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.OtrasGlosasToolStripMenuItem.Text = "Otras Glosas"
        '
        'VentasToolStripMenuItem2
        '
        Me.VentasToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TratamientoToolStripMenuItem, Me.EspesorToolStripMenuItem, Me.ArmadoToolStripMenuItem, Me.ColorToolStripMenuItem, Me.TipoSeñalToolStripMenuItem, Me.CategoríaToolStripMenuItem, Me.TipoCotizacionToolStripMenuItem, Me.CondicionesToolStripMenuItem, Me.VendedorSeguimientoToolStripMenuItem})
        Me.VentasToolStripMenuItem2.Name = "VentasToolStripMenuItem2"
        Me.VentasToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.VentasToolStripMenuItem2.Text = "Ventas"
        '
        'TratamientoToolStripMenuItem
        '
        Me.TratamientoToolStripMenuItem.Name = "TratamientoToolStripMenuItem"
        Me.TratamientoToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.TratamientoToolStripMenuItem.Text = "Tratamiento"
        '
        'EspesorToolStripMenuItem
        '
        Me.EspesorToolStripMenuItem.Name = "EspesorToolStripMenuItem"
        Me.EspesorToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EspesorToolStripMenuItem.Text = "Espesor"
        '
        'ArmadoToolStripMenuItem
        '
        Me.ArmadoToolStripMenuItem.Name = "ArmadoToolStripMenuItem"
        Me.ArmadoToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ArmadoToolStripMenuItem.Text = "Armado"
        '
        'ColorToolStripMenuItem
        '
        Me.ColorToolStripMenuItem.Name = "ColorToolStripMenuItem"
        Me.ColorToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ColorToolStripMenuItem.Text = "Color"
        '
        'TipoSeñalToolStripMenuItem
        '
        Me.TipoSeñalToolStripMenuItem.Name = "TipoSeñalToolStripMenuItem"
        Me.TipoSeñalToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.TipoSeñalToolStripMenuItem.Text = "Tipo Señal"
        '
        'CategoríaToolStripMenuItem
        '
        Me.CategoríaToolStripMenuItem.Name = "CategoríaToolStripMenuItem"
        Me.CategoríaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CategoríaToolStripMenuItem.Text = "Categoría"
        '
        'TipoCotizacionToolStripMenuItem
        '
        Me.TipoCotizacionToolStripMenuItem.Name = "TipoCotizacionToolStripMenuItem"
        Me.TipoCotizacionToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.TipoCotizacionToolStripMenuItem.Text = "Tipo Cotización"
        '
        'CondicionesToolStripMenuItem
        '
        Me.CondicionesToolStripMenuItem.Name = "CondicionesToolStripMenuItem"
        Me.CondicionesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CondicionesToolStripMenuItem.Text = "Condiciones"
        '
        'VendedorSeguimientoToolStripMenuItem
        '
        Me.VendedorSeguimientoToolStripMenuItem.Name = "VendedorSeguimientoToolStripMenuItem"
        Me.VendedorSeguimientoToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.VendedorSeguimientoToolStripMenuItem.Text = "Vendedor Seguimiento"
        '
        'EnviarMailMasivoToolStripMenuItem
        '
        Me.EnviarMailMasivoToolStripMenuItem.Name = "EnviarMailMasivoToolStripMenuItem"
        Me.EnviarMailMasivoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EnviarMailMasivoToolStripMenuItem.Text = "Enviar Mail Masivo"
        '
        'ListadoActividadesToolStripMenuItem
        '
        Me.ListadoActividadesToolStripMenuItem.Name = "ListadoActividadesToolStripMenuItem"
        Me.ListadoActividadesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ListadoActividadesToolStripMenuItem.Text = "Listado Actividades"
        '
        'ConfigurarToolStripMenuItem
        '
        Me.ConfigurarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CotizacionToolStripMenuItem})
        Me.ConfigurarToolStripMenuItem.Name = "ConfigurarToolStripMenuItem"
        Me.ConfigurarToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ConfigurarToolStripMenuItem.Text = "Configurar"
        '
        'CotizacionToolStripMenuItem
        '
        Me.CotizacionToolStripMenuItem.Name = "CotizacionToolStripMenuItem"
        Me.CotizacionToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.CotizacionToolStripMenuItem.Text = "Cotizacion"
        '
        'InformesToolStripMenuItem7
        '
        Me.InformesToolStripMenuItem7.Name = "InformesToolStripMenuItem7"
        Me.InformesToolStripMenuItem7.Size = New System.Drawing.Size(290, 22)
        Me.InformesToolStripMenuItem7.Text = "Informes"
        '
        'EnviarInvitacionesPortalToolStripMenuItem
        '
        Me.EnviarInvitacionesPortalToolStripMenuItem.Name = "EnviarInvitacionesPortalToolStripMenuItem"
        Me.EnviarInvitacionesPortalToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EnviarInvitacionesPortalToolStripMenuItem.Text = "Enviar Invitaciones Portal"
        '
        'ResporteGestionNvToolStripMenuItem
        '
        Me.ResporteGestionNvToolStripMenuItem.Name = "ResporteGestionNvToolStripMenuItem"
        Me.ResporteGestionNvToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ResporteGestionNvToolStripMenuItem.Text = "Reporte Gestion nv"
        '
        'DescargaDeRemuneracionesNotaVentaToolStripMenuItem
        '
        Me.DescargaDeRemuneracionesNotaVentaToolStripMenuItem.Name = "DescargaDeRemuneracionesNotaVentaToolStripMenuItem"
        Me.DescargaDeRemuneracionesNotaVentaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DescargaDeRemuneracionesNotaVentaToolStripMenuItem.Text = "Descarga de Remuneraciones Nota venta"
        '
        'AyudaToolStripMenuItem1
        '
        Me.AyudaToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.AyudaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaToolStripMenuItem, Me.AyudaIntroducciónToolStripMenuItem, Me.ProveedoresToolStripMenuItem})
        Me.AyudaToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.AyudaToolStripMenuItem1.Name = "AyudaToolStripMenuItem1"
        Me.AyudaToolStripMenuItem1.Size = New System.Drawing.Size(53, 26)
        Me.AyudaToolStripMenuItem1.Text = "Ayuda"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'AyudaIntroducciónToolStripMenuItem
        '
        Me.AyudaIntroducciónToolStripMenuItem.Name = "AyudaIntroducciónToolStripMenuItem"
        Me.AyudaIntroducciónToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AyudaIntroducciónToolStripMenuItem.Text = "Ayuda Introducción"
        '
        'ProveedoresToolStripMenuItem
        '
        Me.ProveedoresToolStripMenuItem.Name = "ProveedoresToolStripMenuItem"
        Me.ProveedoresToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ProveedoresToolStripMenuItem.Text = "Proveedores"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(298, 22)
        '
        'RToolStripMenuItem
        '
        Me.RToolStripMenuItem.Name = "RToolStripMenuItem"
        Me.RToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.RToolStripMenuItem.Text = "Retenciones"
        '
        'SeguimientoEmpresaToolStripMenuItem
        '
        Me.SeguimientoEmpresaToolStripMenuItem.Name = "SeguimientoEmpresaToolStripMenuItem"
        Me.SeguimientoEmpresaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SeguimientoEmpresaToolStripMenuItem.Text = "Seguimiento Empresa"
        '
        'BalanceGeneralXCRToolStripMenuItem
        '
        Me.BalanceGeneralXCRToolStripMenuItem.Name = "BalanceGeneralXCRToolStripMenuItem"
        Me.BalanceGeneralXCRToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.BalanceGeneralXCRToolStripMenuItem.Text = "Balance General x CR"
        '
        'AnalisisPrevisionalToolStripMenuItem1
        '
        Me.AnalisisPrevisionalToolStripMenuItem1.Name = "AnalisisPrevisionalToolStripMenuItem1"
        Me.AnalisisPrevisionalToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.AnalisisPrevisionalToolStripMenuItem1.Text = "Analisis Previsional"
        '
        'VouchersToolStripMenuItem
        '
        Me.VouchersToolStripMenuItem.Name = "VouchersToolStripMenuItem"
        Me.VouchersToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.VouchersToolStripMenuItem.Text = "Vouchers"
        '
        'PagosMasivosToolStripMenuItem
        '
        Me.PagosMasivosToolStripMenuItem.Name = "PagosMasivosToolStripMenuItem"
        Me.PagosMasivosToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.PagosMasivosToolStripMenuItem.Text = "Pagos Masivos"
        '
        'LibrosContablesToolStripMenuItem
        '
        Me.LibrosContablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprasToolStripMenuItem1, Me.VentasToolStripMenuItem1, Me.HonorariosToolStripMenuItem, Me.OtrasComprasToolStripMenuItem1})
        Me.LibrosContablesToolStripMenuItem.Name = "LibrosContablesToolStripMenuItem"
        Me.LibrosContablesToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.LibrosContablesToolStripMenuItem.Text = "Libros Auxiliares"
        '
        'ComprasToolStripMenuItem1
        '
        Me.ComprasToolStripMenuItem1.Name = "ComprasToolStripMenuItem1"
        Me.ComprasToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ComprasToolStripMenuItem1.Text = "Compras"
        '
        'VentasToolStripMenuItem1
        '
        Me.VentasToolStripMenuItem1.Name = "VentasToolStripMenuItem1"
        Me.VentasToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.VentasToolStripMenuItem1.Text = "Ventas"
        '
        'HonorariosToolStripMenuItem
        '
        Me.HonorariosToolStripMenuItem.Name = "HonorariosToolStripMenuItem"
        Me.HonorariosToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.HonorariosToolStripMenuItem.Text = "Honorarios"
        '
        'OtrasComprasToolStripMenuItem1
        '
        Me.OtrasComprasToolStripMenuItem1.Name = "OtrasComprasToolStripMenuItem1"
        Me.OtrasComprasToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.OtrasComprasToolStripMenuItem1.Text = "Otras compras"
        '
        'ExportacionYCentralizacionToolStripMenuItem1
        '
        Me.ExportacionYCentralizacionToolStripMenuItem1.Name = "ExportacionYCentralizacionToolStripMenuItem1"
        Me.ExportacionYCentralizacionToolStripMenuItem1.Size = New System.Drawing.Size(234, 22)
        Me.ExportacionYCentralizacionToolStripMenuItem1.Text = "Exportacion y Centralizacion"
        '
        'ConciliacionBancariaToolStripMenuItem1
        '
        Me.ConciliacionBancariaToolStripMenuItem1.Name = "ConciliacionBancariaToolStripMenuItem1"
        Me.ConciliacionBancariaToolStripMenuItem1.Size = New System.Drawing.Size(234, 22)
        Me.ConciliacionBancariaToolStripMenuItem1.Text = "Conciliacion Bancaria"
        '
        'PeriodosContablesToolStripMenuItem1
        '
        Me.PeriodosContablesToolStripMenuItem1.Name = "PeriodosContablesToolStripMenuItem1"
        Me.PeriodosContablesToolStripMenuItem1.Size = New System.Drawing.Size(234, 22)
        Me.PeriodosContablesToolStripMenuItem1.Text = "Periodos Contables"
        '
        'AprobacionDeLibrosAuxToolStripMenuItem
        '
        Me.AprobacionDeLibrosAuxToolStripMenuItem.Name = "AprobacionDeLibrosAuxToolStripMenuItem"
        Me.AprobacionDeLibrosAuxToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.AprobacionDeLibrosAuxToolStripMenuItem.Text = "Aprobacion de Libros Aux."
        '
        'LibroMayorToolStripMenuItem
        '
        Me.LibroMayorToolStripMenuItem.Name = "LibroMayorToolStripMenuItem"
        Me.LibroMayorToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.LibroMayorToolStripMenuItem.Text = "Libro Mayor"
        '
        'LibroDiarioToolStripMenuItem
        '
        Me.LibroDiarioToolStripMenuItem.Name = "LibroDiarioToolStripMenuItem"
        Me.LibroDiarioToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.LibroDiarioToolStripMenuItem.Text = "Libro Diario"
        '
        'EstadoResultadoToolStripMenuItem
        '
        Me.EstadoResultadoToolStripMenuItem.Name = "EstadoResultadoToolStripMenuItem"
        Me.EstadoResultadoToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.EstadoResultadoToolStripMenuItem.Text = "Estado Resultado"
        '
        'BalanceGeneralToolStripMenuItem
        '
        Me.BalanceGeneralToolStripMenuItem.Name = "BalanceGeneralToolStripMenuItem"
        Me.BalanceGeneralToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.BalanceGeneralToolStripMenuItem.Text = "Balance General"
        '
        'AnálisisDeCuentaToolStripMenuItem
        '
        Me.AnálisisDeCuentaToolStripMenuItem.Name = "AnálisisDeCuentaToolStripMenuItem"
        Me.AnálisisDeCuentaToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AnálisisDeCuentaToolStripMenuItem.Text = "Análisis de Cuentas"
        '
        'InformesToolStripMenuItem4
        '
        Me.InformesToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.LibrosContablesToolStripMenuItem1, Me.AnalisisDeCuentaToolStripMenuItem, Me.BalancesToolStripMenuItem, Me.CheqToolStripMenuItem})
        Me.InformesToolStripMenuItem4.Name = "InformesToolStripMenuItem4"
        Me.InformesToolStripMenuItem4.Size = New System.Drawing.Size(234, 22)
        Me.InformesToolStripMenuItem4.Text = "Informes"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem3.Text = "Libro Mayor"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem4.Text = "Libro Diario"
        '
        'LibrosContablesToolStripMenuItem1
        '
        Me.LibrosContablesToolStripMenuItem1.Name = "LibrosContablesToolStripMenuItem1"
        Me.LibrosContablesToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.LibrosContablesToolStripMenuItem1.Text = "Libros Auxiliares"
        '
        'AnalisisDeCuentaToolStripMenuItem
        '
        Me.AnalisisDeCuentaToolStripMenuItem.Name = "AnalisisDeCuentaToolStripMenuItem"
        Me.AnalisisDeCuentaToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.AnalisisDeCuentaToolStripMenuItem.Text = "Analisis de Cuenta"
        '
        'BalancesToolStripMenuItem
        '
        Me.BalancesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralToolStripMenuItem, Me.ClasificadoToolStripMenuItem, Me.EResultadoToolStripMenuItem})
        Me.BalancesToolStripMenuItem.Name = "BalancesToolStripMenuItem"
        Me.BalancesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.BalancesToolStripMenuItem.Text = "Balances"
        '
        'GeneralToolStripMenuItem
        '
        Me.GeneralToolStripMenuItem.Name = "GeneralToolStripMenuItem"
        Me.GeneralToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.GeneralToolStripMenuItem.Text = "General"
        '
        'ClasificadoToolStripMenuItem
        '
        Me.ClasificadoToolStripMenuItem.Name = "ClasificadoToolStripMenuItem"
        Me.ClasificadoToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ClasificadoToolStripMenuItem.Text = "Clasificado"
        '
        'EResultadoToolStripMenuItem
        '
        Me.EResultadoToolStripMenuItem.Name = "EResultadoToolStripMenuItem"
        Me.EResultadoToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.EResultadoToolStripMenuItem.Text = "E.Resultado"
        '
        'CheqToolStripMenuItem
        '
        Me.CheqToolStripMenuItem.Name = "CheqToolStripMenuItem"
        Me.CheqToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CheqToolStripMenuItem.Text = "Cheques"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(234, 22)

    End Sub


End Class
