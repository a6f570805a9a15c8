Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents UtilidadesDeAvanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AprobacionDeInicPartidaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvanceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvanceConPorGastarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaIntroducciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemuneracionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodINEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtributosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstudiosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IPCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetalleBilletesYMonedasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MutualesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CausalesFiniquitoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoEntragaValeVistaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AreaDeTrabajoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoEfectivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemuneracionesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValoresDelMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpuestoUnicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents INGRESOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeloDeCálculoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposParaBalanceClasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraBalancesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesPorPantallaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceGeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnálisisDeCuentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PagosMasivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mov2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroMayorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
