Partial Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblSuma As System.Windows.Forms.Label
    Friend WithEvents TxtSumaDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaMoneda As System.Windows.Forms.Button
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaFormaPago As System.Windows.Forms.Button
    Friend WithEvents TxtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreSucursal As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents TxtAtencion As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaAtencion As System.Windows.Forms.Button
    Friend WithEvents TxtIdAtencion As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents NombreID As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtSolicita As System.Windows.Forms.TextBox
    Friend WithEvents DTPFechaVence As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents TxtSucursal As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTipoDoc As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUbic As System.Windows.Forms.Button
    Friend WithEvents TxtUbicDocto As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstadoDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdLibroCabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblTotales As System.Windows.Forms.Label
    Friend WithEvents TxtDocCanc As System.Windows.Forms.TextBox
    Friend WithEvents LblGuia As System.Windows.Forms.Label
    Friend WithEvents ButtonEditarNroDoc As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleT1_1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT2_16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleT3_1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleT3_2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleT3_3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleT3_4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleT3_5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleT3_6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LblSuma = New System.Windows.Forms.Label
        Me.TxtIvaRet = New System.Windows.Forms.TextBox
        Me.TxtEspecifico = New System.Windows.Forms.TextBox
        Me.LblTotal = New System.Windows.Forms.Label
        Me.TxtIva = New System.Windows.Forms.TextBox
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.TxtNeto = New System.Windows.Forms.TextBox
        Me.TxtExento = New System.Windows.Forms.TextBox
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonRepartirLinea = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.ButtonVerGuia = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.TxtIvaCredito = New System.Windows.Forms.TextBox
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.TxtMes = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.LblNroRef = New System.Windows.Forms.Label
        Me.TxtNroRef = New System.Windows.Forms.TextBox
        Me.LblTipoRef = New System.Windows.Forms.Label
        Me.ComboTipoRef = New System.Windows.Forms.ComboBox
        Me.RadioButtonMaq = New System.Windows.Forms.RadioButton
        Me.RadioButtonEP = New System.Windows.Forms.RadioButton
        Me.RadioButtonREP = New System.Windows.Forms.RadioButton
        Me.RadioButtonAEP = New System.Windows.Forms.RadioButton
        Me.RadioButtonOC = New System.Windows.Forms.RadioButton
        Me.RadioButtonCPU = New System.Windows.Forms.RadioButton
        Me.RadioButtonGD = New System.Windows.Forms.RadioButton
        Me.ButtonAyudaUbic = New System.Windows.Forms.Button
        Me.TxtUbicDocto = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button
        Me.TxtFormaPago = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.TxtNroDoc = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker
        Me.TxtConvMoneda = New System.Windows.Forms.TextBox
        Me.PanelEditarNro = New System.Windows.Forms.Panel
        Me.TxtIdRef = New System.Windows.Forms.TextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ButtonSalirNro = New System.Windows.Forms.Button
        Me.ButtonGrabarNro = New System.Windows.Forms.Button
        Me.ComboTipoDocNro = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtNroDocNro = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblConvMoneda = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PanelCambioMoneda = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.TxtNuevoCambio = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabarNuevaMoneda = New System.Windows.Forms.Button
        Me.TxtNuevaMoneda = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.LblTipoDoc = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtTotalDoc = New System.Windows.Forms.TextBox
        Me.LblGuia = New System.Windows.Forms.Label
        Me.TxtDocCanc = New System.Windows.Forms.TextBox
        Me.TxtIdLibroCabeza = New System.Windows.Forms.TextBox
        Me.TxtSolicita = New System.Windows.Forms.TextBox
        Me.TxtNombreSucursal = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtAtencion = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button
        Me.TxtIdAtencion = New System.Windows.Forms.TextBox
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtSucursal = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.IdDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdGuia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecioMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LineaExenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImpuestoTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImpuestoRecupera = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImpuestoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImpuestoPorc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImpuestoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalCosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bodega = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonActCompra = New System.Windows.Forms.Button
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstadoDoc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblTotales = New System.Windows.Forms.Label
        Me.ButtonEditarNroDoc = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonVerContab = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.ButtonEditarMoneda = New System.Windows.Forms.Button
        Me.ButtonAnular = New System.Windows.Forms.Button
        Me.PanelFacElectronica = New System.Windows.Forms.Panel
        Me.ButtonImprimirDTE = New System.Windows.Forms.Button
        Me.chkmailcedible = New System.Windows.Forms.CheckBox
        Me.btnenviardtemail = New System.Windows.Forms.Button
        Me.TxtIdDTECabeza = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.btn_dtetimbrar = New System.Windows.Forms.Button
        Me.btn_dtevalidaver = New System.Windows.Forms.Button
        Me.btn_verificasii = New System.Windows.Forms.Button
        Me.TxtEstadoDTE = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonTerminarGuia = New System.Windows.Forms.Button
        Me.btnverdte = New System.Windows.Forms.Button
        Me.LabelNCr = New System.Windows.Forms.Label
        Me.PanelParidadDoc = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.TxtParidad = New System.Windows.Forms.TextBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.BtnParidadAceptar = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDescuentos = New System.Windows.Forms.TextBox()
        Me.txtSubTotalCompra = New System.Windows.Forms.TextBox()
        Me.TxtNumerico3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtNumerico2 = New System.Windows.Forms.TextBox()
        Me.TxtNumerico1 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.DtpFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.DtpFecha2 = New System.Windows.Forms.DateTimePicker()
        Me.DtpFecha3 = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.TxtExento2 = New System.Windows.Forms.TextBox()
        Me.AliasDoc_Especifico2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.SubTotal = New System.Windows.Forms.Label()
        Me.TxtSubTotal = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtOtrosTributos2 = New System.Windows.Forms.TextBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.txtAliasDoc_Texto1 = New System.Windows.Forms.TextBox
        Me.AliasDoc_Texto1 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.AliasDoc_SubTotalPie = New System.Windows.Forms.Label
        Me.TxtSubTotalDet = New System.Windows.Forms.TextBox
        Me.AliasDoc_Especifico_B = New System.Windows.Forms.Label
        Me.AliasDoc_Especifico2_B = New System.Windows.Forms.Label
        Me.TxtEspecifico2_Det = New System.Windows.Forms.TextBox
        Me.TxtEspecifico_Det = New System.Windows.Forms.TextBox
        Me.AliasDoc_Exento2_B = New System.Windows.Forms.Label
        Me.Txt_Exento2_Det = New System.Windows.Forms.TextBox
        Me.AliasDoc_Exento_B = New System.Windows.Forms.Label
        Me.TxtExento_Det = New System.Windows.Forms.TextBox
        Me.AliasDoc_OtrosTributos2_B = New System.Windows.Forms.Label
        Me.TxrOtrosTributos2Det = New System.Windows.Forms.TextBox
        Me.AliasDoc_OtrosTributos_B = New System.Windows.Forms.Label
        Me.TxtOtrosTributosDet = New System.Windows.Forms.TextBox
        Me.AliasDoc_ImpRent_B = New System.Windows.Forms.Label
        Me.TxtRetImpRentaDet = New System.Windows.Forms.TextBox
        Me.AliasDoc_RetIVA_B = New System.Windows.Forms.Label
        Me.TxtIVARetDet = New System.Windows.Forms.TextBox
        Me.AliasDoc_CredIVA_B = New System.Windows.Forms.Label
        Me.TxtCredIVADet = New System.Windows.Forms.TextBox
        Me.AliasDoc_TotalIVA_B = New System.Windows.Forms.Label
        Me.TxtIVADet = New System.Windows.Forms.TextBox
        Me.AliasDoc_Afectos_B = New System.Windows.Forms.Label
        Me.TxtNetoDet = New System.Windows.Forms.TextBox
        Me.AliasDoc_Anticipo_B = New System.Windows.Forms.Label
        Me.txtAliasDoc_Anticipo_B = New System.Windows.Forms.TextBox
        Me.AliasDoc_Descuentos_B = New System.Windows.Forms.Label
        Me.TXTDescuentosDet = New System.Windows.Forms.TextBox
        Me.txtAliasDoc_Texto4 = New System.Windows.Forms.TextBox
        Me.txtAliasDoc_Texto3 = New System.Windows.Forms.TextBox
        Me.txtAliasDoc_Texto2 = New System.Windows.Forms.TextBox
        Me.AliasDoc_Texto4 = New System.Windows.Forms.Label
        Me.AliasDoc_Texto3 = New System.Windows.Forms.Label
        Me.AliasDoc_Texto2 = New System.Windows.Forms.Label
        Me.txtAliasDoc_Texto6 = New System.Windows.Forms.TextBox
        Me.txtAliasDoc_Texto5 = New System.Windows.Forms.TextBox
        Me.AliasDoc_Texto6 = New System.Windows.Forms.Label
        Me.AliasDoc_Texto5 = New System.Windows.Forms.Label
        Me.TxtEspecifico2 = New System.Windows.Forms.TextBox
        Me.AliasDoc_TotalIVA = New System.Windows.Forms.Label
        Me.AliasDoc_Especifico = New System.Windows.Forms.Label
        Me.AliasDoc_RetIVA = New System.Windows.Forms.Label
        Me.TxtRetImpRent = New System.Windows.Forms.TextBox
        Me.AliasDoc_ImpRent = New System.Windows.Forms.Label
        Me.AliasDoc_CredIVA = New System.Windows.Forms.Label
        Me.TxtOtrosTributos1 = New System.Windows.Forms.TextBox
        Me.AliasDoc_OtrosTributos = New System.Windows.Forms.Label
        Me.AliasDoc_OtrosTributos2 = New System.Windows.Forms.Label
        Me.Fecha1 = New System.Windows.Forms.Label
        Me.fecha2 = New System.Windows.Forms.Label
        Me.AliasDoc_Numerico1 = New System.Windows.Forms.Label
        Me.AliasDoc_numerico2 = New System.Windows.Forms.Label
        Me.txtAliasDoc_Numerico4 = New System.Windows.Forms.TextBox
        Me.AliasDoc_Numerico4 = New System.Windows.Forms.Label
        Me.txtAliasDoc_Numerico5 = New System.Windows.Forms.TextBox
        Me.AliasDoc_numerico3 = New System.Windows.Forms.Label
        Me.AliasDoc_Numerico5 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.AliasDoc_Exento = New System.Windows.Forms.Label
        Me.AliasDoc_Exento2 = New System.Windows.Forms.Label
        Me.AliasDoc_Afectos = New System.Windows.Forms.Label
        Me.AliasDoc_SubtotCompras = New System.Windows.Forms.Label
        Me.AliasDoc_Descuentos = New System.Windows.Forms.Label
        Me.AliasDoc_SumasCab = New System.Windows.Forms.Label
        Me.TxtSumasCab = New System.Windows.Forms.TextBox
        Me.AliasDoc_Anticipo = New System.Windows.Forms.Label
        Me.TxtAnticipos = New System.Windows.Forms.TextBox
        Me.PanelSumasCab = New System.Windows.Forms.Panel
        Me.PanelAnticiposCab = New System.Windows.Forms.Panel
        Me.PanelDescuentosCab = New System.Windows.Forms.Panel
        Me.PanelSubTotComprasCab = New System.Windows.Forms.Panel
        Me.PanelAfectosCab = New System.Windows.Forms.Panel
        Me.PanelExentoCab = New System.Windows.Forms.Panel
        Me.PanelExento2Cab = New System.Windows.Forms.Panel
        Me.PanelEspecificoCab = New System.Windows.Forms.Panel
        Me.PanelEspecifico2Cab = New System.Windows.Forms.Panel
        Me.PanelSubTotalFinalCab = New System.Windows.Forms.Panel
        Me.PanelTotalIvaCab = New System.Windows.Forms.Panel
        Me.PanelIvaCredCab = New System.Windows.Forms.Panel
        Me.PanelRetIvaCab = New System.Windows.Forms.Panel
        Me.PanelImpRentCab = New System.Windows.Forms.Panel
        Me.PanelOtrosTributosCab = New System.Windows.Forms.Panel
        Me.PanelOtrosTributos2Cab = New System.Windows.Forms.Panel
        Me.PanelOtrosTributos2 = New System.Windows.Forms.Panel
        Me.PanelOtrosTributos = New System.Windows.Forms.Panel
        Me.PanelimpRent = New System.Windows.Forms.Panel
        Me.PanelRetIva = New System.Windows.Forms.Panel
        Me.PanelCreditoIva = New System.Windows.Forms.Panel
        Me.PanelTotalIva = New System.Windows.Forms.Panel
        Me.PanelSuma = New System.Windows.Forms.Panel
        Me.PanelAnticipo = New System.Windows.Forms.Panel
        Me.PanelSubTotCompra = New System.Windows.Forms.Panel
        Me.PanelDescuentos = New System.Windows.Forms.Panel
        Me.PanelEspecifico = New System.Windows.Forms.Panel
        Me.PanelExentos2 = New System.Windows.Forms.Panel
        Me.PanelExentos = New System.Windows.Forms.Panel
        Me.PanelAfectos = New System.Windows.Forms.Panel
        Me.SubTotalPie = New System.Windows.Forms.Panel
        Me.PanelEspecifico2 = New System.Windows.Forms.Panel
        Me.PanelTotales = New System.Windows.Forms.FlowLayoutPanel
        Me.AliasDoc_SubtotCompras_B = New System.Windows.Forms.Label
        Me.TxtSubTotalCompraDet = New System.Windows.Forms.TextBox
        Me.AliasDoc_MontoBase = New Windows.Forms.Label
        Me.txtMontoBase = New Windows.Forms.TextBox
        Me.txtAnticiposGT = New Windows.Forms.TextBox
        Me.txtDescuentosGT = New Windows.Forms.TextBox
        Me.txtExento2GT = New Windows.Forms.TextBox
        Me.TxtEspecifico2GT = New Windows.Forms.TextBox
        Me.TxtSubTotalGT = New Windows.Forms.TextBox
        Me.TxtIVACreditoGT = New Windows.Forms.TextBox
        Me.TxtOtrosTributos1GT = New Windows.Forms.TextBox
        Me.TxtOtrosTributos2GT = New Windows.Forms.TextBox
        Me.btnAbrePopUp = New Windows.Forms.Button
        Me.PopUpTotales = New Windows.Forms.Panel
        Me.PanelSumasCabGT = New Windows.Forms.Panel
        Me.AliasDoc_SumasCabGT = New Windows.Forms.Label
        Me.txtSumasCabGT = New Windows.Forms.TextBox
        Me.txtTotalGT = New Windows.Forms.TextBox
        Me.PanelEspecificoCabGT = New Windows.Forms.Panel
        Me.txtEspecificoGT = New Windows.Forms.TextBox
        Me.AliasDoc_EspecificoGT = New Windows.Forms.Label
        Me.PanelExentoCabGT = New Windows.Forms.Panel
        Me.txtExentoGT = New Windows.Forms.TextBox
        Me.AliasDoc_ExentoGT = New Windows.Forms.Label
        Me.txtBaseGT = New Windows.Forms.TextBox
        Me.PanelAfectoCabGT = New Windows.Forms.Panel
        Me.txtNetoGT = New Windows.Forms.TextBox
        Me.AliasDoc_AfectosGT = New Windows.Forms.Label
        Me.PanelTotalIVACabGT = New Windows.Forms.Panel
        Me.txtIVAGT = New Windows.Forms.TextBox
        Me.AliasDoc_TotalIVAGT = New Windows.Forms.Label
        Me.PanelRetIVACabGT = New Windows.Forms.Panel
        Me.txtIVARetGT = New Windows.Forms.TextBox
        Me.AliasDoc_RetIVAGT = New Windows.Forms.Label
        Me.PanelImpRentCabGT = New Windows.Forms.Panel
        Me.txtRetImpRentGT = New Windows.Forms.TextBox
        Me.AliasDoc_ImpRentGT = New Windows.Forms.Label
        Me.txtAPagarGT = New Windows.Forms.TextBox
        Me.btnCierraPopUp = New Windows.Forms.Button
        Me.btnSalirPopUp = New Windows.Forms.Button
        Me.TxtSumaDet = New System.Windows.Forms.TextBox
        Me.NombreID = New System.Windows.Forms.Label
        Me.PanelISRAPagar = New System.Windows.Forms.Panel
        Me.txtApagar = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelEditarNro.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCambioMoneda.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFacElectronica.SuspendLayout()
        Me.PanelParidadDoc.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTotales.Controls.Add(Me.LblSuma)
        Me.LblSuma.AutoSize = True
        Me.LblSuma.Location = New System.Drawing.Point(10, 6)
        Me.LblSuma.Name = "LblSuma"
        Me.LblSuma.Size = New System.Drawing.Size(34, 13)
        Me.LblSuma.TabIndex = 32
        Me.LblSuma.Text = "Suma"
        Me.TxtIvaRet.Location = New System.Drawing.Point(845, 128)
        Me.TxtIvaRet.MaxLength = 15
        Me.TxtIvaRet.Name = "TxtIvaRet"
        Me.TxtIvaRet.Size = New System.Drawing.Size(85, 20)
        Me.TxtIvaRet.TabIndex = 31
        Me.TxtIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtEspecifico.Location = New System.Drawing.Point(845, 77)
        Me.TxtEspecifico.MaxLength = 15
        Me.TxtEspecifico.Name = "TxtEspecifico"
        Me.TxtEspecifico.Size = New System.Drawing.Size(85, 20)
        Me.TxtEspecifico.TabIndex = 50
        Me.TxtEspecifico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Location = New System.Drawing.Point(758, 180)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(31, 13)
        Me.LblTotal.TabIndex = 42
        Me.LblTotal.Text = "Total"
        Me.TxtIva.Location = New System.Drawing.Point(845, 102)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtIva.TabIndex = 30
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal.Location = New System.Drawing.Point(845, 177)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotal.TabIndex = 50
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNeto.Location = New System.Drawing.Point(845, 30)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNeto.TabIndex = 28
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExento.Location = New System.Drawing.Point(845, 53)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(85, 20)
        Me.TxtExento.TabIndex = 29
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ButtonEnviar.Location = New System.Drawing.Point(1038, 56)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 26
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(399, 56)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 23
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        Me.ButtonNotas.Location = New System.Drawing.Point(329, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 22
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonRepartirLinea)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1096, 334)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(123, 226)
        Me.PanelRecursos.TabIndex = 137
        Me.ButtonRepartirLinea.Location = New System.Drawing.Point(7, 136)
        Me.ButtonRepartirLinea.Name = "ButtonRepartirLinea"
        Me.ButtonRepartirLinea.Size = New System.Drawing.Size(107, 27)
        Me.ButtonRepartirLinea.TabIndex = 16
        Me.ButtonRepartirLinea.Text = "Repartir Linea"
        Me.ButtonRepartirLinea.UseVisualStyleBackColor = True
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(6, 89)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(107, 25)
        Me.ButtonRecBorrar.TabIndex = 15
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        Me.ButtonRecEditar.Location = New System.Drawing.Point(6, 60)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(107, 25)
        Me.ButtonRecEditar.TabIndex = 14
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        Me.ButtonRecNueva.Location = New System.Drawing.Point(6, 12)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(107, 42)
        Me.ButtonRecNueva.TabIndex = 13
        Me.ButtonRecNueva.Text = "Desde Guía"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        Me.ButtonVerGuia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVerGuia.Location = New System.Drawing.Point(1104, 566)
        Me.ButtonVerGuia.Name = "ButtonVerGuia"
        Me.ButtonVerGuia.Size = New System.Drawing.Size(107, 24)
        Me.ButtonVerGuia.TabIndex = 19
        Me.ButtonVerGuia.Text = "Ver Guia/OC/Maq"
        Me.ButtonVerGuia.UseVisualStyleBackColor = True
        Me.ButtonVerGuia.Visible = False
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtIvaCredito)
        Me.PanelCabeza.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.TxtMes)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.LblNroRef)
        Me.PanelCabeza.Controls.Add(Me.TxtNroRef)
        Me.PanelCabeza.Controls.Add(Me.LblTipoRef)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoRef)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonMaq)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonEP)
        Me.PanelCabeza.Controls.Add(Me.TxtIvaRet)
        Me.PanelCabeza.Controls.Add(Me.LblTotal)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonREP)
        Me.PanelCabeza.Controls.Add(Me.TxtIva)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonAEP)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal)
        Me.PanelCabeza.Controls.Add(Me.TxtEspecifico)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonOC)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonCPU)
        Me.PanelCabeza.Controls.Add(Me.RadioButtonGD)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUbic)
        Me.PanelCabeza.Controls.Add(Me.TxtNeto)
        Me.PanelCabeza.Controls.Add(Me.TxtUbicDocto)
        Me.PanelCabeza.Controls.Add(Me.TxtExento)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelCabeza.Controls.Add(Me.TxtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroDoc)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdCabeza)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Location = New System.Drawing.Point(14, 119)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(954, 204)
        Me.PanelCabeza.TabIndex = 7
        Me.TxtIvaCredito.Location = New System.Drawing.Point(845, 153)
        Me.TxtIvaCredito.MaxLength = 15
        Me.TxtIvaCredito.Name = "TxtIvaCredito"
        Me.TxtIvaCredito.Size = New System.Drawing.Size(85, 20)
        Me.TxtIvaCredito.TabIndex = 618
        Me.TxtIvaCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(625, 89)
        Me.TxtCambioAMonedaEmp.MaxLength = 15
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(93, 20)
        Me.TxtCambioAMonedaEmp.TabIndex = 615
        Me.TxtCambioAMonedaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(555, 91)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 616
        Me.Label33.Text = "CambioEmp"
        Me.TxtAno.Location = New System.Drawing.Point(568, 168)
        Me.TxtAno.MaxLength = 15
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(52, 20)
        Me.TxtAno.TabIndex = 454
        Me.TxtAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtMes.Location = New System.Drawing.Point(529, 168)
        Me.TxtMes.MaxLength = 15
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.ReadOnly = True
        Me.TxtMes.Size = New System.Drawing.Size(33, 20)
        Me.TxtMes.TabIndex = 453
        Me.TxtMes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(402, 171)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(122, 13)
        Me.Label14.TabIndex = 452
        Me.Label14.Text = "Año/Mes Libro Contable"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 183
        Me.Label18.Text = "F.Recepción"
        Me.LblNroRef.AutoSize = True
        Me.LblNroRef.Location = New System.Drawing.Point(257, 173)
        Me.LblNroRef.Name = "LblNroRef"
        Me.LblNroRef.Size = New System.Drawing.Size(19, 13)
        Me.LblNroRef.TabIndex = 181
        Me.LblNroRef.Text = "N°"
        Me.TxtNroRef.Location = New System.Drawing.Point(276, 169)
        Me.TxtNroRef.MaxLength = 15
        Me.TxtNroRef.Name = "TxtNroRef"
        Me.TxtNroRef.Size = New System.Drawing.Size(79, 20)
        Me.TxtNroRef.TabIndex = 180
        Me.TxtNroRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LblTipoRef.AutoSize = True
        Me.LblTipoRef.Location = New System.Drawing.Point(19, 171)
        Me.LblTipoRef.Name = "LblTipoRef"
        Me.LblTipoRef.Size = New System.Drawing.Size(59, 13)
        Me.LblTipoRef.TabIndex = 179
        Me.LblTipoRef.Text = "Referencia"
        Me.ComboTipoRef.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTipoRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoRef.FormattingEnabled = True
        Me.ComboTipoRef.Location = New System.Drawing.Point(85, 168)
        Me.ComboTipoRef.Name = "ComboTipoRef"
        Me.ComboTipoRef.Size = New System.Drawing.Size(161, 21)
        Me.ComboTipoRef.TabIndex = 178
        Me.RadioButtonMaq.AutoSize = True
        Me.RadioButtonMaq.Location = New System.Drawing.Point(811, 7)
        Me.RadioButtonMaq.Name = "RadioButtonMaq"
        Me.RadioButtonMaq.Size = New System.Drawing.Size(123, 17)
        Me.RadioButtonMaq.TabIndex = 176
        Me.RadioButtonMaq.TabStop = True
        Me.RadioButtonMaq.Text = "Segun Liquidac.Maq"
        Me.RadioButtonMaq.UseVisualStyleBackColor = True
        Me.RadioButtonEP.AutoSize = True
        Me.RadioButtonEP.Location = New System.Drawing.Point(458, 7)
        Me.RadioButtonEP.Name = "RadioButtonEP"
        Me.RadioButtonEP.Size = New System.Drawing.Size(94, 17)
        Me.RadioButtonEP.TabIndex = 172
        Me.RadioButtonEP.TabStop = True
        Me.RadioButtonEP.Text = "Segun E.Pago"
        Me.RadioButtonEP.UseVisualStyleBackColor = True
        Me.RadioButtonREP.AutoSize = True
        Me.RadioButtonREP.Location = New System.Drawing.Point(681, 7)
        Me.RadioButtonREP.Name = "RadioButtonREP"
        Me.RadioButtonREP.Size = New System.Drawing.Size(125, 17)
        Me.RadioButtonREP.TabIndex = 171
        Me.RadioButtonREP.TabStop = True
        Me.RadioButtonREP.Text = "Segun Retencion EP"
        Me.RadioButtonREP.UseVisualStyleBackColor = True
        Me.RadioButtonAEP.AutoSize = True
        Me.RadioButtonAEP.Location = New System.Drawing.Point(558, 7)
        Me.RadioButtonAEP.Name = "RadioButtonAEP"
        Me.RadioButtonAEP.Size = New System.Drawing.Size(118, 17)
        Me.RadioButtonAEP.TabIndex = 170
        Me.RadioButtonAEP.TabStop = True
        Me.RadioButtonAEP.Text = "Segun Adelanto EP"
        Me.RadioButtonAEP.UseVisualStyleBackColor = True
        Me.RadioButtonOC.AutoSize = True
        Me.RadioButtonOC.Location = New System.Drawing.Point(8, 7)
        Me.RadioButtonOC.Name = "RadioButtonOC"
        Me.RadioButtonOC.Size = New System.Drawing.Size(162, 17)
        Me.RadioButtonOC.TabIndex = 169
        Me.RadioButtonOC.TabStop = True
        Me.RadioButtonOC.Text = "Segun O.Compra/NC x Cant."
        Me.RadioButtonOC.UseVisualStyleBackColor = True
        Me.RadioButtonCPU.AutoSize = True
        Me.RadioButtonCPU.Location = New System.Drawing.Point(299, 7)
        Me.RadioButtonCPU.Name = "RadioButtonCPU"
        Me.RadioButtonCPU.Size = New System.Drawing.Size(151, 17)
        Me.RadioButtonCPU.TabIndex = 166
        Me.RadioButtonCPU.TabStop = True
        Me.RadioButtonCPU.Text = "Por Cambio Precio Unitario"
        Me.RadioButtonCPU.UseVisualStyleBackColor = True
        Me.RadioButtonGD.AutoSize = True
        Me.RadioButtonGD.Location = New System.Drawing.Point(176, 7)
        Me.RadioButtonGD.Name = "RadioButtonGD"
        Me.RadioButtonGD.Size = New System.Drawing.Size(119, 17)
        Me.RadioButtonGD.TabIndex = 165
        Me.RadioButtonGD.TabStop = True
        Me.RadioButtonGD.Text = "Segun G.Despacho"
        Me.RadioButtonGD.UseVisualStyleBackColor = True
        Me.ButtonAyudaUbic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUbic.Location = New System.Drawing.Point(661, 111)
        Me.ButtonAyudaUbic.Name = "ButtonAyudaUbic"
        Me.ButtonAyudaUbic.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUbic.TabIndex = 10
        Me.ButtonAyudaUbic.Text = "?"
        Me.ButtonAyudaUbic.UseVisualStyleBackColor = True
        Me.ButtonAyudaUbic.Visible = False
        Me.TxtUbicDocto.Location = New System.Drawing.Point(459, 111)
        Me.TxtUbicDocto.Name = "TxtUbicDocto"
        Me.TxtUbicDocto.ReadOnly = True
        Me.TxtUbicDocto.Size = New System.Drawing.Size(196, 20)
        Me.TxtUbicDocto.TabIndex = 50
        Me.TxtUbicDocto.Visible = False
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(376, 116)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 13)
        Me.Label28.TabIndex = 157
        Me.Label28.Text = "Ubic.Doct."
        Me.Label28.Visible = False
        Me.TxtCambio.Location = New System.Drawing.Point(459, 89)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(87, 20)
        Me.TxtCambio.TabIndex = 9
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(376, 92)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Cambio"
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(661, 64)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 8
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        Me.TxtMoneda.Location = New System.Drawing.Point(459, 64)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(196, 20)
        Me.TxtMoneda.TabIndex = 50
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(376, 67)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Moneda"
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(661, 41)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 7
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        Me.TxtFormaPago.Location = New System.Drawing.Point(459, 41)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(196, 20)
        Me.TxtFormaPago.TabIndex = 50
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(376, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Forma de Pago"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descrip."
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(340, 86)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 4
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        Me.TxtNombre.Location = New System.Drawing.Point(87, 113)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(273, 20)
        Me.TxtNombre.TabIndex = 50
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Nombre"
        Me.TxtRut.Location = New System.Drawing.Point(244, 87)
        Me.TxtRut.MaxLength = 10
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(89, 20)
        Me.TxtRut.TabIndex = 3
        Me.TxtIdPer.Location = New System.Drawing.Point(244, 87)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(244, 62)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(115, 20)
        Me.DTPFechaVence.TabIndex = 1
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(88, 63)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(94, 20)
        Me.DTPFechaDoc.TabIndex = 0
        Me.TxtDescripcion.Location = New System.Drawing.Point(87, 142)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(592, 20)
        Me.TxtDescripcion.TabIndex = 6
        Me.TxtNroDoc.Location = New System.Drawing.Point(87, 88)
        Me.TxtNroDoc.MaxLength = 15
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroDoc.TabIndex = 2
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emisión"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(188, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "NºDoct."
        Me.TxtIdCabeza.Location = New System.Drawing.Point(77, 88)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdCabeza.TabIndex = 125
        Me.TxtIdCabeza.Visible = False
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(88, 36)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(94, 20)
        Me.DTPFEmision.TabIndex = 182
        Me.TxtConvMoneda.Location = New System.Drawing.Point(876, 91)
        Me.TxtConvMoneda.MaxLength = 15
        Me.TxtConvMoneda.Name = "TxtConvMoneda"
        Me.TxtConvMoneda.ReadOnly = True
        Me.TxtConvMoneda.Size = New System.Drawing.Size(87, 20)
        Me.TxtConvMoneda.TabIndex = 173
        Me.TxtConvMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtConvMoneda.Visible = False
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.TxtIdRef)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelEditarNro.Controls.Add(Me.ComboTipoDocNro)
        Me.PanelEditarNro.Controls.Add(Me.Label11)
        Me.PanelEditarNro.Controls.Add(Me.TxtNroDocNro)
        Me.PanelEditarNro.Controls.Add(Me.Label10)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox1)
        Me.PanelEditarNro.Location = New System.Drawing.Point(494, 396)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(421, 182)
        Me.PanelEditarNro.TabIndex = 175
        Me.PanelEditarNro.Visible = False
        Me.TxtIdRef.Location = New System.Drawing.Point(202, 95)
        Me.TxtIdRef.MaxLength = 15
        Me.TxtIdRef.Name = "TxtIdRef"
        Me.TxtIdRef.ReadOnly = True
        Me.TxtIdRef.Size = New System.Drawing.Size(17, 20)
        Me.TxtIdRef.TabIndex = 183
        Me.TxtIdRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdRef.Visible = False
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(379, 3)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(330, 118)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Grabar"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        Me.ComboTipoDocNro.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTipoDocNro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDocNro.FormattingEnabled = True
        Me.ComboTipoDocNro.Location = New System.Drawing.Point(107, 63)
        Me.ComboTipoDocNro.Name = "ComboTipoDocNro"
        Me.ComboTipoDocNro.Size = New System.Drawing.Size(218, 21)
        Me.ComboTipoDocNro.TabIndex = 178
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(44, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "Tipo Doct."
        Me.TxtNroDocNro.Location = New System.Drawing.Point(107, 95)
        Me.TxtNroDocNro.MaxLength = 15
        Me.TxtNroDocNro.Name = "TxtNroDocNro"
        Me.TxtNroDocNro.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroDocNro.TabIndex = 175
        Me.TxtNroDocNro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "NºDoct."
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.Location = New System.Drawing.Point(76, 35)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(231, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Indique el Tipo y Nº de Nota de Crédito"
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox1.TabIndex = 181
        Me.PictureBox1.TabStop = False
        Me.PanelCambioMoneda.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelCambioMoneda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCambioMoneda.Controls.Add(Me.Button2)
        Me.PanelCambioMoneda.Controls.Add(Me.PictureBox7)
        Me.PanelCambioMoneda.Controls.Add(Me.Button4)
        Me.PanelCambioMoneda.Controls.Add(Me.TxtNuevoCambio)
        Me.PanelCambioMoneda.Controls.Add(Me.Label20)
        Me.PanelCambioMoneda.Controls.Add(Me.PictureBox8)
        Me.PanelCambioMoneda.Controls.Add(Me.ButtonGrabarNuevaMoneda)
        Me.PanelCambioMoneda.Controls.Add(Me.TxtNuevaMoneda)
        Me.PanelCambioMoneda.Controls.Add(Me.lbl)
        Me.PanelCambioMoneda.Controls.Add(Me.Label19)
        Me.PanelCambioMoneda.Location = New System.Drawing.Point(147, 389)
        Me.PanelCambioMoneda.Name = "PanelCambioMoneda"
        Me.PanelCambioMoneda.Size = New System.Drawing.Size(316, 182)
        Me.PanelCambioMoneda.TabIndex = 407
        Me.PanelCambioMoneda.Visible = False
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(271, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(31, 20)
        Me.Button2.TabIndex = 180
        Me.Button2.Text = "X"
        Me.Button2.UseVisualStyleBackColor = False
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox7.TabIndex = 181
        Me.PictureBox7.TabStop = False
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(218, 63)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 19)
        Me.Button4.TabIndex = 185
        Me.Button4.Text = "?"
        Me.Button4.UseVisualStyleBackColor = True
        Me.TxtNuevoCambio.Location = New System.Drawing.Point(121, 89)
        Me.TxtNuevoCambio.MaxLength = 15
        Me.TxtNuevoCambio.Name = "TxtNuevoCambio"
        Me.TxtNuevoCambio.Size = New System.Drawing.Size(89, 20)
        Me.TxtNuevoCambio.TabIndex = 183
        Me.TxtNuevoCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNuevoCambio.Visible = False
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(21, 93)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 13)
        Me.Label20.TabIndex = 184
        Me.Label20.Text = "Cambio"
        Me.Label20.Visible = False
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox8.TabIndex = 182
        Me.PictureBox8.TabStop = False
        Me.ButtonGrabarNuevaMoneda.Location = New System.Drawing.Point(236, 115)
        Me.ButtonGrabarNuevaMoneda.Name = "ButtonGrabarNuevaMoneda"
        Me.ButtonGrabarNuevaMoneda.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarNuevaMoneda.TabIndex = 179
        Me.ButtonGrabarNuevaMoneda.Text = "Grabar"
        Me.ButtonGrabarNuevaMoneda.UseVisualStyleBackColor = True
        Me.TxtNuevaMoneda.Location = New System.Drawing.Point(121, 62)
        Me.TxtNuevaMoneda.MaxLength = 15
        Me.TxtNuevaMoneda.Name = "TxtNuevaMoneda"
        Me.TxtNuevaMoneda.Size = New System.Drawing.Size(89, 20)
        Me.TxtNuevaMoneda.TabIndex = 175
        Me.TxtNuevaMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(21, 66)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(81, 13)
        Me.lbl.TabIndex = 176
        Me.lbl.Text = "Nueva Moneda"
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(21, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 13)
        Me.Label19.TabIndex = 174
        Me.Label19.Text = "Cambio de Moneda"
        Me.ComboTipoDoc.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(104, 92)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(272, 21)
        Me.ComboTipoDoc.TabIndex = 166
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoDoc.Location = New System.Drawing.Point(41, 95)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(67, 13)
        Me.LblTipoDoc.TabIndex = 152
        Me.LblTipoDoc.Text = "Tipo Doct."
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(761, 633)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 155
        Me.Label27.Text = "Total Doct."
        Me.Label27.Visible = False
        Me.TxtTotalDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtTotalDoc.Location = New System.Drawing.Point(816, 633)
        Me.TxtTotalDoc.MaxLength = 15
        Me.TxtTotalDoc.Name = "TxtTotalDoc"
        Me.TxtTotalDoc.Size = New System.Drawing.Size(89, 20)
        Me.TxtTotalDoc.TabIndex = 5
        Me.TxtTotalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalDoc.Visible = False
        Me.LblGuia.AutoSize = True
        Me.LblGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGuia.Location = New System.Drawing.Point(10, 73)
        Me.LblGuia.Name = "LblGuia"
        Me.LblGuia.Size = New System.Drawing.Size(197, 13)
        Me.LblGuia.TabIndex = 165
        Me.LblGuia.Text = "Documentos que cancelan la guía"
        Me.TxtDocCanc.Enabled = False
        Me.TxtDocCanc.Location = New System.Drawing.Point(6, 89)
        Me.TxtDocCanc.MaxLength = 15
        Me.TxtDocCanc.Name = "TxtDocCanc"
        Me.TxtDocCanc.ReadOnly = True
        Me.TxtDocCanc.Size = New System.Drawing.Size(152, 20)
        Me.TxtDocCanc.TabIndex = 155
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(192, 5)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.ReadOnly = True
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(24, 20)
        Me.TxtIdLibroCabeza.TabIndex = 162
        Me.TxtIdLibroCabeza.Visible = False
        Me.TxtSolicita.Location = New System.Drawing.Point(445, 415)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(155, 20)
        Me.TxtSolicita.TabIndex = 6
        Me.TxtSolicita.Visible = False
        Me.TxtNombreSucursal.Location = New System.Drawing.Point(508, 389)
        Me.TxtNombreSucursal.MaxLength = 100
        Me.TxtNombreSucursal.Name = "TxtNombreSucursal"
        Me.TxtNombreSucursal.ReadOnly = True
        Me.TxtNombreSucursal.Size = New System.Drawing.Size(155, 20)
        Me.TxtNombreSucursal.TabIndex = 139
        Me.TxtNombreSucursal.Visible = False
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(380, 389)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Sucursal"
        Me.Label9.Visible = False
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(380, 418)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Solicita"
        Me.Label12.Visible = False
        Me.TxtAtencion.Location = New System.Drawing.Point(532, 363)
        Me.TxtAtencion.Name = "TxtAtencion"
        Me.TxtAtencion.ReadOnly = True
        Me.TxtAtencion.Size = New System.Drawing.Size(155, 20)
        Me.TxtAtencion.TabIndex = 137
        Me.TxtAtencion.Visible = False
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(508, 364)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 5
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        Me.ButtonAyudaAtencion.Visible = False
        Me.TxtIdAtencion.Location = New System.Drawing.Point(445, 364)
        Me.TxtIdAtencion.Name = "TxtIdAtencion"
        Me.TxtIdAtencion.ReadOnly = True
        Me.TxtIdAtencion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAtencion.TabIndex = 135
        Me.TxtIdAtencion.Visible = False
        Me.TxtObra.Location = New System.Drawing.Point(95, 3)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 50
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(27, 7)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        Me.TxtSucursal.Location = New System.Drawing.Point(445, 389)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.ReadOnly = True
        Me.TxtSucursal.Size = New System.Drawing.Size(57, 20)
        Me.TxtSucursal.TabIndex = 141
        Me.TxtSucursal.Visible = False
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(25, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 135
        Me.LblAccion.Text = "Accion"
        Me.ButtonEliminar.Location = New System.Drawing.Point(98, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 20
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Location = New System.Drawing.Point(240, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 21
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Location = New System.Drawing.Point(29, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 19
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonEditar.Location = New System.Drawing.Point(958, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 25
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Location = New System.Drawing.Point(1115, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 12
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle, Me.IdGuia, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Factor, Me.Cantidad, Me.PrecioMoneda, Me.Precio, Me.DescDet, Me.SubTot, Me.Notas, Me.ConStock, Me.CodigoArea, Me.Partida, Me.IdDet, Me.NombrePartida, Me.LineaExenta, Me.CResultado, Me.CuentaContable, Me.ImpuestoTipo, Me.ImpuestoRecupera, Me.ImpuestoValor, Me.ImpuestoPorc, Me.ImpuestoCuenta, Me.TotalCosto, Me.Bodega})
        Me.DGVRecursos.Location = New System.Drawing.Point(12, 328)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.Size = New System.Drawing.Size(1076, 293)
        Me.DGVRecursos.TabIndex = 27
        Me.IdDetalle.DataPropertyName = "IdDetalle"
        Me.IdDetalle.HeaderText = "IdDetalle"
        Me.IdDetalle.Name = "IdDetalle"
        Me.IdDetalle.ReadOnly = True
        Me.IdDetalle.Visible = False
        Me.IdGuia.DataPropertyName = "IdGuia"
        Me.IdGuia.HeaderText = "IdGuia"
        Me.IdGuia.Name = "IdGuia"
        Me.IdGuia.ReadOnly = True
        Me.IdGuia.Visible = False
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 80
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 340
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "U.Emb."
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.ReadOnly = True
        Me.UniEmbalaje.Width = 50
        Me.Factor.DataPropertyName = "Factor"
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 70
        Me.PrecioMoneda.DataPropertyName = "PrecioMoneda"
        Me.PrecioMoneda.DefaultCellStyle = DataGridViewCellStyle8
        Me.PrecioMoneda.HeaderText = "Prec.Moneda"
        Me.PrecioMoneda.Name = "PrecioMoneda"
        Me.PrecioMoneda.ReadOnly = True
        Me.Precio.DataPropertyName = "Precio"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle9
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.DescDet.DataPropertyName = "DescDet"
        Me.DescDet.DefaultCellStyle = DataGridViewCellStyle10
        Me.DescDet.HeaderText = "Desc.%"
        Me.DescDet.Name = "DescDet"
        Me.DescDet.ReadOnly = True
        Me.DescDet.Width = 50
        Me.SubTot.DataPropertyName = "SubTot"
        Me.SubTot.DefaultCellStyle = DataGridViewCellStyle11
        Me.SubTot.HeaderText = "SubTotal"
        Me.SubTot.Name = "SubTot"
        Me.SubTot.ReadOnly = True
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "ConStock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "NombrePartida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        Me.LineaExenta.DataPropertyName = "LineaExenta"
        Me.LineaExenta.HeaderText = "LineaExenta"
        Me.LineaExenta.Name = "LineaExenta"
        Me.LineaExenta.ReadOnly = True
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        Me.CuentaContable.DataPropertyName = "CuentaContable"
        Me.CuentaContable.HeaderText = "CuentaContable"
        Me.CuentaContable.Name = "CuentaContable"
        Me.CuentaContable.ReadOnly = True
        Me.CuentaContable.Visible = False
        Me.ImpuestoTipo.DataPropertyName = "ImpuestoTipo"
        Me.ImpuestoTipo.HeaderText = "ImpuestoTipo"
        Me.ImpuestoTipo.Name = "ImpuestoTipo"
        Me.ImpuestoTipo.ReadOnly = True
        Me.ImpuestoTipo.Visible = False
        Me.ImpuestoRecupera.DataPropertyName = "ImpuestoRecupera"
        Me.ImpuestoRecupera.HeaderText = "ImpuestoRecupera"
        Me.ImpuestoRecupera.Name = "ImpuestoRecupera"
        Me.ImpuestoRecupera.ReadOnly = True
        Me.ImpuestoRecupera.Visible = False
        Me.ImpuestoValor.DataPropertyName = "ImpuestoValor"
        Me.ImpuestoValor.HeaderText = "ImpuestoValor"
        Me.ImpuestoValor.Name = "ImpuestoValor"
        Me.ImpuestoValor.ReadOnly = True
        Me.ImpuestoValor.Visible = False
        Me.ImpuestoPorc.DataPropertyName = "ImpuestoPorc"
        Me.ImpuestoPorc.HeaderText = "ImpuestoPorc"
        Me.ImpuestoPorc.Name = "ImpuestoPorc"
        Me.ImpuestoPorc.ReadOnly = True
        Me.ImpuestoPorc.Visible = False
        Me.ImpuestoCuenta.DataPropertyName = "ImpuestoCuenta"
        Me.ImpuestoCuenta.HeaderText = "ImpuestoCuenta"
        Me.ImpuestoCuenta.Name = "ImpuestoCuenta"
        Me.ImpuestoCuenta.ReadOnly = True
        Me.ImpuestoCuenta.Visible = False
        Me.TotalCosto.DataPropertyName = "TotalCosto"
        Me.TotalCosto.HeaderText = "TotalCosto"
        Me.TotalCosto.Name = "TotalCosto"
        Me.TotalCosto.ReadOnly = True
        Me.TotalCosto.Visible = False
        Me.Bodega.DataPropertyName = "Bodega"
        Me.Bodega.HeaderText = "Bodega"
        Me.Bodega.Name = "Bodega"
        Me.Bodega.ReadOnly = True
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(872, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 23)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "Documento de Compra Edición"
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonActCompra)
        Me.Panel1.Controls.Add(Me.TxtIdLibroCabeza)
        Me.Panel1.Controls.Add(Me.LblGuia)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoDoc)
        Me.Panel1.Controls.Add(Me.TxtDocCanc)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtObra)
        Me.Panel1.Controls.Add(Me.LabelObra)
        Me.Panel1.Location = New System.Drawing.Point(974, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(243, 117)
        Me.Panel1.TabIndex = 142
        Me.ButtonActCompra.Location = New System.Drawing.Point(164, 88)
        Me.ButtonActCompra.Name = "ButtonActCompra"
        Me.ButtonActCompra.Size = New System.Drawing.Size(72, 21)
        Me.ButtonActCompra.TabIndex = 410
        Me.ButtonActCompra.Text = "Actualiza"
        Me.ButtonActCompra.UseVisualStyleBackColor = True
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(186, 25)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 32
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(185, 48)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 33
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(96, 48)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 50
        Me.TxtEstadoDoc.Location = New System.Drawing.Point(95, 25)
        Me.TxtEstadoDoc.Name = "TxtEstadoDoc"
        Me.TxtEstadoDoc.ReadOnly = True
        Me.TxtEstadoDoc.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoDoc.TabIndex = 50
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        Me.LblTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblTotales.AutoSize = True
        Me.LblTotales.Font = New System.Drawing.Font("Arial Narrow", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotales.ForeColor = System.Drawing.Color.Red
        Me.LblTotales.Location = New System.Drawing.Point(24, 633)
        Me.LblTotales.Name = "LblTotales"
        Me.LblTotales.Size = New System.Drawing.Size(49, 17)
        Me.LblTotales.TabIndex = 143
        Me.LblTotales.Text = "Label19"
        Me.ButtonEditarNroDoc.Location = New System.Drawing.Point(760, 56)
        Me.ButtonEditarNroDoc.Name = "ButtonEditarNroDoc"
        Me.ButtonEditarNroDoc.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarNroDoc.TabIndex = 144
        Me.ButtonEditarNroDoc.Text = "Editar Nº"
        Me.ButtonEditarNroDoc.UseVisualStyleBackColor = True
        Me.ButtonEditarNroDoc.Visible = False
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1168, 15)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 664)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1223, 27)
        Me.PictureBox4.TabIndex = 133
        Me.PictureBox4.TabStop = False
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1223, 29)
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1223, 50)
        Me.PictureBox2.TabIndex = 131
        Me.PictureBox2.TabStop = False
        Me.ButtonVerContab.Location = New System.Drawing.Point(542, 56)
        Me.ButtonVerContab.Name = "ButtonVerContab"
        Me.ButtonVerContab.Size = New System.Drawing.Size(109, 20)
        Me.ButtonVerContab.TabIndex = 405
        Me.ButtonVerContab.Text = "Ver Contabilización"
        Me.ButtonVerContab.UseVisualStyleBackColor = True
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(12, 82)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(956, 35)
        Me.PictureBox6.TabIndex = 183
        Me.PictureBox6.TabStop = False
        Me.ButtonEditarMoneda.Location = New System.Drawing.Point(657, 56)
        Me.ButtonEditarMoneda.Name = "ButtonEditarMoneda"
        Me.ButtonEditarMoneda.Size = New System.Drawing.Size(97, 20)
        Me.ButtonEditarMoneda.TabIndex = 406
        Me.ButtonEditarMoneda.Text = "Editar Moneda"
        Me.ButtonEditarMoneda.UseVisualStyleBackColor = True
        Me.ButtonAnular.Location = New System.Drawing.Point(170, 56)
        Me.ButtonAnular.Name = "ButtonAnular"
        Me.ButtonAnular.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAnular.TabIndex = 408
        Me.ButtonAnular.Text = "Anular"
        Me.ButtonAnular.UseVisualStyleBackColor = True
        Me.PanelFacElectronica.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PanelFacElectronica.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFacElectronica.Controls.Add(Me.ButtonImprimirDTE)
        Me.PanelFacElectronica.Controls.Add(Me.chkmailcedible)
        Me.PanelFacElectronica.Controls.Add(Me.btnenviardtemail)
        Me.PanelFacElectronica.Controls.Add(Me.TxtIdDTECabeza)
        Me.PanelFacElectronica.Controls.Add(Me.Label24)
        Me.PanelFacElectronica.Controls.Add(Me.btn_dtetimbrar)
        Me.PanelFacElectronica.Controls.Add(Me.btn_dtevalidaver)
        Me.PanelFacElectronica.Controls.Add(Me.btn_verificasii)
        Me.PanelFacElectronica.Controls.Add(Me.TxtEstadoDTE)
        Me.PanelFacElectronica.Controls.Add(Me.Label13)
        Me.PanelFacElectronica.Controls.Add(Me.Button1)
        Me.PanelFacElectronica.Location = New System.Drawing.Point(974, 201)
        Me.PanelFacElectronica.Name = "PanelFacElectronica"
        Me.PanelFacElectronica.Size = New System.Drawing.Size(243, 121)
        Me.PanelFacElectronica.TabIndex = 409
        Me.PanelFacElectronica.Visible = False
        Me.ButtonImprimirDTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonImprimirDTE.Location = New System.Drawing.Point(13, 95)
        Me.ButtonImprimirDTE.Name = "ButtonImprimirDTE"
        Me.ButtonImprimirDTE.Size = New System.Drawing.Size(72, 20)
        Me.ButtonImprimirDTE.TabIndex = 460
        Me.ButtonImprimirDTE.Text = "Imprimir"
        Me.ButtonImprimirDTE.UseVisualStyleBackColor = True
        Me.chkmailcedible.AutoSize = True
        Me.chkmailcedible.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.chkmailcedible.Location = New System.Drawing.Point(91, 74)
        Me.chkmailcedible.Name = "chkmailcedible"
        Me.chkmailcedible.Size = New System.Drawing.Size(91, 17)
        Me.chkmailcedible.TabIndex = 459
        Me.chkmailcedible.Text = "Copia Cedible"
        Me.chkmailcedible.UseVisualStyleBackColor = False
        Me.btnenviardtemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnenviardtemail.Location = New System.Drawing.Point(13, 72)
        Me.btnenviardtemail.Name = "btnenviardtemail"
        Me.btnenviardtemail.Size = New System.Drawing.Size(72, 20)
        Me.btnenviardtemail.TabIndex = 458
        Me.btnenviardtemail.Text = "Enviar Mail"
        Me.btnenviardtemail.UseVisualStyleBackColor = True
        Me.TxtIdDTECabeza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdDTECabeza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtIdDTECabeza.Location = New System.Drawing.Point(218, 4)
        Me.TxtIdDTECabeza.Name = "TxtIdDTECabeza"
        Me.TxtIdDTECabeza.ReadOnly = True
        Me.TxtIdDTECabeza.Size = New System.Drawing.Size(19, 20)
        Me.TxtIdDTECabeza.TabIndex = 457
        Me.TxtIdDTECabeza.Visible = False
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(192, 13)
        Me.Label24.TabIndex = 456
        Me.Label24.Text = "Documento Tributario Electrónico"
        Me.btn_dtetimbrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_dtetimbrar.Location = New System.Drawing.Point(86, 49)
        Me.btn_dtetimbrar.Name = "btn_dtetimbrar"
        Me.btn_dtetimbrar.Size = New System.Drawing.Size(72, 20)
        Me.btn_dtetimbrar.TabIndex = 455
        Me.btn_dtetimbrar.Text = "Enviar SII"
        Me.btn_dtetimbrar.UseVisualStyleBackColor = True
        Me.btn_dtevalidaver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_dtevalidaver.Location = New System.Drawing.Point(13, 49)
        Me.btn_dtevalidaver.Name = "btn_dtevalidaver"
        Me.btn_dtevalidaver.Size = New System.Drawing.Size(72, 20)
        Me.btn_dtevalidaver.TabIndex = 454
        Me.btn_dtevalidaver.Text = "Vista Previa"
        Me.btn_dtevalidaver.UseVisualStyleBackColor = True
        Me.btn_verificasii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_verificasii.Location = New System.Drawing.Point(158, 49)
        Me.btn_verificasii.Name = "btn_verificasii"
        Me.btn_verificasii.Size = New System.Drawing.Size(72, 20)
        Me.btn_verificasii.TabIndex = 453
        Me.btn_verificasii.Text = "Verificar"
        Me.btn_verificasii.UseVisualStyleBackColor = True
        Me.TxtEstadoDTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstadoDTE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtEstadoDTE.Location = New System.Drawing.Point(85, 24)
        Me.TxtEstadoDTE.Name = "TxtEstadoDTE"
        Me.TxtEstadoDTE.ReadOnly = True
        Me.TxtEstadoDTE.Size = New System.Drawing.Size(118, 20)
        Me.TxtEstadoDTE.TabIndex = 452
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 451
        Me.Label13.Text = "EstadoDTE"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(209, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 450
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        Me.ButtonTerminarGuia.Location = New System.Drawing.Point(830, 56)
        Me.ButtonTerminarGuia.Name = "ButtonTerminarGuia"
        Me.ButtonTerminarGuia.Size = New System.Drawing.Size(85, 20)
        Me.ButtonTerminarGuia.TabIndex = 410
        Me.ButtonTerminarGuia.Text = "Terminar Guía"
        Me.ButtonTerminarGuia.UseVisualStyleBackColor = True
        Me.ButtonTerminarGuia.Visible = False
        Me.btnverdte.Location = New System.Drawing.Point(469, 56)
        Me.btnverdte.Name = "btnverdte"
        Me.btnverdte.Size = New System.Drawing.Size(64, 20)
        Me.btnverdte.TabIndex = 415
        Me.btnverdte.Text = "Ver DTE"
        Me.btnverdte.UseVisualStyleBackColor = True
        Me.LabelNCr.AutoSize = True
        Me.LabelNCr.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNCr.ForeColor = System.Drawing.Color.Red
        Me.LabelNCr.Location = New System.Drawing.Point(409, 89)
        Me.LabelNCr.Name = "LabelNCr"
        Me.LabelNCr.Size = New System.Drawing.Size(0, 15)
        Me.LabelNCr.TabIndex = 416
        Me.PanelParidadDoc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelParidadDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParidadDoc.Controls.Add(Me.Label32)
        Me.PanelParidadDoc.Controls.Add(Me.Label31)
        Me.PanelParidadDoc.Controls.Add(Me.Label25)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox9)
        Me.PanelParidadDoc.Controls.Add(Me.TxtParidad)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox10)
        Me.PanelParidadDoc.Controls.Add(Me.BtnParidadAceptar)
        Me.PanelParidadDoc.Location = New System.Drawing.Point(399, 366)
        Me.PanelParidadDoc.Name = "PanelParidadDoc"
        Me.PanelParidadDoc.Size = New System.Drawing.Size(316, 182)
        Me.PanelParidadDoc.TabIndex = 417
        Me.PanelParidadDoc.Visible = False
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(23, 73)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(129, 13)
        Me.Label32.TabIndex = 188
        Me.Label32.Text = "a la fecha del Documento"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(22, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(263, 13)
        Me.Label31.TabIndex = 187
        Me.Label31.Text = "Indique Tasas de Cambio de la Moneda Seleccionada"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(40, 107)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 13)
        Me.Label25.TabIndex = 185
        Me.Label25.Text = "Ingrese valor"
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox9.TabIndex = 181
        Me.PictureBox9.TabStop = False
        Me.TxtParidad.Location = New System.Drawing.Point(114, 104)
        Me.TxtParidad.MaxLength = 15
        Me.TxtParidad.Name = "TxtParidad"
        Me.TxtParidad.Size = New System.Drawing.Size(89, 20)
        Me.TxtParidad.TabIndex = 183
        Me.TxtParidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        Me.BtnParidadAceptar.Location = New System.Drawing.Point(234, 127)
        Me.BtnParidadAceptar.Name = "BtnParidadAceptar"
        Me.BtnParidadAceptar.Size = New System.Drawing.Size(64, 20)
        Me.BtnParidadAceptar.TabIndex = 179
        Me.BtnParidadAceptar.Text = "Aceptar"
        Me.BtnParidadAceptar.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.PanelParidadDoc)
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.LabelNCr)
        Me.Controls.Add(Me.btnverdte)
        Me.Controls.Add(Me.ButtonTerminarGuia)
        Me.Controls.Add(Me.ButtonVerGuia)
        Me.Controls.Add(Me.PanelCambioMoneda)
        Me.Controls.Add(Me.TxtConvMoneda)
        Me.Controls.Add(Me.PanelFacElectronica)
        Me.Controls.Add(Me.ButtonAnular)
        Me.Controls.Add(Me.ButtonEditarMoneda)
        Me.Controls.Add(Me.ButtonVerContab)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEditarNroDoc)
        Me.Controls.Add(Me.TxtTotalDoc)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.LblTotales)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LblTipoDoc)
        Me.Controls.Add(Me.TxtSolicita)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtAtencion)
        Me.Controls.Add(Me.TxtNombreSucursal)
        Me.Controls.Add(Me.ButtonAyudaAtencion)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtIdAtencion)
        Me.Controls.Add(Me.TxtSucursal)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox6)
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelEditarNro.ResumeLayout(False)
        Me.PanelEditarNro.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCambioMoneda.ResumeLayout(False)
        Me.PanelCambioMoneda.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFacElectronica.ResumeLayout(False)
        Me.PanelFacElectronica.PerformLayout()
        Me.PanelParidadDoc.ResumeLayout(False)
        Me.PanelParidadDoc.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(419, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 414
        Me.Label17.Text = "NºDoc"
        Me.txtDescuentos.Location = New System.Drawing.Point(97, 2)
        Me.txtDescuentos.Name = "txtDescuentos"
        Me.txtDescuentos.ReadOnly = True
        Me.txtDescuentos.Size = New System.Drawing.Size(115, 20)
        Me.txtDescuentos.TabIndex = 38
        Me.txtDescuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSubTotalCompra.Location = New System.Drawing.Point(97, 2)
        Me.txtSubTotalCompra.Name = "txtSubTotalCompra"
        Me.txtSubTotalCompra.ReadOnly = True
        Me.txtSubTotalCompra.Size = New System.Drawing.Size(115, 20)
        Me.txtSubTotalCompra.TabIndex = 33
        Me.txtSubTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNumerico3.Location = New System.Drawing.Point(106, 97)
        Me.TxtNumerico3.Name = "TxtNumerico3"
        Me.TxtNumerico3.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico3.TabIndex = 150084
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label44.Location = New System.Drawing.Point(20, 102)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 13)
        Me.Label44.TabIndex = 150083
        Me.Label44.Text = "lblNumerico3"
        Me.TxtNumerico2.Location = New System.Drawing.Point(106, 70)
        Me.TxtNumerico2.Name = "TxtNumerico2"
        Me.TxtNumerico2.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico2.TabIndex = 150082
        Me.TxtNumerico1.Location = New System.Drawing.Point(106, 44)
        Me.TxtNumerico1.Name = "TxtNumerico1"
        Me.TxtNumerico1.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico1.TabIndex = 150080
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label49.Location = New System.Drawing.Point(9, 92)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 13)
        Me.Label49.TabIndex = 150073
        Me.Label49.Text = "lblTexto4"
        Me.DtpFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha1.Location = New System.Drawing.Point(122, 2)
        Me.DtpFecha1.Name = "DtpFecha1"
        Me.DtpFecha1.Size = New System.Drawing.Size(105, 20)
        Me.DtpFecha1.TabIndex = 150090
        Me.DtpFecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha2.Location = New System.Drawing.Point(122, 28)
        Me.DtpFecha2.Name = "DtpFecha2"
        Me.DtpFecha2.Size = New System.Drawing.Size(105, 20)
        Me.DtpFecha2.TabIndex = 150091
        Me.DtpFecha3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha3.Location = New System.Drawing.Point(122, 54)
        Me.DtpFecha3.Name = "DtpFecha3"
        Me.DtpFecha3.Size = New System.Drawing.Size(105, 20)
        Me.DtpFecha3.TabIndex = 150092
        Me.Panel2.Location = New System.Drawing.Point(3, 251)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 25)
        Me.Panel2.TabIndex = 0
        Me.Panel22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel22.Location = New System.Drawing.Point(3, 3)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(229, 93)
        Me.Panel22.TabIndex = 150095
        Me.TxtExento2.Location = New System.Drawing.Point(97, 2)
        Me.TxtExento2.Name = "TxtExento2"
        Me.TxtExento2.ReadOnly = True
        Me.TxtExento2.Size = New System.Drawing.Size(115, 20)
        Me.TxtExento2.TabIndex = 34
        Me.TxtExento2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AliasDoc_Especifico2.AutoSize = True
        Me.AliasDoc_Especifico2.ForeColor = System.Drawing.Color.Black
        Me.AliasDoc_Especifico2.Location = New System.Drawing.Point(3, 5)
        Me.AliasDoc_Especifico2.Name = "AliasDoc_Especifico2"
        Me.AliasDoc_Especifico2.Size = New System.Drawing.Size(65, 13)
        Me.AliasDoc_Especifico2.TabIndex = 300
        Me.AliasDoc_Especifico2.Text = "Especifico 2"
        Me.Panel3.Location = New System.Drawing.Point(3, 490)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(216, 51)
        Me.Panel3.TabIndex = 39
        Me.FlowLayoutPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel21)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel24)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel27)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel32)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(465, 1)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(221, 191)
        Me.FlowLayoutPanel4.TabIndex = 150106
        Me.Panel21.Controls.Add(Me.Label6)
        Me.Panel21.Location = New System.Drawing.Point(3, 3)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(216, 25)
        Me.Panel21.TabIndex = 5
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(4, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 150059
        Me.Label6.Text = "OtrosTributos 2"
        Me.Panel24.Location = New System.Drawing.Point(3, 34)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(213, 25)
        Me.Panel24.TabIndex = 2
        Me.Panel27.Location = New System.Drawing.Point(3, 65)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(213, 25)
        Me.Panel27.TabIndex = 150060
        Me.Panel32.Location = New System.Drawing.Point(3, 128)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(216, 25)
        Me.Panel32.TabIndex = 2
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 6)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(62, 13)
        Me.Label41.TabIndex = 15071
        Me.Label41.Text = "Cred.Const."
        Me.Panel28.Location = New System.Drawing.Point(3, 220)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(216, 61)
        Me.Panel28.TabIndex = 150096
        Me.FlowLayoutPanel3.Controls.Add(Me.FlowLayoutPanel1)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(223, 542)
        Me.FlowLayoutPanel3.TabIndex = 150110
        Me.SubTotal.AutoSize = True
        Me.SubTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SubTotal.Location = New System.Drawing.Point(2, 6)
        Me.SubTotal.Margin = New System.Windows.Forms.Padding(3, 12, 3, 0)
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.Size = New System.Drawing.Size(50, 13)
        Me.SubTotal.TabIndex = 150095
        Me.SubTotal.Text = "SubTotal"
        Me.TxtSubTotal.Location = New System.Drawing.Point(97, 1)
        Me.TxtSubTotal.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.TxtSubTotal.MaxLength = 15
        Me.TxtSubTotal.Name = "TxtSubTotal"
        Me.TxtSubTotal.ReadOnly = True
        Me.TxtSubTotal.Size = New System.Drawing.Size(115, 20)
        Me.TxtSubTotal.TabIndex = 52
        Me.TxtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel22)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 321)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(239, 107)
        Me.FlowLayoutPanel1.TabIndex = 150110
        Me.txtOtrosTributos2.Location = New System.Drawing.Point(93, 2)
        Me.txtOtrosTributos2.Name = "txtOtrosTributos2"
        Me.txtOtrosTributos2.ReadOnly = True
        Me.txtOtrosTributos2.Size = New System.Drawing.Size(115, 20)
        Me.txtOtrosTributos2.TabIndex = 49
        Me.txtOtrosTributos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Panel20.Location = New System.Drawing.Point(3, 221)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(213, 25)
        Me.Panel20.TabIndex = 150068
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.txtAliasDoc_Texto1.Name = "txtAliasDoc_Texto1"
        Me.txtAliasDoc_Texto1.Location = New System.Drawing.Point(8, 608)
        Me.txtAliasDoc_Texto1.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Texto1)
        Me.AliasDoc_Texto1.Name = "AliasDoc_Texto1"
        Me.AliasDoc_Texto1.Location = New System.Drawing.Point(168, 608)
        Me.AliasDoc_Texto1.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Texto1.Text = "AliasDoc_Texto1"
        Me.Controls.Add(Me.AliasDoc_Texto1)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Location = New System.Drawing.Point(328, 608)
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.AliasDoc_SubTotalPie.Name = "AliasDoc_SubTotalPie"
        Me.AliasDoc_SubTotalPie.Location = New System.Drawing.Point(488, 608)
        Me.AliasDoc_SubTotalPie.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_SubTotalPie.Text = "AliasDoc_SubTotalPie"
        Me.Controls.Add(Me.AliasDoc_SubTotalPie)
        Me.TxtSubTotalDet.Name = "TxtSubTotalDet"
        Me.TxtSubTotalDet.Location = New System.Drawing.Point(648, 608)
        Me.TxtSubTotalDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtSubTotalDet)
        Me.AliasDoc_Especifico_B.Name = "AliasDoc_Especifico_B"
        Me.AliasDoc_Especifico_B.Location = New System.Drawing.Point(808, 608)
        Me.AliasDoc_Especifico_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Especifico_B.Text = "AliasDoc_Especifico_B"
        Me.Controls.Add(Me.AliasDoc_Especifico_B)
        Me.AliasDoc_Especifico2_B.Name = "AliasDoc_Especifico2_B"
        Me.AliasDoc_Especifico2_B.Location = New System.Drawing.Point(968, 608)
        Me.AliasDoc_Especifico2_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Especifico2_B.Text = "AliasDoc_Especifico2_B"
        Me.Controls.Add(Me.AliasDoc_Especifico2_B)
        Me.TxtEspecifico2_Det.Name = "TxtEspecifico2_Det"
        Me.TxtEspecifico2_Det.Location = New System.Drawing.Point(8, 634)
        Me.TxtEspecifico2_Det.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtEspecifico2_Det)
        Me.TxtEspecifico_Det.Name = "TxtEspecifico_Det"
        Me.TxtEspecifico_Det.Location = New System.Drawing.Point(168, 634)
        Me.TxtEspecifico_Det.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtEspecifico_Det)
        Me.AliasDoc_Exento2_B.Name = "AliasDoc_Exento2_B"
        Me.AliasDoc_Exento2_B.Location = New System.Drawing.Point(328, 634)
        Me.AliasDoc_Exento2_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Exento2_B.Text = "AliasDoc_Exento2_B"
        Me.Controls.Add(Me.AliasDoc_Exento2_B)
        Me.Txt_Exento2_Det.Name = "Txt_Exento2_Det"
        Me.Txt_Exento2_Det.Location = New System.Drawing.Point(488, 634)
        Me.Txt_Exento2_Det.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.Txt_Exento2_Det)
        Me.AliasDoc_Exento_B.Name = "AliasDoc_Exento_B"
        Me.AliasDoc_Exento_B.Location = New System.Drawing.Point(648, 634)
        Me.AliasDoc_Exento_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Exento_B.Text = "AliasDoc_Exento_B"
        Me.Controls.Add(Me.AliasDoc_Exento_B)
        Me.TxtExento_Det.Name = "TxtExento_Det"
        Me.TxtExento_Det.Location = New System.Drawing.Point(808, 634)
        Me.TxtExento_Det.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtExento_Det)
        Me.AliasDoc_OtrosTributos2_B.Name = "AliasDoc_OtrosTributos2_B"
        Me.AliasDoc_OtrosTributos2_B.Location = New System.Drawing.Point(968, 634)
        Me.AliasDoc_OtrosTributos2_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_OtrosTributos2_B.Text = "AliasDoc_OtrosTributos2_B"
        Me.Controls.Add(Me.AliasDoc_OtrosTributos2_B)
        Me.TxrOtrosTributos2Det.Name = "TxrOtrosTributos2Det"
        Me.TxrOtrosTributos2Det.Location = New System.Drawing.Point(8, 660)
        Me.TxrOtrosTributos2Det.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxrOtrosTributos2Det)
        Me.AliasDoc_OtrosTributos_B.Name = "AliasDoc_OtrosTributos_B"
        Me.AliasDoc_OtrosTributos_B.Location = New System.Drawing.Point(168, 660)
        Me.AliasDoc_OtrosTributos_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_OtrosTributos_B.Text = "AliasDoc_OtrosTributos_B"
        Me.Controls.Add(Me.AliasDoc_OtrosTributos_B)
        Me.TxtOtrosTributosDet.Name = "TxtOtrosTributosDet"
        Me.TxtOtrosTributosDet.Location = New System.Drawing.Point(328, 660)
        Me.TxtOtrosTributosDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtOtrosTributosDet)
        Me.AliasDoc_ImpRent_B.Name = "AliasDoc_ImpRent_B"
        Me.AliasDoc_ImpRent_B.Location = New System.Drawing.Point(488, 660)
        Me.AliasDoc_ImpRent_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_ImpRent_B.Text = "AliasDoc_ImpRent_B"
        Me.Controls.Add(Me.AliasDoc_ImpRent_B)
        Me.TxtRetImpRentaDet.Name = "TxtRetImpRentaDet"
        Me.TxtRetImpRentaDet.Location = New System.Drawing.Point(648, 660)
        Me.TxtRetImpRentaDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtRetImpRentaDet)
        Me.AliasDoc_RetIVA_B.Name = "AliasDoc_RetIVA_B"
        Me.AliasDoc_RetIVA_B.Location = New System.Drawing.Point(808, 660)
        Me.AliasDoc_RetIVA_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_RetIVA_B.Text = "AliasDoc_RetIVA_B"
        Me.Controls.Add(Me.AliasDoc_RetIVA_B)
        Me.TxtIVARetDet.Name = "TxtIVARetDet"
        Me.TxtIVARetDet.Location = New System.Drawing.Point(968, 660)
        Me.TxtIVARetDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtIVARetDet)
        Me.AliasDoc_CredIVA_B.Name = "AliasDoc_CredIVA_B"
        Me.AliasDoc_CredIVA_B.Location = New System.Drawing.Point(8, 686)
        Me.AliasDoc_CredIVA_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_CredIVA_B.Text = "AliasDoc_CredIVA_B"
        Me.Controls.Add(Me.AliasDoc_CredIVA_B)
        Me.TxtCredIVADet.Name = "TxtCredIVADet"
        Me.TxtCredIVADet.Location = New System.Drawing.Point(168, 686)
        Me.TxtCredIVADet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtCredIVADet)
        Me.AliasDoc_TotalIVA_B.Name = "AliasDoc_TotalIVA_B"
        Me.AliasDoc_TotalIVA_B.Location = New System.Drawing.Point(328, 686)
        Me.AliasDoc_TotalIVA_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_TotalIVA_B.Text = "AliasDoc_TotalIVA_B"
        Me.Controls.Add(Me.AliasDoc_TotalIVA_B)
        Me.TxtIVADet.Name = "TxtIVADet"
        Me.TxtIVADet.Location = New System.Drawing.Point(488, 686)
        Me.TxtIVADet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtIVADet)
        Me.AliasDoc_Afectos_B.Name = "AliasDoc_Afectos_B"
        Me.AliasDoc_Afectos_B.Location = New System.Drawing.Point(648, 686)
        Me.AliasDoc_Afectos_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Afectos_B.Text = "AliasDoc_Afectos_B"
        Me.Controls.Add(Me.AliasDoc_Afectos_B)
        Me.TxtNetoDet.Name = "TxtNetoDet"
        Me.TxtNetoDet.Location = New System.Drawing.Point(808, 686)
        Me.TxtNetoDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtNetoDet)
        Me.AliasDoc_Anticipo_B.Name = "AliasDoc_Anticipo_B"
        Me.AliasDoc_Anticipo_B.Location = New System.Drawing.Point(968, 686)
        Me.AliasDoc_Anticipo_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Anticipo_B.Text = "AliasDoc_Anticipo_B"
        Me.Controls.Add(Me.AliasDoc_Anticipo_B)
        Me.txtAliasDoc_Anticipo_B.Name = "txtAliasDoc_Anticipo_B"
        Me.txtAliasDoc_Anticipo_B.Location = New System.Drawing.Point(8, 712)
        Me.txtAliasDoc_Anticipo_B.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Anticipo_B)
        Me.AliasDoc_Descuentos_B.Name = "AliasDoc_Descuentos_B"
        Me.AliasDoc_Descuentos_B.Location = New System.Drawing.Point(168, 712)
        Me.AliasDoc_Descuentos_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Descuentos_B.Text = "AliasDoc_Descuentos_B"
        Me.Controls.Add(Me.AliasDoc_Descuentos_B)
        Me.TXTDescuentosDet.Name = "TXTDescuentosDet"
        Me.TXTDescuentosDet.Location = New System.Drawing.Point(328, 712)
        Me.TXTDescuentosDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TXTDescuentosDet)
        Me.txtAliasDoc_Texto4.Name = "txtAliasDoc_Texto4"
        Me.txtAliasDoc_Texto4.Location = New System.Drawing.Point(488, 712)
        Me.txtAliasDoc_Texto4.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Texto4)
        Me.txtAliasDoc_Texto3.Name = "txtAliasDoc_Texto3"
        Me.txtAliasDoc_Texto3.Location = New System.Drawing.Point(648, 712)
        Me.txtAliasDoc_Texto3.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Texto3)
        Me.txtAliasDoc_Texto2.Name = "txtAliasDoc_Texto2"
        Me.txtAliasDoc_Texto2.Location = New System.Drawing.Point(808, 712)
        Me.txtAliasDoc_Texto2.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Texto2)
        Me.AliasDoc_Texto4.Name = "AliasDoc_Texto4"
        Me.AliasDoc_Texto4.Location = New System.Drawing.Point(968, 712)
        Me.AliasDoc_Texto4.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Texto4.Text = "AliasDoc_Texto4"
        Me.Controls.Add(Me.AliasDoc_Texto4)
        Me.AliasDoc_Texto3.Name = "AliasDoc_Texto3"
        Me.AliasDoc_Texto3.Location = New System.Drawing.Point(8, 738)
        Me.AliasDoc_Texto3.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Texto3.Text = "AliasDoc_Texto3"
        Me.Controls.Add(Me.AliasDoc_Texto3)
        Me.AliasDoc_Texto2.Name = "AliasDoc_Texto2"
        Me.AliasDoc_Texto2.Location = New System.Drawing.Point(168, 738)
        Me.AliasDoc_Texto2.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Texto2.Text = "AliasDoc_Texto2"
        Me.Controls.Add(Me.AliasDoc_Texto2)
        Me.txtAliasDoc_Texto6.Name = "txtAliasDoc_Texto6"
        Me.txtAliasDoc_Texto6.Location = New System.Drawing.Point(328, 738)
        Me.txtAliasDoc_Texto6.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Texto6)
        Me.txtAliasDoc_Texto5.Name = "txtAliasDoc_Texto5"
        Me.txtAliasDoc_Texto5.Location = New System.Drawing.Point(488, 738)
        Me.txtAliasDoc_Texto5.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Texto5)
        Me.AliasDoc_Texto6.Name = "AliasDoc_Texto6"
        Me.AliasDoc_Texto6.Location = New System.Drawing.Point(648, 738)
        Me.AliasDoc_Texto6.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Texto6.Text = "AliasDoc_Texto6"
        Me.Controls.Add(Me.AliasDoc_Texto6)
        Me.AliasDoc_Texto5.Name = "AliasDoc_Texto5"
        Me.AliasDoc_Texto5.Location = New System.Drawing.Point(808, 738)
        Me.AliasDoc_Texto5.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Texto5.Text = "AliasDoc_Texto5"
        Me.Controls.Add(Me.AliasDoc_Texto5)
        Me.TxtEspecifico2.Name = "TxtEspecifico2"
        Me.TxtEspecifico2.Location = New System.Drawing.Point(968, 738)
        Me.TxtEspecifico2.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtEspecifico2)
        Me.AliasDoc_TotalIVA.Name = "AliasDoc_TotalIVA"
        Me.AliasDoc_TotalIVA.Location = New System.Drawing.Point(8, 764)
        Me.AliasDoc_TotalIVA.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_TotalIVA.Text = "AliasDoc_TotalIVA"
        Me.Controls.Add(Me.AliasDoc_TotalIVA)
        Me.AliasDoc_Especifico.Name = "AliasDoc_Especifico"
        Me.AliasDoc_Especifico.Location = New System.Drawing.Point(168, 764)
        Me.AliasDoc_Especifico.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Especifico.Text = "AliasDoc_Especifico"
        Me.Controls.Add(Me.AliasDoc_Especifico)
        Me.AliasDoc_RetIVA.Name = "AliasDoc_RetIVA"
        Me.AliasDoc_RetIVA.Location = New System.Drawing.Point(328, 764)
        Me.AliasDoc_RetIVA.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_RetIVA.Text = "AliasDoc_RetIVA"
        Me.Controls.Add(Me.AliasDoc_RetIVA)
        Me.TxtRetImpRent.Name = "TxtRetImpRent"
        Me.TxtRetImpRent.Location = New System.Drawing.Point(488, 764)
        Me.TxtRetImpRent.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtRetImpRent)
        Me.AliasDoc_ImpRent.Name = "AliasDoc_ImpRent"
        Me.AliasDoc_ImpRent.Location = New System.Drawing.Point(648, 764)
        Me.AliasDoc_ImpRent.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_ImpRent.Text = "AliasDoc_ImpRent"
        Me.Controls.Add(Me.AliasDoc_ImpRent)
        Me.AliasDoc_CredIVA.Name = "AliasDoc_CredIVA"
        Me.AliasDoc_CredIVA.Location = New System.Drawing.Point(808, 764)
        Me.AliasDoc_CredIVA.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_CredIVA.Text = "AliasDoc_CredIVA"
        Me.Controls.Add(Me.AliasDoc_CredIVA)
        Me.TxtOtrosTributos1.Name = "TxtOtrosTributos1"
        Me.TxtOtrosTributos1.Location = New System.Drawing.Point(968, 764)
        Me.TxtOtrosTributos1.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtOtrosTributos1)
        Me.AliasDoc_OtrosTributos.Name = "AliasDoc_OtrosTributos"
        Me.AliasDoc_OtrosTributos.Location = New System.Drawing.Point(8, 790)
        Me.AliasDoc_OtrosTributos.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_OtrosTributos.Text = "AliasDoc_OtrosTributos"
        Me.Controls.Add(Me.AliasDoc_OtrosTributos)
        Me.AliasDoc_OtrosTributos2.Name = "AliasDoc_OtrosTributos2"
        Me.AliasDoc_OtrosTributos2.Location = New System.Drawing.Point(168, 790)
        Me.AliasDoc_OtrosTributos2.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_OtrosTributos2.Text = "AliasDoc_OtrosTributos2"
        Me.Controls.Add(Me.AliasDoc_OtrosTributos2)
        Me.Fecha1.Name = "Fecha1"
        Me.Fecha1.Location = New System.Drawing.Point(328, 790)
        Me.Fecha1.Size = New System.Drawing.Size(150, 20)
        Me.Fecha1.Text = "Fecha1"
        Me.Controls.Add(Me.Fecha1)
        Me.fecha2.Name = "fecha2"
        Me.fecha2.Location = New System.Drawing.Point(488, 790)
        Me.fecha2.Size = New System.Drawing.Size(150, 20)
        Me.fecha2.Text = "fecha2"
        Me.Controls.Add(Me.fecha2)
        Me.AliasDoc_Numerico1.Name = "AliasDoc_Numerico1"
        Me.AliasDoc_Numerico1.Location = New System.Drawing.Point(648, 790)
        Me.AliasDoc_Numerico1.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Numerico1.Text = "AliasDoc_Numerico1"
        Me.Controls.Add(Me.AliasDoc_Numerico1)
        Me.AliasDoc_numerico2.Name = "AliasDoc_numerico2"
        Me.AliasDoc_numerico2.Location = New System.Drawing.Point(808, 790)
        Me.AliasDoc_numerico2.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_numerico2.Text = "AliasDoc_numerico2"
        Me.Controls.Add(Me.AliasDoc_numerico2)
        Me.txtAliasDoc_Numerico4.Name = "txtAliasDoc_Numerico4"
        Me.txtAliasDoc_Numerico4.Location = New System.Drawing.Point(968, 790)
        Me.txtAliasDoc_Numerico4.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Numerico4)
        Me.AliasDoc_Numerico4.Name = "AliasDoc_Numerico4"
        Me.AliasDoc_Numerico4.Location = New System.Drawing.Point(8, 816)
        Me.AliasDoc_Numerico4.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Numerico4.Text = "AliasDoc_Numerico4"
        Me.Controls.Add(Me.AliasDoc_Numerico4)
        Me.txtAliasDoc_Numerico5.Name = "txtAliasDoc_Numerico5"
        Me.txtAliasDoc_Numerico5.Location = New System.Drawing.Point(168, 816)
        Me.txtAliasDoc_Numerico5.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAliasDoc_Numerico5)
        Me.AliasDoc_numerico3.Name = "AliasDoc_numerico3"
        Me.AliasDoc_numerico3.Location = New System.Drawing.Point(328, 816)
        Me.AliasDoc_numerico3.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_numerico3.Text = "AliasDoc_numerico3"
        Me.Controls.Add(Me.AliasDoc_numerico3)
        Me.AliasDoc_Numerico5.Name = "AliasDoc_Numerico5"
        Me.AliasDoc_Numerico5.Location = New System.Drawing.Point(488, 816)
        Me.AliasDoc_Numerico5.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Numerico5.Text = "AliasDoc_Numerico5"
        Me.Controls.Add(Me.AliasDoc_Numerico5)
        Me.Label80.Name = "Label80"
        Me.Label80.Location = New System.Drawing.Point(648, 816)
        Me.Label80.Size = New System.Drawing.Size(150, 20)
        Me.Label80.Text = "Label80"
        Me.Controls.Add(Me.Label80)
        Me.AliasDoc_Exento.Name = "AliasDoc_Exento"
        Me.AliasDoc_Exento.Location = New System.Drawing.Point(808, 816)
        Me.AliasDoc_Exento.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Exento.Text = "AliasDoc_Exento"
        Me.Controls.Add(Me.AliasDoc_Exento)
        Me.AliasDoc_Exento2.Name = "AliasDoc_Exento2"
        Me.AliasDoc_Exento2.Location = New System.Drawing.Point(968, 816)
        Me.AliasDoc_Exento2.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Exento2.Text = "AliasDoc_Exento2"
        Me.Controls.Add(Me.AliasDoc_Exento2)
        Me.AliasDoc_Afectos.Name = "AliasDoc_Afectos"
        Me.AliasDoc_Afectos.Location = New System.Drawing.Point(8, 842)
        Me.AliasDoc_Afectos.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Afectos.Text = "AliasDoc_Afectos"
        Me.Controls.Add(Me.AliasDoc_Afectos)
        Me.AliasDoc_SubtotCompras.Name = "AliasDoc_SubtotCompras"
        Me.AliasDoc_SubtotCompras.Location = New System.Drawing.Point(168, 842)
        Me.AliasDoc_SubtotCompras.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_SubtotCompras.Text = "AliasDoc_SubtotCompras"
        Me.Controls.Add(Me.AliasDoc_SubtotCompras)
        Me.AliasDoc_Descuentos.Name = "AliasDoc_Descuentos"
        Me.AliasDoc_Descuentos.Location = New System.Drawing.Point(328, 842)
        Me.AliasDoc_Descuentos.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Descuentos.Text = "AliasDoc_Descuentos"
        Me.Controls.Add(Me.AliasDoc_Descuentos)
        Me.AliasDoc_SumasCab.Name = "AliasDoc_SumasCab"
        Me.AliasDoc_SumasCab.Location = New System.Drawing.Point(488, 842)
        Me.AliasDoc_SumasCab.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_SumasCab.Text = "AliasDoc_SumasCab"
        Me.Controls.Add(Me.AliasDoc_SumasCab)
        Me.TxtSumasCab.Name = "TxtSumasCab"
        Me.TxtSumasCab.Location = New System.Drawing.Point(648, 842)
        Me.TxtSumasCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtSumasCab)
        Me.AliasDoc_Anticipo.Name = "AliasDoc_Anticipo"
        Me.AliasDoc_Anticipo.Location = New System.Drawing.Point(808, 842)
        Me.AliasDoc_Anticipo.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_Anticipo.Text = "AliasDoc_Anticipo"
        Me.Controls.Add(Me.AliasDoc_Anticipo)
        Me.TxtAnticipos.Name = "TxtAnticipos"
        Me.TxtAnticipos.Location = New System.Drawing.Point(968, 842)
        Me.TxtAnticipos.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtAnticipos)
        Me.PanelSumasCab.Name = "PanelSumasCab"
        Me.PanelSumasCab.Location = New System.Drawing.Point(8, 868)
        Me.PanelSumasCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelSumasCab)
        Me.PanelAnticiposCab.Name = "PanelAnticiposCab"
        Me.PanelAnticiposCab.Location = New System.Drawing.Point(168, 868)
        Me.PanelAnticiposCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelAnticiposCab)
        Me.PanelDescuentosCab.Name = "PanelDescuentosCab"
        Me.PanelDescuentosCab.Location = New System.Drawing.Point(328, 868)
        Me.PanelDescuentosCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelDescuentosCab)
        Me.PanelSubTotComprasCab.Name = "PanelSubTotComprasCab"
        Me.PanelSubTotComprasCab.Location = New System.Drawing.Point(488, 868)
        Me.PanelSubTotComprasCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelSubTotComprasCab)
        Me.PanelAfectosCab.Name = "PanelAfectosCab"
        Me.PanelAfectosCab.Location = New System.Drawing.Point(648, 868)
        Me.PanelAfectosCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelAfectosCab)
        Me.PanelExentoCab.Name = "PanelExentoCab"
        Me.PanelExentoCab.Location = New System.Drawing.Point(808, 868)
        Me.PanelExentoCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelExentoCab)
        Me.PanelExento2Cab.Name = "PanelExento2Cab"
        Me.PanelExento2Cab.Location = New System.Drawing.Point(968, 868)
        Me.PanelExento2Cab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelExento2Cab)
        Me.PanelEspecificoCab.Name = "PanelEspecificoCab"
        Me.PanelEspecificoCab.Location = New System.Drawing.Point(8, 894)
        Me.PanelEspecificoCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelEspecificoCab)
        Me.PanelEspecifico2Cab.Name = "PanelEspecifico2Cab"
        Me.PanelEspecifico2Cab.Location = New System.Drawing.Point(168, 894)
        Me.PanelEspecifico2Cab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelEspecifico2Cab)
        Me.PanelSubTotalFinalCab.Name = "PanelSubTotalFinalCab"
        Me.PanelSubTotalFinalCab.Location = New System.Drawing.Point(328, 894)
        Me.PanelSubTotalFinalCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelSubTotalFinalCab)
        Me.PanelTotalIvaCab.Name = "PanelTotalIvaCab"
        Me.PanelTotalIvaCab.Location = New System.Drawing.Point(488, 894)
        Me.PanelTotalIvaCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelTotalIvaCab)
        Me.PanelIvaCredCab.Name = "PanelIvaCredCab"
        Me.PanelIvaCredCab.Location = New System.Drawing.Point(648, 894)
        Me.PanelIvaCredCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelIvaCredCab)
        Me.PanelRetIvaCab.Name = "PanelRetIvaCab"
        Me.PanelRetIvaCab.Location = New System.Drawing.Point(808, 894)
        Me.PanelRetIvaCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelRetIvaCab)
        Me.PanelImpRentCab.Name = "PanelImpRentCab"
        Me.PanelImpRentCab.Location = New System.Drawing.Point(968, 894)
        Me.PanelImpRentCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelImpRentCab)
        Me.PanelOtrosTributosCab.Name = "PanelOtrosTributosCab"
        Me.PanelOtrosTributosCab.Location = New System.Drawing.Point(8, 920)
        Me.PanelOtrosTributosCab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelOtrosTributosCab)
        Me.PanelOtrosTributos2Cab.Name = "PanelOtrosTributos2Cab"
        Me.PanelOtrosTributos2Cab.Location = New System.Drawing.Point(168, 920)
        Me.PanelOtrosTributos2Cab.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelOtrosTributos2Cab)
        Me.PanelOtrosTributos2.Name = "PanelOtrosTributos2"
        Me.PanelOtrosTributos2.Location = New System.Drawing.Point(328, 920)
        Me.PanelOtrosTributos2.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelOtrosTributos2)
        Me.PanelOtrosTributos.Name = "PanelOtrosTributos"
        Me.PanelOtrosTributos.Location = New System.Drawing.Point(488, 920)
        Me.PanelOtrosTributos.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelOtrosTributos)
        Me.PanelimpRent.Name = "PanelimpRent"
        Me.PanelimpRent.Location = New System.Drawing.Point(648, 920)
        Me.PanelimpRent.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelimpRent)
        Me.PanelRetIva.Name = "PanelRetIva"
        Me.PanelRetIva.Location = New System.Drawing.Point(808, 920)
        Me.PanelRetIva.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelRetIva)
        Me.PanelCreditoIva.Name = "PanelCreditoIva"
        Me.PanelCreditoIva.Location = New System.Drawing.Point(968, 920)
        Me.PanelCreditoIva.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelCreditoIva)
        Me.PanelTotalIva.Name = "PanelTotalIva"
        Me.PanelTotalIva.Location = New System.Drawing.Point(8, 946)
        Me.PanelTotalIva.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelTotalIva)
        Me.PanelSuma.Name = "PanelSuma"
        Me.PanelSuma.Location = New System.Drawing.Point(168, 946)
        Me.PanelSuma.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelSuma)
        Me.PanelAnticipo.Name = "PanelAnticipo"
        Me.PanelAnticipo.Location = New System.Drawing.Point(328, 946)
        Me.PanelAnticipo.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelAnticipo)
        Me.PanelSubTotCompra.Name = "PanelSubTotCompra"
        Me.PanelSubTotCompra.Location = New System.Drawing.Point(488, 946)
        Me.PanelSubTotCompra.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelSubTotCompra)
        Me.PanelDescuentos.Name = "PanelDescuentos"
        Me.PanelDescuentos.Location = New System.Drawing.Point(648, 946)
        Me.PanelDescuentos.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelDescuentos)
        Me.PanelEspecifico.Name = "PanelEspecifico"
        Me.PanelEspecifico.Location = New System.Drawing.Point(808, 946)
        Me.PanelEspecifico.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelEspecifico)
        Me.PanelExentos2.Name = "PanelExentos2"
        Me.PanelExentos2.Location = New System.Drawing.Point(968, 946)
        Me.PanelExentos2.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelExentos2)
        Me.PanelExentos.Name = "PanelExentos"
        Me.PanelExentos.Location = New System.Drawing.Point(8, 972)
        Me.PanelExentos.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelExentos)
        Me.PanelAfectos.Name = "PanelAfectos"
        Me.PanelAfectos.Location = New System.Drawing.Point(168, 972)
        Me.PanelAfectos.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelAfectos)
        Me.SubTotalPie.Name = "SubTotalPie"
        Me.SubTotalPie.Location = New System.Drawing.Point(328, 972)
        Me.SubTotalPie.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.SubTotalPie)
        Me.PanelEspecifico2.Name = "PanelEspecifico2"
        Me.PanelEspecifico2.Location = New System.Drawing.Point(488, 972)
        Me.PanelEspecifico2.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelEspecifico2)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Location = New System.Drawing.Point(648, 972)
        Me.PanelTotales.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelTotales)
        Me.AliasDoc_SubtotCompras_B.Name = "AliasDoc_SubtotCompras_B"
        Me.AliasDoc_SubtotCompras_B.Location = New System.Drawing.Point(808, 972)
        Me.AliasDoc_SubtotCompras_B.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_SubtotCompras_B.Text = "AliasDoc_SubtotCompras_B"
        Me.Controls.Add(Me.AliasDoc_SubtotCompras_B)
        Me.TxtSubTotalCompraDet.Name = "TxtSubTotalCompraDet"
        Me.TxtSubTotalCompraDet.Location = New System.Drawing.Point(968, 972)
        Me.TxtSubTotalCompraDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtSubTotalCompraDet)
        Me.AliasDoc_MontoBase.Name = "AliasDoc_MontoBase"
        Me.AliasDoc_MontoBase.Location = New System.Drawing.Point(8, 998)
        Me.AliasDoc_MontoBase.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_MontoBase.Text = "AliasDoc_MontoBase"
        Me.Controls.Add(Me.AliasDoc_MontoBase)
        Me.txtMontoBase.Name = "txtMontoBase"
        Me.txtMontoBase.Location = New System.Drawing.Point(168, 998)
        Me.txtMontoBase.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtMontoBase)
        Me.txtAnticiposGT.Name = "txtAnticiposGT"
        Me.txtAnticiposGT.Location = New System.Drawing.Point(328, 998)
        Me.txtAnticiposGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAnticiposGT)
        Me.txtDescuentosGT.Name = "txtDescuentosGT"
        Me.txtDescuentosGT.Location = New System.Drawing.Point(488, 998)
        Me.txtDescuentosGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtDescuentosGT)
        Me.txtExento2GT.Name = "txtExento2GT"
        Me.txtExento2GT.Location = New System.Drawing.Point(648, 998)
        Me.txtExento2GT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtExento2GT)
        Me.TxtEspecifico2GT.Name = "TxtEspecifico2GT"
        Me.TxtEspecifico2GT.Location = New System.Drawing.Point(808, 998)
        Me.TxtEspecifico2GT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtEspecifico2GT)
        Me.TxtSubTotalGT.Name = "TxtSubTotalGT"
        Me.TxtSubTotalGT.Location = New System.Drawing.Point(968, 998)
        Me.TxtSubTotalGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtSubTotalGT)
        Me.TxtIVACreditoGT.Name = "TxtIVACreditoGT"
        Me.TxtIVACreditoGT.Location = New System.Drawing.Point(8, 1024)
        Me.TxtIVACreditoGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtIVACreditoGT)
        Me.TxtOtrosTributos1GT.Name = "TxtOtrosTributos1GT"
        Me.TxtOtrosTributos1GT.Location = New System.Drawing.Point(168, 1024)
        Me.TxtOtrosTributos1GT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtOtrosTributos1GT)
        Me.TxtOtrosTributos2GT.Name = "TxtOtrosTributos2GT"
        Me.TxtOtrosTributos2GT.Location = New System.Drawing.Point(328, 1024)
        Me.TxtOtrosTributos2GT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtOtrosTributos2GT)
        Me.btnAbrePopUp.Name = "btnAbrePopUp"
        Me.btnAbrePopUp.Location = New System.Drawing.Point(488, 1024)
        Me.btnAbrePopUp.Size = New System.Drawing.Size(150, 20)
        Me.btnAbrePopUp.Text = "btnAbrePopUp"
        Me.Controls.Add(Me.btnAbrePopUp)
        Me.PopUpTotales.Name = "PopUpTotales"
        Me.PopUpTotales.Location = New System.Drawing.Point(648, 1024)
        Me.PopUpTotales.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PopUpTotales)
        Me.PanelSumasCabGT.Name = "PanelSumasCabGT"
        Me.PanelSumasCabGT.Location = New System.Drawing.Point(808, 1024)
        Me.PanelSumasCabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelSumasCabGT)
        Me.AliasDoc_SumasCabGT.Name = "AliasDoc_SumasCabGT"
        Me.AliasDoc_SumasCabGT.Location = New System.Drawing.Point(968, 1024)
        Me.AliasDoc_SumasCabGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_SumasCabGT.Text = "AliasDoc_SumasCabGT"
        Me.Controls.Add(Me.AliasDoc_SumasCabGT)
        Me.txtSumasCabGT.Name = "txtSumasCabGT"
        Me.txtSumasCabGT.Location = New System.Drawing.Point(8, 1050)
        Me.txtSumasCabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtSumasCabGT)
        Me.txtTotalGT.Name = "txtTotalGT"
        Me.txtTotalGT.Location = New System.Drawing.Point(168, 1050)
        Me.txtTotalGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtTotalGT)
        Me.PanelEspecificoCabGT.Name = "PanelEspecificoCabGT"
        Me.PanelEspecificoCabGT.Location = New System.Drawing.Point(328, 1050)
        Me.PanelEspecificoCabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelEspecificoCabGT)
        Me.txtEspecificoGT.Name = "txtEspecificoGT"
        Me.txtEspecificoGT.Location = New System.Drawing.Point(488, 1050)
        Me.txtEspecificoGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtEspecificoGT)
        Me.AliasDoc_EspecificoGT.Name = "AliasDoc_EspecificoGT"
        Me.AliasDoc_EspecificoGT.Location = New System.Drawing.Point(648, 1050)
        Me.AliasDoc_EspecificoGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_EspecificoGT.Text = "AliasDoc_EspecificoGT"
        Me.Controls.Add(Me.AliasDoc_EspecificoGT)
        Me.PanelExentoCabGT.Name = "PanelExentoCabGT"
        Me.PanelExentoCabGT.Location = New System.Drawing.Point(808, 1050)
        Me.PanelExentoCabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelExentoCabGT)
        Me.txtExentoGT.Name = "txtExentoGT"
        Me.txtExentoGT.Location = New System.Drawing.Point(968, 1050)
        Me.txtExentoGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtExentoGT)
        Me.AliasDoc_ExentoGT.Name = "AliasDoc_ExentoGT"
        Me.AliasDoc_ExentoGT.Location = New System.Drawing.Point(8, 1076)
        Me.AliasDoc_ExentoGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_ExentoGT.Text = "AliasDoc_ExentoGT"
        Me.Controls.Add(Me.AliasDoc_ExentoGT)
        Me.txtBaseGT.Name = "txtBaseGT"
        Me.txtBaseGT.Location = New System.Drawing.Point(168, 1076)
        Me.txtBaseGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtBaseGT)
        Me.PanelAfectoCabGT.Name = "PanelAfectoCabGT"
        Me.PanelAfectoCabGT.Location = New System.Drawing.Point(328, 1076)
        Me.PanelAfectoCabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelAfectoCabGT)
        Me.txtNetoGT.Name = "txtNetoGT"
        Me.txtNetoGT.Location = New System.Drawing.Point(488, 1076)
        Me.txtNetoGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtNetoGT)
        Me.AliasDoc_AfectosGT.Name = "AliasDoc_AfectosGT"
        Me.AliasDoc_AfectosGT.Location = New System.Drawing.Point(648, 1076)
        Me.AliasDoc_AfectosGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_AfectosGT.Text = "AliasDoc_AfectosGT"
        Me.Controls.Add(Me.AliasDoc_AfectosGT)
        Me.PanelTotalIVACabGT.Name = "PanelTotalIVACabGT"
        Me.PanelTotalIVACabGT.Location = New System.Drawing.Point(808, 1076)
        Me.PanelTotalIVACabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelTotalIVACabGT)
        Me.txtIVAGT.Name = "txtIVAGT"
        Me.txtIVAGT.Location = New System.Drawing.Point(968, 1076)
        Me.txtIVAGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtIVAGT)
        Me.AliasDoc_TotalIVAGT.Name = "AliasDoc_TotalIVAGT"
        Me.AliasDoc_TotalIVAGT.Location = New System.Drawing.Point(8, 1102)
        Me.AliasDoc_TotalIVAGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_TotalIVAGT.Text = "AliasDoc_TotalIVAGT"
        Me.Controls.Add(Me.AliasDoc_TotalIVAGT)
        Me.PanelRetIVACabGT.Name = "PanelRetIVACabGT"
        Me.PanelRetIVACabGT.Location = New System.Drawing.Point(168, 1102)
        Me.PanelRetIVACabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelRetIVACabGT)
        Me.txtIVARetGT.Name = "txtIVARetGT"
        Me.txtIVARetGT.Location = New System.Drawing.Point(328, 1102)
        Me.txtIVARetGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtIVARetGT)
        Me.AliasDoc_RetIVAGT.Name = "AliasDoc_RetIVAGT"
        Me.AliasDoc_RetIVAGT.Location = New System.Drawing.Point(488, 1102)
        Me.AliasDoc_RetIVAGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_RetIVAGT.Text = "AliasDoc_RetIVAGT"
        Me.Controls.Add(Me.AliasDoc_RetIVAGT)
        Me.PanelImpRentCabGT.Name = "PanelImpRentCabGT"
        Me.PanelImpRentCabGT.Location = New System.Drawing.Point(648, 1102)
        Me.PanelImpRentCabGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelImpRentCabGT)
        Me.txtRetImpRentGT.Name = "txtRetImpRentGT"
        Me.txtRetImpRentGT.Location = New System.Drawing.Point(808, 1102)
        Me.txtRetImpRentGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtRetImpRentGT)
        Me.AliasDoc_ImpRentGT.Name = "AliasDoc_ImpRentGT"
        Me.AliasDoc_ImpRentGT.Location = New System.Drawing.Point(968, 1102)
        Me.AliasDoc_ImpRentGT.Size = New System.Drawing.Size(150, 20)
        Me.AliasDoc_ImpRentGT.Text = "AliasDoc_ImpRentGT"
        Me.Controls.Add(Me.AliasDoc_ImpRentGT)
        Me.txtAPagarGT.Name = "txtAPagarGT"
        Me.txtAPagarGT.Location = New System.Drawing.Point(8, 1128)
        Me.txtAPagarGT.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtAPagarGT)
        Me.btnCierraPopUp.Name = "btnCierraPopUp"
        Me.btnCierraPopUp.Location = New System.Drawing.Point(168, 1128)
        Me.btnCierraPopUp.Size = New System.Drawing.Size(150, 20)
        Me.btnCierraPopUp.Text = "btnCierraPopUp"
        Me.Controls.Add(Me.btnCierraPopUp)
        Me.btnSalirPopUp.Name = "btnSalirPopUp"
        Me.btnSalirPopUp.Location = New System.Drawing.Point(328, 1128)
        Me.btnSalirPopUp.Size = New System.Drawing.Size(150, 20)
        Me.btnSalirPopUp.Text = "btnSalirPopUp"
        Me.Controls.Add(Me.btnSalirPopUp)
        Me.TxtSumaDet.Name = "TxtSumaDet"
        Me.TxtSumaDet.Location = New System.Drawing.Point(488, 1128)
        Me.TxtSumaDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtSumaDet)
        Me.NombreID.Name = "NombreID"
        Me.NombreID.Location = New System.Drawing.Point(648, 1128)
        Me.NombreID.Size = New System.Drawing.Size(150, 20)
        Me.NombreID.Text = "NombreID"
        Me.Controls.Add(Me.NombreID)
        Me.PanelISRAPagar.Name = "PanelISRAPagar"
        Me.PanelISRAPagar.Location = New System.Drawing.Point(808, 1128)
        Me.PanelISRAPagar.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelISRAPagar)
        Me.txtApagar.Name = "txtApagar"
        Me.txtApagar.Location = New System.Drawing.Point(968, 1128)
        Me.txtApagar.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.txtApagar)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "FormECompraDocM"
        Me.Text = "Documento de Compra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
