' Lists either sales-note lines still to be invoiced or documents with a balance to collect in
' Grilla2, and lets the user edit them or issue a collection letter for the rows checked in Sel.
' Load copies session values and calls Inicia_campos, which fills the combos and dates and shows
' the buttons of the xdesde mode. Each search goes through Llena_Grilla2 with a stored procedure
' name and the key column of its result. All queries share Conn, which is opened before and closed
' after each one. Editing a line stores its id in KeyBuscar, so the reload that follows
' reactivates that row.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its columns depend on the last search: the lines search has IdODetalle, and the collection
    ''' searches have IdOcabeza.
    ''' </summary>
    Private WithEvents Grilla2 As Constructor.Grilla


    Private Sub FormVentaNVporFacturar_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated


    End Sub

    Private Sub FormBCompraOCRecursosMultDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraOCRecursosMultDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' These are copied once at load, so a later change to VELTEVIK_CodPais or VELTEVIK_Pais does not
        ' reach an open form.
        idpais = VELTEVIK_CodPais
        npais = VELTEVIK_Pais
        MOD_AccionActual = VELTEVIK_AccionActual
        ' A zero key means the first search activates no row, because Llena_Grilla2 only looks for
        ' a row when KeyBuscar is not zero.
        KeyBuscar = 0
        Inicia_campos()

    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        ' The button always runs the lines search; in "porcobrar" mode Inicia_campos hides it.
        BuscarNVporFacturar()
    End Sub

    ''' <summary>
    ''' Sets the search range, the document types and currencies, the rate for DTPFechaDoc, and the
    ''' buttons of the mode given by xdesde ("porfacturar" or "porcobrar").
    ''' </summary>
    Private Sub Inicia_campos()
        Dim Da As SqlDataAdapter
        Dim Dt As New DataTable
        ' Sales-book document types of the session's country; SelectedValue is the SII code.
        Abre_Coneccion_ADM()
        Da = New SqlDataAdapter("select CodigoDoc, TipoDoc from Admin_TipoDoc where libro = 'LV' and pais = @Pais", Conn)
        ' If(..., "") sends a string even when the session value is Nothing.
        Da.SelectCommand.Parameters.AddWithValue("@Pais", If(VELTEVIK_Pais, "").Trim)
        Try
            Da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ComboTipoDoc.DataSource = Dt
        ComboTipoDoc.DisplayMember = "TipoDoc"
        ComboTipoDoc.ValueMember = "CodigoDoc"

        Dim DtObras As New DataTable
        Abre_Coneccion(False)
        Da = New SqlDataAdapter("exec TORVEREX_admin_usuariosempobras_Llena @Cliente,@Usuario,@Empresa", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' Unlike the query above, this fill has no Try, so an error here leaves Inicia_campos
        ' before the dates and buttons are set.
        Da.Fill(DtObras)
        Cierra_Coneccion()
        ComboObra.DataSource = DtObras
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        ' The session obra is the default filter; Llena_Grilla2 reads ComboObra.Text, so text
        ' typed into the combo is used as it stands.
        ComboObra.Text = VELTEVIK_Obra
        llena_Opcion()

        ' The order follows informaValorParidad: index 0 is the company's own currency.
        If cboMoneda.Items.Count = 0 Then
            cboMoneda.Items.AddRange(New Object() {Lee_Opciones("Moneda"), "UF", "Dolar", "Euro", "UTM"})
        End If
        cboMoneda.SelectedIndex = 0

        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""
        ' The string is converted to a date; "1/1/2000" gives the same day whether month or day
        ' comes first.
        DTPDesde.Value = "1/1/2000"
        ' The upper bound is 720 days ahead, so documents dated in the future still appear.
        DTPHasta.Value = System.DateTime.Now.AddDays(720)
        DTPFechaDoc.Value = VELTEVIK_Fecha
        ' The rate is read as text, converted to Double and then rounded by CLng, which rounds
        ' halves to even: 19.5 gives 20 and 18.5 gives 18.
        xiva = CLng(CDbl(Lee_Opciones("Iva")))
        informaValorParidad()

        ' Any other xdesde value leaves the controls as the designer set them.
        If xdesde = "porfacturar" Then
            ButtonEditarNV.Visible = True
            ButtonEditarLineaNv.Visible = True
            ButtonSeleccionar.Visible = True
            DTPFechaDoc.Visible = True
            Label8.Visible = True
            ButtonBuscarC.Visible = False
        End If
        If xdesde = "porcobrar" Then
            ButtonEditarNV.Visible = False
            ButtonEditarLineaNv.Visible = False
            ButtonSeleccionar.Visible = False
            DTPFechaDoc.Visible = False
            Label8.Visible = False
            ButtonBuscar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills Grilla2 with the rows the given search returns, all of them filtered by the obra,
    ''' the date range and the search boxes, and goes back to KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Grilla2(ByVal Consulta As String, ByVal Clave As String)
        ' The procedure name is followed by nine named parameters, so each of the three searches
        ' must accept them all.
        Dim Da As New SqlDataAdapter(Consulta & " @Cliente,@Empresa,@Obra,@Desde,@Hasta,@NroOCObra,@IdRec,@Nombre,@RazonSocial", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Obra", ComboObra.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        Da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        Da.SelectCommand.Parameters.AddWithValue("@NroOCObra", TxtNroOCObraB.Text.Trim)
        Da.SelectCommand.Parameters.AddWithValue("@IdRec", TxtIdRecB.Text.Trim)
        Da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombreB.Text.Trim)
        Da.SelectCommand.Parameters.AddWithValue("@RazonSocial", TxtRazonSocial.Text.Trim)
        ' CommandTimeout is in seconds, so long searches are allowed well over an hour.
        Da.SelectCommand.CommandTimeout = 5000
        Dim BS As New BindingSource
        Dim DT As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        ' The adapter kept the Conn reference it had when it was built, before Abre_Coneccion ran,
        ' so it is assigned again here.
        Da.SelectCommand.Connection = Conn
        Try
            Da.Fill(DT)
            ' If Fill fails, BS.DataSource stays Nothing and the grid is cleared; DT then has no
            ' columns, so the key lookup is skipped.
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Grilla2.DataSource = BS.DataSource
        If KeyBuscar <> 0 And DT.Columns.Contains(Clave) Then
            ' Find returns -1 when no row has the key, and the binding-source index is used as the
            ' grid row index.
            Dim recNo As Integer = BS.Find(Clave, KeyBuscar)
            If recNo >= 0 Then Grilla2.Rows(recNo).Cells(Clave).Activate()
        End If
        Me.Cursor = Cursors.Default
        If Me.Grilla2.DisplayLayout.Bands(0).Columns.Exists("RazonSocial") Then
            Me.Grilla2.DisplayLayout.Bands(0).Columns("RazonSocial").Header.Caption = VELTEVIK_NombreLegal
        End If
    End Sub

    ' Sales-note lines not yet invoiced.
    Private Sub BuscarNVporFacturar()
        Llena_Grilla2("exec TORVEREX_Ventaocdetalle_BuscarPorFacturar", "IdODetalle")
    End Sub

    ' Electronic sales documents with a balance to collect, from their payments.
    Private Sub DTEPorCobrar()
        Llena_Grilla2("exec TORVEREX_FEVentaCabeza_BuscarPorCobrar", "IdOcabeza")
    End Sub

    ' Documents with a balance to collect, from the accounts receivable analysis.
    Private Sub BuscarCobraDeConta()
        Llena_Grilla2("exec TORVEREX_contAnalisisCuenta_BuscarPorCobrar", "IdOcabeza")
    End Sub

    Private Sub ButtonEditarNV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarNV.Click
        If IsNothing(Grilla2.ActiveRow) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim Formulario As New FormVNotaVentaE
        VELTEVIK_AccionActual = "Editar"
        ' The shared action and key are set before ShowDialog, so they are in place when the
        ' dialog opens.
        VELTEVIK_LlaveActual = Grilla2.ActiveRow.Cells("IdOCabeza").Value
        Formulario.ShowDialog()
        ' The grid is reloaded after the dialog closes, so changes made in it show.
        BuscarNVporFacturar()
    End Sub

    Private Sub ButtonEditarLineaNv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarLineaNv.Click
        If IsNothing(Grilla2.ActiveRow) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim Formulario As New FormVNotaVentaEE
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Grilla2.ActiveRow.Cells("IdODetalle").Value
        ' The key is remembered so that the reload below reactivates this line.
        KeyBuscar = Grilla2.ActiveRow.Cells("IdODetalle").Value
        VELTEVIK_LlaveActual2 = Grilla2.ActiveRow.Cells("IdOCabeza").Value
        Formulario.ShowDialog()
        ' The note is written from ActiveRow before BuscarNVporFacturar rebinds the grid; Val(...
        ' & "") turns a null header id into 0.
        Graba_Notas("Nota de Venta", Val(Grilla2.ActiveRow.Cells("IdOCabeza").Value & ""), "Modif.Rec.", "Modifica Nota de Venta Nº" & Grilla2.ActiveRow.Cells("IdOCabeza").Value & " Sucursal:" & ComboObra.Text)
        BuscarNVporFacturar()
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so nothing is exported.
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla2, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the selection column each time the grid is bound, editable while the rest is read.
    ''' </summary>
    Private Sub Grilla2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla2.InitializeLayout
        ' The layout event runs on every rebind, so Sel is added only when it is missing and is
        ' kept editable each time.
        e.Layout.Bands(0).Summaries.Clear()
        If Not e.Layout.Bands(0).Columns.Exists("Sel") Then
            Dim columnX As Infragistics.Win.UltraWinGrid.UltraGridColumn
            columnX = e.Layout.Bands(0).Columns.Add("Sel", "Sel")
            columnX.DataType = GetType(System.Boolean)
            columnX.Header.VisiblePosition = 0
        End If
        e.Layout.Bands(0).Columns("Sel").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        For Each Col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
            ' Every column is sized to the widest value of all its rows.
            Col.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Next
    End Sub

    ''' <summary>
    ''' Issues the individual collection letter for the rows checked in Sel, with the letter
    ''' number given in TxtNumCarta.
    ''' </summary>
    Private Sub BtnCartaIndv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCartaIndv.Click
        ' The lines search is the one that returns IdODetalle, so its detail ids are sent; the
        ' other searches send header ids.
        Dim Clave As String = IIf(Grilla2.DisplayLayout.Bands(0).Columns.Exists("IdODetalle"), "IdODetalle", "IdOcabeza")
        Dim Ids As String = ""
        For Each row As UltraGridRow In Grilla2.Rows
            ' Unchecked or new cells can hold Nothing or DBNull, and these are skipped before
            ' CBool.
            If Not IsNothing(row.Cells("Sel").Value) AndAlso Not IsDBNull(row.Cells("Sel").Value) AndAlso CBool(row.Cells("Sel").Value) Then
                ' Checking rows with ids 15 and 27 gives "15,27".
                Ids = Ids & IIf(Ids = "", "", ",") & row.Cells(Clave).Value
            End If
        Next
        If Ids = "" Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        TxtIdOdetalle2.Text = Ids
        Try
            Abre_Coneccion(False)
            Dim conmd As New SqlCommand("torverex_cobranzaIndividual", Conn)
            conmd.CommandType = CommandType.StoredProcedure
            ' The whole list goes in one string parameter of up to 500 characters.
            conmd.Parameters.Add("@IdOdetalle2", SqlDbType.VarChar, 500).Value = TxtIdOdetalle2.Text
            ' Val gives 0 for a blank or non-numeric letter number.
            conmd.Parameters.Add("@Num", SqlDbType.BigInt).Value = Val(TxtNumCarta.Text)
            ' The displayed TipoDoc text is sent, not the CodigoDoc value of the combo.
            conmd.Parameters.Add("@Tipodocto", SqlDbType.VarChar, 20).Value = ComboTipoDoc.Text
            conmd.ExecuteNonQuery()
            Cierra_Coneccion()
            MsgBox("Carta generada")
        Catch ex As Exception
            ' The connection is closed on failure too, before the message is shown.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
