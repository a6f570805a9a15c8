' Edits one warehouse exit document drawn from several locations: a header saved and deleted
' through stored procedures, plus a grid of detail lines handled by child dialogs. Context moves
' through the shared VELTEVIK_ globals: Load takes the header id and document type from them, and
' pickers and dialogs are filled and read back through them around ShowDialog. Load fills
' defaults, the stored header and the totals, then Activa_Campos chooses create mode for id 0 or
' view mode otherwise. The grid reloads on each Activated, and KeyBuscar lets that reload reselect
' the last line touched. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormEBodSalidaVUbic
    ''' <summary>
    ''' Taken from VELTEVIK_AccionActual on Load. The code here compares it only with "Nuevo": that
    ''' decides whether a save logs a creation or a modification note, and whether the detail panel
    ''' stays enabled in view mode.
    ''' </summary>
    Public MOD_AccionActual$
    Public MOD_LlaveActual
    ''' <summary>
    ''' KeyBuscar holds the IdBDetalle of the last detail line edited or deleted; Llena_Detalle uses
    ''' it to reselect that row, and 0 means no reselection. WModif_Detalle is public and starts
    ''' True on Load; each detail action writes a change note when it is True and then sets it
    ''' False.
    ''' </summary>
    Public KeyBuscar As Long, WModif_Detalle As Boolean
    ''' <summary>
    ''' Budget id fetched by ButtonAyudaAreaPartida for the session obra and reused for the name
    ''' lookups there. Chequea_EstadoPartida declares its own local of the same name, so it neither
    ''' reads nor changes this field.
    ''' </summary>
    Private wppto&
    ''' <summary>
    ''' Set False at the start of Grabar and True only after the procedure ran and the output ids
    ''' were copied, so ButtonGrabar_Click can stop before logging notes when saving threw.
    ''' </summary>
    Private wGrabado As Boolean

    ''' <summary>
    ''' Activated fires again when a modal child dialog closes and focus returns, so the grid picks
    ''' up lines added or edited there, with KeyBuscar restoring the selection.
    ''' </summary>
    Private Sub FormEBodSalidaVUbic_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Llena_Detalle()
    End Sub
    Private Sub FormEBodSalidaVUbic_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEBodSalidaVUbic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Salida de " & VELTEVIK_AliasBodega & " en Varias Ubicaciones"
        Label1.Text = "Movimientos de " & VELTEVIK_AliasBodega & " Edición"

        ' The caller must set VELTEVIK_AccionActual, VELTEVIK_LlaveActual (header id) and
        ' VELTEVIK_LlaveActual2 (document type) before showing this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdBCabeza.Text = VELTEVIK_LlaveActual
        LblTipoBod.Text = VELTEVIK_LlaveActual2

        KeyBuscar = 0
        wppto = 0
        WModif_Detalle = True
        ' Order matters: defaults first, then Llena_Campos overwrites them from the stored header.
        ' When the procedure returns no row the defaults remain. Suma then fills the totals for
        ' the loaded id.
        Inicia_campos()
        Llena_Campos()
        Suma()
        ' Val turns a blank or non-numeric id into 0, so such a form opens in create mode; any
        ' nonzero id opens in view mode.
        If Val(TxtIdBCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
    ''' <summary>
    ''' Resets the header controls to the values of a fresh document: session obra and date, first
    ''' document and approval states, zero ids and totals. Llena_Solicita then puts the current
    ''' user's name in TxtDigita and reloads the grid.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNroBodObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        TxtDigita.Text = ""
        TxtIdRecibe.Text = 0
        TxtRecibe.Text = ""
        TxtNotas.Text = ""
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""
        TxtIdRec.Text = ""
        TxtIdAnalisis.Text = 0
        TxtNombre.Text = ""
        ' The default bodega is the obra's BodegaPredet, so a new document starts with a bodega
        ' and passes that save check unless the lookup gives an empty value.
        TxtBodega.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")
        TxtCantTotal.Text = 0
        TxtValorTotal.Text = 0
        Llena_Solicita()

        ' Single full-row selection means CurrentCell.Selected in the detail buttons reflects one
        ' chosen line, and at most one line is acted on.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' Sets which panels and buttons are usable for mode n: 1 creating, 2 editing, 3 saved view;
    ''' any other value only changes the approval button. The access key comes from the document
    ''' type, with some types sharing a key (indices 3 and 4 both give F5), and Valida_Usuario is
    ''' asked with 2 for new, 3 for edit and send, 4 for delete. ButtonAdjuntos_Click repeats the
    ''' same mapping, so the two must change together.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n%)
        Dim xAcceso$ = ""
        If LblTipoBod.Text = aTipoBod(0) Then
            xAcceso = "F1"
        ElseIf LblTipoBod.Text = aTipoBod(1) Then
            xAcceso = "F2"
        ElseIf LblTipoBod.Text = aTipoBod(2) Then
            xAcceso = "F3"
        ElseIf LblTipoBod.Text = aTipoBod(3) Then
            xAcceso = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(4) Then
            xAcceso = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(5) Then
            xAcceso = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(6) Then
            xAcceso = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(7) Then
            xAcceso = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(8) Then
            xAcceso = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(9) Then
            xAcceso = "F7"
        ElseIf LblTipoBod.Text = aTipoBod(10) Then
            xAcceso = "F8"
        End If

        ' Creating: only the header can be filled; the detail panel stays locked because the
        ' header has no id until Grabar returns one.
        If n = 1 Then
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False
            ButtonAyudaAreaPartida.Enabled = True
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then '(EDITANDO)
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario(xAcceso, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(xAcceso, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonEstado.Enabled = True
            ButtonAprobado.Enabled = True
            ButtonAyudaAreaPartida.Enabled = False
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then '(GRABADO/VISTA)
            PanelCabeza.Enabled = False
            ' Detail lines stay editable in view mode only while the flow is "Nuevo". Grabar calls
            ' Activa_Campos(3) before ButtonGrabar switches the flow to "Editar", so right after a
            ' first save the detail panel is enabled.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario(xAcceso, 2)
            ButtonEditar.Enabled = Valida_Usuario(xAcceso, 3)
            ButtonEliminar.Enabled = Valida_Usuario(xAcceso, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario(xAcceso, 3)
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False
            ButtonAyudaAreaPartida.Enabled = False
            LblAccion.Text = "Vista"
        End If
        ' Runs after every mode and overrides its choice: the approval button is enabled whenever
        ' the approval state differs from aEstadoAprobado(0), even in view mode where it was just
        ' disabled.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the header row by id and copies each column into its control, turning NULL into "",
    ''' "0" or a fixed 1900 date. It ends by reloading the grid so header and lines stay in step.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_bodsalidavubiccabeza_editar @cliente,@empresa,@idbcabeza")
        cm.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        ' The id is passed as text here, as in Llena_Detalle and Suma.
        cm.Parameters.AddWithValue("@idbcabeza", TxtIdBCabeza.Text)
        cm.Connection = Conn
        Dim dtr As SqlDataReader = cm.ExecuteReader()
        If dtr.Read Then
            TxtObra.Text = IIf(DBNull.Value.Equals(dtr("Obra")), "", dtr("Obra"))
            TxtNroBodObra.Text = IIf(DBNull.Value.Equals(dtr("NroBodObra")), "0", dtr("NroBodObra"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(dtr("FEmision")), "01/01/1900", dtr("FEmision"))
            TxtDigita.Text = IIf(DBNull.Value.Equals(dtr("Digita")), "", dtr("Digita"))
            TxtIdRecibe.Text = IIf(DBNull.Value.Equals(dtr("IdRecibe")), "0", dtr("IdRecibe"))
            TxtRecibe.Text = IIf(DBNull.Value.Equals(dtr("Recibe")), "", dtr("Recibe"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(dtr("Notas")), "", dtr("Notas"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(dtr("Estado")), "", dtr("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dtr("EstadoAprobado")), "", dtr("EstadoAprobado"))
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(dtr("CodigoArea")), "", dtr("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(dtr("NombreArea")), "", dtr("NombreArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(dtr("Partida")), "", dtr("Partida"))
            ' NULL ids here become "" instead of the 0 that Inicia_campos uses; Val reads both as
            ' 0 when saving.
            TxtIdDet.Text = IIf(DBNull.Value.Equals(dtr("IdDet")), "", dtr("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(dtr("NombrePartida")), "", dtr("NombrePartida"))
            TxtIdRec.Text = IIf(DBNull.Value.Equals(dtr("IdRec")), "", dtr("IdRec"))
            TxtIdAnalisis.Text = IIf(DBNull.Value.Equals(dtr("IdAnalisis")), "", dtr("IdAnalisis"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dtr("Nombre")), "", dtr("Nombre"))
            TxtNotasRec.Text = IIf(DBNull.Value.Equals(dtr("Comentario")), "", dtr("Comentario"))
            TxtBodega.Text = IIf(DBNull.Value.Equals(dtr("Bodega")), "", dtr("Bodega"))
        End If
        dtr.Close()
        Cierra_Coneccion()
        Llena_Detalle()
    End Sub
    ''' <summary>
    ''' Binds the grid to the detail lines of the current header id. When KeyBuscar is set, the grid
    ''' is rebound through the BindingSource so its Position selects the row with that IdBDetalle.
    ''' Find returns -1 when the row is gone, as after a delete, and the scroll is then skipped.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_bodsalidavubicdetalle_buscar @cliente,@empresa,@idbcabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@idbcabeza", TxtIdBCabeza.Text)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        bs.DataSource = dt
        DGVRecursos.DataSource = bs.DataSource
        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            Dim n% = bs.Find("IdBDetalle", KeyBuscar)
            bs.Position = n
            DGVRecursos.DataSource = bs
            If n >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = n
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts or updates the header in one call. An id of 0 from Val creates a document, and the
    ''' procedure returns the stored id and per-obra number through the output parameters, which
    ''' replace the text boxes so later saves update that document. On an exception the connection
    ''' is closed, the message shown, and the form keeps its mode with wGrabado False.
    ''' </summary>
    Private Sub Grabar()
        wGrabado = False
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_bodsalidavubiccabeza_Grabar", Conn)
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            Dim P01 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            P01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(P01)
            Dim P02 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            P02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(P02)
            Dim P03 As SqlParameter = New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            P03.Value = Val(TxtIdBCabeza.Text)
            cmd.Parameters.Add(P03)
            Dim P04 As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            P04.Value = TxtObra.Text
            cmd.Parameters.Add(P04)
            Dim P05 As SqlParameter = New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            P05.Value = LblTipoBod.Text
            cmd.Parameters.Add(P05)
            Dim P21 As SqlParameter = New SqlParameter("@NroBodObra", SqlDbType.BigInt)
            P21.Value = Val(TxtNroBodObra.Text)
            cmd.Parameters.Add(P21)
            Dim P22 As SqlParameter = New SqlParameter("@femision", SqlDbType.VarChar, 10)
            P22.Value = DTPFEmision.Value
            cmd.Parameters.Add(P22)
            Dim P23 As SqlParameter = New SqlParameter("@digita", SqlDbType.VarChar, 20)
            P23.Value = TxtDigita.Text
            cmd.Parameters.Add(P23)
            Dim P24 As SqlParameter = New SqlParameter("@idrecibe", SqlDbType.BigInt)
            P24.Value = Val(TxtIdRecibe.Text)
            cmd.Parameters.Add(P24)
            Dim P25 As SqlParameter = New SqlParameter("@Notas", SqlDbType.VarChar, 100)
            P25.Value = TxtNotas.Text
            cmd.Parameters.Add(P25)
            Dim P26 As SqlParameter = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            P26.Value = TxtEstado.Text
            cmd.Parameters.Add(P26)
            Dim P27 As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            P27.Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add(P27)
            Dim P28 As SqlParameter = New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            P28.Value = TxtCodigoArea.Text
            cmd.Parameters.Add(P28)
            Dim P29 As SqlParameter = New SqlParameter("@partida", SqlDbType.VarChar, 15)
            P29.Value = TxtPartida.Text
            cmd.Parameters.Add(P29)
            Dim P30 As SqlParameter = New SqlParameter("@IdDet", SqlDbType.BigInt)
            P30.Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add(P30)
            Dim P31 As SqlParameter = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            P31.Value = TxtIdRec.Text
            cmd.Parameters.Add(P31)
            Dim P32 As SqlParameter = New SqlParameter("@idanalisis", SqlDbType.VarChar, 20)
            ' Val sends 0 for both "" and "0", matching the check in ButtonGrabar_Click.
            P32.Value = Val(TxtIdAnalisis.Text)
            cmd.Parameters.Add(P32)
            Dim P33 As SqlParameter = New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            P33.Value = TxtBodega.Text
            cmd.Parameters.Add(P33)

            Dim P91 As SqlParameter = New SqlParameter("@IdBCabezaAct", SqlDbType.BigInt)
            P91.Direction = ParameterDirection.Output
            cmd.Parameters.Add(P91)

            Dim P92 As SqlParameter = New SqlParameter("@NroBodObraAct", SqlDbType.BigInt)
            P92.Direction = ParameterDirection.Output
            cmd.Parameters.Add(P92)

            cmd.ExecuteNonQuery()

            Cierra_Coneccion()

            ' Output values are read only after ExecuteNonQuery. For a new document this is where
            ' the form learns its id: for example 0 is sent, 57 comes back, and every later save,
            ' note and lookup uses 57.
            TxtIdBCabeza.Text = P91.Value
            TxtNroBodObra.Text = P92.Value
            Activa_Campos(3)
            wGrabado = True
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each missing field shows its own message box and clears wok, so a user may see several boxes
    ''' before nothing is saved. The approved-document check and the partida check exit at once, and
    ''' both run even when wok is already False, so their queries and messages still occur.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        Dim wok As Boolean = True
        If TxtDigita.Text = "" Then
            MsgBox("Debe agregar Digita.")
            wok = False
        End If

        If Val(TxtIdRecibe.Text) = 0 Then
            MsgBox("Debe agregar Recibe.")
            wok = False
        End If

        If TxtCodigoArea.Text = "" Then
            MsgBox("Debe agregar Area/Partida.")
            wok = False
        End If

        If TxtIdRec.Text = "" Then
            MsgBox("Debe agregar Recurso.")
            wok = False
        Else
            ' A resource taken from the general list has analysis id 0, so only one picked from
            ' the budget through the area/partida picker passes here.
            If Val(TxtIdAnalisis.Text) = 0 Then
                MsgBox("Debe seleccionar Recurso del presupuesto.")
                wok = False
            End If
        End If

        If TxtBodega.Text = "" Then
            MsgBox("Debe llenar bodega.")
            wok = False
        End If

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        ' Checked before saving so a document is stored only against an approved budget partida
        ' and resource.
        If Chequea_EstadoPartida() = False Then
            Exit Sub
        End If

        If wok = True Then
            Grabar()
            If Not wGrabado Then Exit Sub
            ' The first successful save of a new document also records its initial state and a
            ' creation note, then switches to "Editar" so later saves log "Modifica".
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Estado", TxtEstado.Text)
                Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Crea", "Crea " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modifica", "Modifica " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Three lookups in order, each stopping with a message and False on failure: the obra's work
    ''' budget id (0 or no row fails), the partida's approval state in that budget, then the
    ''' approval state of the resource analysis line. A missing partida row counts as "Por Aprobar".
    ''' Only "Aprobado" passes both state checks; "Aprob.1ºPartida" gets its own refusal. The result
    ''' is set by assigning the function name in the last block.
    ''' </summary>
    Private Function Chequea_EstadoPartida() As Boolean
        'Busco Presup. Trabajo
        Abre_Coneccion(False)
        Dim cm1 = New SqlCommand
        Dim dtr1 As SqlDataReader
        Dim cm2 = New SqlCommand
        Dim dtr2 As SqlDataReader
        ' Local, so it shadows the field wppto and this check leaves the field unchanged.
        Dim wppto As Long

        cm1 = New SqlCommand
        cm1.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cm1.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cm1.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cm1.Parameters.AddWithValue("@obra", TxtObra.Text)
        cm1.Connection = Conn
        dtr1 = cm1.ExecuteReader()
        If dtr1.Read Then
            wppto = IIf(DBNull.Value.Equals(dtr1("IdPptoTrabajo")), 0, dtr1("IdPptoTrabajo"))
        Else
            wppto = 0
        End If
        dtr1.Close()
        If wppto = 0 Then
            Cierra_Coneccion()
            MsgBox("No encontro presupuesto de trabajo en Obra.")
            Return False
        End If
        cm2 = New SqlCommand
        cm2.CommandText = String.Format("exec TORVEREX_obrapresuppar_Editar @cliente,@empresa,@ppto,@partida")
        cm2.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cm2.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cm2.Parameters.AddWithValue("@ppto", wppto)
        cm2.Parameters.AddWithValue("@partida", TxtPartida.Text)
        cm2.Connection = Conn
        dtr2 = cm2.ExecuteReader()
        Dim wEstadoP$
        If dtr2.Read Then
            wEstadoP = IIf(DBNull.Value.Equals(dtr2("EstadoAprobado")), "", dtr2("EstadoAprobado"))
        Else
            wEstadoP = "Por Aprobar"
        End If
        dtr2.Close()
        Cierra_Coneccion()
        ' For example "Aprob.1ºPartida" passes this first test and is then rejected by the inner
        ' one, while "" or "Por Aprobar" fails here.
        If wEstadoP <> "Aprobado" And wEstadoP <> "Aprob.1ºPartida" Then
            MsgBox("Partida se encuentra pendiente de aprobacion.")
            Return False
        Else
            If wEstadoP = "Aprob.1ºPartida" Then
                MsgBox("Partida Aprobada solo en 1ºPartida. No puede usar este documento.")
                Return False
            End If
        End If

        ' The connection was closed after the partida lookup, so it is reopened for the resource
        ' lookup.
        Abre_Coneccion(False)
        Dim cm3 = New SqlCommand
        Dim dtr3 As SqlDataReader
        cm3 = New SqlCommand
        cm3.CommandText = String.Format("exec TORVEREX_obrapresupanalisis_Editar1 @cliente,@empresa,@ppto,@partida,@idanalisis")
        cm3.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cm3.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cm3.Parameters.AddWithValue("@ppto", wppto)
        cm3.Parameters.AddWithValue("@partida", TxtPartida.Text)
        cm3.Parameters.AddWithValue("@idanalisis", TxtIdAnalisis.Text)
        cm3.Connection = Conn
        dtr3 = cm3.ExecuteReader()
        If dtr3.Read Then
            If IIf(DBNull.Value.Equals(dtr3("EstadoAprobado")), "", dtr3("EstadoAprobado")) = "Aprobado" Then
                Chequea_EstadoPartida = True
            Else
                MsgBox("Recurso se encuentra pendiente de aprobacion.")
                Chequea_EstadoPartida = False
            End If
        Else
            MsgBox("Recurso NO Encontrado en Partida.")
            Chequea_EstadoPartida = False
        End If
        dtr3.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Resets to an empty document: with id 0, Llena_Campos keeps the defaults unless the procedure
    ''' returns a row for that id, and create mode locks the detail panel until the first save.
    ''' </summary>
    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        TxtIdBCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub
    ''' <summary>
    ''' An approved document (aEstadoAprobado(2)) must be unapproved before editing; the same guard
    ''' protects saving and deleting.
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Activa_Campos(2)
    End Sub
    ''' <summary>
    ''' Deletes the header by id and type after confirmation, logs a note keyed by the id just
    ''' deleted, then closes the form.
    ''' </summary>
    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd1 As New SqlCommand("TORVEREX_bodsalidavubiccabeza_Eliminar", Conn)
            cmd1.CommandType = System.Data.CommandType.StoredProcedure
            Dim P03 As SqlParameter = New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            P03.Value = Val(TxtIdBCabeza.Text)
            cmd1.Parameters.Add(P03)
            Dim P04 As SqlParameter = New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            P04.Value = LblTipoBod.Text
            cmd1.Parameters.Add(P04)
            cmd1.ExecuteReader()

            Cierra_Coneccion()
            ' The note is built after the delete from the values still shown in the controls.
            Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Elimina", "Elimina " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The line dialog gets the header context only through these shared VELTEVIK_ values, so they must
    ''' be set before ShowDialog. A detail key of 0 marks a new line.
    ''' </summary>
    Private Sub ButtonRecNueva_Click(sender As Object, e As EventArgs) Handles ButtonRecNueva.Click
        Dim MI As New FormEBodSalidaVUbicEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdBCabeza.Text
        VELTEVIK_LlaveActual3 = LblTipoBod.Text
        VELTEVIK_LlaveActual4 = TxtIdRec.Text
        VELTEVIK_LlaveActual5 = TxtBodega.Text
        MI.ShowDialog()
        If WModif_Detalle = True Then
            Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        ' Totals are recomputed after the dialog; the grid itself is reloaded by the Activated
        ' handler.
        Suma()
    End Sub

    ''' <summary>
    ''' Needs a selected current cell. The row's IdBDetalle is passed as the dialog key and also
    ''' kept in KeyBuscar so the reload on Activated returns to the edited line.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(sender As Object, e As EventArgs) Handles ButtonRecEditar.Click
        Dim MI As New FormEBodSalidaVUbicEdit
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdBCabeza.Text
                VELTEVIK_LlaveActual3 = LblTipoBod.Text
                VELTEVIK_LlaveActual4 = TxtIdRec.Text
                VELTEVIK_LlaveActual5 = TxtBodega.Text
                MI.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected detail line by IdBDetalle after confirmation. If the delete throws, the
    ''' connection is closed and nothing is reloaded; on success the header and grid are reloaded
    ''' and the totals recomputed.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(sender As Object, e As EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' Set before confirming; once deleted, that id no longer exists, so the reload
                ' cannot reselect it and skips the scroll.
                KeyBuscar = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
                Abre_Coneccion(False)
                Dim cmd1 As New SqlCommand("TORVEREX_bodsalidavubicdetalle_Eliminar", Conn)
                cmd1.CommandType = System.Data.CommandType.StoredProcedure
                Dim P03 As SqlParameter = New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
                P03.Value = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                cmd1.Parameters.Add(P03)
                Try
                    cmd1.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                    Exit Sub
                End Try
                Cierra_Coneccion()
                If WModif_Detalle = True Then
                    Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Llena_Campos()
                Suma()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the people picker limited to current employees; its choice comes back in
    ''' VELTEVIK_varnum1 and VELTEVIK_varstr2. They are reset first, so a picker that sets nothing
    ''' leaves id 0 and an empty name, which saving then rejects.
    ''' </summary>
    Private Sub ButtonAyudaRecibe_Click(sender As Object, e As EventArgs) Handles ButtonAyudaRecibe.Click
        Dim xForm As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Empleado S/Obra"
        VELTEVIK_LlaveActual3 = ""
        xForm.ComboVigente.Text = "Si"
        xForm.ComboVigente.Enabled = False

        xForm.ShowDialog()
        TxtIdRecibe.Text = VELTEVIK_varnum1
        TxtRecibe.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Shows the notes of this document keyed by type and header id, the same pair every
    ''' Graba_Notas call in this form uses.
    ''' </summary>
    Private Sub ButtonNotas_Click(sender As Object, e As EventArgs) Handles ButtonNotas.Click
        Dim MI As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        MI.ShowDialog()
    End Sub
    ''' <summary>
    ''' Attachments are keyed by type and header id. Edit and delete rights in that dialog follow
    ''' permissions 3 and 4 for the access key, derived exactly as in Activa_Campos.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(sender As Object, e As EventArgs) Handles ButtonAdjuntos.Click
        Dim xForm As New FormEAdjuntos
        Dim xAcceso$ = ""
        If LblTipoBod.Text = aTipoBod(0) Then
            xAcceso = "F1"
        ElseIf LblTipoBod.Text = aTipoBod(1) Then
            xAcceso = "F2"
        ElseIf LblTipoBod.Text = aTipoBod(2) Then
            xAcceso = "F3"
        ElseIf LblTipoBod.Text = aTipoBod(3) Then
            xAcceso = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(4) Then
            xAcceso = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(5) Then
            xAcceso = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(6) Then
            xAcceso = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(7) Then
            xAcceso = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(8) Then
            xAcceso = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(9) Then
            xAcceso = "F7"
        ElseIf LblTipoBod.Text = aTipoBod(10) Then
            xAcceso = "F8"
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)

        xForm.MOD_EDITA = IIf(Valida_Usuario(xAcceso, 3), "Si", "No")
        xForm.MOD_ELIMINA = IIf(Valida_Usuario(xAcceso, 4), "Si", "No")


        xForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the document for approval unless it is already approved. Graba_Aprobadores is called
    ''' for the obra, type and id, then Llena_EstadoAprobado decides whether the state becomes
    ''' aEstadoAprobado(2) or (1), so the value set just before is provisional. A document still in
    ''' aEstadoDoc(0) moves to aEstadoDoc(1) with a state record; Grabar then stores both states and
    ''' a note is written.
    ''' </summary>
    Private Sub ButtonEnviar_Click(sender As Object, e As EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Graba_Aprobadores(TxtObra.Text, LblTipoBod.Text, Val(TxtIdBCabeza.Text), 0)
            TxtEstadoAprobado.Text = aEstadoAprobado(2)
            ' The lookup uses the session obra VELTEVIK_Obra, not TxtObra.
            If Llena_EstadoAprobado(VELTEVIK_Obra, "Salidas de Bodega") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ' Enabled here directly because Activa_Campos is not rerun after sending.
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Estado", TxtEstado.Text)
        End If

        Grabar()
        Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Envia", "Envia mail Aprobadores " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
        ' Leaves the flow in "Editar" so a later save logs a modification rather than a creation.
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub
    ''' <summary>
    ''' Picks area, partida and resource from the work budget of the session obra. The budget id is
    ''' fetched first, and the picker does not open if the obra row is missing. Values come back
    ''' through the VELTEVIK_var globals, two partida checks may then clear them, and the display
    ''' names are looked up from whatever remains.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(sender As Object, e As EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim xForm As New FormBAreaPartidaRec3

        'OBTENGO wppto
        Abre_Coneccion(False)
        Dim cm = New SqlCommand
        Dim dtr As SqlDataReader
        cm = New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cm.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cm.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))
        ' CommandTimeout is in seconds, so 15000 allows a very long wait for this lookup.
        cm.CommandTimeout = 15000
        cm.Connection = Conn
        dtr = cm.ExecuteReader()
        If dtr.Read Then
            ' The work budget id is kept in the field wppto. The picker receives it through
            ' VELTEVIK_LlaveActual, and the name lookups below use it.
            wppto = IIf(DBNull.Value.Equals(dtr("IdPptoTrabajo")), 0, dtr("IdPptoTrabajo"))
            dtr.Close()
            Cierra_Coneccion()
        Else
            wppto = 0
            dtr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        ' Cleared before the picker so an empty selection gives empty ids rather than values left
        ' by an earlier picker.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_AccionActual = "Seleccionar"
        xForm.ShowDialog()
        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdRec.Text = VELTEVIK_varstr3
        TxtIdDet.Text = VELTEVIK_varnum1
        TxtIdAnalisis.Text = VELTEVIK_varnum2
        'Valida Partida
        Dim _estado As Boolean
        ' A partida closed for consumption clears all five selected values. A failed state check
        ' clears only area, partida and detail id, leaving resource and analysis id. TxtIdAnalisis
        ' becomes "" here, which Val reads as 0 as elsewhere.
        If CHEQUEA_ASIGNA_PARTIDAS(wppto, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
            TxtIdRec.Text = ""
            TxtIdAnalisis.Text = ""
        Else
            _estado = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
            If _estado = False Then
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtIdDet.Text = 0
            End If
        End If
        ' Names come from the values left after the checks, so they match what would be saved.
        TxtNombreArea.Text = Nombre_de_Area(wppto, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(wppto, TxtIdDet.Text)
        TxtNombre.Text = Nombre_de_Recurso(TxtIdRec.Text)
        TxtNotasRec.Text = Notas_de_Recurso(wppto, TxtPartida.Text, TxtIdAnalisis.Text)
    End Sub
    ''' <summary>
    ''' Choosing from the general resource list resets the analysis id to 0. ButtonGrabar then
    ''' refuses the document until a budget resource is picked through the area/partida picker.
    ''' </summary>
    Private Sub ButtonAyudaRecurso_Click(sender As Object, e As EventArgs) Handles ButtonAyudaRecurso.Click
        Dim xForm As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        xForm.ShowDialog()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtIdAnalisis.Text = 0
    End Sub

    ''' <summary>
    ''' Hands the current area, partida, resource, analysis id, document number, header id, type and
    ''' bodega to the multi-location dialog. Totals are recomputed afterwards, and the grid
    ''' refreshes on Activated.
    ''' </summary>
    Private Sub ButtonSelecMultiple_Click(sender As Object, e As EventArgs) Handles ButtonSelecMultiple.Click
        Dim ADE As New FormBUbicacionesMult
        VELTEVIK_LlaveActual = TxtCodigoArea.Text
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = TxtIdDet.Text
        VELTEVIK_LlaveActual3 = TxtIdRec.Text
        VELTEVIK_varnum3 = TxtIdAnalisis.Text
        VELTEVIK_varstr1 = LblTipoBod.Text
        VELTEVIK_varnum1 = TxtNroBodObra.Text
        VELTEVIK_varnum2 = TxtIdBCabeza.Text
        VELTEVIK_varnum4 = 1 '(MOTIVO)
        VELTEVIK_varnum5 = 0
        VELTEVIK_varstr2 = TxtBodega.Text
        VELTEVIK_AccionActual = "Seleccionar"
        ADE.ShowDialog()
        Suma()
    End Sub

    ''' <summary>
    ''' Opens the state history of this document, keyed by type, header id and per-obra number.
    ''' </summary>
    Private Sub ButtonEstado_Click(sender As Object, e As EventArgs) Handles ButtonEstado.Click
        Dim MI As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroBodObra.Text)
        MI.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the approval dialog; VELTEVIK_LlaveActual4 is "No" when the document state is
    ''' "Terminado" and "Si" otherwise. VELTEVIK_varstr1 is cleared first, so an empty result means
    ''' no new state. A different state is stored through Grabar and logged.
    ''' </summary>
    Private Sub ButtonAprobado_Click(sender As Object, e As EventArgs) Handles ButtonAprobado.Click
        Dim MI As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroBodObra.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        MI.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the logged-in user and puts their name in TxtDigita; if no row is found, the field
    ''' keeps the value Inicia_campos gave it. It also reloads the grid.
    ''' </summary>
    Private Sub Llena_Solicita()
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @cliente,@usuario")
        cm.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@usuario", If(VELTEVIK_Usuario, ""))
        cm.Connection = Conn
        Dim dtr As SqlDataReader = cm.ExecuteReader()
        If dtr.Read Then
            TxtDigita.Text = IIf(DBNull.Value.Equals(dtr("Nombre")), "", dtr("Nombre"))
        End If
        dtr.Close()
        Cierra_Coneccion()
        Llena_Detalle()
    End Sub
    ''' <summary>
    ''' Loads the report file from the configured report folder and points its tables at the
    ''' configured server and database with the session credentials. It then passes client, company
    ''' and header id as parameters and shows the report modally; the report is closed and disposed
    ''' after the viewer closes.
    ''' </summary>
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Dim INF As New ReportDocument
        Dim MI As New FormInformes
        INF.Load(VELTEVIK_RutaInformes & "\Imp_BodSalidaVUbic.rpt")

        'ftp trae el servidor
        INF.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As Table
        Dim cnInfo As New ConnectionInfo
        For Each table In INF.Database.Tables
            Dim TableLogon As TableLogOnInfo
            With cnInfo
                .ServerName = (VELTEVIK_Conn_ftp)
                .DatabaseName = (VELTEVIK_Conn_bdatos)
                .UserID = (VELTEVIK_Conn_usuario)
                .Password = (VELTEVIK_Conn_clave)
            End With
            TableLogon = table.LogOnInfo
            TableLogon.ConnectionInfo = cnInfo
            table.ApplyLogOnInfo(TableLogon)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Setting Location to database.dbo.table makes each table read from the configured
            ' database rather than the one saved in the report file.
            table.Location = (VELTEVIK_Conn_bdatos & ".dbo." & table.Name)
        Next

        INF.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        INF.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        INF.SetParameterValue("@IdBCabeza", TxtIdBCabeza.Text)

        MI.CrystalReportViewer1.ReportSource = INF
        MI.ShowDialog()
        INF.Close()
        INF.Dispose()

    End Sub

    ''' <summary>
    ''' Bodega picker limited to the session obra. The result is cleared first, so a picker that
    ''' returns nothing leaves TxtBodega empty and saving is refused.
    ''' </summary>
    Private Sub ButtonAyudaBodega_Click(sender As Object, e As EventArgs) Handles ButtonAyudaBodega.Click
        Dim xForm As New FormBObraBodegas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        xForm.ShowDialog()
        TxtBodega.Text = VELTEVIK_varstr1
    End Sub
    ''' <summary>
    ''' Totals come from the stored procedure by header id alone; no row or a NULL gives 0.
    ''' </summary>
    Private Sub Suma()
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        Dim dtr As SqlDataReader
        cm.CommandText = String.Format("exec TORVEREX_bodsalidavubiccabeza_Suma @idbcabeza")
        cm.Parameters.AddWithValue("@idbcabeza", TxtIdBCabeza.Text)
        cm.Connection = Conn
        dtr = cm.ExecuteReader()
        If dtr.Read Then
            TxtCantTotal.Text = IIf(DBNull.Value.Equals(dtr("Cantidad")), "0", dtr("Cantidad"))
            TxtValorTotal.Text = IIf(DBNull.Value.Equals(dtr("Total")), "0", dtr("Total"))
        Else
            TxtCantTotal.Text = 0
            TxtValorTotal.Text = 0
        End If
        dtr.Close()
        Cierra_Coneccion()

        ' Reformatted through CDbl with four decimals for quantity and two for value. Under a
        ' culture with comma grouping, 1234.5 becomes 1,234.5000 and 1,234.50.
        TxtCantTotal.Text = CDbl(TxtCantTotal.Text).ToString("N4")
        TxtValorTotal.Text = CDbl(TxtValorTotal.Text).ToString("N2")

    End Sub
    ''' <summary>
    ''' Opens the help window without blocking, naming this form through VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim xforms2 As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEBodSalidaVUbic"
        xforms2.Show()
    End Sub
End Class
