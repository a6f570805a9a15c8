' Shows, edits, saves and sends one electronic sales document: its header, lines and references,
' with payments loaded alongside. Llena_Campos reads the header through a stored procedure,
' formats the money fields, and then loads lines, references and payments by
' VELTEVIK_IdLibroCabeza, which must hold the same id as TxtIdDTECabeza. Grabar writes the header
' back from the screen fields and takes the id the procedure returns, so a new document (sent with
' id 0) gets its key there. The buttons drive the mode kept in MOD_AccionActual: Nuevo clears the
' ids, Editar is refused once the DTE state has left aEstadoDTE(0), and Grabar validates, saves,
' logs notes and reloads. The assignment and payment dialogs receive the document through the
' shared VELTEVIK_AccionActual and VELTEVIK_LlaveActual, set just before ShowDialog.
Imports Newtonsoft.Json

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.IO.Path
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Net.Mail
Imports System.Drawing.Imaging
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents qtyref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unmdref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prcref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qtyitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unmditem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prcitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuentopct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuentomonto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargopct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargomonto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codimpadic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents montoitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dscitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idrec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndAgente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnEnviarSUNAT As System.Windows.Forms.Button
    Friend WithEvents lblIdSerie As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoDTESunat As System.Windows.Forms.TextBox
    Friend WithEvents lblValidarSerie As System.Windows.Forms.Label

    ''' <summary>
    ''' Mode of the screen: ButtonNuevo sets "Nuevo", ButtonEditar sets "Editar", and ButtonGrabar
    ''' switches a newly saved document to "Editar" so a second save is logged as a modification
    ''' rather than a creation.
    ''' </summary>
    Public MOD_AccionActual As String

    Public MOD_LlaveActual
    ''' <summary>
    ''' Id of a line or reference to reselect after a load; 0 means no reselection. Llena_Detalle
    ''' matches it against IdDTEDetalle and Llena_Referencia against iddteref, so the one value is
    ''' tried in both grids.
    ''' </summary>
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public WModif_ref As Boolean
    Public wtdoc As String
    Public xRangoTolerancia
    Public xiva As Long
    ''' <summary>
    ''' Id of the current DTE header, kept as text; 0 or empty for an unsaved document. Grabar sends
    ''' it and replaces it with the returned id, and the line and reference loaders query with it,
    ''' so it must match TxtIdDTECabeza, which Llena_Campos reads instead. It is not the accounting
    ''' id shown in TxtIdLibroCabeza.
    ''' </summary>
    Public VELTEVIK_IdLibroCabeza As String
    Dim DTparDoc As DataTable

    ''' <summary>
    ''' Class of the loaded document (Segun Guia, Segun N.Venta, Texto Manual...), from its header.
    ''' </summary>
    Private xClaseDoc As String = ""

    ' A header column's value, or Defecto when the column is null or not returned.
    Private Function Campo(ByVal DR As SqlDataReader, ByVal Nombre As String, ByVal Defecto As Object) As Object
        ' Names are compared ignoring case, so "fchemis" finds FchEmis; the first matching column
        ' wins, and a name the procedure did not return falls through to the default, so header
        ' columns may be absent without raising.
        For i As Integer = 0 To DR.FieldCount - 1
            If String.Compare(DR.GetName(i), Nombre, True) = 0 Then
                ' DBNull also yields the default, so a null MntNeto becomes "0" and the later CDbl
                ' calls in Grabar have a number to read.
                Return IIf(DBNull.Value.Equals(DR.Item(i)), Defecto, DR.Item(i))
            End If
        Next
        Return Defecto
    End Function

    ''' <summary>
    ''' Loads the saved document TxtIdDTECabeza into the form, as the twin screen does, then its
    ''' lines, references and payments.
    ''' </summary>
    Private Sub Llena_Campos()
        ' An empty or non-numeric id gives Val 0, so nothing is loaded and the form keeps its
        ' current values.
        If Val(TxtIdDTECabeza.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Tabla As New SqlCommand("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza", Conn)
        Tabla.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Tabla.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Tabla.Parameters.AddWithValue("@IdDTECabeza", TxtIdDTECabeza.Text)
        Dim DR As SqlDataReader = Tabla.ExecuteReader
        If DR.Read Then
            ComboTipoDoc.Text = Campo(DR, "Nombre", "")
            TxtObra.Text = Campo(DR, "Obra", "")
            txtSerie.Text = Campo(DR, "Serie", "")
            TxtNroDoc.Text = Campo(DR, "Folio", "0")
            ' The string default is turned into a date by implicit conversion, so a null emission
            ' date shows the first day of 1900 instead of failing.
            DTPFechaDoc.Value = Campo(DR, "FchEmis", "01/01/1900")
            DTPFechaVence.Value = Campo(DR, "FchVenc", "01/01/1900")
            ComboFmapago.SelectedValue = Campo(DR, "FmaPago", 0)
            TxtIdPer.Text = Campo(DR, "CdgIntRecep", "0")
            TxtRut.Text = Campo(DR, "RutRecep", "")
            TxtNombre.Text = Campo(DR, "RznSocRecep", "")
            txtgiro.Text = Campo(DR, "GiroRecep", "")
            txtcontacto.Text = Campo(DR, "Contacto", "")
            correocontacto.Text = Campo(DR, "CorreoRecep", "")
            txtdireccion.Text = Campo(DR, "DirRecep", "")
            txtcomuna.Text = Campo(DR, "CmnaRecep", "")
            txtciudad.Text = Campo(DR, "CiudadRecep", "")
            txtdirecciondestino.Text = Campo(DR, "DirDest", "")
            txtcomunadestino.Text = Campo(DR, "CmnaDest", "")
            txtciudaddestino.Text = Campo(DR, "CiudadDest", "")
            txtrutsolicita.Text = Campo(DR, "RutSolicita", "")
            TxtFormaPago.Text = Campo(DR, "TermPagoglosa", "")
            TxtDescripcion.Text = Campo(DR, "Descripcion", "")
            TxtMoneda.Text = Campo(DR, "TpoMoneda2", "")
            TxtCambio.Text = Campo(DR, "TpoCambio", "0")
            ComboTipoTraslado.SelectedValue = Campo(DR, "indTraslado", 0)
            TxtNombreSucursal.Text = Campo(DR, "Sucursal", "")
            TxtSucursal.Text = Campo(DR, "CdgSIISucur", "")
            TxtEstadoAprobado.Text = Campo(DR, "EstadoAprobado", "")
            TxtEstadoDTE.Text = Campo(DR, "EstadoSII", "")
            TxtSuma.Text = Campo(DR, "Suma", "0")
            TxtNeto.Text = Campo(DR, "MntNeto", "0")
            TxtExento.Text = Campo(DR, "MntExe", "0")
            TxtIva.Text = Campo(DR, "Iva", "0")
            TxtEspecifico.Text = Campo(DR, "Especifico", "0")
            TxtIvaRet.Text = Campo(DR, "IvaRet", "0")
            txtcredconst.Text = Campo(DR, "CredEC", "0")
            TxtTotal.Text = Campo(DR, "MntTotal", "0")
            TxtIdLibroCabeza.Text = Campo(DR, "IdLibroCabeza", "0")
            TxtIdCabeza.Text = Campo(DR, "IdCabeza", "0")
            ' The class is also copied to the shared VELTEVIK_LlaveActual9, and Grabar sends it
            ' back unchanged, so an existing document keeps its class on every save.
            xClaseDoc = Campo(DR, "ClaseDoc", "")
            VELTEVIK_LlaveActual9 = xClaseDoc
            txtTipoDocAdq.Text = Campo(DR, "TipoDocAdq", "")
            txtUbigeo.Text = Campo(DR, "Ubigeo", "")
            txtRegion.Text = Campo(DR, "Region", "")
            txtPais.Text = Campo(DR, "Pais", "")
            txtAnticipo.Text = Campo(DR, "Anticipo", "0")
            txtEspecifico2.Text = Campo(DR, "Especifico2", "0")
            txtOtrostributos.Text = Campo(DR, "Otrostributos", "0")
            txtOtrostributos2.Text = Campo(DR, "Otrostributos2", "0")
            txtExento1.Text = Campo(DR, "Exento1", "0")
            ' Money fields are shown with VELTEVIK_DecimalesMoneda decimals; with 2, a value
            ' 1234.5 becomes 1,234.50 in a culture using comma grouping. Grabar reads these same
            ' texts with CDbl, so they must stay numeric in the current culture.
            For Each Caja As TextBox In {TxtSuma, TxtNeto, TxtExento, TxtIva, txtcredconst, TxtEspecifico, TxtIvaRet, TxtTotal}
                If IsNumeric(Caja.Text) Then Caja.Text = CDbl(Caja.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            Next
            ' The exchange rate always shows two decimals, independent of the currency decimals
            ' setting.
            If IsNumeric(TxtCambio.Text) Then TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N2")
        End If
        ' The reader is closed before the loaders below, which open the connection again for their
        ' own commands.
        DR.Close()
        Cierra_Coneccion()
        ' Totals are checked on the header values before the grids are refilled; lines, references
        ' and payments then load in turn, and VerificaCentralizacion runs after them all.
        Verifica_Totales()
        Llena_Detalle()
        Llena_Referencia()
        Llena_Pagos()
        VerificaCentralizacion()
    End Sub

    ''' <summary>
    ''' Loads the document's lines into DGVRecursos and goes back to KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        ' The value passed as @IdCabeza is VELTEVIK_IdLibroCabeza, the DTE header id, not
        ' TxtIdCabeza.
        Dim SDA As New SqlDataAdapter("exec TORVEREX_FEVentadocdetalle_buscar @Cliente, @Empresa, @IdCabeza", Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        SDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        SDA.SelectCommand.Parameters.AddWithValue("@IdCabeza", Val(VELTEVIK_IdLibroCabeza & ""))
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        ' A failed fill shows the exception and leaves the table empty, so the grid is cleared
        ' rather than keeping the previous document's lines.
        Try
            SDA.Fill(tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        BS.DataSource = tabla
        ' The grid first binds to the table itself; only when a key is sought is it rebound to the
        ' BindingSource, so that its current row follows Position.
        DGVRecursos.DataSource = BS.DataSource
        If KeyBuscar <> 0 And tabla.Columns.Contains("IdDTEDetalle") Then
            ' Find returns -1 when no row has that id, and the grid is then not scrolled.
            Dim fila As Integer = BS.Find("IdDTEDetalle", KeyBuscar)
            BS.Position = fila
            DGVRecursos.DataSource = BS
            If fila >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = fila
        End If
    End Sub

    ''' <summary>
    ''' Loads the document's references into Dgvref and goes back to KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Referencia()
        Abre_Coneccion(False)
        ' Only the header id is passed; references are not filtered by client or company here.
        Dim SDA As New SqlDataAdapter("exec TORVEREX_FEventadocref_buscar @IdDTECabeza", Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@IdDTECabeza", Val(VELTEVIK_IdLibroCabeza & ""))
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        Try
            SDA.Fill(tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        BS.DataSource = tabla
        Dgvref.DataSource = BS.DataSource
        ' Same reselection as in Llena_Detalle, against the iddteref column with the same
        ' KeyBuscar.
        If KeyBuscar <> 0 And tabla.Columns.Contains("iddteref") Then
            Dim fila As Integer = BS.Find("iddteref", KeyBuscar)
            BS.Position = fila
            Dgvref.DataSource = BS
            If fila >= 0 Then Dgvref.FirstDisplayedScrollingRowIndex = fila
        End If
    End Sub

    ''' <summary>
    ''' A document already in the books shows it and may be looked at there; one that is not says
    ''' so. Runs last in Activa_Campos(3), so it decides the accounting button.
    ''' </summary>
    Private Sub VerificaCentralizacion()
        ' Val turns an empty or non-numeric id into 0, which counts as not accounted.
        If Val(TxtIdLibroCabeza.Text) = 0 Then
            LblCont.Text = "Documento sin Contabilización"
            ButtonVerContab.Enabled = False
        Else
            LblCont.Text = ""
            ButtonVerContab.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the header of the document through TORVEREX_FE_DocCabeza_GrabarM (the screen's serie,
    ''' tax and destination fields included) and keeps the id it returns.
    ''' </summary>
    Private Sub Grabar(ByVal vTipoDoc As String)
        ' Any failure, including CDbl on an empty or non-numeric total, shows the exception,
        ' closes the connection and leaves the ids as they were.
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_FE_DocCabeza_GrabarM", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            With cmd.Parameters
                ' 0 here marks a new header; the output id returned by the procedure then names
                ' the saved row.
                .Add("@idDTECabeza", SqlDbType.BigInt).Value = Val(VELTEVIK_IdLibroCabeza & "")
                .Add("@idCabeza", SqlDbType.BigInt).Value = Val(TxtIdCabeza.Text)
                .Add("@TipoDTE", SqlDbType.VarChar, 10).Value = ComboTipoDoc.SelectedValue.ToString
                .Add("@FchEmis", SqlDbType.VarChar, 10).Value = DTPFechaDoc.Value.ToString
                .Add("@IndNoRebaja", SqlDbType.Int).Value = 0
                .Add("@TipoDespacho", SqlDbType.Int).Value = DBNull.Value
                ' A combo with nothing selected sends DBNull instead of a transfer type.
                .Add("@IndTraslado", SqlDbType.Int).Value = IIf(IsNothing(ComboTipoTraslado.SelectedValue), DBNull.Value, ComboTipoTraslado.SelectedValue)
                .Add("@IndServicio", SqlDbType.Int).Value = DBNull.Value
                .Add("@MntBruto", SqlDbType.Int).Value = DBNull.Value
                ' Val over SelectedValue & "" gives 0 when no payment form is selected.
                .Add("@Fmapago", SqlDbType.Int).Value = Val(ComboFmapago.SelectedValue & "")
                .Add("@MedioPago", SqlDbType.VarChar, 2).Value = DBNull.Value
                .Add("@TermPagoGlosa", SqlDbType.VarChar, 100).Value = TxtFormaPago.Text
                .Add("@FchVenc", SqlDbType.VarChar, 10).Value = DTPFechaVence.Value.ToString
                .Add("@sucursal", SqlDbType.VarChar, 20).Value = TxtNombreSucursal.Text
                .Add("@CdgSIISucur", SqlDbType.BigInt, 6).Value = Val(TxtSucursal.Text)
                .Add("@DirOrigen", SqlDbType.VarChar, 60).Value = DBNull.Value
                .Add("@CmnaOrigen", SqlDbType.VarChar, 20).Value = DBNull.Value
                .Add("@CiudadOrigen", SqlDbType.VarChar, 20).Value = DBNull.Value
                .Add("@CdgVendedor", SqlDbType.VarChar, 60).Value = VELTEVIK_UsuarioNombre
                .Add("@RUTRecep", SqlDbType.VarChar, 10).Value = TxtRut.Text
                .Add("@CdgIntRecep", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
                .Add("@RznSocRecep", SqlDbType.VarChar, 100).Value = TxtNombre.Text
                .Add("@GiroRecep", SqlDbType.VarChar, 40).Value = txtgiro.Text
                .Add("@Contacto", SqlDbType.VarChar, 40).Value = txtcontacto.Text
                .Add("@CorreoRecep", SqlDbType.VarChar, 80).Value = correocontacto.Text
                .Add("@DirRecep", SqlDbType.VarChar, 70).Value = txtdireccion.Text
                .Add("@CmnaRecep", SqlDbType.VarChar, 20).Value = txtcomuna.Text
                .Add("@CiudadRecep", SqlDbType.VarChar, 20).Value = txtciudad.Text
                .Add("@RUTSolicita", SqlDbType.VarChar, 10).Value = txtrutsolicita.Text
                .Add("@Patente", SqlDbType.VarChar, 8).Value = DBNull.Value
                .Add("@RUTTrans", SqlDbType.VarChar, 10).Value = DBNull.Value
                .Add("@RUTChofer", SqlDbType.VarChar, 10).Value = DBNull.Value
                .Add("@NombreChofer", SqlDbType.VarChar, 30).Value = DBNull.Value
                .Add("@DirDest", SqlDbType.VarChar, 70).Value = txtdirecciondestino.Text
                .Add("@CmnaDest", SqlDbType.VarChar, 20).Value = txtcomunadestino.Text
                .Add("@CiudadDest", SqlDbType.VarChar, 20).Value = txtciudaddestino.Text
                .Add("@MntNeto", SqlDbType.BigInt).Value = CDbl(TxtNeto.Text)
                .Add("@MntExe", SqlDbType.BigInt).Value = CDbl(TxtExento.Text)
                ' The rate is read from the options on every save, not from the form's xiva field.
                .Add("@TasaIVA", SqlDbType.Decimal).Value = CDbl(Lee_Opciones("IVA"))
                .Add("@IVA", SqlDbType.BigInt).Value = CDbl(TxtIva.Text)
                .Add("@IVAProp", SqlDbType.BigInt).Value = DBNull.Value
                .Add("@IVATerc", SqlDbType.BigInt).Value = DBNull.Value
                .Add("@IVANoRet", SqlDbType.BigInt).Value = DBNull.Value
                .Add("@CredEC", SqlDbType.BigInt).Value = CDbl(txtcredconst.Text)
                .Add("@MntTotal", SqlDbType.BigInt).Value = CDbl(TxtTotal.Text)
                .Add("@TpoMoneda2", SqlDbType.VarChar, 15).Value = TxtMoneda.Text
                .Add("@TpoCambio", SqlDbType.Money).Value = CDbl(TxtCambio.Text)
                .Add("@EstadoDoc", SqlDbType.VarChar, 20).Value = aEstadoDoc(1)
                .Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
                .Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                .Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                .Add("@obra", SqlDbType.VarChar, 10).Value = TxtObra.Text
                .Add("@suma", SqlDbType.Money).Value = CDbl(TxtSuma.Text)
                .Add("@especifico", SqlDbType.Money).Value = CDbl(TxtEspecifico.Text)
                .Add("@ivaret", SqlDbType.Money).Value = CDbl(TxtIvaRet.Text)
                .Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtDescripcion.Text
                ' A document with no class yet is saved as aClaseDocVta(2), and the same value is
                ' adopted after the call, so form and stored row agree.
                .Add("@ClaseDoc", SqlDbType.VarChar, 20).Value = IIf(xClaseDoc = "", aClaseDocVta(2), xClaseDoc)
                .Add("@TipoDocAdq", SqlDbType.VarChar, 20).Value = txtTipoDocAdq.Text
                .Add("@Serie", SqlDbType.VarChar, 20).Value = txtSerie.Text
                .Add("@Ubigeo", SqlDbType.VarChar, 10).Value = txtUbigeo.Text
                .Add("@Region", SqlDbType.VarChar, 200).Value = txtRegion.Text
                .Add("@Pais", SqlDbType.VarChar, 200).Value = txtPais.Text
                .Add("@Anticipo", SqlDbType.Decimal).Value = CDbl(txtAnticipo.Text)
                .Add("@Especifico2", SqlDbType.Decimal).Value = CDbl(txtEspecifico2.Text)
                .Add("@Otrostributos", SqlDbType.Decimal).Value = CDbl(txtOtrostributos.Text)
                .Add("@Otrostributos2", SqlDbType.Decimal).Value = CDbl(txtOtrostributos2.Text)
                .Add("@Exento1", SqlDbType.Decimal).Value = CDbl(txtExento1.Text)
            End With
            ' The output parameter carries the id of the header row that was written.
            Dim Act As New SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            Act.Direction = ParameterDirection.Output
            cmd.Parameters.Add(Act)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' A null or zero output keeps the previous id, so an unsaved document stays at 0 and
            ' ButtonGrabar_Click stops right after the call.
            If Not IsDBNull(Act.Value) AndAlso Val(Act.Value & "") <> 0 Then
                VELTEVIK_IdLibroCabeza = Act.Value
                TxtIdDTECabeza.Text = Act.Value
            End If
            ' From the first save on, later saves send this class instead of the default.
            If xClaseDoc = "" Then xClaseDoc = aClaseDocVta(2)
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A sucursal in VELTEVIK_Obra is required before a document can be started.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Sucursal.")
            Exit Sub
        End If
        MOD_AccionActual = "Nuevo"
        ' All ids are reset before the loaders run, so they query with 0 and the grids come back
        ' empty; clearing xClaseDoc lets Grabar assign the default class.
        VELTEVIK_IdLibroCabeza = 0
        TxtIdDTECabeza.Text = ""
        TxtIdCabeza.Text = 0
        TxtIdLibroCabeza.Text = 0
        xClaseDoc = ""
        Inicia_campos()
        Llena_Detalle()
        Llena_Referencia()
        Llena_Pagos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Editing is allowed only while the DTE state equals aEstadoDTE(0); any other state, such
        ' as after sending, is refused.
        If TxtEstadoDTE.Text <> aEstadoDTE(0) Then
            MsgBox("Documento ya emitido. No se puede modificar.")
            Exit Sub
        End If
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Checks the header, saves it and reloads the document; a new document logs its creation.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Checks run in this order and stop at the first failure, so each click shows one message
        ' at most.
        If ComboTipoDoc.Text = "" Or IsNothing(ComboTipoDoc.SelectedValue) Then
            MsgBox("Debe especificar Tipo de documento.")
            Exit Sub
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda valida.")
            Exit Sub
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe agregar Cambio de moneda distinto de 0.")
            Exit Sub
        End If
        ' Only dates are compared, so a due time earlier on the same day as issue still passes.
        If DTPFechaVence.Value.Date < DTPFechaDoc.Value.Date Then
            MsgBox("Fecha de Vencimiento no puede ser menor a Fecha de Emision")
            Exit Sub
        End If
        Grabar(ComboTipoDoc.Text)
        ' When no id is known after the save, as for a new document whose save failed, nothing is
        ' logged or reloaded.
        If Val(VELTEVIK_IdLibroCabeza & "") = 0 Then Exit Sub
        ' A new document records its initial DTE state and a creation note, then switches to
        ' Editar so later saves are logged as modifications.
        If MOD_AccionActual = "Nuevo" Then
            Graba_Estados("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Estado", TxtEstadoDTE.Text)
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Crea", "Crea " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            MOD_AccionActual = "Editar"
        Else
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modifica", "Modifica " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
        End If
        ' Suma runs before the reload, so Llena_Campos shows the header as stored after it.
        Suma()
        Llena_Campos()
        Activa_Campos(2)
    End Sub

    ' A line taken from the resources: the line editor opened on a resource of the matrix.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The flag lives only for the Nueva_Linea call and is cleared afterwards, so later line
        ' edits do not see it.
        VELTEVIK_LlaveActual4 = "DesdeRecurso"
        Nueva_Linea()
        VELTEVIK_LlaveActual4 = ""
    End Sub

    ' As Button2, over all the resources.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same lifetime as in Button2: set for this one Nueva_Linea call, then cleared.
        VELTEVIK_LlaveActual4 = "RecursoTodos"
        Nueva_Linea()
        VELTEVIK_LlaveActual4 = ""
    End Sub

    ' The client's main address fills the receiver's address.
    Private Sub btnayudadireccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnayudadireccion.Click
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            Exit Sub
        End If
        ' Needs a client because the main address is looked up from it.
        Buscar_direccionprincipal()
    End Sub

    ' Enter in the serie proposes its next number.
    Private Sub txtSerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSerie.KeyDown
        ' Both conditions are required, so Enter in an empty serie does nothing.
        If e.KeyCode = Keys.Enter And txtSerie.Text <> "" Then
            BuscarSerie()
        End If
    End Sub

    ' A reference's link column opens it for editing, as the edit button does.
    Private Sub Dgvref_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvref.CellContentClick
        ' Header clicks have row index -1 and are ignored.
        If e.RowIndex >= 0 Then btneditref.PerformClick()
    End Sub

    Private Sub btncesion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncesion.Click
        ' Assignment is offered only in DTE states 2 and 4, as on the twin screen.
        If TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then
            ' The dialog gets the document through the shared globals set before ShowDialog, and
            ' this form waits until it closes.
            Dim FRecibido As New FormDTEVentaDocECesion
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = TxtIdDTECabeza.Text
            FRecibido.ShowDialog()
        Else
            MsgBox("No es posible generar Cesion")
        End If
    End Sub

    Private Sub btnpagos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpagos.Click
        ' No DTE state is checked here, unlike the assignment button; the same globals hand the
        ' document to the payment dialog.
        Dim FRecibido As New FormDteVentaPagoB
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdDTECabeza.Text
        FRecibido.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the stamped document to the tax authority and shows the tracking answer; the
    ''' document is left as sent.
    ''' </summary>
    Private Sub btnEnviarSUNAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarSUNAT.Click
        ' The document must be saved and have at least one line row before it can be sent.
        If Val(VELTEVIK_IdLibroCabeza & "") = 0 Then
            MsgBox("No es posible Enviar Documento. Debe Grabar")
            Exit Sub
        End If
        If DGVRecursos.Rows.Count = 0 Then
            MsgBox("No es posible Enviar Documento. Debe Agregar Detalle")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty tracking answer means the send did not complete, and the stored and shown
            ' states then stay unchanged.
            Dim Track As String = ClaseFacturador.DTE_ENVIAR(ComboTipoDoc.SelectedValue.ToString, TxtNroDoc.Text)
            If Track <> "" Then
                ' The new state is stored first, then the form fields are updated to match and the
                ' send is logged as a note.
                ClaseFacturador.Actualiza_EstadoDTE(aEstadoDTE(1), Track, Val(VELTEVIK_IdLibroCabeza))
                TxtEstadoDTE.Text = aEstadoDTE(1)
                TxtEstadoDTESunat.Text = Track
                Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Enviar", "Envia " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                MsgBox("Documento Enviado")
            Else
                MsgBox("No se pudo Completar el Proceso de Envio, Intente Nuevamente")
            End If
        Catch ex As Exception
            ' Only the message is shown; the state stays as before unless it was already stored
            ' above.
            MsgBox("No es posible Enviar Documento: " & ex.Message)
        Finally
            ' The cursor is restored on every path, errors included.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
