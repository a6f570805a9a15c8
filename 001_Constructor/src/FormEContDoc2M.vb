' A Windows Forms screen for one accounting book document. The document is a header of amounts and
' tax breakdowns plus detail lines shown in DGVClases. Llena_Campos reads the header through a
' stored procedure into text boxes, then refreshes the total checks, the detail grid, the footer
' and the VAT breakdown. Grabar sends every box back and reads the saved id and correlative from
' output parameters. The approval, centralization, line, attachment, note and print buttons hand
' their context to other forms through shared VELTEVIK_ globals, set just before ShowDialog and
' read back after it. Amounts travel as formatted text that CDbl turns back into numbers, so a
' blank amount box makes that conversion throw.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtIvaValorPie As System.Windows.Forms.TextBox
    Friend WithEvents txtIvaPorcPie As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents txtapagarpie As System.Windows.Forms.TextBox
    Friend WithEvents lblapagar As System.Windows.Forms.Label

    Public MOD_AccionActual  As String
    Public MOD_LlaveActual  As Object
    ''' <summary>
    ''' Id of a detail line. EditarLinea sets it from the current grid row before opening the line
    ''' dialog, the duplicate button sets it from the new line's output id, and deletion resets it
    ''' to 0.
    ''' </summary>
    Public KeyBuscar As Long

    Public WModif_Detalle As Boolean      'Para saber si se modifico el detalle

    ''' <summary>
    ''' Compared with "Compras" throughout the screen to switch on the purchase-only checks. It is
    ''' also handed to the line dialog. VB names ignore case, so wTipoLibro in Grabar is this same
    ''' field.
    ''' </summary>
    Public wtipolibro As String
    Public wtdoc As String
    Public wcalendario As String
    Public wtipoVence As String

    Public xEsFElect As String

    ''' <summary>
    ''' Set in Grabar to the header id returned by the save, alongside VELTEVIK_LlaveActual.
    ''' </summary>
    Dim VELTEVIK_LLAVEPASO As String
    Dim booPeriodoLAuxiliar As Boolean

    ''' <summary>
    ''' The header id as a number, taken with TxtIdLibroCabeza on load and after each save, for the
    ''' checks that leave the current header out. The Integer defaults to 0, the only marker for "no
    ''' header id yet".
    ''' </summary>
    Dim xIdLibroCabeza As Integer
    ''' <summary>
    ''' Fills the header boxes from TORVEREX_contlibrocabeza_editar for the id in TxtIdLibroCabeza.
    ''' Order matters: the reader must be closed before Chequea_Total, which opens its own query,
    ''' and the footer is only filled for a saved header.
    ''' </summary>
    Private Sub Llena_Campos()
        ' Val gives 0 for empty or non-numeric text, so a new document loads only its (empty)
        ' detail grid, which Activa_Campos(1) clears.
        If Val(TxtIdLibroCabeza.Text) = 0 Then Llena_Detalle() : Exit Sub
        Abre_Coneccion(False)
        Dim CmdDoc As New SqlCommand
        ' Cliente and Empresa narrow the lookup, so an id from another company returns no row and
        ' the boxes keep their current values.
        CmdDoc.CommandText = "exec TORVEREX_contlibrocabeza_editar @Cliente,@Empresa,@IdLibroCabeza"
        CmdDoc.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdDoc.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdDoc.Parameters.AddWithValue("@IdLibroCabeza", TxtIdLibroCabeza.Text)
        CmdDoc.Connection = Conn
        Dim DtReader As SqlDataReader = CmdDoc.ExecuteReader
        Try
        If DtReader.Read Then
            ' Each column is tested for DBNull first. A NULL becomes an empty string, "0", or "No"
            ' for Supermercado, so the later CDbl calls always get a parseable value.
            TxtNroCorr.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroCorr")), "", DtReader("NroCorr"))
            ComboTipoDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoDoc")), "", DtReader("TipoDoc"))
            TxtNroDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroDoc")), "0", DtReader("NroDoc"))
            ' A NULL date falls back to the literal "01/01/1900", which IIf returns as a string
            ' and the Value property turns into a Date.
            DTPFechaDoc.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaDoc")), "01/01/1900", DtReader("FechaDoc"))
            TxtTotalDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("TotalDoc")), "0", DtReader("TotalDoc"))
            DTPFechaVence.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaVence")), "01/01/1900", DtReader("FechaVence"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(DtReader.Item("FEmision")), "01/01/1900", DtReader("FEmision"))
            DTPFechaPago.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaPago")), "01/01/1900", DtReader("FechaPago"))
            TxtFormaPago.Text = IIf(DBNull.Value.Equals(DtReader.Item("FormaPago")), "0", DtReader("FormaPago"))
            TxtMes.Text = IIf(DBNull.Value.Equals(DtReader.Item("Mes")), "0", DtReader("Mes"))
            TxtAno.Text = IIf(DBNull.Value.Equals(DtReader.Item("Ano")), "0", DtReader("Ano"))
            TxtIdPer.Text = IIf(DBNull.Value.Equals(DtReader.Item("IdPer")), "0", DtReader("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(DtReader.Item("Rut")), "", DtReader("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(DtReader.Item("Nombre")), "", DtReader("Nombre"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(DtReader.Item("Descripcion")), "", DtReader("Descripcion"))
            TxtEstadoCont.Text = IIf(DBNull.Value.Equals(DtReader.Item("EstadoCont")), "", DtReader("EstadoCont"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(DtReader.Item("EstadoAprobado")), "", DtReader("EstadoAprobado"))
            TxtTipoDigitacion.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoDigitacion")), "", DtReader("TipoDigitacion"))
            TxtSuma.Text = IIf(DBNull.Value.Equals(DtReader.Item("Suma")), "0", DtReader("Suma"))
            TxtNeto.Text = IIf(DBNull.Value.Equals(DtReader.Item("Neto")), "0", DtReader("Neto"))
            TxtExento.Text = IIf(DBNull.Value.Equals(DtReader.Item("Exento")), "0", DtReader("Exento"))
            TxtIva.Text = IIf(DBNull.Value.Equals(DtReader.Item("Iva")), "0", DtReader("Iva"))
            TxtEspecifico.Text = IIf(DBNull.Value.Equals(DtReader.Item("Especifico")), "0", DtReader("Especifico"))
            TxtEspecificoRecu.Text = IIf(DBNull.Value.Equals(DtReader.Item("EspecificoRecu")), "0", DtReader("EspecificoRecu"))
            TxtIvaRet.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaRet")), "0", DtReader("IvaRet"))
            TxtTotal.Text = IIf(DBNull.Value.Equals(DtReader.Item("Total")), "0", DtReader("Total"))
            TxtIvaRecuperable.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaRecuperable")), "0", DtReader("IvaRecuperable"))
            TxtIvaUsoComun.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaUsoComun")), "0", DtReader("IvaUsoComun"))
            TxtIvaActivoFijo.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaActivoFijo")), "0", DtReader("IvaActivoFijo"))
            ComboMotivoNorecuperaIva.Text = IIf(DBNull.Value.Equals(DtReader.Item("MotivoNorecuperaIva")), "", DtReader("MotivoNorecuperaIva"))
            TxtCodMotivo.Text = IIf(DBNull.Value.Equals(DtReader.Item("CodMotivo")), "0", DtReader("CodMotivo"))
            txtIvaNRMonto.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaNRMonto")), "0", DtReader("IvaNRMonto"))
            TxtCredConstruc.Text = IIf(DBNull.Value.Equals(DtReader.Item("CredConstruc")), "0", DtReader("CredConstruc"))
            ComboConceptoEspecifico.Text = IIf(DBNull.Value.Equals(DtReader.Item("ConceptoEspecifico")), "0", DtReader("ConceptoEspecifico"))
            TxtPorcIvaRet.Text = IIf(DBNull.Value.Equals(DtReader.Item("PorcIvaRet")), "0", DtReader("PorcIvaRet"))
            ComboConceptoIvaRet.Text = IIf(DBNull.Value.Equals(DtReader.Item("ConceptoIvaRet")), "0", DtReader("ConceptoIvaRet"))
            TxtIdLibroRef.Text = IIf(DBNull.Value.Equals(DtReader.Item("IdLibroRef")), "0", DtReader("IdLibroRef"))
            TxtTipoRef.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoRef")), "", DtReader("TipoRef"))
            TxtNroRef.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroRef")), "0", DtReader("NroRef"))
            ComboSupermercado.Text = IIf(DBNull.Value.Equals(DtReader.Item("Supermercado")), "No", DtReader("Supermercado"))
            TxtNetoCom.Text = IIf(DBNull.Value.Equals(DtReader.Item("NetoCom")), "0", DtReader("NetoCom"))
            TxtExentoCom.Text = IIf(DBNull.Value.Equals(DtReader.Item("ExentoCom")), "0", DtReader("ExentoCom"))
            TxtIvaCom.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaCom")), "0", DtReader("IvaCom"))

            ' The amounts are turned back into numbers and shown with thousand separators and no
            ' decimals. For example, 1234567.4 shows as 1,234,567, and the NULL default "0" stays
            ' 0.
            TxtTotalDoc.Text = CDbl(TxtTotalDoc.Text).ToString("N0")
            TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N0")
            TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N0")
            TxtExento.Text = CDbl(TxtExento.Text).ToString("N0")
            TxtIva.Text = CDbl(TxtIva.Text).ToString("N0")
            TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N0")
            TxtEspecificoRecu.Text = CDbl(TxtEspecificoRecu.Text).ToString("N0")
            TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N0")
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N0")
            TxtCredConstruc.Text = CDbl(TxtCredConstruc.Text).ToString("N0")
            TxtPorcIvaRet.Text = CDbl(TxtPorcIvaRet.Text).ToString("N0")
            TxtIvaActivoFijo.Text = CDbl(TxtIvaActivoFijo.Text).ToString("N0")
            TxtIvaRecuperable.Text = CDbl(TxtIvaRecuperable.Text).ToString("N0")
            TxtIvaUsoComun.Text = CDbl(TxtIvaUsoComun.Text).ToString("N0")
            txtIvaNRMonto.Text = CDbl(txtIvaNRMonto.Text).ToString("N0")
            ' Only these three are guarded with IsNumeric. Text that isn't numeric stays as loaded
            ' instead of making CDbl throw.
            If IsNumeric(TxtNetoCom.Text) Then TxtNetoCom.Text = CDbl(TxtNetoCom.Text).ToString("N0")
            If IsNumeric(TxtExentoCom.Text) Then TxtExentoCom.Text = CDbl(TxtExentoCom.Text).ToString("N0")
            If IsNumeric(TxtIvaCom.Text) Then TxtIvaCom.Text = CDbl(TxtIvaCom.Text).ToString("N0")

            ' The fields of this screen beyond the twin's, where the procedure returns them.
            TextBoxSerie.Text = Campo(DtReader, "Serie", "")
            TxtExento2.Text = Campo(DtReader, "Exento2", "0")
            txtDescuentos.Text = Campo(DtReader, "Descuentos", "0")
            TxtAnticipo.Text = Campo(DtReader, "Anticipo", "0")
            txtSubTotalCompra.Text = Campo(DtReader, "SubTotalCompra", "0")
            TxtSubTotal.Text = Campo(DtReader, "SubTotal", "0")
            txtRetImpRenta.Text = Campo(DtReader, "RetImpRenta", "0")
            txtOtrosTributos.Text = Campo(DtReader, "OtrosTributos", "0")
            txtOtrosTributos2.Text = Campo(DtReader, "OtrosTributos2", "0")
            txtImpuestoValor2.Text = Campo(DtReader, "Especifico2", "0")
            ComboConceptoEspecifico2.Text = Campo(DtReader, "ConceptoEspecifico2", "")

            ' Called with the type just loaded into ComboTipoDoc. This is the same call every
            ' handler here makes before reading objTipoDoc.
            SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        End If
        Finally
        ' In Finally, so the reader and connection are closed even when a column read throws, for
        ' instance when the procedure lacks one of the names read through DtReader.Item.
        DtReader.Close()
        Cierra_Coneccion()
        End Try
        ' Chequea_Total writes LblAvisoTotal and a first TxtTotalIva. SumaIvas, last in the
        ' sequence, rewrites TxtTotalIva with the company's money decimals.
        Chequea_Total()
        Llena_Detalle()
        ' The footer sums the detail lines, and Calcula_Totales reads it.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then LlenaPieForm()
        SumaIvas()
    End Sub

    ''' <summary>
    ''' False from the start of each Grabar call. It turns True only after the output id and
    ''' correlative have been copied back, so any exception inside Grabar leaves it False.
    ''' </summary>
    Private wGrabarCompletado As Boolean

    ''' <summary>
    ''' Saves the header through TORVEREX_contlibrocabeza_Grabar with one parameter per box. An id
    ''' of 0, which Val gives for blank text, is what a header that has never been saved sends. Any
    ''' conversion or database error is caught, shown with its full text, and the connection closed.
    ''' </summary>
    Private Sub Grabar()
        wGrabarCompletado = False
        Try
            Dim cm As SqlCommand
            Dim prm1 As SqlParameter
            Call Abre_Coneccion(False)
            cm = New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            prm1 = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            ' Val stops at the first character that isn't numeric, so blank text sends 0 and
            ' "12abc" sends 12.
            prm1.Value = Val(TxtIdLibroCabeza.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            prm1.Value = wTipoLibro
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prm1.Value = VELTEVIK_Cliente
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prm1.Value = VELTEVIK_Empresa
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@NroCorr", SqlDbType.BigInt)
            prm1.Value = Val(TxtNroCorr.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ano", SqlDbType.Int)
            prm1.Value = Val(TxtAno.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@mes", SqlDbType.Int)
            prm1.Value = Val(TxtMes.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            prm1.Value = DTPFechaVence.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            prm1.Value = DTPFEmision.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FechaPago", SqlDbType.VarChar, 10)
            prm1.Value = DTPFechaPago.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FormaPago", SqlDbType.VarChar, 40)
            prm1.Value = TxtFormaPago.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            prm1.Value = ComboTipoDoc.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@NroDoc", SqlDbType.BigInt)
            prm1.Value = Val(TxtNroDoc.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            prm1.Value = DTPFechaDoc.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@totaldoc", SqlDbType.Money)
            ' For purchases whose line sums disagree with the header, which Chequea_Total or
            ' ComparaCalculos signal by leaving text in LblAvisoTotal, the document total goes as
            ' 0 and the other amounts as they are.
            prm1.Value = IIf((wTipoLibro = "Compras") And (LblAvisoTotal.Text <> ""), 0, CDbl(TxtTotal.Text))
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@idper", SqlDbType.BigInt)
            prm1.Value = Val(TxtIdPer.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@rut", SqlDbType.VarChar, 30)
            prm1.Value = TxtRut.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            prm1.Value = TxtDescripcion.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            prm1.Value = TxtEstadoCont.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            prm1.Value = TxtEstadoAprobado.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
            prm1.Value = TxtTipoDigitacion.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@suma", SqlDbType.Money)
            ' CDbl throws on blank or non-numeric text. The jump to Catch then means nothing is
            ' executed and the screen keeps its values.
            prm1.Value = CDbl(TxtSuma.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@neto", SqlDbType.Money)
            prm1.Value = CDbl(TxtNeto.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@exento", SqlDbType.Money)
            prm1.Value = CDbl(TxtExento.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@iva", SqlDbType.Money)
            prm1.Value = CDbl(TxtIva.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@especifico", SqlDbType.Money)
            prm1.Value = CDbl(TxtEspecifico.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@especificoRecu", SqlDbType.Money)
            prm1.Value = CDbl(TxtEspecificoRecu.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivaret", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaRet.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@total", SqlDbType.Money)
            prm1.Value = CDbl(TxtTotal.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@IvaRecuperable", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaRecuperable.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivausocomun", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaUsoComun.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivaactivofijo", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaActivoFijo.Text)
            cm.Parameters.Add(prm1)


            prm1 = New SqlParameter("@MotivoNorecuperaIva", SqlDbType.VarChar, 30)
            prm1.Value = ComboMotivoNorecuperaIva.Text
            cm.Parameters.Add(prm1)

            ' The motive combo text is matched against the five entries of
            ' aComboMotivoNorecuperaIVA, which map in order to codes 1, 2, 3, 4 and 9. Any other
            ' text, blank included, leaves TxtCodMotivo as it was loaded.
            If ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(0) Then
                TxtCodMotivo.Text = 1
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(1) Then
                TxtCodMotivo.Text = 2
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(2) Then
                TxtCodMotivo.Text = 3
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(3) Then
                TxtCodMotivo.Text = 4
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(4) Then
                TxtCodMotivo.Text = 9
            End If

            prm1 = New SqlParameter("@CodMotivo", SqlDbType.Int)
            prm1.Value = Val(TxtCodMotivo.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@IvaNRMonto", SqlDbType.Money)
            prm1.Value = CDbl(txtIvaNRMonto.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@CredConstruc", SqlDbType.Money)
            prm1.Value = CDbl(TxtCredConstruc.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@PorcIvaRet", SqlDbType.Money)
            prm1.Value = CDbl(TxtPorcIvaRet.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ConceptoEspecifico", SqlDbType.VarChar, 30)
            prm1.Value = ComboConceptoEspecifico.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ConceptoIvaRet", SqlDbType.VarChar, 30)
            prm1.Value = ComboConceptoIvaRet.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            prm1.Value = Val(TxtIdLibroRef.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@Supermercado", SqlDbType.VarChar, 2)
            prm1.Value = ComboSupermercado.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@netocom", SqlDbType.Money)
            prm1.Value = CDbl(TxtNetoCom.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@exentocom", SqlDbType.Money)
            prm1.Value = CDbl(TxtExentoCom.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivacom", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaCom.Text)
            cm.Parameters.Add(prm1)


            ' The fields of this screen beyond the twin's.
            cm.Parameters.Add("@Serie", SqlDbType.VarChar, 20).Value = TextBoxSerie.Text
            cm.Parameters.Add("@Exento2", SqlDbType.Money).Value = CDbl(TxtExento2.Text)
            cm.Parameters.Add("@Descuentos", SqlDbType.Money).Value = CDbl(txtDescuentos.Text)
            cm.Parameters.Add("@Anticipo", SqlDbType.Money).Value = CDbl(TxtAnticipo.Text)
            cm.Parameters.Add("@SubTotalCompra", SqlDbType.Money).Value = CDbl(txtSubTotalCompra.Text)
            cm.Parameters.Add("@SubTotal", SqlDbType.Money).Value = CDbl(TxtSubTotal.Text)
            cm.Parameters.Add("@RetImpRenta", SqlDbType.Money).Value = CDbl(txtRetImpRenta.Text)
            cm.Parameters.Add("@OtrosTributos", SqlDbType.Money).Value = CDbl(txtOtrosTributos.Text)
            cm.Parameters.Add("@OtrosTributos2", SqlDbType.Money).Value = CDbl(txtOtrosTributos2.Text)
            cm.Parameters.Add("@Especifico2", SqlDbType.Money).Value = CDbl(txtImpuestoValor2.Text)
            cm.Parameters.Add("@ConceptoEspecifico2", SqlDbType.VarChar, 50).Value = ComboConceptoEspecifico2.Text

            prm1 = New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            prm1.Direction = ParameterDirection.Output
            cm.Parameters.Add(prm1)
            Dim prmIdLibroCabezaAct As SqlParameter = prm1

            prm1 = New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            prm1.Direction = ParameterDirection.Output
            cm.Parameters.Add(prm1)


            Dim dr1 As SqlDataReader
            ' The reader's rows are never read. The call is made for its effect and for the two
            ' output parameters copied below.
            dr1 = cm.ExecuteReader
            Call Cierra_Coneccion()
            ' The id given back by the procedure replaces the box, so a first save turns the id 0
            ' into the new header's id. Later saves, centralization and line edits then use it.
            TxtIdLibroCabeza.Text = prmIdLibroCabezaAct.Value
            xIdLibroCabeza = Val(TxtIdLibroCabeza.Text)
            ' The rest of this screen keys the document by VELTEVIK_LlaveActual.
            VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
            VELTEVIK_LLAVEPASO = TxtIdLibroCabeza.Text
            TxtNroCorr.Text = prm1.Value
            wGrabarCompletado = True
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the purchase total warning from sums of the saved lines. The warning is raised when the
    ''' Afecto lines differ from Neto, the Exento lines from Exento, or the Especifico lines from
    ''' Especifico plus EspecificoRecu. With lines Afecto 600 and 400 and Neto 1,000, the first test
    ''' passes. With Especifico 50 and EspecificoRecu 30, the Especifico lines must total 80.
    ''' </summary>
    Private Sub Chequea_Total()
        If wtipolibro = "Compras" Then
            ' The first mismatch found sets the message. The comparisons are exact, so lines that
            ' differ only in decimals still raise the warning.
            If SUMA_TIPOS(TxtIdLibroCabeza.Text, "Afecto") <> CDbl(TxtNeto.Text) Then
                LblAvisoTotal.Text = "Sumas distinto de Total documento."
            ElseIf SUMA_TIPOS(TxtIdLibroCabeza.Text, "Exento") <> CDbl(TxtExento.Text) Then
                LblAvisoTotal.Text = "Sumas distinto de Total documento."
            ElseIf SUMA_TIPOS(TxtIdLibroCabeza.Text, "Especifico") <> CDbl(TxtEspecifico.Text) + CDbl(TxtEspecificoRecu.Text) Then
                LblAvisoTotal.Text = "Sumas distinto de Total documento."
            Else
                LblAvisoTotal.Text = ""
            End If
        Else
            LblAvisoTotal.Text = ""
        End If
        ' A document with a specific tax amount but no concept gets the first entry of
        ' aConceptoImpEspecifico. An existing concept is kept.
        If (Val(TxtEspecifico.Text) <> 0 Or Val(TxtEspecificoRecu.Text) <> 0) And ComboConceptoEspecifico.Text = "" Then
            ComboConceptoEspecifico.Text = aConceptoImpEspecifico(0)
        End If

        TxtTotalIva.Text = (CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text)).ToString("N0")

    End Sub

    ''' <summary>
    ''' Adds Valor over the saved detail lines of the header that have the given TipoTotal. The text
    ''' id passed in is converted to Long on the way in. No matching line gives a NULL sum, which
    ''' returns 0.
    ''' </summary>
    Private Function SUMA_TIPOS(ByVal vLibroCabeza As Long, ByVal vtipo As String) As Double
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("Select sum(Valor) SUMA from ContLibroDetalle where IdLibroCabeza=@IdLibroCabeza and TipoTotal=@TipoTotal", Conn)
        Cmd.Parameters.AddWithValue("@IdLibroCabeza", vLibroCabeza)
        Cmd.Parameters.AddWithValue("@TipoTotal", "" & vtipo)
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        SUMA_TIPOS = 0
        ' IIf evaluates both branches, but reading a NULL item returns DBNull without throwing, so
        ' only the chosen value is used.
        If rd.Read Then SUMA_TIPOS = IIf(System.DBNull.Value.Equals(rd.Item("SUMA")) = True, 0, rd.Item("SUMA"))
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' The column's text, or Defecto when the result has no such column or it is NULL.
    ''' </summary>
    Private Function Campo(ByVal Reader As SqlDataReader, ByVal Nombre As String, ByVal Defecto As String) As String
        ' The column is found by scanning the names, ignoring case. SqlDataReader.GetOrdinal would
        ' throw for a missing name, while here a result without the column just yields Defecto.
        For i As Integer = 0 To Reader.FieldCount - 1
            If String.Equals(Reader.GetName(i), Nombre, StringComparison.OrdinalIgnoreCase) Then
                Return IIf(DBNull.Value.Equals(Reader.Item(i)), Defecto, Reader.Item(i).ToString)
            End If
        Next
        Return Defecto
    End Function

    ''' <summary>
    ''' The VAT breakdown (recoverable, common use, non-recoverable) applies to purchases only.
    ''' </summary>
    Private Sub Define_Totales()
        PanelIvas.Visible = (wtipolibro = "Compras")
    End Sub

    ''' <summary>
    ''' Adds up the VAT breakdown and warns when it differs from the document's VAT.
    ''' </summary>
    Private Sub SumaIvas()
        ' The three parts are recoverable, common use and non-recoverable, and the asset VAT box
        ' is not part of the sum. With 150, 40 and 0, TotalIva is 190. If Iva is 190 both warnings
        ' are hidden, and if it is 200 both show, but only on purchases.
        TxtTotalIva.Text = (CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text)).ToString("N" & VELTEVIK_DecimalesMoneda)
        Dim Distinto As Boolean = (wtipolibro = "Compras") AndAlso CDbl(TxtTotalIva.Text) <> CDbl(TxtIva.Text)
        LblAvisoIva.Visible = Distinto
        LblAvisoIva2.Visible = Distinto
    End Sub

    ''' <summary>
    ''' A document whose VAT has no breakdown yet takes it all as recoverable.
    ''' </summary>
    Private Sub Ivas()
        ' Only a breakdown that sums to exactly 0 is filled. A partial one, like 100 recoverable
        ' against a VAT of 190, is left for the user and SumaIvas flags the gap.
        If CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text) = 0 Then
            TxtIvaRecuperable.Text = CDbl(TxtIva.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        End If
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Compares the document's header amounts with the sums of its lines (footer); the amounts
    ''' that differ show in red and are named in LblAvisoTotal. Iva adds the VAT to the comparison.
    ''' </summary>
    Private Sub ComparaCalculos(ByVal Iva As Boolean)
        ' Header boxes and footer boxes are paired by index, so the two arrays must keep the same
        ' order and length.
        Dim Cabeza() As TextBox = {TxtNeto, TxtExento, TxtExento2, TxtEspecifico, TxtIva}
        Dim Pie() As TextBox = {txtNetoPie, txtExentoPie, txtExento2Pie, txtEspecificoPie, txtTotalIvaPie}
        Dim Descuadre As String = ""
        For i As Integer = 0 To Cabeza.Length - 1
            ' TxtIva is the last element, so leaving the loop here skips only the VAT pair when
            ' Iva is False.
            If Cabeza(i) Is TxtIva And Not Iva Then Exit For
            ' Text that isn't numeric counts as 0 on either side, so a blank footer against a
            ' header of 500 is reported as a 500 difference.
            Dim ValorCab As Double = IIf(IsNumeric(Cabeza(i).Text), Cabeza(i).Text, 0)
            Dim ValorPie As Double = IIf(IsNumeric(Pie(i).Text), Pie(i).Text, 0)
            ' Rounding the difference to two decimals keeps floating residue from flagging equal
            ' amounts. For example, 0.1 + 0.2 against 0.3 leaves about 5.5E-17, which rounds to 0.
            If Math.Round(ValorCab - ValorPie, 2) <> 0 Then
                Cabeza(i).ForeColor = Color.Red
                ' The name minus its first three letters labels the gap. For TxtNeto 1,000 against
                ' txtNetoPie 990, this appends " Neto: 1,000.00 / 990.00".
                Descuadre = Descuadre & " " & Cabeza(i).Name.Substring(3) & ": " & ValorCab.ToString("N2") & " / " & ValorPie.ToString("N2")
            Else
                Cabeza(i).ForeColor = Color.Black
            End If
        Next
        ' LblAvisoTotal is shared with Chequea_Total, and Grabar and ButtonCentralizar test it. A
        ' mismatch here therefore also blocks centralizing a purchase and zeroes its saved
        ' document total.
        LblAvisoTotal.Text = IIf(Descuadre <> "", "Totales no coinciden." & Descuadre, "")
    End Sub

    ''' <summary>
    ''' Captions and visibility of the amounts from the company's document aliases: a caption
    ''' replaces the label's when set, and an amount marked "No" is hidden with its label.
    ''' </summary>
    Private Sub Inicia_variables_VELTEVIK()
        Alias_Campo(LblSuma, VELTEVIK_Visible_AliasDoc_SumasCab, VELTEVIK_AliasDoc_SumasCab)
        Alias_Campo(lblAnticipo, VELTEVIK_Visible_AliasDoc_Anticipo, VELTEVIK_AliasDoc_Anticipo)
        Alias_Campo(lblDescuentos, VELTEVIK_Visible_AliasDoc_Descuentos, VELTEVIK_AliasDoc_Descuentos)
        Alias_Campo(lblSubTotalCompra, VELTEVIK_Visible_AliasDoc_SubtotCompras, VELTEVIK_AliasDoc_SubtotCompras)
        Alias_Campo(LblNeto, VELTEVIK_Visible_AliasDoc_Afectos, VELTEVIK_AliasDoc_Afectos)
        Alias_Campo(LblExento, VELTEVIK_Visible_AliasDoc_Exento, VELTEVIK_AliasDoc_Exento)
        Alias_Campo(lblExento2, VELTEVIK_Visible_AliasDoc_Exento2, VELTEVIK_AliasDoc_Exento2)
        Alias_Campo(LblEspecifico, VELTEVIK_Visible_AliasDoc_Especifico, VELTEVIK_AliasDoc_Especifico)
        Alias_Campo(AliasDoc_Especifico2, VELTEVIK_Visible_AliasDoc_Especifico2, VELTEVIK_AliasDoc_Especifico2)
        Alias_Campo(LblIva, VELTEVIK_Visible_AliasDoc_TotalIVA, VELTEVIK_AliasDoc_TotalIVA)
        Alias_Campo(LblCredConstruc, VELTEVIK_Visible_AliasDoc_IvaCredito, VELTEVIK_AliasDoc_IvaCredito)
        Alias_Campo(LblIvaRet, VELTEVIK_Visible_AliasDoc_RetIVA, VELTEVIK_AliasDoc_RetIVA)
        Alias_Campo(lblRetImpRenta, VELTEVIK_Visible_AliasDoc_RetImpRenta, VELTEVIK_AliasDoc_RetImpRenta)
        Alias_Campo(lblOtrosTributos, VELTEVIK_Visible_AliasDoc_OtrosTributos, VELTEVIK_AliasDoc_OtrosTributos)
        Alias_Campo(lblOtrosTributos2, VELTEVIK_Visible_AliasDoc_OtrosTributo2, VELTEVIK_AliasDoc_OtrosTributo2)
        Alias_Campo(SubTotal, VELTEVIK_Visible_SubTotalFinal, VELTEVIK_AliasDoc_SubTotalFinal)
    End Sub

    ''' <summary>
    ''' Concatenating with "" turns a Nothing setting into an empty string. An unset caption keeps
    ''' the designer text, and an unset visibility shows the field. The whole parent container is
    ''' hidden or shown, not only the label.
    ''' </summary>
    Private Sub Alias_Campo(ByVal Etiqueta As Label, ByVal Visible As String, ByVal Texto As String)
        If Texto & "" <> "" Then Etiqueta.Text = Texto
        Etiqueta.Parent.Visible = (Visible & "" <> "No")
    End Sub

    ''' <summary>
    ''' Opens the approval states dialog with the document's context in the globals.
    ''' VELTEVIK_varstr1 is cleared first, so an empty value after the dialog means no state was
    ''' chosen. A centralized document is passed "No" in LlaveActual4.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim f As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar" '(buscar, nuevo, editar, eliminar)
        VELTEVIK_LlaveActual = "Libro Cont." 'tabla al que pertenece
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text) 'id al que pertenece
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text) 'nro 
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoCont.Text = "Centralizado", "No", "Si") 'si puede anular
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = "" 'aqui se guarda estado aprobacion
        f.ShowDialog()
        ' The header is saved only when the dialog returned a state that differs from the current
        ' one. This Grabar also sets VELTEVIK_LlaveActual back to the header id, replacing the
        ' "Libro Cont." set above.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the posting checks in order: unbalanced purchase, void document, closed period, missing
    ''' non-recoverable motive, and VAT breakdown against total VAT. After that come the book type,
    ''' accounts and earlier posting, and approval. Only when all pass is the document marked
    ''' centralized and approved, saved and posted. The first failed check shows its message and
    ''' stops.
    ''' </summary>
    Private Sub ButtonCentralizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ButtonCentralizar.Click
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        ' Calcula_Totales runs before the purchase test below, so LblAvisoTotal reflects the
        ' current boxes rather than the state when the document was loaded.
        Calcula_Totales()

        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        If (wtipolibro = "Compras" And LblAvisoTotal.Text <> "") Then
            MsgBox("Documento descuadrado. No se puede Centralizar")
            Exit Sub
        End If

        If TxtEstadoCont.Text = "Anulada" Then
            MsgBox("Documento Anulado. No se puede Centralizar")
            Exit Sub
        End If

        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Centralizar") 'Actualizar datos
            Exit Sub
        Else

            ' Activa_Campos(2) runs only for a document that is not already centralized. From here
            ' on, every exit path ends in Activa_Campos(3).
            If TxtEstadoCont.Text = aEstadoCont(1) Then
                MsgBox("Documento centralizado. Debe eliminar centralizacion para volver a centralizar")
            Else
                Activa_Campos(2)
            End If

            ' Any non-recoverable VAT above 0 needs a motive. Trim keeps padded text from breaking
            ' CDbl, but blank text still throws.
            If (CDbl(txtIvaNRMonto.Text.Trim) > 0 And ComboMotivoNorecuperaIva.Text = "") Then
                MessageBox.Show("Debe seleccionar Motivo de Iva No Recuperable", "Iva No Recuperable mayor a Cero", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Activa_Campos(3) 'recupera uso normal
                Exit Sub
            End If

            If wtipolibro = "Compras" Then
                ' For purchases the breakdown total must equal the document VAT exactly. For
                ' example, a breakdown of 190 against a VAT of 200 stops here.
                If CDbl(TxtTotalIva.Text.Trim) <> CDbl(TxtIva.Text.Trim) Then
                    MessageBox.Show("Distribución de I.V.A", "no cuadra con Total de I.V.A.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Activa_Campos(3) 'recupera uso normal
                    Exit Sub
                Else
                    If (Val(txtIvaNRMonto.Text.Trim) > 0) Then
                        If (ComboMotivoNorecuperaIva.Text.Trim = "") Then
                            MessageBox.Show("Valores son distintos. Revise los datos!", "Valores de Total Iva", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Activa_Campos(3) 'recupera uso normal
                            Exit Sub
                        End If
                    End If
                End If
            End If


            ' The book types LCX and LVX, and any type whose ZEsGuia is not "No", skip posting and
            ' show only the non-reconcilable message.
            If objTipoDoc.ZLibro <> "LCX" And objTipoDoc.ZEsGuia = "No" And objTipoDoc.ZLibro <> "LVX" Then
                'checkeo entrada de variables
                If Chequea_Cuentas() And Chequea_CuentasParam() Then
                    If Chequea_CentralizacionAnterior() = True Then
                        'chequeo aprobacion documento, o libro_contable no aprueba

                        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
                            ' A document not yet approved is approved here only when
                            ' Llena_EstadoAprobado returns the approved state. Any other result
                            ' marks it pending and stops.
                            If Llena_EstadoAprobado("", "Libros Contables") = aEstadoAprobado(2) Then
                                'si no tiene aprobadores, actualiza estado aprobador
                                TxtEstadoAprobado.Text = aEstadoAprobado(2)
                            Else
                                TxtEstadoAprobado.Text = aEstadoAprobado(1) 'pendiente
                                MsgBox("Documento Pendiente de aprobar. Debe aprobar para centralizar")
                                Activa_Campos(3) 'recupera uso normal
                                Exit Sub
                            End If
                        End If

                        'graba documento
                        TxtEstadoCont.Text = aEstadoCont(1) 'centralizado
                        TxtEstadoAprobado.Text = aEstadoAprobado(2) 'aprobado
                        ' Grabar runs before Centralizar and the notes. For a document never
                        ' saved, this is what puts the new header id in TxtIdLibroCabeza for them
                        ' to read.
                        Grabar()
                        Centralizar(TxtEstadoCont.Text)

                        'envia mensaje aprobadores
                        Envia_Email_Aprobadores("", "Libros Contables", ComboTipoDoc.Text, TxtNroDoc.Text, Val(TxtIdLibroCabeza.Text))
                        Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Centraliza", "Centraliza " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text)

                    Else
                        MsgBox("Existe Centralizacion anterior. Debe eliminar primero.")
                    End If
                Else
                    MsgBox("Debe especificar todas las Cuentas Contables. No se puede Centralizar.")
                End If
            Else
                MsgBox("Documentos No conciliables.")
            End If
            Activa_Campos(3) 'recupera uso normal
        End If
    End Sub

    ''' <summary>
    ''' Opens the states dialog with the table name, header id and document number in the globals.
    ''' Nothing is read back afterwards.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ButtonEstado.Click
        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar" '(buscar, nuevo, editar, eliminar)
        VELTEVIK_LlaveActual = "Libro Cont." 'tabla al que pertenece
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text) 'id al que pertenece
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text) 'nro 
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints through the report named by the ImpfacturaVenta option, or through Imp_LibroContable
    ''' when that option is empty, for the current header id.
    ''' </summary>
    Private Sub ButtonImpFormato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImpFormato.Click
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Dim vInforme As String = ""
        Try
            vInforme = Lee_Opciones("ImpfacturaVenta").ToString
            If vInforme <> "" Then
                rpt.Load(VELTEVIK_RutaInformes & "\" & vInforme & ".rpt")
            Else
                rpt.Load(VELTEVIK_RutaInformes & "\Imp_LibroContable.rpt")
            End If
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
            Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

            For Each crtable As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables

                crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConnectionInfo.UserID = VELTEVIK_Conn_usuario
                crConnectionInfo.Password = VELTEVIK_Conn_clave

                crtableLogoninfo = crtable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                crtable.ApplyLogOnInfo(crtableLogoninfo)
                crtable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Every table is pointed at VELTEVIK_Conn_bdatos with these credentials, so the report
                ' reads the current database whatever it was designed against.
                crtable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crtable.Name

            Next

            rpt.SetParameterValue("@IdlibroCabeza", TxtIdLibroCabeza.Text)
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves a copy of the selected grid row as a new line of the same header, sending
    ''' IdLibroDetalle 0 with the row's TipoTotal, account, classifier, result centre, description
    ''' and value. The grid must have a current cell that is also selected.
    ''' </summary>
    Private Sub ButtonRecDuplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles ButtonRecDuplicar.Click
        If IsNothing(DGVClases.CurrentCell) = False Then
            If DGVClases.CurrentCell.Selected = True Then
                Try
                    Abre_Coneccion(False)
                    Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_contlibrodetalle_Grabar", Conn)
                    Cmd.CommandType = CommandType.StoredProcedure
                    Dim _IdLibroDetalle As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroDetalle", SqlDbType.BigInt)
                    _IdLibroDetalle.Value = 0
                    Cmd.Parameters.Add(_IdLibroDetalle)
                    Dim _idLibroCabeza As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idLibrocabeza", SqlDbType.BigInt)
                    _idLibroCabeza.Value = Val(TxtIdLibroCabeza.Text)
                    Cmd.Parameters.Add(_idLibroCabeza)

                    Dim _TipoTotal As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoTotal", SqlDbType.VarChar, 10)
                    _TipoTotal.Value = DGVClases.Item("TipoTotal", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_TipoTotal)
                    Dim _CuentaContable As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
                    _CuentaContable.Value = DGVClases.Item("CuentaContable", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_CuentaContable)
                    Dim _Clasificador As SqlClient.SqlParameter = New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                    _Clasificador.Value = DGVClases.Item("Clasificador", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_Clasificador)
                    Dim _cresultado As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                    _cresultado.Value = DGVClases.Item("CResultado", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_cresultado)
                    Dim _descripcion As SqlClient.SqlParameter = New SqlClient.SqlParameter("@descripcion", SqlDbType.VarChar, 50)
                    _descripcion.Value = DGVClases.Item("Descripcion", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_descripcion)
                    Dim _valor As SqlClient.SqlParameter = New SqlClient.SqlParameter("@valor", SqlDbType.Money)
                    _valor.Value = DGVClases.Item("Valor", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_valor)

                    Dim _IdLibroDetalleAct As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroDetalleAct", SqlDbType.BigInt)
                    _IdLibroDetalleAct.Direction = ParameterDirection.Output
                    Cmd.Parameters.Add(_IdLibroDetalleAct)

                    Cmd.ExecuteReader()
                    Cierra_Coneccion()

                    ' The new line's output id is stored first. EditarLinea then reads the id of
                    ' whatever row is current after Llena_Campos reloads the grid, and that
                    ' replaces it.
                    KeyBuscar = _IdLibroDetalleAct.Value

                    Llena_Campos()
                    EditarLinea()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Finds the posted movement of this header through TORVEREX_contlibrocabeza_buscarmovto and
    ''' opens it in FormEContMov. A NULL IdMovto leaves vId at 0, so the form is not opened.
    ''' </summary>
    Private Sub ButtonVerCentralizacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles ButtonVerCentralizacion.Click
        Dim vId As Int64 = 0
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_buscarmovto @IdLibroCabeza") 'Ejecuto una SP
        Cmd.Parameters.AddWithValue("@IdLibroCabeza", TxtIdLibroCabeza.Text)
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            vId = IIf(System.DBNull.Value.Equals(rd.Item("IdMovto")) = True, 0, rd.Item("IdMovto"))
        Else
            ' With no posted movement, a state other than aEstadoCont(0) or "Anulada" is reset to
            ' aEstadoCont(0) and saved. For example, a document showing as centralized goes back
            ' to aEstadoCont(0).
            MsgBox("Documento sin centralizacion")
            If TxtEstadoCont.Text <> aEstadoCont(0) And TxtEstadoCont.Text <> "Anulada" Then
                TxtEstadoCont.Text = aEstadoCont(0)
                Grabar()
            End If
        End If
        rd.Close()
        Cierra_Coneccion()
        If vId <> 0 Then
            Dim f As New FormEContMov
            VELTEVIK_AccionActual = "Editar" '(buscar, nuevo, editar, eliminar)     
            VELTEVIK_LlaveActual = vId
            'este estado puede estar cargado o no
            If (VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Or TxtEstadoAprobado.Text = aEstadoAprobado(2)) Then
                VELTEVIK_LlaveActual2 = "No Editable"
            Else
                VELTEVIK_LlaveActual2 = "Editable"
            End If
            f.ShowDialog()
            Llena_Campos()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes objTipoDoc for the typed type. The reference panel shows for ZOperacion "R", and
    ''' the four commission labels and three boxes show only for a liquidation in book "LV".
    ''' </summary>
    Private Sub ComboTipoDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.LostFocus
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If objTipoDoc.ZOperacion = "R" Then
            PanelNC.Visible = True
        Else
            PanelNC.Visible = False 'no es NC
        End If
        If (objTipoDoc.ZEsLiquidacion = "Si") And (objTipoDoc.ZLibro = "LV") Then
            LabelCom.Visible = True
            LabelCom1.Visible = True
            LabelCom2.Visible = True
            LabelCom3.Visible = True
            TxtNetoCom.Visible = True
            TxtExentoCom.Visible = True
            TxtIvaCom.Visible = True
        Else
            LabelCom.Visible = False
            LabelCom1.Visible = False
            LabelCom2.Visible = False
            LabelCom3.Visible = False
            TxtNetoCom.Visible = False
            TxtExentoCom.Visible = False
            TxtIvaCom.Visible = False
        End If
    End Sub

    Private Sub TxtCredConstruc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCredConstruc.LostFocus
        Calcula_Totales()
    End Sub

    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        Calcula_Totales()
    End Sub

    ''' <summary>
    ''' A cleared box becomes "0" before SumaIvas, whose CDbl would throw on an empty string. The
    ''' same applies to the three other breakdown handlers.
    ''' </summary>
    Private Sub TxtIvaActivoFijo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaActivoFijo.LostFocus
        TxtIvaActivoFijo.Text = TxtIvaActivoFijo.Text.Trim
        If TxtIvaActivoFijo.Text = "" Then TxtIvaActivoFijo.Text = "0"
        SumaIvas()
    End Sub

    Private Sub TxtIvaRecuperable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaRecuperable.LostFocus
        TxtIvaRecuperable.Text = TxtIvaRecuperable.Text.Trim
        If TxtIvaRecuperable.Text = "" Then TxtIvaRecuperable.Text = "0"
        SumaIvas()
    End Sub

    Private Sub TxtIvaRet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaRet.LostFocus
        Calcula_Totales()
    End Sub

    Private Sub TxtIvaUsoComun_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaUsoComun.LostFocus
        TxtIvaUsoComun.Text = TxtIvaUsoComun.Text.Trim
        If TxtIvaUsoComun.Text = "" Then TxtIvaUsoComun.Text = "0"
        SumaIvas()
    End Sub

    Private Sub TxtNroDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNroDoc.LostFocus
        Activa_Boton_Ref()
    End Sub

    Private Sub TxtPorcIvaRet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcIvaRet.LostFocus
        ' The retained VAT is the rate times Neto over 100, with no decimals shown. A rate of 10
        ' on a Neto of 50,000 gives 5,000.
        TxtIvaRet.Text = (CDbl(TxtPorcIvaRet.Text) * CDbl(TxtNeto.Text) / 100).ToString("N0")
        Calcula_Totales()
        ' A non-zero rate always sets the concept to the first entry of aConceptoIVARetenido,
        ' replacing any concept already chosen.
        If Val(TxtPorcIvaRet.Text) <> 0 Then ComboConceptoIvaRet.Text = aConceptoIVARetenido(0)
    End Sub

    Private Sub txtIvaNRMonto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIvaNRMonto.LostFocus
        txtIvaNRMonto.Text = txtIvaNRMonto.Text.Trim
        If txtIvaNRMonto.Text = "" Then txtIvaNRMonto.Text = "0"
        SumaIvas()
    End Sub

    ''' <summary>
    ''' For types whose operation is not "R", VAT on a document dated three or more calendar months
    ''' before the book period's first day becomes non-recoverable. It all moves to txtIvaNRMonto
    ''' with the motive at index 1. A document from month 1 in a month-4 period counts 3 and moves,
    ''' while one from month 2 counts 2 and stays.
    ''' </summary>
    Private Sub Verifica_Iva_No_Recuperable()
        If Lee_TipoDoc(ComboTipoDoc.Text, "Operacion") <> "R" Then
            Try
                ' DateDiff by month counts month boundaries, not days. Text that doesn't parse as
                ' a date shows the error, and SumaIvas still runs.
                If DateDiff(DateInterval.Month, Convert.ToDateTime(DTPFechaDoc.Text), Convert.ToDateTime("01-" & TxtMes.Text & "-" & TxtAno.Text)) >= 3 Then
                    TxtIvaRecuperable.Text = 0
                    txtIvaNRMonto.Text = TxtIva.Text
                    ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(1)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        SumaIvas()
    End Sub

    ''' <summary>
    ''' The header's accounts are complete only when TORVEREX_contlibrocabeza_ChequeaCuentas returns
    ''' no row at all. A single row makes the result False.
    ''' </summary>
    Private Function Chequea_Cuentas() As Boolean
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_ChequeaCuentas " & Val(TxtIdLibroCabeza.Text)) 'Ejecuto una SP
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            Chequea_Cuentas = False
        Else
            Chequea_Cuentas = True
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    Private Function Chequea_CuentasParam() As Boolean
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        ' The year goes into the SQL text as a Val number, and the client and company go as
        ' parameters. Any returned row makes the result False.
        Cmd.CommandText = String.Format("exec TORVEREX_contparametros_ChequeaCuentas @Cliente,@Empresa," & Val(TxtAno.Text)) 'Ejecuto una SP
        Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            Chequea_CuentasParam = False
        Else
            Chequea_CuentasParam = True
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Any row returned for this header makes the result False, which the caller reports as an
    ''' earlier posting that must be deleted first.
    ''' </summary>
    Private Function Chequea_CentralizacionAnterior() As Boolean
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_ChequeaCentralizacionAnterior " & Val(TxtIdLibroCabeza.Text)) 'Ejecuto una SP
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            Chequea_CentralizacionAnterior = False
        Else
            Chequea_CentralizacionAnterior = True
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Posts the document to the ledger with the accounting state given.
    ''' </summary>
    Private Sub Centralizar(ByVal EstadoCont As String)
        Dim comando As SqlCommand
        ' Chile uses one posting procedure. Other countries first need
        ' TORVEREX_ValidaCuentasCentralizacion to accept the header for the year of
        ' VELTEVIK_Fecha, and otherwise nothing is posted.
        If VELTEVIK_Pais = "Chile" Then
            comando = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
        Else
            If Not TORVEREX_ValidaCuentasCentralizacion(Val(TxtIdLibroCabeza.Text), Year(VELTEVIK_Fecha)) Then
                MsgBox("Documento sin Configuracion de centralización.")
                Exit Sub
            End If
            comando = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
        End If
        Abre_Coneccion(False)
        ' The connection is assigned again after Abre_Coneccion, so the command holds whatever
        ' Conn refers to once it is open.
        comando.Connection = Conn
        comando.CommandType = CommandType.StoredProcedure
        comando.Parameters.Add("@Idlibrocabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
        comando.Parameters.Add("@estadocont", SqlDbType.VarChar, 20).Value = EstadoCont
        comando.Parameters.Add("@tipodoc", SqlDbType.VarChar, 20).Value = ComboTipoDoc.Text
        Try
            ' A failure is only shown. The caller goes on to send notices and write notes whatever
            ' the result.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Opens the line editor for the country (FormEContDocEdit for Chile, FormEContDocEditM
    ''' otherwise), passing the action, line id, header id, book type and description through the
    ''' globals. Afterwards it logs a note if WModif_Detalle was set, then sums, reloads and
    ''' recalculates.
    ''' </summary>
    Private Sub Abre_Linea(ByVal Accion As String, ByVal IdLibroDetalle As Long)
        Dim frm As Form
        If VELTEVIK_Pais = "Chile" Then
            frm = New FormEContDocEdit
        Else
            frm = New FormEContDocEditM
        End If
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdLibroDetalle
        VELTEVIK_LlaveActual2 = TxtIdLibroCabeza.Text
        VELTEVIK_LlaveActual3 = wtipolibro
        VELTEVIK_LlaveActual4 = TxtDescripcion.Text
        frm.ShowDialog()
        frm.Dispose()
        If WModif_Detalle = True Then
            Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Modif.Rec.", "Modifica Recursos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            ' Reset after logging, so each dialog that flags a change writes one note.
            WModif_Detalle = False
        End If
        ' The global held the line id for the dialog. It is set back to the header id, which the
        ' rest of the screen keys by.
        VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
        Suma()
        Llena_Campos()
        Calcula_Totales()
    End Sub

    Private Sub EditarLinea()
        If IsNothing(DGVClases.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The id comes from the IdLibroDetalle column of the current cell's row, whichever column
        ' the cell is in.
        KeyBuscar = DGVClases.Item("IdLibroDetalle", DGVClases.CurrentCell.RowIndex).Value
        Abre_Linea("Editar", KeyBuscar)
    End Sub

    Private Sub Activa_Boton_Ref()
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If objTipoDoc.ZOperacion = "R" Then
            PanelNC.Visible = True
        Else
            PanelNC.Visible = False 'no es NC
        End If
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim formulario As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Libro Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text)
        ' Attachments are editable when either the save or the edit button is enabled, and
        ' deletable when the delete button is.
        formulario.MOD_EDITA = IIf(ButtonGrabar.Enabled Or ButtonEditar.Enabled, "Si", "No")
        formulario.MOD_ELIMINA = IIf(ButtonEliminar.Enabled, "Si", "No")
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim formulario As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Libro Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text)
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim formulario As New FormBPersonas
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        ' Zeroed before the dialog, so a non-zero value afterwards means a person was picked. Its
        ' id, Rut and name then come from varnum1, varstr1 and varstr4.
        VELTEVIK_varnum1 = 0
        formulario.ShowDialog()
        If Val(VELTEVIK_varnum1 & "") <> 0 Then
            TxtIdPer.Text = VELTEVIK_varnum1
            TxtRut.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr4
        End If
    End Sub

    ''' <summary>
    ''' The person of the Rut typed, from Personas.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        ' A blank Rut is not looked up and leaves the person fields as they are. An unknown Rut
        ' clears them and warns.
        If TxtRut.Text.Trim = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim comando As New SqlCommand("exec TORVEREX_mpersonas_buscarrut @Cliente1,@Empresa,0,@Rut", Conn)
        comando.Parameters.AddWithValue("@Cliente1", VELTEVIK_Cliente & "")
        comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        comando.Parameters.AddWithValue("@Rut", TxtRut.Text.Trim)
        Dim leer As SqlDataReader = comando.ExecuteReader()
        If leer.Read Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(leer("IdPer")), "0", leer("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(leer("RazonSocial")), "", leer("RazonSocial"))
        Else
            TxtIdPer.Text = "0"
            TxtNombre.Text = ""
            MsgBox(VELTEVIK_NombreIdPersona & " no existe en Personas.")
        End If
        leer.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EditarLinea()
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVClases.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' Answering No leaves the grid untouched. After Yes, the grid reloads and totals
        ' recalculate even when the delete failed.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contlibrodetalle_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
            ' Appending "" makes a NULL cell give 0 through Val.
            cmd.Parameters.Add("@IdLibroDetalle", SqlDbType.BigInt).Value = Val(DGVClases.Item("IdLibroDetalle", DGVClases.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Modif.Rec.", "Elimina linea de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' KeyBuscar goes back to 0 since the line it could name may no longer exist.
        KeyBuscar = 0
        Llena_Campos()
        Calcula_Totales()
    End Sub

    ''' <summary>
    ''' The document in the ledger's standard format (Imp_LibroContable).
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Try
            rpt.Load(VELTEVIK_RutaInformes & "\Imp_LibroContable.rpt")
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            For Each crtable As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConnectionInfo.UserID = VELTEVIK_Conn_usuario
                crConnectionInfo.Password = VELTEVIK_Conn_clave
                Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo = crtable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                crtable.ApplyLogOnInfo(crtableLogoninfo)
                crtable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crtable.Name
            Next
            ' The report gets the header id as text through its @IdlibroCabeza parameter, after
            ' every table is pointed at the current database.
            rpt.SetParameterValue("@IdlibroCabeza", TxtIdLibroCabeza.Text)
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The footer's VAT follows its rate over the footer's net, and the total follows the VAT.
    ''' </summary>
    Private Sub txtIvaPorcPie_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIvaPorcPie.LostFocus
        ' Text that isn't numeric becomes "0" before CDec, which would throw on it. A rate of 10
        ' on a footer net of 2,500 gives a footer VAT of 250, shown with the company's money
        ' decimals.
        If Not IsNumeric(txtIvaPorcPie.Text) Then txtIvaPorcPie.Text = "0"
        txtTotalIvaPie.Text = (CDec(txtIvaPorcPie.Text) * CDec(txtNetoPie.Text) / 100).ToString("N" & VELTEVIK_DecimalesMoneda)
        Calcula_Totales()
    End Sub

    Private Sub txtTotalIvaPie_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalIvaPie.LostFocus
        ' Blank or non-numeric text becomes 0, and the value is reformatted to the money decimals
        ' before Calcula_Totales reads it.
        If Not IsNumeric(txtTotalIvaPie.Text) Then txtTotalIvaPie.Text = "0"
        txtTotalIvaPie.Text = CDec(txtTotalIvaPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        Calcula_Totales()
    End Sub

End Class
