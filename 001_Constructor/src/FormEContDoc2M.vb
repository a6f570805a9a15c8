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

    ''' <summary>
    ''' These public fields are not set by the designer. Anything that opens the form has to assign
    ''' them before the form relies on them. Until then, strings are Nothing and numbers are 0.
    ''' </summary>
    Public MOD_AccionActual  As String
    ''' <summary>
    ''' The key is typed Object, so it can hold any key type. Comparing or converting it needs an
    ''' explicit cast, and it is Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual  As Object
    ''' <summary>
    ''' A Long defaults to 0, so an unassigned search key cannot be told apart from a key of 0.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Boolean fields start as False, so detail edits are treated as unmodified until code sets
    ''' this flag.
    ''' </summary>
    Public WModif_Detalle As Boolean      'Para saber si se modifico el detalle

    ''' <summary>
    ''' These strings are Nothing until a caller sets them. In Visual Basic, the = operator treats
    ''' Nothing as equal to "", while calling a string method on Nothing throws.
    ''' </summary>
    Public wtipolibro As String
    Public wtdoc As String
    Public wcalendario As String
    Public wtipoVence As String

    ''' <summary>
    ''' This flag is a String, not a Boolean, so it is Nothing until assigned. Any test on it
    ''' compares text, with the same Nothing-equals-"" rule as above.
    ''' </summary>
    Public xEsFElect As String

    ''' <summary>
    ''' Dim at class level makes these fields Private in Visual Basic. They are visible only inside
    ''' this form class across all of its partial files.
    ''' </summary>
    Dim VELTEVIK_LLAVEPASO As String
    ''' <summary>
    ''' This flag starts as False until code in this class sets it.
    ''' </summary>
    Dim booPeriodoLAuxiliar As Boolean

    ''' <summary>
    ''' The Integer defaults to 0 and cannot hold a missing value, so 0 is the only marker for "no
    ''' header id yet". The id shown in TxtIdLibroCabeza is text, and it is a separate value from
    ''' this field.
    ''' </summary>
    Dim xIdLibroCabeza As Integer
    ''' <summary>
    ''' Loads one header row into the form's fields, then reloads the detail grid and the dependent
    ''' totals.
    ''' </summary>
    Private Sub Llena_Campos()
        ' Val gives 0 for empty or non-numeric text, so nothing is loaded until a header id is
        ' present.
        If Val(TxtIdLibroCabeza.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim CmdDoc As New SqlCommand
        CmdDoc.CommandText = "exec TORVEREX_contlibrocabeza_editar @Cliente,@Empresa,@IdLibroCabeza"
        CmdDoc.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdDoc.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdDoc.Parameters.AddWithValue("@IdLibroCabeza", TxtIdLibroCabeza.Text)
        CmdDoc.Connection = Conn
        Dim DtReader As SqlDataReader = CmdDoc.ExecuteReader
        If DtReader.Read Then
            TxtNroCorr.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroCorr")), "", DtReader("NroCorr"))
            ComboTipoDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoDoc")), "", DtReader("TipoDoc"))
            TxtNroDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroDoc")), "0", DtReader("NroDoc"))
            ' If the date is null, the text "01/01/1900" is converted to a Date. Day and month are
            ' both 01, so the culture's day/month order makes no difference.
            DTPFechaDoc.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaDoc")), "01/01/1900", DtReader("FechaDoc"))
            TxtTotalDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("TotalDoc")), "", DtReader("TotalDoc"))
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

            ' Once each field holds the text of a number, N0 redraws it with no decimals and the
            ' culture's thousand separator. For example, 1234567.6 shows as "1,234,568" under
            ' en-US or "1.234.568" under es-CL.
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
            ' This is formatted with N0 as well, so a fractional percentage shows as a whole
            ' number.
            TxtPorcIvaRet.Text = CDbl(TxtPorcIvaRet.Text).ToString("N0")
            TxtIvaActivoFijo.Text = CDbl(TxtIvaActivoFijo.Text).ToString("N0")
            TxtIvaRecuperable.Text = CDbl(TxtIvaRecuperable.Text).ToString("N0")
            TxtIvaUsoComun.Text = CDbl(TxtIvaUsoComun.Text).ToString("N0")
            txtIvaNRMonto.Text = CDbl(txtIvaNRMonto.Text).ToString("N0")
            ' These three fields are reformatted only when their text is numeric. Text that isn't
            ' numeric is left as read instead of making CDbl throw.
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

            ' This must come after ComboTipoDoc.Text is set, because the document type is looked
            ' up from that text in dtParDoc and stored in objTipoDoc.
            SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        End If
        ' The reader is closed before the connection is released and before Llena_Detalle reuses
        ' Conn, because a SqlConnection allows only one open reader by default.
        DtReader.Close()
        Cierra_Coneccion()
        ' Totals, detail lines, the reference button and the VAT sum are refreshed even when the
        ' procedure returned no row.
        Chequea_Total()
        Llena_Detalle()
        ' The footer sums the detail lines, and Calcula_Totales reads it.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then LlenaPieForm()
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Sends every header and tax field to the save procedure and reads back the record id and
    ''' sequence number it assigns. Text fields read with Val become 0 when empty, but those read
    ''' with CDbl throw on empty text; the error is only shown and nothing is saved.
    ''' </summary>
    Private Sub Grabar()
        Try
            Dim cm As SqlCommand
            Dim prm1 As SqlParameter
            Call Abre_Coneccion(False)
            cm = New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            prm1 = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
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
            ' For the purchase book, when LblAvisoTotal shows any text, the document total is sent
            ' as 0. @total below always sends TxtTotal.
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

            ' Maps the position in aComboMotivoNorecuperaIVA to a code. Entries 0 to 3 give 1 to
            ' 4, and entry 4 gives 9, not 5. With no match, TxtCodMotivo keeps whatever value it
            ' already had.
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
            ' Keeps a reference to the id output, since prm1 is reused for the next parameter.
            Dim prmIdLibroCabezaAct As SqlParameter = prm1

            prm1 = New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            prm1.Direction = ParameterDirection.Output
            cm.Parameters.Add(prm1)


            Dim dr1 As SqlDataReader
            dr1 = cm.ExecuteReader
            Call Cierra_Coneccion()
            TxtIdLibroCabeza.Text = prmIdLibroCabezaAct.Value
            ' The rest of this screen keys the document by VELTEVIK_LlaveActual.
            VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
            VELTEVIK_LLAVEPASO = TxtIdLibroCabeza.Text
            ' prm1 still holds @NroCorrAct here because it was the last parameter added. Adding
            ' another parameter after it would change what this line reads; the id uses its own
            ' reference for the same reason.
            TxtNroCorr.Text = prm1.Value
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Chequea_Total()
        If wtipolibro = "Compras" Then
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
        ' Any specific tax amount without a concept gets the first concept by default.
        If (Val(TxtEspecifico.Text) <> 0 Or Val(TxtEspecificoRecu.Text) <> 0) And ComboConceptoEspecifico.Text = "" Then
            ComboConceptoEspecifico.Text = aConceptoImpEspecifico(0)
        End If

        TxtTotalIva.Text = (CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text)).ToString("N0")

    End Sub

    Private Function SUMA_TIPOS(ByVal vLibroCabeza As Long, ByVal vtipo As String) As Double
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("Select sum(Valor) SUMA from ContLibroDetalle where IdLibroCabeza=@IdLibroCabeza and TipoTotal=@TipoTotal", Conn)
        Cmd.Parameters.AddWithValue("@IdLibroCabeza", vLibroCabeza)
        Cmd.Parameters.AddWithValue("@TipoTotal", "" & vtipo)
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        SUMA_TIPOS = 0
        If rd.Read Then SUMA_TIPOS = IIf(System.DBNull.Value.Equals(rd.Item("SUMA")) = True, 0, rd.Item("SUMA"))
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' The column's text, or Defecto when the result has no such column or it is NULL.
    ''' </summary>
    Private Function Campo(ByVal Reader As SqlDataReader, ByVal Nombre As String, ByVal Defecto As String) As String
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
        TxtTotalIva.Text = (CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text)).ToString("N" & VELTEVIK_DecimalesMoneda)
        Dim Distinto As Boolean = (wtipolibro = "Compras") AndAlso CDbl(TxtTotalIva.Text) <> CDbl(TxtIva.Text)
        LblAvisoIva.Visible = Distinto
        LblAvisoIva2.Visible = Distinto
    End Sub

    ''' <summary>
    ''' A document whose VAT has no breakdown yet takes it all as recoverable.
    ''' </summary>
    Private Sub Ivas()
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
        Dim Cabeza() As TextBox = {TxtNeto, TxtExento, TxtExento2, TxtEspecifico, TxtIva}
        Dim Pie() As TextBox = {txtNetoPie, txtExentoPie, txtExento2Pie, txtEspecificoPie, txtTotalIvaPie}
        Dim Descuadre As String = ""
        For i As Integer = 0 To Cabeza.Length - 1
            If Cabeza(i) Is TxtIva And Not Iva Then Exit For
            Dim ValorCab As Double = IIf(IsNumeric(Cabeza(i).Text), Cabeza(i).Text, 0)
            Dim ValorPie As Double = IIf(IsNumeric(Pie(i).Text), Pie(i).Text, 0)
            If Math.Round(ValorCab - ValorPie, 2) <> 0 Then
                Cabeza(i).ForeColor = Color.Red
                Descuadre = Descuadre & " " & Cabeza(i).Name.Substring(3) & ": " & ValorCab.ToString("N2") & " / " & ValorPie.ToString("N2")
            Else
                Cabeza(i).ForeColor = Color.Black
            End If
        Next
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

    Private Sub Alias_Campo(ByVal Etiqueta As Label, ByVal Visible As String, ByVal Texto As String)
        If Texto & "" <> "" Then Etiqueta.Text = Texto
        Etiqueta.Parent.Visible = (Visible & "" <> "No")
    End Sub

End Class
