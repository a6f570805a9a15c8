' Edits one detail line of a purchase document. Llena_Cabeza reads the document header and its
' work site through stored procedures into the w-prefixed fields and TxtCResultado. Inicia_campos
' reads those fields, with xclasedoc, MOD_AccionActual and the country, to set defaults, lock
' fields and arrange the panels, so header locks only take effect once the header is loaded.
' Llena_Campos then reads the detail row named in TxtIdDetalle, overwrites those defaults, formats
' the numbers and records the starting quantity and subtotal in xcant_ini and xvalor_ini.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormECompraDocEdit1M
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBusqueda2 As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents ComboExento As System.Windows.Forms.ComboBox
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioMonedaImp As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The value "Seleccionar" shows ButtonSeleccionar1 and fixes the state filter in
    ''' Inicia_campos.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared without a type, so both hold Object.
    ''' </summary>
    Public MOD_LlaveActual, MOD_LlaveActual2
    ''' <summary>
    ''' Chooses the panel layout in Inicia_campos, apart from wclasedoc, which chooses locks and
    ''' defaults.
    ''' </summary>
    Public xclasedoc As String
    ''' <summary>
    ''' Filled by Llena_Cabeza; a nonzero widlibrocabeza puts the form into limited editing.
    ''' </summary>
    Public widper, widlibrocabeza As Long
    Public wclasedoc, wtipodoc, wmoneda, westadoaprobado, westadodoc As String
    Public wcambio As Decimal
    Public KeyBuscar As Long
    Public xtipodoc, xmoneda As String
    ''' <summary>
    ''' Set at the end of Llena_Campos from the formatted quantity and subtotal, or 0 when those
    ''' aren't numeric.
    ''' </summary>
    Public xvalor_ini, xcant_ini As Double

    ''' <summary>
    ''' Filled by SetATipoDoc for wtipodoc; its ZLibro, ZEsGuia and ZOperacion drive the branches in
    ''' Inicia_campos.
    ''' </summary>
    Private objTipoDoc As New TipoDoc
    ''' <summary>
    ''' Starts empty and is loaded once, so later calls to Inicia_campos reuse the cached rows.
    ''' </summary>
    Private dtParDoc As New DataTable

    Private Sub Inicia_campos()
        ' Queries parameters only on the first call, while the table still has no rows.
        If dtParDoc.Rows.Count = 0 Then dtParDoc = ParamObtenerDocumentos()
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)

        'Panel Detalle
        Panel1.Location = New Point(9, 78)
        'Panel Contenedor Completo
        Panel2.Location = New Point(9, 76)
        'Paneles de Busqueda
        PanelBusqueda.Visible = False
        'Panel de Busqueda de Recursos ampliada
        PanelBusqueda2.Visible = False
        PanelBusqueda.Enabled = True
        'Panel Bien/Servicio
        'Grabar Documento
        ButtonGrabar.Location = New Point(480, 47)

        ' Classes 0 and 3, and LCG books flagged as guides, lose the second resource button; class
        ' 1 loses the first.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Or (objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si") Then
            ButtonAyudaRecurso2.Enabled = False
        ElseIf wclasedoc = aClaseDoc(1) Then
            ButtonAyudaRecurso1.Enabled = False
        End If

        If VELTEVIK_Pais.ToUpper = "ECUADOR" Or VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
        End If

        'grid de CComps
        'Busqueda de PartidaArea
        PanelAreaPartida.Visible = False
        'inicia controles de detaller documento
        ' campos del detalle de la guia
        TxtIdGuia.Text = 0
        ' Numeric zeros assigned to Text become the string "0", which the IsNumeric checks in
        ' Llena_Campos accept.
        TxtNroGuia.Text = 0
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        ' A factor of 1 leaves the minimum quantity and price in Llena_Campos equal to quantity
        ' and price.
        TxtFactor.Text = "1"
        TxtCantidad.Text = 0
        TxtPrecioMoneda.Text = 0  'precio moneda
        TxtPrecio.Text = 0 'precio Soles
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0
        TxtNotas.Text = ""
        ' For example, class 3 gives "Si" and class 1 gives "No".
        ComboConStock.Text = IIf(wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3), "Si", "No")
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""
        TxtImpuestoTipo.Text = ""
        ComboImpuestoRecupera.Text = "No"
        TxtImpuestoPorc.Text = 0
        TxtImpuestoValor.Text = 0
        TxtImpuestoCuenta.Text = ""
        ' The default warehouse comes from the current work site's BodegaPredet; Llena_Campos
        ' replaces it when a detail row is found.
        TxtBodega.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")
        TxtCuentaContable.Text = ""
        TxtTotalCosto.Text = 0
        TxtCantMinima.Text = 0
        TxtPrecMinimo.Text = 0

        ' Items are cleared before adding so repeated calls don't duplicate entries; the index
        ' follows the class, as the Text set above does.
        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = If(wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3), 0, 1)


        ComboConImpEspecifico.Items.Clear()
        ComboConImpEspecifico.Items.Add("Si")
        ComboConImpEspecifico.Items.Add("No")
        ' Index 1 selects "No".
        ComboConImpEspecifico.SelectedIndex = 1

        ComboImpuestoRecupera.Items.Clear()
        ComboImpuestoRecupera.Items.Add("Si")
        ComboImpuestoRecupera.Items.Add("No")
        ' Index 0 selects "Si", so the "No" set earlier is replaced by "Si" here.
        ComboImpuestoRecupera.SelectedIndex = 0

        If VELTEVIK_Pais = "Guatemala" Then
        End If

        Dim wverificaestado As String = ""
        ' And binds tighter than Or, so this reads (LC and operation R) or LCX.
        If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZOperacion = "R" Or objTipoDoc.ZLibro = "LCX" Then
            wverificaestado = aTipoDocAprobadores(4)
        ElseIf objTipoDoc.ZLibro = "LCO" Then
            wverificaestado = aTipoDocAprobadores(5)
            ComboConImpEspecifico.Enabled = False
        ElseIf objTipoDoc.ZLibro = "LH" Then
            wverificaestado = aTipoDocAprobadores(6)
            ComboConImpEspecifico.Enabled = False
            If objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
                wverificaestado = aTipoDocAprobadores(13)
            Else
                wverificaestado = aTipoDocAprobadores(3)
            End If
        End If

        ' Any one of approved state 2, a nonzero ledger header or document state 2 puts the form
        ' into limited editing.
        If westadoaprobado = aEstadoAprobado(2) Or widlibrocabeza <> 0 Or westadodoc = aEstadoDoc(2) Then
            ' The combined case is tested first; for example, approved with widlibrocabeza 0 shows
            ' only the "aprobado" message.
            If westadoaprobado = aEstadoAprobado(2) And widlibrocabeza <> 0 Then
                MsgBox("Documento aprobado y centralizado. Acceso limitado a edicion.")
            ElseIf westadoaprobado = aEstadoAprobado(2) Then
                MsgBox("Documento aprobado. Acceso limitado a edicion.")
            ElseIf widlibrocabeza <> 0 Then
                MsgBox("Documento centralizado. Acceso limitado a edicion.")
            ElseIf westadodoc = aEstadoDoc(2) Then
                MsgBox("Documento terminado. Acceso limitado a edicion.")
            End If
            ' Locks search, resource, packing and tax entry, leaving the detail visible but
            ' unchangeable.
            PanelBusqueda.Enabled = False
            ButtonAyudaRecurso1.Enabled = False
            ButtonAyudaRecurso2.Enabled = False
            ButtonAyudaUniEmbalaje.Enabled = False
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = True
            TxtDescDet.ReadOnly = True
            TxtNotas.ReadOnly = True

            ButtonAyudaImpuesto.Enabled = False
            ComboConImpEspecifico.Enabled = False
            ComboImpuestoRecupera.Enabled = False


            ButtonAyudaImpCuenta.Enabled = False
            ButtonAyudaImpCuentaA.Enabled = False
            TxtImpuestoValor.ReadOnly = True

        End If
        ' Runs after the lock block, so for class 1 the currency price ends editable even in
        ' limited editing.
        If wclasedoc = aClaseDoc(1) Then
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = False
            TxtDescDet.ReadOnly = True
            ' Class 1 lines are always marked without stock and the choice can't be changed.
            ComboConStock.SelectedIndex = 1
            ComboConStock.Enabled = False
        ElseIf wclasedoc = aClaseDoc(3) Then
            ButtonAyudaUniEmbalaje.Enabled = False
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = True
            TxtDescDet.ReadOnly = True
            TxtSubTot.ReadOnly = False
        End If

        ' Narrow layout: search panels and most cost fields are hidden, and only the first
        ' resource button is shown.
        If xclasedoc = aClaseDoc(3) Then 'AdelantoOC
            Panel1.Location = New Point(9, 78)
            Panel2.Location = New Point(9, 169)
            'paneles de busqueda
            PanelBusqueda.Visible = False
            ButtonAyudaRecurso1.Visible = False
            Label19.Visible = False
            Label17.Visible = False
            Label17.Visible = False
            Label19.Visible = False
            Label27.Visible = False
            Label28.Visible = False
            Label29.Visible = False
            Label30.Visible = True
            Label18.Visible = False
            Label20.Visible = False
            Label21.Visible = False
            Label22.Visible = False
            Label26.Visible = False
            'Busqueda de Area
            PanelAreaPartida.Visible = False
            PanelBodega.Visible = False
            TxtCResultado.Visible = False
            TxtCuentaContable.Visible = False
            TxtTotalCosto.Visible = False
            TxtFactor.Visible = False
            TxtCantMinima.Visible = False
            TxtPrecMinimo.Visible = False
            ComboConImpEspecifico.Visible = False
            TxtNroGuia.Visible = False
            Label30.Visible = True
            Label31.Visible = True
            ComboConStock.Visible = False
            Label9.Visible = False
            TxtBodega.Visible = False
            ButtonAyudaBodega.Visible = False
            Label25.Visible = False
            ButtonAyudaRecurso1.Visible = True
            ButtonAyudaRecurso2.Visible = False
        End If

        ' Wide layout: the detail panels and save button move right to make room for both search
        ' panels.
        If xclasedoc = aClaseDoc(1) Or xclasedoc = aClaseDoc(6) Or xclasedoc = aClaseDoc(2) Or xclasedoc = aClaseDoc(4) Or xclasedoc = aClaseDoc(5) Then
            Panel1.Location = New Point(599, 78)
            Panel2.Location = New Point(597, 76)
            ButtonGrabar.Location = New Point(1037, 47)
            PanelBusqueda.Visible = True
            PanelBusqueda2.Visible = True
            ButtonAyudaRecurso1.Visible = False
            Label19.Visible = True
            Label10.Visible = False
            TxtIdRec.Visible = False
            Label1.Visible = False
            Label5.Visible = False
            TxtUnidad.Visible = False
            TxtUniEmbalaje.Visible = False
            ButtonAyudaUniEmbalaje.Visible = False
            Label2.Visible = False
            Label17.Visible = False
            Label27.Visible = False
            Label28.Visible = False
            Label29.Visible = False
            Label30.Visible = False
            Label18.Visible = False
            Label21.Visible = False
            Label22.Visible = False
            Label26.Visible = False
            'Busqueda de Area
            PanelAreaPartida.Visible = False
            PanelBodega.Visible = False
            TxtCResultado.Visible = False
            TxtCuentaContable.Visible = False
            TxtTotalCosto.Visible = False
            TxtFactor.Visible = False
            TxtCantMinima.Visible = False
            TxtPrecMinimo.Visible = False
            ComboConImpEspecifico.Visible = True
            TxtNroGuia.Visible = True
            Label30.Visible = False
            Label31.Visible = False
            ComboConStock.Visible = False
            Label9.Visible = True
            TxtBodega.Visible = False
            ButtonAyudaBodega.Visible = False
            Label25.Visible = False
            ButtonAyudaRecurso1.Visible = False
            ButtonAyudaRecurso2.Visible = False
        End If

        'Para los documentos de Ventas
        TxtNroDoc1.Text = 0
        TxtNombre1.Text = ""
        TxtSolicita1.Text = ""
        ComboObra1.Text = ""
        ComboEstadoDoc1.Text = "En digitacion"
        ComboEstadoAprobado1.Text = ""
        TxtDescripcion1.Text = ""
        ' "01/01" reads the same day-first or month-first, so both dates convert to January 1
        ' under either order.
        DTPDesde1.Value = "01/01/2000"
        DTPHasta1.Value = "01/01/2020"
        '02/09/2011
        ComboTipoDoc1.Items.Clear()
        ' Lists the purchase document types for the current country.
        For Each r As DataRow In TipoDoc_Buscar(VELTEVIK_Pais, "compras").Rows
            ComboTipoDoc1.Items.Add(r("TipoDoc"))
        Next
        ComboTipoDoc1.Text = ""
        ' Preselects the caller's document type when one is given.
        If xtipodoc <> "" Then
            ComboTipoDoc1.Text = xtipodoc
        End If

        ComboEstadoDoc1.Items.Clear()
        ' A blank entry comes first, at index 0.
        ComboEstadoDoc1.Items.Add("")
        ComboEstadoDoc1.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(2))

        ComboEstadoAprobado1.Items.Clear()
        ComboEstadoAprobado1.Items.Add("") 'lo agrege el 25/04/2011
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(3))
        ' Starts on the blank entry added first.
        ComboEstadoAprobado1.SelectedIndex = 0

        ' Filled before Text is set so VELTEVIK_Obra can match a loaded item.
        ComboObra1.Text = VELTEVIK_Obra

        ' Disabled at start; nothing here enables it again.
        ButtonEditar1.Enabled = False

        ' Single full-row selection, so one search result row is picked at a time.
        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False
        ' In select mode the state filter is fixed to state 1 and can't be changed.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar1.Visible = True
            ComboEstadoDoc1.Text = aEstadoDoc(1)
            ComboEstadoDoc1.Enabled = False
        Else
            ButtonSeleccionar1.Visible = False
        End If

        ' These run after all the visibility and position settings above have been applied.
        'Para que en Perú no se modifiquen las Recuperaciones de Impuestos
        If VELTEVIK_Pais = "Peru" Then
            ' Exact-case match, unlike the upper-cased country check earlier, so only "Peru" as
            ' written matches here.
            ComboImpuestoRecupera.Enabled = False
        End If
        'Cambio de Pais
        Select Case VELTEVIK_Pais
            ' Other countries keep the label text set in the designer.
            Case "Peru"
                Label20.Text = "Línea Inafecta IGV"
            Case "Guatemala"
                Label20.Text = "Línea Inafecta ISR"
        End Select

    End Sub


    ''' <summary>
    ''' Reads one detail row and overwrites the defaults from Inicia_campos; when no row comes back
    ''' those defaults stay.
    ''' </summary>
    Private Sub Llena_Campos()
        ' Rutina que lee la tabla y coloca los datos en los campos de la pantalla
        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_compdocdetalle_editar @IdDetalle,@ClaseDoc")
        ' The id goes as the text in TxtIdDetalle, without conversion.
        Comando.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        ' A class of Nothing is sent as an empty string.
        Comando.Parameters.AddWithValue("@ClaseDoc", If(wclasedoc, ""))
        Comando.Connection = Conn
        Dim RegCos As SqlClient.SqlDataReader
        ' The reader is opened before the Try, so the Finally closes reader and connection only
        ' once reading has started.
        RegCos = Comando.ExecuteReader
        Try
        ' Only the first row is used.
        If RegCos.Read Then
            TxtIdRec.Text = IIf(System.DBNull.Value.Equals(RegCos("IdRec")), "", RegCos("IdRec"))
            TxtIdGuia.Text = IIf(System.DBNull.Value.Equals(RegCos("IdGuia")), "", RegCos("IdGuia"))
            ' A missing guide number shows as "0", while most other missing values show as "".
            TxtNroGuia.Text = IIf(System.DBNull.Value.Equals(RegCos("NroGuia")), "0", RegCos("NroGuia"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(RegCos("Nombre")), "", RegCos("Nombre"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(RegCos("Unidad")), "", RegCos("Unidad"))
            TxtUniEmbalaje.Text = IIf(System.DBNull.Value.Equals(RegCos("UniEmbalaje")), "", RegCos("UniEmbalaje"))
            TxtFactor.Text = IIf(System.DBNull.Value.Equals(RegCos("Factor")), "", RegCos("Factor"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(RegCos("Cantidad")), "", RegCos("Cantidad"))
            TxtPrecioMoneda.Text = IIf(System.DBNull.Value.Equals(RegCos("PrecioMoneda")), "", RegCos("PrecioMoneda"))
            TxtPrecio.Text = IIf(System.DBNull.Value.Equals(RegCos("Precio")), "", RegCos("Precio"))
            TxtDescDet.Text = IIf(System.DBNull.Value.Equals(RegCos("DescDet")), "", RegCos("DescDet"))
            TxtSubTot.Text = IIf(System.DBNull.Value.Equals(RegCos("SubTot")), "", RegCos("SubTot"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(RegCos("Notas")), "", RegCos("Notas"))
            ComboConStock.Text = IIf(System.DBNull.Value.Equals(RegCos("ConStock")), "", RegCos("ConStock"))
            TxtCodigoArea.Text = IIf(System.DBNull.Value.Equals(RegCos("CodigoArea")), "", RegCos("CodigoArea"))
            TxtNombreArea.Text = IIf(System.DBNull.Value.Equals(RegCos("NombreArea")), "", RegCos("NombreArea"))
            TxtPartida.Text = IIf(System.DBNull.Value.Equals(RegCos("Partida")), "", RegCos("Partida"))
            TxtIdDet.Text = IIf(System.DBNull.Value.Equals(RegCos("IdDet")), "", RegCos("IdDet"))
            TxtNombrePartida.Text = IIf(System.DBNull.Value.Equals(RegCos("NombrePartida")), "", RegCos("NombrePartida"))
            TxtImpuestoTipo.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoTipo")), "", RegCos("ImpuestoTipo"))
            ComboImpuestoRecupera.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoRecupera")), "", RegCos("ImpuestoRecupera"))
            TxtImpuestoPorc.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoPorc")), "", RegCos("ImpuestoPorc"))
            TxtImpuestoValor.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoValor")), "", RegCos("ImpuestoValor"))
            TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoCuenta")), "", RegCos("ImpuestoCuenta"))
            TxtBodega.Text = IIf(System.DBNull.Value.Equals(RegCos("Bodega")), "", RegCos("Bodega"))
            ' Keeps the work site's result center, loaded by Llena_Cabeza, unless the detail has
            ' its own non-empty value.
            If IIf(System.DBNull.Value.Equals(RegCos("CResultado")), "", RegCos("CResultado")) <> "" Then
                TxtCResultado.Text = IIf(System.DBNull.Value.Equals(RegCos("CResultado")), "", RegCos("CResultado"))
            End If
            TxtCuentaContable.Text = IIf(System.DBNull.Value.Equals(RegCos("CuentaContable")), "", RegCos("CuentaContable"))
            ' A missing total cost becomes 0 rather than "".
            TxtTotalCosto.Text = IIf(System.DBNull.Value.Equals(RegCos("TotalCosto")), 0, RegCos("TotalCosto"))

            'defino numero de decimales a mostrar en pantalla
            'FORMATOS CLP
            If IsNumeric(TxtCantidad.Text) Then
                ' Five decimals with grouping, e.g. 2.5 becomes "2.50000".
                TxtCantidad.Text = CType(TxtCantidad.Text, Double).ToString("N5")
            End If
            If IsNumeric(TxtPrecioMoneda.Text) Then
                ' Two decimals, e.g. 1234.5 becomes "1,234.50" under a comma-grouping culture.
                TxtPrecioMoneda.Text = CType(TxtPrecioMoneda.Text, Double).ToString("N2")
            End If
            If IsNumeric(TxtPrecio.Text) Then
                TxtPrecio.Text = CType(TxtPrecio.Text, Double).ToString("N2")
            End If
            If IsNumeric(TxtDescDet.Text) Then
                TxtDescDet.Text = CType(TxtDescDet.Text, Double).ToString("N2")
            End If
            ' In Chile the subtotal and tax value get two-decimal formatting; elsewhere they keep
            ' their plain number form.
            If VELTEVIK_Pais = "Chile" Then
                If IsNumeric(TxtSubTot.Text) Then
                    ' The subtotal keeps its decimals and is shown with two.
                    TxtSubTot.Text = CType(TxtSubTot.Text, Double).ToString("N2")
                End If
                If IsNumeric(TxtImpuestoValor.Text) Then
                    ' Same as the subtotal.
                    TxtImpuestoValor.Text = CType(TxtImpuestoValor.Text, Double).ToString("N2")
                End If
            Else
                'Paises Latinoamerica
                If IsNumeric(TxtSubTot.Text) Then
                    ' Assigning the Double back to Text drops grouping, e.g. "1,234.50" becomes
                    ' "1234.5".
                    TxtSubTot.Text = CType(TxtSubTot.Text, Double)
                End If
                If IsNumeric(TxtImpuestoValor.Text) Then
                    TxtImpuestoValor.Text = CType(TxtImpuestoValor.Text, Double)
                End If
            End If
            If IsNumeric(TxtImpuestoPorc.Text) Then
                TxtImpuestoPorc.Text = CType(TxtImpuestoPorc.Text, Double).ToString("N2")
            End If
            If IsNumeric(TxtTotalCosto.Text) Then
                TxtTotalCosto.Text = CType(TxtTotalCosto.Text, Double).ToString("N2")
            End If

            'ajuste para facturas de compra
            If IsNumeric(TxtCantMinima.Text) Then
                ' Minimum quantity is quantity times factor, e.g. 10 × 12 gives "120.00"; this
                ' runs whenever the field holds a number, including the "0" default.
                TxtCantMinima.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text)).ToString("N2")
            End If
            If IsNumeric(TxtPrecMinimo.Text) Then
                ' Minimum price is price divided by factor, e.g. 120 / 12 gives "10.00".
                TxtPrecMinimo.Text = (CDbl(TxtPrecio.Text) / CDbl(TxtFactor.Text)).ToString("N2")
            End If


            'guardo cantidad inicial y precio inicial
            xcant_ini = If(IsNumeric(TxtCantidad.Text), CDbl(TxtCantidad.Text), 0)
            ' Starting subtotal, read after formatting; non-numeric text gives 0.
            xvalor_ini = If(IsNumeric(TxtSubTot.Text), CDbl(TxtSubTot.Text), 0)

        End If
        Finally
        ' Closes the reader before the connection so both are released even when a read throws.
        RegCos.Close()

        Call Cierra_Coneccion()
        End Try

    End Sub


    ''' <summary>
    ''' Loads the header fields Inicia_campos relies on, then the work site's result center; fields
    ''' keep their previous values when a query returns no row.
    ''' </summary>
    Private Sub Llena_Cabeza()
        ' Lee los datos de la cabeza del documento
        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_compdoccabeza_editar @Cliente,@Empresa,@Llave")
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' The key is the shared VELTEVIK_LlaveActual2, not this form's MOD_LlaveActual2.
        Comando.Parameters.AddWithValue("@Llave", VELTEVIK_LlaveActual2)
        Comando.Connection = Conn

        Dim RegCos As SqlClient.SqlDataReader
        RegCos = Comando.ExecuteReader
        If RegCos.Read Then
            wtipodoc = IIf(System.DBNull.Value.Equals(RegCos("TipoDoc")), "", RegCos("TipoDoc"))
            ' A missing value becomes "0", which converts to the Long 0.
            widper = IIf(System.DBNull.Value.Equals(RegCos("IdPer")), "0", RegCos("IdPer"))
            ' Converted to Decimal; a missing rate gives 0.
            wcambio = IIf(System.DBNull.Value.Equals(RegCos("Cambio")), "0", RegCos("Cambio"))
            westadoaprobado = IIf(System.DBNull.Value.Equals(RegCos("EstadoAprobado")), "", RegCos("EstadoAprobado"))
            westadodoc = IIf(System.DBNull.Value.Equals(RegCos("EstadoDoc")), "", RegCos("EstadoDoc"))
            wclasedoc = IIf(System.DBNull.Value.Equals(RegCos("ClaseDoc")), "", RegCos("ClaseDoc"))
            ' The label shows the currency, e.g. "Precio USD" for a row with Moneda USD.
            LabelMoneda.Text = "Precio " + IIf(System.DBNull.Value.Equals(RegCos("Moneda")), "", RegCos("Moneda"))
            wmoneda = IIf(System.DBNull.Value.Equals(RegCos("Moneda")), "", RegCos("Moneda"))
            ' A missing value gives 0, meaning not centralized in Inicia_campos.
            widlibrocabeza = IIf(System.DBNull.Value.Equals(RegCos("IdLibroCabeza")), "0", RegCos("IdLibroCabeza"))
        Else
            ' Only a message; the w fields keep whatever they held before this call.
            MsgBox("Error. No encontro Datos del documento.")
        End If
        RegCos.Close()

        ' The first reader was closed just before, so this command can run its own reader on the
        ' same connection.
        Comando = New SqlClient.SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Comando.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        Comando.Connection = Conn

        RegCos = Comando.ExecuteReader
        If RegCos.Read Then
            ' Default result center from the work site; Llena_Campos replaces it when the detail
            ' row has one.
            TxtCResultado.Text = IIf(System.DBNull.Value.Equals(RegCos("CResultado")), "", RegCos("CResultado"))
        Else
            ' Same message as the header lookup, but this one means the work site wasn't found.
            MsgBox("Error. No encontro Datos del documento.")
        End If
        RegCos.Close()
        Call Cierra_Coneccion()

    End Sub

End Class
