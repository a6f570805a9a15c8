Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InicializaMenuObraContabilidad()
        '
        'CiudadesYComunasToolStripMenuItem
        '
        Me.CiudadesYComunasToolStripMenuItem.Name = "CiudadesYComunasToolStripMenuItem"
        Me.CiudadesYComunasToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CiudadesYComunasToolStripMenuItem.Text = "Ciudades y Comunas"
        Me.CiudadesYComunasToolStripMenuItem.Visible = False
        '
        'MonedasToolStripMenuItem
        '
        Me.MonedasToolStripMenuItem.Name = "MonedasToolStripMenuItem"
        Me.MonedasToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.MonedasToolStripMenuItem.Text = "Monedas"
        '
        'FormasDePagoToolStripMenuItem
        '
        Me.FormasDePagoToolStripMenuItem.Name = "FormasDePagoToolStripMenuItem"
        Me.FormasDePagoToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.FormasDePagoToolStripMenuItem.Text = "Formas de Pago"
        '
        'OpcionesDePagoToolStripMenuItem
        '
        Me.OpcionesDePagoToolStripMenuItem.Name = "OpcionesDePagoToolStripMenuItem"
        Me.OpcionesDePagoToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.OpcionesDePagoToolStripMenuItem.Text = "Opciones de Pago"
        '
        'BancosToolStripMenuItem
        '
        Me.BancosToolStripMenuItem.Name = "BancosToolStripMenuItem"
        Me.BancosToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.BancosToolStripMenuItem.Text = "Bancos"
        '
        'TargetasDeCreditoToolStripMenuItem
        '
        Me.TargetasDeCreditoToolStripMenuItem.Name = "TargetasDeCreditoToolStripMenuItem"
        Me.TargetasDeCreditoToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.TargetasDeCreditoToolStripMenuItem.Text = "Tarjetas de Credito"
        '
        'UbicacionDocumentosToolStripMenuItem
        '
        Me.UbicacionDocumentosToolStripMenuItem.Name = "UbicacionDocumentosToolStripMenuItem"
        Me.UbicacionDocumentosToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.UbicacionDocumentosToolStripMenuItem.Text = "Ubicacion documentos"
        '
        'ParidadesToolStripMenuItem
        '
        Me.ParidadesToolStripMenuItem.Name = "ParidadesToolStripMenuItem"
        Me.ParidadesToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ParidadesToolStripMenuItem.Text = "Paridades"
        '
        'TablasContabToolStripMenuItem
        '
        Me.TablasContabToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlanDeCuentasToolStripMenuItem, Me.PlanDeCuentasDeIFRSToolStripMenuItem, Me.PlanDeCuentasFavoritasToolStripMenuItem, Me.ImpuestosToolStripMenuItem, Me.CentrosDeResultadoToolStripMenuItem, Me.TipodDeDocumentoToolStripMenuItem, Me.TiposParaBalanceClasToolStripMenuItem, Me.SustentoToolStripMenuItem, Me.AriToolStripMenuItem})
        Me.TablasContabToolStripMenuItem.Name = "TablasContabToolStripMenuItem"
        Me.TablasContabToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.TablasContabToolStripMenuItem.Text = "Contabilidad"
        '
        'PlanDeCuentasToolStripMenuItem
        '
        Me.PlanDeCuentasToolStripMenuItem.Name = "PlanDeCuentasToolStripMenuItem"
        Me.PlanDeCuentasToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.PlanDeCuentasToolStripMenuItem.Text = "Plan de Cuentas"
        '
        'PlanDeCuentasDeIFRSToolStripMenuItem
        '
        Me.PlanDeCuentasDeIFRSToolStripMenuItem.Name = "PlanDeCuentasDeIFRSToolStripMenuItem"
        Me.PlanDeCuentasDeIFRSToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.PlanDeCuentasDeIFRSToolStripMenuItem.Text = "Plan de Cuentas de IFRS"
        '
        'PlanDeCuentasFavoritasToolStripMenuItem
        '
        Me.PlanDeCuentasFavoritasToolStripMenuItem.Name = "PlanDeCuentasFavoritasToolStripMenuItem"
        Me.PlanDeCuentasFavoritasToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.PlanDeCuentasFavoritasToolStripMenuItem.Text = "Plan de Cuentas Favoritas"
        '
        'ImpuestosToolStripMenuItem
        '
        Me.ImpuestosToolStripMenuItem.Name = "ImpuestosToolStripMenuItem"
        Me.ImpuestosToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImpuestosToolStripMenuItem.Text = "Impuestos Especificos"
        '
        'CentrosDeResultadoToolStripMenuItem
        '
        Me.CentrosDeResultadoToolStripMenuItem.Name = "CentrosDeResultadoToolStripMenuItem"
        Me.CentrosDeResultadoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.CentrosDeResultadoToolStripMenuItem.Text = "Centros de Resultado"
        '
        'TipodDeDocumentoToolStripMenuItem
        '
        Me.TipodDeDocumentoToolStripMenuItem.Name = "TipodDeDocumentoToolStripMenuItem"
        Me.TipodDeDocumentoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.TipodDeDocumentoToolStripMenuItem.Text = "Tipos de Documento"
        '
        'TiposParaBalanceClasToolStripMenuItem
        '
        Me.TiposParaBalanceClasToolStripMenuItem.Name = "TiposParaBalanceClasToolStripMenuItem"
        Me.TiposParaBalanceClasToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.TiposParaBalanceClasToolStripMenuItem.Text = "Tipos para Balance Clas."
        '
        'SustentoToolStripMenuItem
        '
        Me.SustentoToolStripMenuItem.Name = "SustentoToolStripMenuItem"
        Me.SustentoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SustentoToolStripMenuItem.Text = "Sustento"
        Me.SustentoToolStripMenuItem.Visible = False
        '
        'AriToolStripMenuItem
        '
        Me.AriToolStripMenuItem.Name = "AriToolStripMenuItem"
        Me.AriToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AriToolStripMenuItem.Text = "Ari"
        Me.AriToolStripMenuItem.Visible = False
        '
        'UtilidadesToolStripMenuItem
        '
        Me.UtilidadesToolStripMenuItem.Name = "UtilidadesToolStripMenuItem"
        Me.UtilidadesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UtilidadesToolStripMenuItem.Text = "Utilidades"
        '
        'RemuneracionesToolStripMenuItem
        '
        Me.RemuneracionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CodINEToolStripMenuItem, Me.IPCToolStripMenuItem, Me.CargosToolStripMenuItem, Me.AtributosToolStripMenuItem, Me.EstudiosToolStripMenuItem, Me.DetalleBilletesYMonedasToolStripMenuItem, Me.MutualesToolStripMenuItem1, Me.CausalesFiniquitoToolStripMenuItem, Me.TipoEntragaValeVistaToolStripMenuItem, Me.TipoToolStripMenuItem, Me.AreaDeTrabajoToolStripMenuItem, Me.TipoEfectivoToolStripMenuItem, Me.MovimientosDelPersonalToolStripMenuItem, Me.InstitucionesAPVToolStripMenuItem, Me.CódigosCajasExRégimenToolStripMenuItem, Me.CódigosCajasExRégDesahucioToolStripMenuItem, Me.PagadoresSubsidioToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.RemuneracionesToolStripMenuItem.Name = "RemuneracionesToolStripMenuItem"
        Me.RemuneracionesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RemuneracionesToolStripMenuItem.Text = "Remuneraciones"
        '
        'CodINEToolStripMenuItem
        '
        Me.CodINEToolStripMenuItem.Name = "CodINEToolStripMenuItem"
        Me.CodINEToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CodINEToolStripMenuItem.Text = "Cod.I.N.E."
        '
        'IPCToolStripMenuItem
        '
        Me.IPCToolStripMenuItem.Name = "IPCToolStripMenuItem"
        Me.IPCToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.IPCToolStripMenuItem.Text = "I.P.C."
        '
        'CargosToolStripMenuItem
        '
        Me.CargosToolStripMenuItem.Name = "CargosToolStripMenuItem"
        Me.CargosToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CargosToolStripMenuItem.Text = "Cargos"
        '
        'AtributosToolStripMenuItem
        '
        Me.AtributosToolStripMenuItem.Name = "AtributosToolStripMenuItem"
        Me.AtributosToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.AtributosToolStripMenuItem.Text = "Atributos"
        Me.AtributosToolStripMenuItem.Visible = False
        '
        'EstudiosToolStripMenuItem
        '
        Me.EstudiosToolStripMenuItem.Name = "EstudiosToolStripMenuItem"
        Me.EstudiosToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.EstudiosToolStripMenuItem.Text = "Estudios Superiores"
        '
        'DetalleBilletesYMonedasToolStripMenuItem
        '
        Me.DetalleBilletesYMonedasToolStripMenuItem.Name = "DetalleBilletesYMonedasToolStripMenuItem"
        Me.DetalleBilletesYMonedasToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.DetalleBilletesYMonedasToolStripMenuItem.Text = "Detalle Billetes y Monedas"
        '
        'MutualesToolStripMenuItem1
        '
        Me.MutualesToolStripMenuItem1.Name = "MutualesToolStripMenuItem1"
        Me.MutualesToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
        Me.MutualesToolStripMenuItem1.Text = "Mutuales"
        '
        'CausalesFiniquitoToolStripMenuItem
        '
        Me.CausalesFiniquitoToolStripMenuItem.Name = "CausalesFiniquitoToolStripMenuItem"
        Me.CausalesFiniquitoToolStripMenuItem.ShowShortcutKeys = False
        Me.CausalesFiniquitoToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CausalesFiniquitoToolStripMenuItem.Text = "Causales Finiquito"
        '
        'TipoEntragaValeVistaToolStripMenuItem
        '
        Me.TipoEntragaValeVistaToolStripMenuItem.Name = "TipoEntragaValeVistaToolStripMenuItem"
        Me.TipoEntragaValeVistaToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.TipoEntragaValeVistaToolStripMenuItem.Text = "Tipo Cuentas Banco"
        '
        'TipoToolStripMenuItem
        '
        Me.TipoToolStripMenuItem.Name = "TipoToolStripMenuItem"
        Me.TipoToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.TipoToolStripMenuItem.Text = "Tipo Depósito"
        '
        'AreaDeTrabajoToolStripMenuItem
        '
        Me.AreaDeTrabajoToolStripMenuItem.Name = "AreaDeTrabajoToolStripMenuItem"
        Me.AreaDeTrabajoToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.AreaDeTrabajoToolStripMenuItem.Text = "Área de Trabajo"
        Me.AreaDeTrabajoToolStripMenuItem.Visible = False
        '
        'TipoEfectivoToolStripMenuItem
        '
        Me.TipoEfectivoToolStripMenuItem.Name = "TipoEfectivoToolStripMenuItem"
        Me.TipoEfectivoToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.TipoEfectivoToolStripMenuItem.Text = "Tipo Efectivo"
        '
        'MovimientosDelPersonalToolStripMenuItem
        '
        Me.MovimientosDelPersonalToolStripMenuItem.Name = "MovimientosDelPersonalToolStripMenuItem"
        Me.MovimientosDelPersonalToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.MovimientosDelPersonalToolStripMenuItem.Text = "Movimientos del Personal"
        '
        'InstitucionesAPVToolStripMenuItem
        '
        Me.InstitucionesAPVToolStripMenuItem.Name = "InstitucionesAPVToolStripMenuItem"
        Me.InstitucionesAPVToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InstitucionesAPVToolStripMenuItem.Text = "Instituciones APV "
        '
        'CódigosCajasExRégimenToolStripMenuItem
        '
        Me.CódigosCajasExRégimenToolStripMenuItem.Name = "CódigosCajasExRégimenToolStripMenuItem"
        Me.CódigosCajasExRégimenToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CódigosCajasExRégimenToolStripMenuItem.Text = "Códigos Cajas ex Régimen"
        '
        'CódigosCajasExRégDesahucioToolStripMenuItem
        '
        Me.CódigosCajasExRégDesahucioToolStripMenuItem.Name = "CódigosCajasExRégDesahucioToolStripMenuItem"
        Me.CódigosCajasExRégDesahucioToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CódigosCajasExRégDesahucioToolStripMenuItem.Text = "Códigos Cajas ex Rég. Desahucio"
        '
        'PagadoresSubsidioToolStripMenuItem
        '
        Me.PagadoresSubsidioToolStripMenuItem.Name = "PagadoresSubsidioToolStripMenuItem"
        Me.PagadoresSubsidioToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.PagadoresSubsidioToolStripMenuItem.Text = "Pagadores Subsidio"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(248, 22)
        Me.ToolStripMenuItem2.Text = "Cajas Compensación"
        '
        'PresupuestoToolStripMenuItem
        '
        Me.PresupuestoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.PresupuestoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PresupuestoToolStripMenuItem1, Me.PartidasToolStripMenuItem2, Me.InicioDePartidasToolStripMenuItem, Me.EstadosIniciosDePartidaToolStripMenuItem, Me.EspecificacionesTecnicasToolStripMenuItem, Me.AprobacionDeInicPartidaToolStripMenuItem1, Me.UbicacionesToolStripMenuItem, Me.InformesToolStripMenuItem, Me.EstadisticasDePresupuestosToolStripMenuItem})
        Me.PresupuestoToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.PresupuestoToolStripMenuItem.Name = "PresupuestoToolStripMenuItem"
        Me.PresupuestoToolStripMenuItem.Size = New System.Drawing.Size(84, 26)
        Me.PresupuestoToolStripMenuItem.Text = "Presupuesto"
        '
        'PresupuestoToolStripMenuItem1
        '
        Me.PresupuestoToolStripMenuItem1.Name = "PresupuestoToolStripMenuItem1"
        Me.PresupuestoToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.PresupuestoToolStripMenuItem1.Text = "Presupuestos"
        '
        'PartidasToolStripMenuItem2
        '
        Me.PartidasToolStripMenuItem2.Name = "PartidasToolStripMenuItem2"
        Me.PartidasToolStripMenuItem2.Size = New System.Drawing.Size(223, 22)
        Me.PartidasToolStripMenuItem2.Text = "Partidas"
        '
        'InicioDePartidasToolStripMenuItem
        '
        Me.InicioDePartidasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarIPArtidaToolStripMenuItem, Me.AbrirCerrarIPartidaToolStripMenuItem})
        Me.InicioDePartidasToolStripMenuItem.Name = "InicioDePartidasToolStripMenuItem"
        Me.InicioDePartidasToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InicioDePartidasToolStripMenuItem.Text = "Inicio de Partidas"
        '
        'EditarIPArtidaToolStripMenuItem
        '
        Me.EditarIPArtidaToolStripMenuItem.Name = "EditarIPArtidaToolStripMenuItem"
        Me.EditarIPArtidaToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.EditarIPArtidaToolStripMenuItem.Text = "Editar I.PArtida"
        '
        'AbrirCerrarIPartidaToolStripMenuItem
        '
        Me.AbrirCerrarIPartidaToolStripMenuItem.Name = "AbrirCerrarIPartidaToolStripMenuItem"
        Me.AbrirCerrarIPartidaToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AbrirCerrarIPartidaToolStripMenuItem.Text = "Abrir/Cerrar I.Partida"
        '
        'EstadosIniciosDePartidaToolStripMenuItem
        '
        Me.EstadosIniciosDePartidaToolStripMenuItem.Name = "EstadosIniciosDePartidaToolStripMenuItem"
        Me.EstadosIniciosDePartidaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.EstadosIniciosDePartidaToolStripMenuItem.Text = "Estados Inicios de Partida"
        '
        'EspecificacionesTecnicasToolStripMenuItem
        '
        Me.EspecificacionesTecnicasToolStripMenuItem.Name = "EspecificacionesTecnicasToolStripMenuItem"
        Me.EspecificacionesTecnicasToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.EspecificacionesTecnicasToolStripMenuItem.Text = "Especificaciones Tecnicas"
        '
        'AprobacionDeInicPartidaToolStripMenuItem1
        '
        Me.AprobacionDeInicPartidaToolStripMenuItem1.Name = "AprobacionDeInicPartidaToolStripMenuItem1"
        Me.AprobacionDeInicPartidaToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.AprobacionDeInicPartidaToolStripMenuItem1.Text = "Aprobacion de Inic.Partida"
        Me.AprobacionDeInicPartidaToolStripMenuItem1.Visible = False
        '
        'UbicacionesToolStripMenuItem
        '
        Me.UbicacionesToolStripMenuItem.Name = "UbicacionesToolStripMenuItem"
        Me.UbicacionesToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.UbicacionesToolStripMenuItem.Text = "Utilidades"
        '
        'InformesToolStripMenuItem
        '
        Me.InformesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PresupuestosToolStripMenuItem, Me.PartidasToolStripMenuItem1})
        Me.InformesToolStripMenuItem.Name = "InformesToolStripMenuItem"
        Me.InformesToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InformesToolStripMenuItem.Text = "Informes"
        '
        'PresupuestosToolStripMenuItem
        '
        Me.PresupuestosToolStripMenuItem.Name = "PresupuestosToolStripMenuItem"
        Me.PresupuestosToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.PresupuestosToolStripMenuItem.Text = "Presupuestos"
        '
        'PartidasToolStripMenuItem1
        '
        Me.PartidasToolStripMenuItem1.Name = "PartidasToolStripMenuItem1"
        Me.PartidasToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.PartidasToolStripMenuItem1.Text = "Partidas"
        '
        'EstadisticasDePresupuestosToolStripMenuItem
        '
        Me.EstadisticasDePresupuestosToolStripMenuItem.Name = "EstadisticasDePresupuestosToolStripMenuItem"
        Me.EstadisticasDePresupuestosToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.EstadisticasDePresupuestosToolStripMenuItem.Text = "Estadísticas de Presupuestos"
        '
        'IntranetToolStripMenuItem
        '
        Me.IntranetToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.IntranetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntranetToolStripMenuItem1})
        Me.IntranetToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.IntranetToolStripMenuItem.Name = "IntranetToolStripMenuItem"
        Me.IntranetToolStripMenuItem.Size = New System.Drawing.Size(60, 26)
        Me.IntranetToolStripMenuItem.Text = "Intranet"
        '
        'IntranetToolStripMenuItem1
        '
        Me.IntranetToolStripMenuItem1.Name = "IntranetToolStripMenuItem1"
        Me.IntranetToolStripMenuItem1.Size = New System.Drawing.Size(115, 22)
        Me.IntranetToolStripMenuItem1.Text = "Intranet"
        '
        'ObrasToolStripMenuItem2
        '
        Me.ObrasToolStripMenuItem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.ObrasToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ObrasToolStripMenuItem1, Me.DocumentosDeObraToolStripMenuItem, Me.ActividadesToolStripMenuItem1, Me.InformesToolStripMenuItem13, Me.EstadisticasToolStripMenuItem})
        Me.ObrasToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.ObrasToolStripMenuItem2.Name = "ObrasToolStripMenuItem2"
        Me.ObrasToolStripMenuItem2.Size = New System.Drawing.Size(50, 26)
        Me.ObrasToolStripMenuItem2.Text = "Obras"
        '
        'ObrasToolStripMenuItem1
        '
        Me.ObrasToolStripMenuItem1.Name = "ObrasToolStripMenuItem1"
        Me.ObrasToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.ObrasToolStripMenuItem1.Text = "Obras"
        '
        'DocumentosDeObraToolStripMenuItem
        '
        Me.DocumentosDeObraToolStripMenuItem.Name = "DocumentosDeObraToolStripMenuItem"
        Me.DocumentosDeObraToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DocumentosDeObraToolStripMenuItem.Text = "Archivos de Obra"
        '
        'ActividadesToolStripMenuItem1
        '
        Me.ActividadesToolStripMenuItem1.Name = "ActividadesToolStripMenuItem1"
        Me.ActividadesToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.ActividadesToolStripMenuItem1.Text = "Actividades"
        '
        'InformesToolStripMenuItem13
        '
        Me.InformesToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VistaDeAprobacionesPendientesToolStripMenuItem})
        Me.InformesToolStripMenuItem13.Name = "InformesToolStripMenuItem13"
        Me.InformesToolStripMenuItem13.Size = New System.Drawing.Size(165, 22)
        Me.InformesToolStripMenuItem13.Text = "Informes"
        '
        'VistaDeAprobacionesPendientesToolStripMenuItem
        '
        Me.VistaDeAprobacionesPendientesToolStripMenuItem.Name = "VistaDeAprobacionesPendientesToolStripMenuItem"
        Me.VistaDeAprobacionesPendientesToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.VistaDeAprobacionesPendientesToolStripMenuItem.Text = "Vista de Aprobaciones pendientes"
        '
        'EstadisticasToolStripMenuItem
        '
        Me.EstadisticasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MetasDeAvanceFisicoToolStripMenuItem, Me.IngresoAvanceFisicoToolStripMenuItem, Me.MetaDeAvanceFinancieroToolStripMenuItem, Me.IngresoAvanceFinancieroToolStripMenuItem, Me.EstadisticasPrevencionDeRiesgoToolStripMenuItem})
        Me.EstadisticasToolStripMenuItem.Name = "EstadisticasToolStripMenuItem"
        Me.EstadisticasToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EstadisticasToolStripMenuItem.Text = "Estadisticas"
        '
        'MetasDeAvanceFisicoToolStripMenuItem
        '
        Me.MetasDeAvanceFisicoToolStripMenuItem.Name = "MetasDeAvanceFisicoToolStripMenuItem"
        Me.MetasDeAvanceFisicoToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MetasDeAvanceFisicoToolStripMenuItem.Text = "Metas de Avance Físico"
        '
        'IngresoAvanceFisicoToolStripMenuItem
        '
        Me.IngresoAvanceFisicoToolStripMenuItem.Name = "IngresoAvanceFisicoToolStripMenuItem"
        Me.IngresoAvanceFisicoToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.IngresoAvanceFisicoToolStripMenuItem.Text = "Ingreso Avance Físico"
        '
        'MetaDeAvanceFinancieroToolStripMenuItem
        '
        Me.MetaDeAvanceFinancieroToolStripMenuItem.Name = "MetaDeAvanceFinancieroToolStripMenuItem"
        Me.MetaDeAvanceFinancieroToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MetaDeAvanceFinancieroToolStripMenuItem.Text = "Meta de Avance Financiero"
        '
        'IngresoAvanceFinancieroToolStripMenuItem
        '
        Me.IngresoAvanceFinancieroToolStripMenuItem.Name = "IngresoAvanceFinancieroToolStripMenuItem"
        Me.IngresoAvanceFinancieroToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.IngresoAvanceFinancieroToolStripMenuItem.Text = "Ingreso Avance Financiero"
        '
        'EstadisticasPrevencionDeRiesgoToolStripMenuItem
        '
        Me.EstadisticasPrevencionDeRiesgoToolStripMenuItem.Name = "EstadisticasPrevencionDeRiesgoToolStripMenuItem"
        Me.EstadisticasPrevencionDeRiesgoToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.EstadisticasPrevencionDeRiesgoToolStripMenuItem.Text = "Estadísticas Prevención de Riesgo"
        '
        'ComprasToolStripMenuItem
        '
        Me.ComprasToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.ComprasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SolicitudDeRecursosToolStripMenuItem, Me.SolicitudDeCotizacionToolStripMenuItem, Me.OrdenDeCompraToolStripMenuItem, Me.ConvenioDeCompraToolStripMenuItem, Me.PptoPedidoCompradoRecibidoToolStripMenuItem, Me.GestiónDeComprasToolStripMenuItem, Me.InformesToolStripMenuItem1, Me.ToolStripMenuItem13, Me.UtilidadesToolStripMenuItem2, Me.BuscadorUniversalToolStripMenuItem})
        Me.ComprasToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ComprasToolStripMenuItem.Name = "ComprasToolStripMenuItem"
        Me.ComprasToolStripMenuItem.Size = New System.Drawing.Size(67, 26)
        Me.ComprasToolStripMenuItem.Text = "Compras"
        '
        'SolicitudDeRecursosToolStripMenuItem
        '
        Me.SolicitudDeRecursosToolStripMenuItem.Name = "SolicitudDeRecursosToolStripMenuItem"
        Me.SolicitudDeRecursosToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.SolicitudDeRecursosToolStripMenuItem.Text = "Solicitud de Recursos"
        '
        'SolicitudDeCotizacionToolStripMenuItem
        '
        Me.SolicitudDeCotizacionToolStripMenuItem.Name = "SolicitudDeCotizacionToolStripMenuItem"
        Me.SolicitudDeCotizacionToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.SolicitudDeCotizacionToolStripMenuItem.Text = "Solicitud de Cotizacion"
        '
        'OrdenDeCompraToolStripMenuItem
        '
        Me.OrdenDeCompraToolStripMenuItem.Name = "OrdenDeCompraToolStripMenuItem"
        Me.OrdenDeCompraToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.OrdenDeCompraToolStripMenuItem.Text = "Orden de Compra"
        '
        'ConvenioDeCompraToolStripMenuItem
        '
        Me.ConvenioDeCompraToolStripMenuItem.Name = "ConvenioDeCompraToolStripMenuItem"
        Me.ConvenioDeCompraToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ConvenioDeCompraToolStripMenuItem.Text = "Convenio de Compra"
        '
        'PptoPedidoCompradoRecibidoToolStripMenuItem
        '
        Me.PptoPedidoCompradoRecibidoToolStripMenuItem.Name = "PptoPedidoCompradoRecibidoToolStripMenuItem"
        Me.PptoPedidoCompradoRecibidoToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.PptoPedidoCompradoRecibidoToolStripMenuItem.Text = "Ppto-Pedido-Comprado-Recibido"
        '
        'GestiónDeComprasToolStripMenuItem
        '
        Me.GestiónDeComprasToolStripMenuItem.Name = "GestiónDeComprasToolStripMenuItem"
        Me.GestiónDeComprasToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.GestiónDeComprasToolStripMenuItem.Text = "Gestión de Compras"
        '
        'InformesToolStripMenuItem1
        '
        Me.InformesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralesDeCompraToolStripMenuItem, Me.SolicitudesDeRecursoToolStripMenuItem, Me.SolicitudesDeCotizacionToolStripMenuItem, Me.OrdenesDeCompraToolStripMenuItem})
        Me.InformesToolStripMenuItem1.Name = "InformesToolStripMenuItem1"
        Me.InformesToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.InformesToolStripMenuItem1.Text = "Informes"
        '
        'GeneralesDeCompraToolStripMenuItem
        '
        Me.GeneralesDeCompraToolStripMenuItem.Name = "GeneralesDeCompraToolStripMenuItem"
        Me.GeneralesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.GeneralesDeCompraToolStripMenuItem.Text = "Generales de Compra"
        '
        'SolicitudesDeRecursoToolStripMenuItem
        '
        Me.SolicitudesDeRecursoToolStripMenuItem.Name = "SolicitudesDeRecursoToolStripMenuItem"
        Me.SolicitudesDeRecursoToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.SolicitudesDeRecursoToolStripMenuItem.Text = "Solicitudes de Recurso"
        '
        'SolicitudesDeCotizacionToolStripMenuItem
        '
        Me.SolicitudesDeCotizacionToolStripMenuItem.Name = "SolicitudesDeCotizacionToolStripMenuItem"
        Me.SolicitudesDeCotizacionToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.SolicitudesDeCotizacionToolStripMenuItem.Text = "Solicitudes de Cotizacion"
        '
        'OrdenesDeCompraToolStripMenuItem
        '
        Me.OrdenesDeCompraToolStripMenuItem.Name = "OrdenesDeCompraToolStripMenuItem"
        Me.OrdenesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.OrdenesDeCompraToolStripMenuItem.Text = "Ordenes de Compra"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdenesDeCompraToolStripMenuItem1, Me.OCompraMaquinariaToolStripMenuItem})
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(254, 22)
        Me.ToolStripMenuItem13.Text = "Informes por Pantalla"
        '
        'OrdenesDeCompraToolStripMenuItem1
        '
        Me.OrdenesDeCompraToolStripMenuItem1.Name = "OrdenesDeCompraToolStripMenuItem1"
        Me.OrdenesDeCompraToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.OrdenesDeCompraToolStripMenuItem1.Text = "Ordenes de Compra"
        '
        'OCompraMaquinariaToolStripMenuItem
        '
        Me.OCompraMaquinariaToolStripMenuItem.Name = "OCompraMaquinariaToolStripMenuItem"
        Me.OCompraMaquinariaToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.OCompraMaquinariaToolStripMenuItem.Text = "O.Compra Maquinaria"
        '
        'UtilidadesToolStripMenuItem2
        '
        Me.UtilidadesToolStripMenuItem2.Name = "UtilidadesToolStripMenuItem2"
        Me.UtilidadesToolStripMenuItem2.Size = New System.Drawing.Size(254, 22)
        Me.UtilidadesToolStripMenuItem2.Text = "Utilidades"
        '
        'BuscadorUniversalToolStripMenuItem
        '
        Me.BuscadorUniversalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BùsquedaOCEmpresaToolStripMenuItem, Me.BusquedaOCRecursoToolStripMenuItem})
        Me.BuscadorUniversalToolStripMenuItem.Name = "BuscadorUniversalToolStripMenuItem"
        Me.BuscadorUniversalToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.BuscadorUniversalToolStripMenuItem.Text = "Ordenes de Compra Empresa"
        '
        'BùsquedaOCEmpresaToolStripMenuItem
        '
        Me.BùsquedaOCEmpresaToolStripMenuItem.Name = "BùsquedaOCEmpresaToolStripMenuItem"
        Me.BùsquedaOCEmpresaToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.BùsquedaOCEmpresaToolStripMenuItem.Text = "Bùsqueda OC Empresa"
        '
        'BusquedaOCRecursoToolStripMenuItem
        '
        Me.BusquedaOCRecursoToolStripMenuItem.Name = "BusquedaOCRecursoToolStripMenuItem"
        Me.BusquedaOCRecursoToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.BusquedaOCRecursoToolStripMenuItem.Text = "Busqueda OC - Recurso"
        '
        'DocumentosToolStripMenuItem
        '
        Me.DocumentosToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.DocumentosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentosDeCompraToolStripMenuItem, Me.DespachoDeToolStripMenuItem, Me.Informes2ToolStripMenuItem, Me.UtilidadesToolStripMenuItem3, Me.DocumentosDeCompraEmpresaToolStripMenuItem})
        Me.DocumentosToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DocumentosToolStripMenuItem.Name = "DocumentosToolStripMenuItem"
        Me.DocumentosToolStripMenuItem.Size = New System.Drawing.Size(87, 26)
        Me.DocumentosToolStripMenuItem.Text = "Documentos"
        '
        'DocumentosDeCompraToolStripMenuItem
        '
        Me.DocumentosDeCompraToolStripMenuItem.Name = "DocumentosDeCompraToolStripMenuItem"
        Me.DocumentosDeCompraToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DocumentosDeCompraToolStripMenuItem.Text = "Documentos de Compra"
        '
        'DespachoDeToolStripMenuItem
        '
        Me.DespachoDeToolStripMenuItem.Name = "DespachoDeToolStripMenuItem"
        Me.DespachoDeToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DespachoDeToolStripMenuItem.Text = "Despacho de Documentos"
        '
        'Informes2ToolStripMenuItem
        '
        Me.Informes2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesToolStripMenuItem2, Me.DocNEContabilidadToolStripMenuItem})
        Me.Informes2ToolStripMenuItem.Name = "Informes2ToolStripMenuItem"
        Me.Informes2ToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.Informes2ToolStripMenuItem.Text = "Informes"
        '
        'InformesToolStripMenuItem2
        '
        Me.InformesToolStripMenuItem2.Name = "InformesToolStripMenuItem2"
        Me.InformesToolStripMenuItem2.Size = New System.Drawing.Size(300, 22)
        Me.InformesToolStripMenuItem2.Text = "Informes"
        '
        'DocNEContabilidadToolStripMenuItem
        '
        Me.DocNEContabilidadToolStripMenuItem.Name = "DocNEContabilidadToolStripMenuItem"
        Me.DocNEContabilidadToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.DocNEContabilidadToolStripMenuItem.Text = "Documentos que no están en Contabilidad"
        '
        'UtilidadesToolStripMenuItem3
        '
        Me.UtilidadesToolStripMenuItem3.Name = "UtilidadesToolStripMenuItem3"
        Me.UtilidadesToolStripMenuItem3.Size = New System.Drawing.Size(250, 22)
        Me.UtilidadesToolStripMenuItem3.Text = "Utilidades"
        '
        'DocumentosDeCompraEmpresaToolStripMenuItem
        '
        Me.DocumentosDeCompraEmpresaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentosSegúnOCToolStripMenuItem, Me.TodosLosDocumentosToolStripMenuItem, Me.BusquedaDeDocumentosToolStripMenuItem})
        Me.DocumentosDeCompraEmpresaToolStripMenuItem.Name = "DocumentosDeCompraEmpresaToolStripMenuItem"
        Me.DocumentosDeCompraEmpresaToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DocumentosDeCompraEmpresaToolStripMenuItem.Text = "Documentos de compra Empresa"
        '
        'DocumentosSegúnOCToolStripMenuItem
        '
        Me.DocumentosSegúnOCToolStripMenuItem.Name = "DocumentosSegúnOCToolStripMenuItem"
        Me.DocumentosSegúnOCToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.DocumentosSegúnOCToolStripMenuItem.Text = "Documentos según OC"
        '
        'TodosLosDocumentosToolStripMenuItem
        '
        Me.TodosLosDocumentosToolStripMenuItem.Name = "TodosLosDocumentosToolStripMenuItem"
        Me.TodosLosDocumentosToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.TodosLosDocumentosToolStripMenuItem.Text = "Todos los documentos"
        '
        'BusquedaDeDocumentosToolStripMenuItem
        '
        Me.BusquedaDeDocumentosToolStripMenuItem.Name = "BusquedaDeDocumentosToolStripMenuItem"
        Me.BusquedaDeDocumentosToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.BusquedaDeDocumentosToolStripMenuItem.Text = "Busqueda de documentos"
        '
        'CostosObraToolStripMenuItem
        '
        Me.CostosObraToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.CostosObraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalidaEnPartidaCompletaToolStripMenuItem, Me.TratosToolStripMenuItem, Me.TratoCuadToolStripMenuItem, Me.EPagoToolStripMenuItem, Me.MaquinariaToolStripMenuItem, Me.AnticiposProveedoresToolStripMenuItem, Me.SueldosToolStripMenuItem, Me.InformesToolStripMenuItem8, Me.ConsumosPorUbicacionToolStripMenuItem, Me.GastosPorAreaPartidaToolStripMenuItem, Me.GastosPorObraToolStripMenuItem})
        Me.CostosObraToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.CostosObraToolStripMenuItem.Name = "CostosObraToolStripMenuItem"
        Me.CostosObraToolStripMenuItem.Size = New System.Drawing.Size(84, 26)
        Me.CostosObraToolStripMenuItem.Text = "Costos Obra"
        '
        'SalidaEnPartidaCompletaToolStripMenuItem
        '
        Me.SalidaEnPartidaCompletaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnalisisDeRecursosDeBodegaToolStripMenuItem, Me.SalidaEnPartidaCompletaToolStripMenuItem1, Me.SalidaEnVariasUbicacionesToolStripMenuItem1, Me.SalidasABodegaToolStripMenuItem1, Me.DevolucionABodegaToolStripMenuItem, Me.SalidasADescuentoToolStripMenuItem1, Me.DevolucionDescuentoToolStripMenuItem1, Me.PrestamosAPersonasToolStripMenuItem1, Me.DevolucionPrestamosAPersonasToolStripMenuItem1, Me.TransferenciaAOtrasObrasToolStripMenuItem, Me.RecepcionDeOtrasObrasToolStripMenuItem1, Me.InformesToolStripMenuItem3, Me.UtilidadesToolStripMenuItem1, Me.SAlidaBodegaPetroleoToolStripMenuItem})
        Me.SalidaEnPartidaCompletaToolStripMenuItem.Name = "SalidaEnPartidaCompletaToolStripMenuItem"
        Me.SalidaEnPartidaCompletaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SalidaEnPartidaCompletaToolStripMenuItem.Text = "Bodega"
        '
        'AnalisisDeRecursosDeBodegaToolStripMenuItem
        '
        Me.AnalisisDeRecursosDeBodegaToolStripMenuItem.Name = "AnalisisDeRecursosDeBodegaToolStripMenuItem"
        Me.AnalisisDeRecursosDeBodegaToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.AnalisisDeRecursosDeBodegaToolStripMenuItem.Text = "Kardex"
        '
        'SalidaEnPartidaCompletaToolStripMenuItem1
        '
        Me.SalidaEnPartidaCompletaToolStripMenuItem1.Name = "SalidaEnPartidaCompletaToolStripMenuItem1"
        Me.SalidaEnPartidaCompletaToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.SalidaEnPartidaCompletaToolStripMenuItem1.Text = "Salida en Partida Completa"
        '
        'SalidaEnVariasUbicacionesToolStripMenuItem1
        '
        Me.SalidaEnVariasUbicacionesToolStripMenuItem1.Name = "SalidaEnVariasUbicacionesToolStripMenuItem1"
        Me.SalidaEnVariasUbicacionesToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.SalidaEnVariasUbicacionesToolStripMenuItem1.Text = "Salida en Varias Ubicaciones"
        '
        'SalidasABodegaToolStripMenuItem1
        '
        Me.SalidasABodegaToolStripMenuItem1.Name = "SalidasABodegaToolStripMenuItem1"
        Me.SalidasABodegaToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.SalidasABodegaToolStripMenuItem1.Text = "Salidas a Bodega"
        '
        'DevolucionABodegaToolStripMenuItem
        '
        Me.DevolucionABodegaToolStripMenuItem.Name = "DevolucionABodegaToolStripMenuItem"
        Me.DevolucionABodegaToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.DevolucionABodegaToolStripMenuItem.Text = "Devolucion a Bodega"
        '
        'SalidasADescuentoToolStripMenuItem1
        '
        Me.SalidasADescuentoToolStripMenuItem1.Name = "SalidasADescuentoToolStripMenuItem1"
        Me.SalidasADescuentoToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.SalidasADescuentoToolStripMenuItem1.Text = "Salidas a Descuento"
        '
        'DevolucionDescuentoToolStripMenuItem1
        '
        Me.DevolucionDescuentoToolStripMenuItem1.Name = "DevolucionDescuentoToolStripMenuItem1"
        Me.DevolucionDescuentoToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.DevolucionDescuentoToolStripMenuItem1.Text = "Devolucion Descuento"
        '
        'PrestamosAPersonasToolStripMenuItem1
        '
        Me.PrestamosAPersonasToolStripMenuItem1.Name = "PrestamosAPersonasToolStripMenuItem1"
        Me.PrestamosAPersonasToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.PrestamosAPersonasToolStripMenuItem1.Text = "Prestamos a Personas"
        '
        'DevolucionPrestamosAPersonasToolStripMenuItem1
        '
        Me.DevolucionPrestamosAPersonasToolStripMenuItem1.Name = "DevolucionPrestamosAPersonasToolStripMenuItem1"
        Me.DevolucionPrestamosAPersonasToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.DevolucionPrestamosAPersonasToolStripMenuItem1.Text = "Devolucion Prestamos a Personas"
        '
        'TransferenciaAOtrasObrasToolStripMenuItem
        '
        Me.TransferenciaAOtrasObrasToolStripMenuItem.Name = "TransferenciaAOtrasObrasToolStripMenuItem"
        Me.TransferenciaAOtrasObrasToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.TransferenciaAOtrasObrasToolStripMenuItem.Text = "Transferencia a otras obras"
        '
        'RecepcionDeOtrasObrasToolStripMenuItem1
        '
        Me.RecepcionDeOtrasObrasToolStripMenuItem1.Name = "RecepcionDeOtrasObrasToolStripMenuItem1"
        Me.RecepcionDeOtrasObrasToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.RecepcionDeOtrasObrasToolStripMenuItem1.Text = "Recepcion de otras obras"
        '
        'InformesToolStripMenuItem3
        '
        Me.InformesToolStripMenuItem3.Name = "InformesToolStripMenuItem3"
        Me.InformesToolStripMenuItem3.Size = New System.Drawing.Size(251, 22)
        Me.InformesToolStripMenuItem3.Text = "Informes"
        '
        'UtilidadesToolStripMenuItem1
        '
        Me.UtilidadesToolStripMenuItem1.Name = "UtilidadesToolStripMenuItem1"
        Me.UtilidadesToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.UtilidadesToolStripMenuItem1.Text = "Utilidades"
        '
        'SAlidaBodegaPetroleoToolStripMenuItem
        '
        Me.SAlidaBodegaPetroleoToolStripMenuItem.Name = "SAlidaBodegaPetroleoToolStripMenuItem"
        Me.SAlidaBodegaPetroleoToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.SAlidaBodegaPetroleoToolStripMenuItem.Text = "Salida Bodega Petroleo"
        '
        'TratosToolStripMenuItem
        '
        Me.TratosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TratosToolStripMenuItem1, Me.ResumenToolStripMenuItem, Me.TraterosEnObraToolStripMenuItem, Me.InformesToolStripMenuItem5, Me.UtilidadesToolStripMenuItem4})
        Me.TratosToolStripMenuItem.Name = "TratosToolStripMenuItem"
        Me.TratosToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.TratosToolStripMenuItem.Text = "Tratos"
        '
        'TratosToolStripMenuItem1
        '
        Me.TratosToolStripMenuItem1.Name = "TratosToolStripMenuItem1"
        Me.TratosToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.TratosToolStripMenuItem1.Text = "Tratos"
        '
        'ResumenToolStripMenuItem
        '
        Me.ResumenToolStripMenuItem.Name = "ResumenToolStripMenuItem"
        Me.ResumenToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ResumenToolStripMenuItem.Text = "Resumen L.Sociales"
        '
        'TraterosEnObraToolStripMenuItem
        '
        Me.TraterosEnObraToolStripMenuItem.Name = "TraterosEnObraToolStripMenuItem"
        Me.TraterosEnObraToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TraterosEnObraToolStripMenuItem.Text = "Trateros en Obra"
        '
        'InformesToolStripMenuItem5
        '
        Me.InformesToolStripMenuItem5.Name = "InformesToolStripMenuItem5"
        Me.InformesToolStripMenuItem5.Size = New System.Drawing.Size(177, 22)
        Me.InformesToolStripMenuItem5.Text = "Informes"
        '
        'UtilidadesToolStripMenuItem4
        '
        Me.UtilidadesToolStripMenuItem4.Name = "UtilidadesToolStripMenuItem4"
        Me.UtilidadesToolStripMenuItem4.Size = New System.Drawing.Size(177, 22)
        Me.UtilidadesToolStripMenuItem4.Text = "Utilidades"
        '
        'TratoCuadToolStripMenuItem
        '
        Me.TratoCuadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TCCuadrillaToolStripMenuItem, Me.TCtratoToolStripMenuItem, Me.DescuentoSueldosBaseToolStripMenuItem})
        Me.TratoCuadToolStripMenuItem.Name = "TratoCuadToolStripMenuItem"
        Me.TratoCuadToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.TratoCuadToolStripMenuItem.Text = "Tratos Cuadrilla"
        '
        'TCCuadrillaToolStripMenuItem
        '
        Me.TCCuadrillaToolStripMenuItem.Name = "TCCuadrillaToolStripMenuItem"
        Me.TCCuadrillaToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.TCCuadrillaToolStripMenuItem.Text = "Cuadrillas"
        '
        'TCtratoToolStripMenuItem
        '
        Me.TCtratoToolStripMenuItem.Name = "TCtratoToolStripMenuItem"
        Me.TCtratoToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.TCtratoToolStripMenuItem.Text = "Tratos"
        '
        'DescuentoSueldosBaseToolStripMenuItem
        '
        Me.DescuentoSueldosBaseToolStripMenuItem.Name = "DescuentoSueldosBaseToolStripMenuItem"
        Me.DescuentoSueldosBaseToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.DescuentoSueldosBaseToolStripMenuItem.Text = "Control Sueldos Variables"
        '
        'EPagoToolStripMenuItem
        '
        Me.EPagoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministracionEPToolStripMenuItem, Me.InformesToolStripMenuItem6, Me.InformeDeControlEPToolStripMenuItem, Me.UtilidadesToolStripMenuItem5, Me.ConfiguraContratoToolStripMenuItem})
        Me.EPagoToolStripMenuItem.Name = "EPagoToolStripMenuItem"
        Me.EPagoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EPagoToolStripMenuItem.Text = "Estados de Pago"
        '
        'AdministracionEPToolStripMenuItem
        '
        Me.AdministracionEPToolStripMenuItem.Name = "AdministracionEPToolStripMenuItem"
        Me.AdministracionEPToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AdministracionEPToolStripMenuItem.Text = "Administracion EP"
        '
        'InformesToolStripMenuItem6
        '
        Me.InformesToolStripMenuItem6.Name = "InformesToolStripMenuItem6"
        Me.InformesToolStripMenuItem6.Size = New System.Drawing.Size(191, 22)
        Me.InformesToolStripMenuItem6.Text = "Informes"
        '
        'InformeDeControlEPToolStripMenuItem
        '
        Me.InformeDeControlEPToolStripMenuItem.Name = "InformeDeControlEPToolStripMenuItem"
        Me.InformeDeControlEPToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.InformeDeControlEPToolStripMenuItem.Text = "Informe de Control EP"
        '
        'UtilidadesToolStripMenuItem5
        '
        Me.UtilidadesToolStripMenuItem5.Name = "UtilidadesToolStripMenuItem5"
        Me.UtilidadesToolStripMenuItem5.Size = New System.Drawing.Size(191, 22)
        Me.UtilidadesToolStripMenuItem5.Text = "Utilidades"
        '
        'ConfiguraContratoToolStripMenuItem
        '
        Me.ConfiguraContratoToolStripMenuItem.Name = "ConfiguraContratoToolStripMenuItem"
        Me.ConfiguraContratoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ConfiguraContratoToolStripMenuItem.Text = "Configura Contrato"
        '
        'MaquinariaToolStripMenuItem
        '
        Me.MaquinariaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IngresoDeMaquinariaToolStripMenuItem, Me.InformesToolStripMenuItem12, Me.ConfiguraContratoToolStripMenuItem1})
        Me.MaquinariaToolStripMenuItem.Name = "MaquinariaToolStripMenuItem"
        Me.MaquinariaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MaquinariaToolStripMenuItem.Text = "Maquinaria"
        '
        'IngresoDeMaquinariaToolStripMenuItem
        '
        Me.IngresoDeMaquinariaToolStripMenuItem.Name = "IngresoDeMaquinariaToolStripMenuItem"
        Me.IngresoDeMaquinariaToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.IngresoDeMaquinariaToolStripMenuItem.Text = "Ingreso de Maquinaria"
        '
        'InformesToolStripMenuItem12
        '
        Me.InformesToolStripMenuItem12.Name = "InformesToolStripMenuItem12"
        Me.InformesToolStripMenuItem12.Size = New System.Drawing.Size(192, 22)
        Me.InformesToolStripMenuItem12.Text = "Informes"
        '
        'ConfiguraContratoToolStripMenuItem1
        '
        Me.ConfiguraContratoToolStripMenuItem1.Name = "ConfiguraContratoToolStripMenuItem1"
        Me.ConfiguraContratoToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.ConfiguraContratoToolStripMenuItem1.Text = "Configura Contrato"
        '
        'AnticiposProveedoresToolStripMenuItem
        '
        Me.AnticiposProveedoresToolStripMenuItem.Name = "AnticiposProveedoresToolStripMenuItem"
        Me.AnticiposProveedoresToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AnticiposProveedoresToolStripMenuItem.Text = "Anticipos Proveedores"
        '
        'SueldosToolStripMenuItem
        '
        Me.SueldosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpleadosEnObraToolStripMenuItem, Me.DescargaRemuneracionesToolStripMenuItem, Me.UtilidadesToolStripMenuItem6, Me.CentralizacionACostoToolStripMenuItem})
        Me.SueldosToolStripMenuItem.Name = "SueldosToolStripMenuItem"
        Me.SueldosToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SueldosToolStripMenuItem.Text = "Sueldos"
        '
        'EmpleadosEnObraToolStripMenuItem
        '
        Me.EmpleadosEnObraToolStripMenuItem.Name = "EmpleadosEnObraToolStripMenuItem"
        Me.EmpleadosEnObraToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.EmpleadosEnObraToolStripMenuItem.Text = "Empleados en Obra"
        '
        'DescargaRemuneracionesToolStripMenuItem
        '
        Me.DescargaRemuneracionesToolStripMenuItem.Name = "DescargaRemuneracionesToolStripMenuItem"
        Me.DescargaRemuneracionesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.DescargaRemuneracionesToolStripMenuItem.Text = "Descarga Remuneraciones"
        '
        'UtilidadesToolStripMenuItem6
        '
        Me.UtilidadesToolStripMenuItem6.Name = "UtilidadesToolStripMenuItem6"
        Me.UtilidadesToolStripMenuItem6.Size = New System.Drawing.Size(213, 22)
        Me.UtilidadesToolStripMenuItem6.Text = "Utilidades"
        '
        'CentralizacionACostoToolStripMenuItem
        '
        Me.CentralizacionACostoToolStripMenuItem.Name = "CentralizacionACostoToolStripMenuItem"
        Me.CentralizacionACostoToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.CentralizacionACostoToolStripMenuItem.Text = "Centralización a Costo"
        '
        'InformesToolStripMenuItem8
        '
        Me.InformesToolStripMenuItem8.Name = "InformesToolStripMenuItem8"
        Me.InformesToolStripMenuItem8.Size = New System.Drawing.Size(208, 22)
        Me.InformesToolStripMenuItem8.Text = "Informes"
        '
        'ConsumosPorUbicacionToolStripMenuItem
        '
        Me.ConsumosPorUbicacionToolStripMenuItem.Name = "ConsumosPorUbicacionToolStripMenuItem"
        Me.ConsumosPorUbicacionToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ConsumosPorUbicacionToolStripMenuItem.Text = "Consumos por Ubicacion"
        '
        'GastosPorAreaPartidaToolStripMenuItem
        '
        Me.GastosPorAreaPartidaToolStripMenuItem.Name = "GastosPorAreaPartidaToolStripMenuItem"
        Me.GastosPorAreaPartidaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.GastosPorAreaPartidaToolStripMenuItem.Text = "Gastos por Area/Partida"
        '
        'GastosPorObraToolStripMenuItem
        '
        Me.GastosPorObraToolStripMenuItem.Name = "GastosPorObraToolStripMenuItem"
        Me.GastosPorObraToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.GastosPorObraToolStripMenuItem.Text = "Gastos por Obra"
        '
        'AvanceToolStripMenuItem
        '
        Me.AvanceToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.AvanceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AvanceDePtosEnObraToolStripMenuItem, Me.GestiónDeCostosToolStripMenuItem1, Me.UtilidadesDeAvanceToolStripMenuItem, Me.DashBoardPBIToolStripMenuItem, Me.DashGestionComprasToolStripMenuItem, Me.DashGestionCostosToolStripMenuItem})
        Me.AvanceToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AvanceToolStripMenuItem.Name = "AvanceToolStripMenuItem"
        Me.AvanceToolStripMenuItem.Size = New System.Drawing.Size(58, 26)
        Me.AvanceToolStripMenuItem.Text = "Avance"
        '
        'AvanceDePtosEnObraToolStripMenuItem
        '
        Me.AvanceDePtosEnObraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AvanceToolStripMenuItem1, Me.AvanceConPorGastarToolStripMenuItem})
        Me.AvanceDePtosEnObraToolStripMenuItem.Name = "AvanceDePtosEnObraToolStripMenuItem"
        Me.AvanceDePtosEnObraToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.AvanceDePtosEnObraToolStripMenuItem.Text = "Avance de Ptos en Obra"
        '
        'AvanceToolStripMenuItem1
        '
        Me.AvanceToolStripMenuItem1.Name = "AvanceToolStripMenuItem1"
        Me.AvanceToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.AvanceToolStripMenuItem1.Text = "Avance"
        '
        'AvanceConPorGastarToolStripMenuItem
        '
        Me.AvanceConPorGastarToolStripMenuItem.Name = "AvanceConPorGastarToolStripMenuItem"
        Me.AvanceConPorGastarToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AvanceConPorGastarToolStripMenuItem.Text = "Avance (por gastar)"
        '
        'GestiónDeCostosToolStripMenuItem1
        '
        Me.GestiónDeCostosToolStripMenuItem1.Name = "GestiónDeCostosToolStripMenuItem1"
        Me.GestiónDeCostosToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.GestiónDeCostosToolStripMenuItem1.Text = "Gestión de Costos"
        '
        'UtilidadesDeAvanceToolStripMenuItem
        '
        Me.UtilidadesDeAvanceToolStripMenuItem.Name = "UtilidadesDeAvanceToolStripMenuItem"
        Me.UtilidadesDeAvanceToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.UtilidadesDeAvanceToolStripMenuItem.Text = "Utilidades de Avance"
        '
        'DashBoardPBIToolStripMenuItem
        '
        Me.DashBoardPBIToolStripMenuItem.Name = "DashBoardPBIToolStripMenuItem"
        Me.DashBoardPBIToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DashBoardPBIToolStripMenuItem.Text = "DashBoard Base"
        '
        'DashGestionComprasToolStripMenuItem
        '
        Me.DashGestionComprasToolStripMenuItem.Name = "DashGestionComprasToolStripMenuItem"
        Me.DashGestionComprasToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DashGestionComprasToolStripMenuItem.Text = "DashBoard Gestion Compras"
        '
        'DashGestionCostosToolStripMenuItem
        '
        Me.DashGestionCostosToolStripMenuItem.Name = "DashGestionCostosToolStripMenuItem"
        Me.DashGestionCostosToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DashGestionCostosToolStripMenuItem.Text = "DashBoard Gestion Costos"
        '
        'ContabilidadToolStripMenuItem
        '
        Me.ContabilidadToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.ContabilidadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VouchersToolStripMenuItem1, Me.VouchersMasivosToolStripMenuItem, Me.VouchersMasivosTorverexToolStripMenuItem, Me.LibrosAuxiliaresToolStripMenuItem, Me.AprobacionLibrosAuxiliaresToolStripMenuItem, Me.ImportacionDeObraToolStripMenuItem, Me.ConciliacionBancariaToolStripMenuItem, Me.RegistroBoletaDeGarantíaToolStripMenuItem, Me.ToolStripMenuItem6, Me.InformesToolStripMenuItem9, Me.PeriodosToolStripMenuItem, Me.ToolStripMenuItem7, Me.VouchersDeAperturaToolStripMenuItem, Me.ParametrosAnualesToolStripMenuItem, Me.ParametrosDeContabilizacionToolStripMenuItem, Me.ConfigurarEResultadosToolStripMenuItem, Me.ConfiguraciónDeReportesContableToolStripMenuItem, Me.ReasignacionCResultadosToolStripMenuItem, Me.CalendarioDePagosToolStripMenuItem, Me.ComparaContabilidadToolStripMenuItem, Me.ImpuestoALaRentaToolStripMenuItem, Me.ActivoFijoToolStripMenuItem, Me.BloqueoDocumentoDeCompraToolStripMenuItem, Me.LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem})
        Me.ContabilidadToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ContabilidadToolStripMenuItem.Name = "ContabilidadToolStripMenuItem"
        Me.ContabilidadToolStripMenuItem.Size = New System.Drawing.Size(87, 26)
        Me.ContabilidadToolStripMenuItem.Text = "Contabilidad"
        '
        'VouchersToolStripMenuItem1
        '
        Me.VouchersToolStripMenuItem1.Name = "VouchersToolStripMenuItem1"
        Me.VouchersToolStripMenuItem1.Size = New System.Drawing.Size(306, 22)
        Me.VouchersToolStripMenuItem1.Text = "Vouchers"
        '
        'VouchersMasivosToolStripMenuItem
        '
        Me.VouchersMasivosToolStripMenuItem.Name = "VouchersMasivosToolStripMenuItem"
        Me.VouchersMasivosToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.VouchersMasivosToolStripMenuItem.Text = "Vouchers Masivos"
        '
        'VouchersMasivosTorverexToolStripMenuItem
        '
        Me.VouchersMasivosTorverexToolStripMenuItem.Name = "VouchersMasivosTorverexToolStripMenuItem"
        Me.VouchersMasivosTorverexToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.VouchersMasivosTorverexToolStripMenuItem.Text = "Vouchers Masivos 2"
        '
        'LibrosAuxiliaresToolStripMenuItem
        '
        Me.LibrosAuxiliaresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprasToolStripMenuItem2, Me.VentasToolStripMenuItem, Me.HonorariosToolStripMenuItem1, Me.OtrasComprasToolStripMenuItem2, Me.LibroBoletasDeVentaToolStripMenuItem, Me.ImportaLibroComprasToolStripMenuItem, Me.ImportaLibroVentasToolStripMenuItem, Me.ConciliaciónSIIComprasToolStripMenuItem, Me.ConciliaciónSIIVentasToolStripMenuItem, Me.DetraccionesToolStripMenuItem, Me.ComprobanteDetraccionesToolStripMenuItem})
        Me.LibrosAuxiliaresToolStripMenuItem.Name = "LibrosAuxiliaresToolStripMenuItem"
        Me.LibrosAuxiliaresToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.LibrosAuxiliaresToolStripMenuItem.Text = "Libros Auxiliares"
        '
        'ComprasToolStripMenuItem2
        '
        Me.ComprasToolStripMenuItem2.Name = "ComprasToolStripMenuItem2"
        Me.ComprasToolStripMenuItem2.Size = New System.Drawing.Size(218, 22)
        Me.ComprasToolStripMenuItem2.Text = "Compras"
        '
        'VentasToolStripMenuItem
        '
        Me.VentasToolStripMenuItem.Checked = True
        Me.VentasToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.VentasToolStripMenuItem.Text = "Ventas"
        '
        'HonorariosToolStripMenuItem1
        '
        Me.HonorariosToolStripMenuItem1.Name = "HonorariosToolStripMenuItem1"
        Me.HonorariosToolStripMenuItem1.Size = New System.Drawing.Size(218, 22)
        Me.HonorariosToolStripMenuItem1.Text = "Honorarios"
        '
        'OtrasComprasToolStripMenuItem2
        '
        Me.OtrasComprasToolStripMenuItem2.Name = "OtrasComprasToolStripMenuItem2"
        Me.OtrasComprasToolStripMenuItem2.Size = New System.Drawing.Size(218, 22)
        Me.OtrasComprasToolStripMenuItem2.Text = "Otras Compras"
        '
        'LibroBoletasDeVentaToolStripMenuItem
        '
        Me.LibroBoletasDeVentaToolStripMenuItem.Name = "LibroBoletasDeVentaToolStripMenuItem"
        Me.LibroBoletasDeVentaToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.LibroBoletasDeVentaToolStripMenuItem.Text = "Boletas de Venta"
        '
        'ImportaLibroComprasToolStripMenuItem
        '
        Me.ImportaLibroComprasToolStripMenuItem.Name = "ImportaLibroComprasToolStripMenuItem"
        Me.ImportaLibroComprasToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ImportaLibroComprasToolStripMenuItem.Text = "Importa Libro Compras"
        '
        'ImportaLibroVentasToolStripMenuItem
        '
        Me.ImportaLibroVentasToolStripMenuItem.Name = "ImportaLibroVentasToolStripMenuItem"
        Me.ImportaLibroVentasToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ImportaLibroVentasToolStripMenuItem.Text = "Importa Libro Ventas"
        '
        'ConciliaciónSIIComprasToolStripMenuItem
        '
        Me.ConciliaciónSIIComprasToolStripMenuItem.Name = "ConciliaciónSIIComprasToolStripMenuItem"
        Me.ConciliaciónSIIComprasToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ConciliaciónSIIComprasToolStripMenuItem.Text = "Conciliación SII Compras"
        '
        'ConciliaciónSIIVentasToolStripMenuItem
        '
        Me.ConciliaciónSIIVentasToolStripMenuItem.Name = "ConciliaciónSIIVentasToolStripMenuItem"
        Me.ConciliaciónSIIVentasToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ConciliaciónSIIVentasToolStripMenuItem.Text = "Conciliación SII Ventas"
        '
        'DetraccionesToolStripMenuItem
        '
        Me.DetraccionesToolStripMenuItem.Name = "DetraccionesToolStripMenuItem"
        Me.DetraccionesToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.DetraccionesToolStripMenuItem.Text = "Detracciones"
        '
        'ComprobanteDetraccionesToolStripMenuItem
        '
        Me.ComprobanteDetraccionesToolStripMenuItem.Name = "ComprobanteDetraccionesToolStripMenuItem"
        Me.ComprobanteDetraccionesToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ComprobanteDetraccionesToolStripMenuItem.Text = "Comprobante detracciones"
        '
        'AprobacionLibrosAuxiliaresToolStripMenuItem
        '
        Me.AprobacionLibrosAuxiliaresToolStripMenuItem.Name = "AprobacionLibrosAuxiliaresToolStripMenuItem"
        Me.AprobacionLibrosAuxiliaresToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.AprobacionLibrosAuxiliaresToolStripMenuItem.Text = "Aprobacion de Libros Auxiliares"
        '
        'ImportacionDeObraToolStripMenuItem
        '
        Me.ImportacionDeObraToolStripMenuItem.Name = "ImportacionDeObraToolStripMenuItem"
        Me.ImportacionDeObraToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ImportacionDeObraToolStripMenuItem.Text = "Importacion de Obra"
        '
        'ConciliacionBancariaToolStripMenuItem
        '
        Me.ConciliacionBancariaToolStripMenuItem.Name = "ConciliacionBancariaToolStripMenuItem"
        Me.ConciliacionBancariaToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ConciliacionBancariaToolStripMenuItem.Text = "Conciliacion Bancaria"
        '
        'RegistroBoletaDeGarantíaToolStripMenuItem
        '
        Me.RegistroBoletaDeGarantíaToolStripMenuItem.Name = "RegistroBoletaDeGarantíaToolStripMenuItem"
        Me.RegistroBoletaDeGarantíaToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.RegistroBoletaDeGarantíaToolStripMenuItem.Text = "Registro Boleta de Garantía"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalanceGeneralToolStripMenuItem1, Me.BalancePorCResultadoToolStripMenuItem, Me.BalanceEResultadosToolStripMenuItem, Me.LiborMayorToolStripMenuItem, Me.AnalisisDeCuentasToolStripMenuItem, Me.AnálisisDeCuentasConCRToolStripMenuItem, Me.NóminaDePagosToolStripMenuItem1, Me.CreditoClientesToolStripMenuItem, Me.DocumentosPendientesClientesToolStripMenuItem, Me.LibNEDocObraToolStripMenuItem, Me.RevisiónDeRegistrosContablesToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(306, 22)
        Me.ToolStripMenuItem6.Text = "Informes por Pantalla"
        '
        'BalanceGeneralToolStripMenuItem1
        '
        Me.BalanceGeneralToolStripMenuItem1.Name = "BalanceGeneralToolStripMenuItem1"
        Me.BalanceGeneralToolStripMenuItem1.Size = New System.Drawing.Size(304, 22)
        Me.BalanceGeneralToolStripMenuItem1.Text = "Balance General"
        '
        'BalancePorCResultadoToolStripMenuItem
        '
        Me.BalancePorCResultadoToolStripMenuItem.Name = "BalancePorCResultadoToolStripMenuItem"
        Me.BalancePorCResultadoToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.BalancePorCResultadoToolStripMenuItem.Text = "Balance por C.Resultado"
        '
        'BalanceEResultadosToolStripMenuItem
        '
        Me.BalanceEResultadosToolStripMenuItem.Name = "BalanceEResultadosToolStripMenuItem"
        Me.BalanceEResultadosToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.BalanceEResultadosToolStripMenuItem.Text = "Balances Personalizados"
        '
        'LiborMayorToolStripMenuItem
        '
        Me.LiborMayorToolStripMenuItem.Name = "LiborMayorToolStripMenuItem"
        Me.LiborMayorToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.LiborMayorToolStripMenuItem.Text = "Libro Mayor"
        '
        'AnalisisDeCuentasToolStripMenuItem
        '
        Me.AnalisisDeCuentasToolStripMenuItem.Name = "AnalisisDeCuentasToolStripMenuItem"
        Me.AnalisisDeCuentasToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.AnalisisDeCuentasToolStripMenuItem.Text = "Análisis de Cuentas"
        '
        'AnálisisDeCuentasConCRToolStripMenuItem
        '
        Me.AnálisisDeCuentasConCRToolStripMenuItem.Name = "AnálisisDeCuentasConCRToolStripMenuItem"
        Me.AnálisisDeCuentasConCRToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.AnálisisDeCuentasConCRToolStripMenuItem.Text = "Análisis de Cuentas con CR"
        '
        'NóminaDePagosToolStripMenuItem1
        '
        Me.NóminaDePagosToolStripMenuItem1.Name = "NóminaDePagosToolStripMenuItem1"
        Me.NóminaDePagosToolStripMenuItem1.Size = New System.Drawing.Size(304, 22)
        Me.NóminaDePagosToolStripMenuItem1.Text = "Nómina de Pagos"
        '
        'CreditoClientesToolStripMenuItem
        '
        Me.CreditoClientesToolStripMenuItem.Name = "CreditoClientesToolStripMenuItem"
        Me.CreditoClientesToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.CreditoClientesToolStripMenuItem.Text = "Credito Clientes"
        '
        'DocumentosPendientesClientesToolStripMenuItem
        '
        Me.DocumentosPendientesClientesToolStripMenuItem.Name = "DocumentosPendientesClientesToolStripMenuItem"
        Me.DocumentosPendientesClientesToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.DocumentosPendientesClientesToolStripMenuItem.Text = "Documentos Pendientes Clientes"
        '
        'LibNEDocObraToolStripMenuItem
        '
        Me.LibNEDocObraToolStripMenuItem.Name = "LibNEDocObraToolStripMenuItem"
        Me.LibNEDocObraToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.LibNEDocObraToolStripMenuItem.Text = "Documentos en Libro que no están en Obra"
        '
        'RevisiónDeRegistrosContablesToolStripMenuItem
        '
        Me.RevisiónDeRegistrosContablesToolStripMenuItem.Name = "RevisiónDeRegistrosContablesToolStripMenuItem"
        Me.RevisiónDeRegistrosContablesToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.RevisiónDeRegistrosContablesToolStripMenuItem.Text = "Revisión de registros contables"
        '
        'InformesToolStripMenuItem9
        '
        Me.InformesToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalanceGeneralToolStripMenuItem2, Me.LibroMayorToolStripMenuItem1, Me.LibroCajaBancosToolStripMenuItem, Me.LibroDiarioToolStripMenuItem2, Me.LibrosAuxiliaresToolStripMenuItem1, Me.AnalisisDeCuentaToolStripMenuItem1, Me.DocumentosCobrarToolStripMenuItem, Me.CorrelativoDeChequesToolStripMenuItem, Me.DeclaracionesYCertificadosToolStripMenuItem, Me.SaldoBancosXCRToolStripMenuItem, Me.ImpresiónDeFoliosToolStripMenuItem})
        Me.InformesToolStripMenuItem9.Name = "InformesToolStripMenuItem9"
        Me.InformesToolStripMenuItem9.Size = New System.Drawing.Size(306, 22)
        Me.InformesToolStripMenuItem9.Text = "Informes"
        '
        'BalanceGeneralToolStripMenuItem2
        '
        Me.BalanceGeneralToolStripMenuItem2.Name = "BalanceGeneralToolStripMenuItem2"
        Me.BalanceGeneralToolStripMenuItem2.Size = New System.Drawing.Size(222, 22)
        Me.BalanceGeneralToolStripMenuItem2.Text = "Balance General"
        '
        'LibroMayorToolStripMenuItem1
        '
        Me.LibroMayorToolStripMenuItem1.Name = "LibroMayorToolStripMenuItem1"
        Me.LibroMayorToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.LibroMayorToolStripMenuItem1.Text = "Libro Mayor"
        '
        'LibroCajaBancosToolStripMenuItem
        '
        Me.LibroCajaBancosToolStripMenuItem.Name = "LibroCajaBancosToolStripMenuItem"
        Me.LibroCajaBancosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.LibroCajaBancosToolStripMenuItem.Text = "Libro Caja Bancos"
        '
        'LibroDiarioToolStripMenuItem2
        '
        Me.LibroDiarioToolStripMenuItem2.Name = "LibroDiarioToolStripMenuItem2"
        Me.LibroDiarioToolStripMenuItem2.Size = New System.Drawing.Size(222, 22)
        Me.LibroDiarioToolStripMenuItem2.Text = "Libro Diario"
        '
        'LibrosAuxiliaresToolStripMenuItem1
        '
        Me.LibrosAuxiliaresToolStripMenuItem1.Name = "LibrosAuxiliaresToolStripMenuItem1"
        Me.LibrosAuxiliaresToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.LibrosAuxiliaresToolStripMenuItem1.Text = "Libros Auxiliares"
        '
        'AnalisisDeCuentaToolStripMenuItem1
        '
        Me.AnalisisDeCuentaToolStripMenuItem1.Name = "AnalisisDeCuentaToolStripMenuItem1"
        Me.AnalisisDeCuentaToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.AnalisisDeCuentaToolStripMenuItem1.Text = "Analisis de Cuenta"
        '
        'DocumentosCobrarToolStripMenuItem
        '
        Me.DocumentosCobrarToolStripMenuItem.Name = "DocumentosCobrarToolStripMenuItem"
        Me.DocumentosCobrarToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DocumentosCobrarToolStripMenuItem.Text = "Documentos por Cobrar"
        '
        'CorrelativoDeChequesToolStripMenuItem
        '
        Me.CorrelativoDeChequesToolStripMenuItem.Name = "CorrelativoDeChequesToolStripMenuItem"
        Me.CorrelativoDeChequesToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CorrelativoDeChequesToolStripMenuItem.Text = "Correlativo de Cheques"
        '
        'DeclaracionesYCertificadosToolStripMenuItem
        '
        Me.DeclaracionesYCertificadosToolStripMenuItem.Name = "DeclaracionesYCertificadosToolStripMenuItem"
        Me.DeclaracionesYCertificadosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DeclaracionesYCertificadosToolStripMenuItem.Text = "Declaraciones y Certificados"
        '
        'SaldoBancosXCRToolStripMenuItem
        '
        Me.SaldoBancosXCRToolStripMenuItem.Name = "SaldoBancosXCRToolStripMenuItem"
        Me.SaldoBancosXCRToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.SaldoBancosXCRToolStripMenuItem.Text = "Saldo Bancos x CR"
    End Sub
End Class
