Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormECompraDocEdit
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields unhooks every
    ''' Handles-clause handler from the old control and hooks it to the new one. Setting a field to
    ''' Nothing silently stops its events.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdGuia As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroGuia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaRecurso2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaRecurso1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboLineaExenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtCuentaContable As System.Windows.Forms.TextBox
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalCosto As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PanelImpuesto As System.Windows.Forms.Panel
    Friend WithEvents TxtImpuestoPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaImpCuentaA As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtImpuestoCuenta As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaImpCuenta As System.Windows.Forms.Button
    Friend WithEvents TxtImpuestoValor As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboImpuestoRecupera As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtImpuestoTipo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaImpuesto As System.Windows.Forms.Button
    Friend WithEvents PanelAreaPartida As System.Windows.Forms.Panel
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents ComboConImpEspecifico As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelBodega As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaBodega As System.Windows.Forms.Button
    Friend WithEvents TxtBodega As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCantMinima As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label

    'Buscar
    Friend WithEvents PanelBusqueda As System.Windows.Forms.Panel
    Friend WithEvents ComboTipoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ComboObra1 As System.Windows.Forms.ComboBox
    Friend WithEvents DTPHasta1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoAprobado1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBuscar1 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSolicita1 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonSeleccionar1 As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo1 As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar1 As System.Windows.Forms.Button
    Friend WithEvents PanelBusqueda2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Grid columns are also WithEvents fields. Inside this class, plain names such as Total,
    ''' Nombre or Moneda refer to these columns.
    ''' </summary>
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipodoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Solicita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' As Public fields without initializers, these start empty and are meant to be set from
    ''' outside the form.
    ''' </summary>
    Public MOD_AccionActual As String 'MODIFICAR / AGREGAR
    ''' <summary>
    ''' Declared as Object, so with Option Strict Off any key type can be stored and late-bound, and
    ''' a type mismatch only shows up at run time.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public xclasedoc As String
    ''' <summary>
    ''' Unlike VB6, a VB.NET Dim list with one trailing As gives every name that type, so all four
    ''' of these are Long and start at 0.
    ''' </summary>
    Public wcambio, wcambioamonedaemp, widper, widlibrocabeza As Long
    ''' <summary>
    ''' All four names here are String and start as Nothing, not as an empty string, until something
    ''' assigns them.
    ''' </summary>
    Public wclasedoc, wtipodoc, wmoneda, westadoaprobado As String
    ''' <summary>
    ''' A Long field defaults to 0, so a key of 0 cannot be told apart from one that was never set.
    ''' </summary>
    Public KeyBuscar As Long
    Public xtipodoc As String

End Class
