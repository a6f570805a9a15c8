Imports Newtonsoft.Json
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.VisualBasic.FileIO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEFichaImporta
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FTermContrato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FContratoVig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FInicioContra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CertSueldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CertHono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CerHonSA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreAreaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartidaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoTrabajador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodAfp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodAfpPrevired As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIsapre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIsaprePrev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CAFP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodCaja As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodCajaPrev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AfiliadoVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcenPTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AfiliadoVoluntario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutPagadorSub As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PagadorSubsidio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoPlazoContrato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cresultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DerechoSegCesantia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CotVolInp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustTasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustNumPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustHasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TramoAsigFam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MayorEdad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContratoAdicional As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentralizaGeneral As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TrabajadorJoven As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IngresoVacaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FhastaVacaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasCorridoVaca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasVacaCorre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasVacaTomados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoDiasVaca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EsContratoAdicional As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCargas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cgratificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estratero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidad2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents afpsc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codafpsc As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these Private fields, and without WithEvents no Handles clause can
    ''' attach to them. Both hold Nothing until code in the class assigns them, so any member that
    ''' reads them earlier fails with a NullReferenceException.
    ''' </summary>
    Dim Binding As BindingSource
    ''' <summary>
    ''' tableFichas and Binding are separate references. Assigning a new DataTable here changes
    ''' nothing a BindingSource already points at unless its DataSource is set again.
    ''' </summary>
    Dim tableFichas As DataTable
End Class
