' Edits the progress (avance) quantities and totals of one detail line and manages the location
' rows under it. On load, the keys the caller placed in the shared VELTEVIK_ variables are copied
' into text boxes, and Llena_Campos reads the record through a stored procedure. It then fills the
' location grid (Llena_Detalle) and replaces the progress boxes with server-side sums
' (Suma_Cantidades). Changes are saved either directly through ButtonGrabar, which runs
' Chequea_CantAsignada first and then a save procedure, or through child dialogs that receive
' their input in the same shared variables. After each child dialog the form reloads, and
' KeyBuscar keeps the grid on the row that was worked on.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.Shared


Public Class FormEEPagoEdit

    ''' <summary>
    ''' Receives the action mode from VELTEVIK_AccionActual when the form loads.
    ''' </summary>
    Public MOD_AccionActual As String

    ''' <summary>
    ''' IdEPDetalleUbic of the grid row to scroll back to after Llena_Detalle reloads the grid. Zero
    ''' means no repositioning; the edit and delete handlers set it before they refresh.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Snapshot of CantAcum and TotAcum as read in Llena_Campos, taken before Suma_Cantidades
    ''' overwrites the matching text boxes with summed values.
    ''' </summary>
    Public wcantini As Double
    Public wvalini As Double

    ''' <summary>
    ''' Reciprocal of the rate received in TxtCambioAMonedaEmp; it is computed once in Load.
    ''' </summary>
    Public XInversoCambioAMonedaEmp As Double

    ''' <summary>
    ''' Activated fires on first display and again whenever focus returns, for example when a child
    ''' dialog closes. Each time, the grid is rebuilt from the database, but the text boxes are not
    ''' reread.
    ''' </summary>
    Private Sub FormEEPagoEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' ClearMemory runs on every close, whether the form closes through ButtonGrabar's Me.Close or
    ''' through the window's close box.
    ''' </summary>
    Private Sub FormEEPagoEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormEEPagoEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' These shared values are read only here, so the caller must set all of them before
        ' showing the form. They give the detail id, header id, admin id, admin detail id and
        ' exchange rate.
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtIdEPDetalle.Text = VELTEVIK_LlaveActual
        TxtIdEPCabeza.Text = VELTEVIK_LlaveActual2
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual3
        TxtIdEPAdminDet.Text = VELTEVIK_LlaveActual4
        TxtCambioAMonedaEmp.Text = VELTEVIK_LlaveActual5

        ' A zero rate gives a factor of 1 so that the division can't fail; a rate of 2.5 gives 1 /
        ' 2.5 = 0.4.
        If CDbl(TxtCambioAMonedaEmp.Text) <> 0 Then
            XInversoCambioAMonedaEmp = 1 / CDbl(TxtCambioAMonedaEmp.Text)
        Else
            XInversoCambioAMonedaEmp = 1
        End If

        ' Reset so that the first grid fill doesn't try to reposition to a stale row.
        KeyBuscar = 0

        ' The order matters: Inicia_campos sets defaults, the permission check runs next, and
        ' Llena_Campos then overwrites the defaults from the database. The visibility test below
        ' depends on the TxtTipoUbicacion and TxtIdAnalisis values that Llena_Campos loads.
        Inicia_campos()

        Inicia_Usuario()

        Llena_Campos()

        ' Without a location type or an analysis id, progress is typed directly. The grid and
        ' panel are hidden, the avance box is editable, and the form shrinks: the picture moves up
        ' 187 pixels and the size becomes 939 x 339. Otherwise the avance box is read-only and
        ' changes go through the location buttons. Option Compare Text makes the string comparison
        ' case-insensitive.
        If TxtTipoUbicacion.Text = "" Or Val(TxtIdAnalisis.Text) = 0 Then
            DGVUbicac.Visible = False
            PanelUbicac.Visible = False
            Label2.Visible = False
            TxtCantAvance.ReadOnly = False
            ButtonGrabar.Visible = True
            PictureBox1.Location = New Point(PictureBox1.Location.X, PictureBox1.Location.Y - 187)
            Me.Size = New Size(939, 339)
        Else
            DGVUbicac.Visible = True
            PanelUbicac.Visible = True
            Label2.Visible = True
            TxtCantAvance.ReadOnly = True
            ButtonGrabar.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Numeric boxes start at 0 and the factor at 1, so later CDbl calls have parseable text even
    ''' if no record is read.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""

        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtNotas.Text = ""
        TxtUnidad.Text = ""

        TxtPrecio.Text = 0
        TxtFactor.Text = 1

        TxtCantRec.Text = 0
        TxtCantPar.Text = 0

        TxtCantAvance.Text = 0
        TxtTotAvance.Text = 0
        TxtCantAnterior.Text = 0
        TxtTotAnterior.Text = 0
        TxtCantAcum.Text = 0
        TxtTotAcum.Text = 0

        TxtTipoUbicacion.Text = ""

        ' Single full-row selection means CurrentCell's row identifies exactly one location record
        ' for the save, edit and delete handlers.
        DGVUbicac.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVUbicac.MultiSelect = False

        ' ToUpper makes the country test case-insensitive; only that country gets the alternate
        ' titles.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label12.Text = "Valorización - Edición Avance"
            Me.Text = "Valorización"
        End If

    End Sub
    ''' <summary>
    ''' Reads one detail row, replacing DBNull with "" or 0, and formats the numbers for display. It
    ''' then always reloads the grid and the sums, even when the id is 0 and the database read is
    ''' skipped.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim mydataset As New DataSet

        ' Val returns 0 for non-numeric text, so such a key is handled like a missing record.
        If Val(TxtIdEPDetalle.Text) <> 0 Then

            Abre_Coneccion(False)

            Dim Comm As New SqlCommand
            Dim RegistroA As SqlDataReader
            ' The format string has no placeholders, so it passes through unchanged; the id
            ' travels as the @IdEPDetalle parameter.
            Comm.CommandText = String.Format("exec TORVEREX_epdetalle_editar @IdEPDetalle")
            Comm.Parameters.AddWithValue("@IdEPDetalle", Val(TxtIdEPDetalle.Text))

            Comm.Connection = Conn
            RegistroA = Comm.ExecuteReader()

            ' Only the first row is used. If there is none, the boxes keep their earlier contents:
            ' the Inicia_campos defaults on load, or the previous values on a reload.
            If RegistroA.Read Then

                TxtIdEPAdminDet.Text = IIf(DBNull.Value.Equals(RegistroA("IdEPAdminDet")), "", RegistroA("IdEPAdminDet"))
                TxtCodigoArea.Text = IIf(DBNull.Value.Equals(RegistroA("CodigoArea")), "", RegistroA("CodigoArea"))
                TxtNombreArea.Text = IIf(DBNull.Value.Equals(RegistroA("NombreArea")), "", RegistroA("NombreArea"))
                TxtPartida.Text = IIf(DBNull.Value.Equals(RegistroA("Partida")), "", RegistroA("Partida"))
                TxtIdDet.Text = IIf(DBNull.Value.Equals(RegistroA("IdDet")), 0, RegistroA("IdDet"))
                TxtNombrePartida.Text = IIf(DBNull.Value.Equals(RegistroA("NombrePartida")), "", RegistroA("NombrePartida"))

                TxtIdRec.Text = IIf(DBNull.Value.Equals(RegistroA("IdRec")), "", RegistroA("IdRec"))
                TxtIdAnalisis.Text = IIf(DBNull.Value.Equals(RegistroA("IdAnalisis")), 0, RegistroA("IdAnalisis"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(RegistroA("Nombre")), "", RegistroA("Nombre"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(RegistroA("Notas")), "", RegistroA("Notas"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(RegistroA("UnidadEP")), "", RegistroA("UnidadEP"))

                TxtPrecio.Text = IIf(DBNull.Value.Equals(RegistroA("Precio")), 0, RegistroA("Precio"))
                ' A null factor becomes 0 here, unlike the default of 1 set in Inicia_campos.
                TxtFactor.Text = IIf(DBNull.Value.Equals(RegistroA("Factor")), 0, RegistroA("Factor"))

                TxtCantRec.Text = IIf(DBNull.Value.Equals(RegistroA("CantRec")), 0, RegistroA("CantRec"))
                TxtCantPar.Text = IIf(DBNull.Value.Equals(RegistroA("CantPar")), 0, RegistroA("CantPar"))

                TxtCantAsig.Text = IIf(DBNull.Value.Equals(RegistroA("CantAsig")), 0, RegistroA("CantAsig"))
                TxtTotAsig.Text = IIf(DBNull.Value.Equals(RegistroA("TotAsig")), 0, RegistroA("TotAsig"))

                TxtCantAvance.Text = IIf(DBNull.Value.Equals(RegistroA("CantAvance")), 0, RegistroA("CantAvance"))
                TxtTotAvance.Text = IIf(DBNull.Value.Equals(RegistroA("TotAvance")), 0, RegistroA("TotAvance"))

                TxtCantAnterior.Text = IIf(DBNull.Value.Equals(RegistroA("CantAnterior")), 0, RegistroA("CantAnterior"))
                TxtTotAnterior.Text = IIf(DBNull.Value.Equals(RegistroA("TotAnterior")), 0, RegistroA("TotAnterior"))

                TxtCantAcum.Text = IIf(DBNull.Value.Equals(RegistroA("CantAcum")), 0, RegistroA("CantAcum"))
                TxtTotAcum.Text = IIf(DBNull.Value.Equals(RegistroA("TotAcum")), 0, RegistroA("TotAcum"))

                TxtTipoUbicacion.Text = IIf(DBNull.Value.Equals(RegistroA("TipoUbicacion")), "", RegistroA("TipoUbicacion"))

                ' Captured here because Suma_Cantidades will replace TxtCantAcum and TxtTotAcum
                ' moments later.
                wcantini = IIf(DBNull.Value.Equals(RegistroA("CantAcum")), 0, RegistroA("CantAcum"))
                wvalini = IIf(DBNull.Value.Equals(RegistroA("TotAcum")), 0, RegistroA("TotAcum"))

                ' Money values are shown with 2 decimals and quantities with 4, using culture
                ' grouping; under en-US, 1234.5 becomes "1,234.50". Later CDbl calls parse this
                ' text back under the same culture.
                TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
                TxtCantAsig.Text = CDbl(TxtCantAsig.Text).ToString("N4")
                TxtTotAsig.Text = CDbl(TxtTotAsig.Text).ToString("N2")
                TxtCantAvance.Text = CDbl(TxtCantAvance.Text).ToString("N4")
                TxtTotAvance.Text = CDbl(TxtTotAvance.Text).ToString("N2")
                TxtCantAnterior.Text = CDbl(TxtCantAnterior.Text).ToString("N4")
                TxtTotAnterior.Text = CDbl(TxtTotAnterior.Text).ToString("N2")
                TxtCantAcum.Text = CDbl(TxtCantAcum.Text).ToString("N4")
                TxtTotAcum.Text = CDbl(TxtTotAcum.Text).ToString("N2")

            End If
            RegistroA.Close()

            Cierra_Coneccion()

        End If

        Llena_Detalle()

        ' Suma_Cantidades overwrites the avance, anterior and acum boxes with summed values, so
        ' the values loaded above only last until this call.
        Suma_Cantidades()

    End Sub
    ''' <summary>
    ''' Each call builds a new DataTable and BindingSource with the location rows of the current
    ''' detail id and binds them to DGVUbicac.
    ''' </summary>
    Private Sub Llena_Detalle()

        Dim dt As DataTable

        Abre_Coneccion(False)

        Dim DA As New SqlDataAdapter("exec TORVEREX_epdetalleubic_buscar @IdEPDetalle", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@IdEPDetalle", Val(TxtIdEPDetalle.Text))

        Dim BindingSource1 As New BindingSource

        dt = New DataTable
        DA.Fill(dt)

        BindingSource1.DataSource = dt
        ' The grid is bound to the table first. It is rebound to the BindingSource only when a row
        ' must be located, so that the chosen Position takes effect.
        DGVUbicac.DataSource = BindingSource1.DataSource

        If KeyBuscar <> 0 Then
            Dim position As Integer

            ' Find returns -1 when no row has that id, for example after the row was deleted; in
            ' that case the grid is not scrolled.
            position = BindingSource1.Find("IdEPDetalleUbic", KeyBuscar)
            BindingSource1.Position = position

            DGVUbicac.DataSource = BindingSource1

            If position >= 0 Then
                ' Scrolls so that the found row becomes the first visible row.
                DGVUbicac.FirstDisplayedScrollingRowIndex = position
            End If
        End If

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Validates against the assigned limits, sends the current boxes to the save procedure for the
    ''' selected location row, refreshes, and closes the form. It stops before any database write if
    ''' validation fails.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        If Chequea_CantAsignada() = False Then
            Exit Sub
        End If

        Dim KeyUbic As Long

        If Not IsNothing(DGVUbicac.CurrentCell) Then

            ' A current cell can exist without being selected; that case, like having no current
            ' cell at all, sends id 0.
            If DGVUbicac.CurrentCell.Selected Then

                KeyUbic = DGVUbicac("IdEPDetalleUbic", DGVUbicac.CurrentCell.RowIndex).Value

            Else

                KeyUbic = 0

            End If

        Else
            KeyUbic = 0

        End If

        Try
            Abre_Coneccion(False)

            Dim comm1 As New SqlCommand("TORVEREX_epdetalleubic_Grabar", Conn)

            comm1.CommandType = CommandType.StoredProcedure

            ' The group and location strings are sent empty. All amounts come from the text boxes
            ' through CDbl, so their N2/N4 formatted text must parse under the current culture.
            Dim p1 As New SqlParameter("@IdEPDetalleUbic", SqlDbType.BigInt)
            p1.Value = KeyUbic
            comm1.Parameters.Add(p1)
            Dim p2 As New SqlParameter("@IdEPDetalle", SqlDbType.BigInt)
            p2.Value = Val(TxtIdEPDetalle.Text)
            comm1.Parameters.Add(p2)
            Dim p3 As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
            p3.Value = ""
            comm1.Parameters.Add(p3)
            Dim p4 As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            p4.Value = ""
            comm1.Parameters.Add(p4)
            Dim p5 As New SqlParameter("@precio", SqlDbType.Money)
            p5.Value = CDbl(TxtPrecio.Text)
            comm1.Parameters.Add(p5)
            Dim p6 As New SqlParameter("@Factor", SqlDbType.Money)
            p6.Value = CDbl(TxtFactor.Text)
            comm1.Parameters.Add(p6)
            Dim p7 As New SqlParameter("@CantAvance", SqlDbType.Money)
            p7.Value = CDbl(TxtCantAvance.Text)
            comm1.Parameters.Add(p7)
            Dim p8 As New SqlParameter("@CantAnterior", SqlDbType.Money)
            p8.Value = CDbl(TxtCantAnterior.Text)
            comm1.Parameters.Add(p8)
            Dim p9 As New SqlParameter("@CantAcum", SqlDbType.Money)
            p9.Value = CDbl(TxtCantAcum.Text)
            comm1.Parameters.Add(p9)
            Dim p10 As New SqlParameter("@TotAvance", SqlDbType.Money)
            p10.Value = CDbl(TxtTotAvance.Text)
            comm1.Parameters.Add(p10)
            Dim p11 As New SqlParameter("@TotAnterior", SqlDbType.Money)
            p11.Value = CDbl(TxtTotAnterior.Text)
            comm1.Parameters.Add(p11)
            Dim p12 As New SqlParameter("@TotAcum", SqlDbType.Money)
            p12.Value = CDbl(TxtTotAcum.Text)
            comm1.Parameters.Add(p12)
            Dim p13 As New SqlParameter("@IdEPDetalleUbicAct", SqlDbType.BigInt)
            p13.Direction = ParameterDirection.Output
            comm1.Parameters.Add(p13)

            Dim RegLockC As SqlDataReader
            RegLockC = comm1.ExecuteReader()
            Cierra_Coneccion()

            ' Reloading and re-summing before closing lets Suma_Cantidades show its
            ' over-assignment warnings for the saved values.
            Llena_Detalle()
            Suma_Cantidades()

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub

    Private Sub Inicia_Usuario()

        ' Only the save button is gated by this permission check; the other buttons stay enabled.
        If Not Valida_Usuario("F18", 3) Then
            ButtonGrabar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns False only when the summed assigned quantity is positive and either the typed avance
    ''' quantity exceeds it, or the absolute typed total exceeds the absolute assigned total rounded
    ''' to 2 decimals. With no sum row, or an assigned quantity of 0 or less, it returns True
    ''' without any check.
    ''' </summary>
    Private Function Chequea_CantAsignada() As Boolean

        Abre_Coneccion(False)

        Dim Comm As New SqlCommand
        ' The id is concatenated into the exec text as the number that Val returns.
        Comm.CommandText = String.Format("exec TORVEREX_epdetalle_Suma " & Val(TxtIdEPDetalle.Text))

        Comm.Connection = Conn
        Dim RegistroT As SqlDataReader = Comm.ExecuteReader()
        Dim wcinicial As Double
        Dim wcfinal As Double
        Dim wvinicial As Double
        Dim wvfinal As Double

        If RegistroT.Read Then

            wcinicial = IIf(DBNull.Value.Equals(RegistroT("CantAvance")), 0, RegistroT("CantAvance"))
            wvinicial = IIf(DBNull.Value.Equals(RegistroT("TotAvance")), 0, RegistroT("TotAvance"))

            wcfinal = IIf(DBNull.Value.Equals(RegistroT("CantAsigna")), 0, RegistroT("CantAsigna"))
            wvfinal = IIf(DBNull.Value.Equals(RegistroT("TotAsigna")), 0, RegistroT("TotAsigna"))

            ' Assigning formatted text back to a Double rounds the value through the string;
            ' 12.3456 becomes "12.35", which is stored as 12.35.
            wcinicial = wcinicial.ToString("N2")
            wvinicial = wvinicial.ToString("N2")
            wcfinal = wcfinal.ToString("N2")
            wcinicial = wcinicial.ToString("N2")

        Else

            wcinicial = 0
            wvinicial = 0
            wcfinal = 0
            wvfinal = 0

        End If

        RegistroT.Close()

        Cierra_Coneccion()

        ' An assigned quantity of zero or less means there is no limit to enforce.
        If wcfinal <= 0 Then
            Chequea_CantAsignada = True
            Exit Function
        End If

        Chequea_CantAsignada = True

        ' The quantity check is signed. With 100 assigned, typing 150 shows the message and
        ' returns False, while -150 passes this check.
        If Convert.ToDecimal(TxtCantAvance.Text) > Convert.ToDecimal(wcfinal) Then
            MsgBox("ATENCION. Cantidad de avance :" & Str(CDbl(TxtCantAvance.Text)) & " supera a la cantidad asignada :" & wcfinal.ToString("N2"))
            Chequea_CantAsignada = False
            Exit Function
        End If

        ' The assigned total is rounded through "N2" before the comparison. With 99.996 assigned,
        ' the limit becomes 100.00, so a typed total of 100.00 passes.
        If Math.Abs(CDbl(TxtTotAvance.Text)) > CDbl(Math.Abs(wvfinal).ToString("N2")) Then
            MsgBox("ATENCION. Total de avance :" & Str(CDbl(TxtTotAvance.Text)) & " supera al total asignado :" & wvfinal.ToString("N2"))
            Chequea_CantAsignada = False
            Exit Function
        End If

    End Function

    Private Sub ButtonUbicNueva_Click(sender As Object, e As EventArgs) Handles ButtonUbicNueva.Click


    End Sub

    Private Sub ButtonUbicEditar_Click(sender As Object, e As EventArgs) Handles ButtonUbicEditar.Click

        ' The single-row editor is used only when the detail has a location type and an analysis
        ' id.
        If TxtTipoUbicacion.Text <> "" And Val(TxtIdAnalisis.Text) <> 0 Then

            Dim f As New FormEEPagoEditUbic

            If Not IsNothing(DGVUbicac.CurrentCell) Then

                If DGVUbicac.CurrentCell.Selected Then

                    ' The child form reads its keys from these shared VELTEVIK_ variables, so they must
                    ' be set before ShowDialog.
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVUbicac("IdEPDetalleUbic", DGVUbicac.CurrentCell.RowIndex).Value
                    ' Remembered so that the grid reload after the dialog scrolls back to the same
                    ' row.
                    KeyBuscar = DGVUbicac("IdEPDetalleUbic", DGVUbicac.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = TxtIdEPDetalle.Text
                    VELTEVIK_LlaveActual3 = TxtPrecio.Text
                    VELTEVIK_LlaveActual4 = TxtFactor.Text
                    VELTEVIK_LlaveActual5 = TxtUnidad.Text

                    f.ShowDialog()

                    ' Llena_Campos reloads the record and sums once the dialog closes; Activated
                    ' then refreshes the grid again as focus returns.
                    Llena_Campos()

                Else

                    MsgBox("Debe seleccionar un registro.")

                End If

            Else

                MsgBox("Debe seleccionar un registro.")

            End If

        Else

            MsgBox("Recurso con ubicaciones. Modificar con boton SELEC.MULTIPLE")

        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, refuses rows that carry a previous quantity, calls the delete
    ''' procedure, and refreshes.
    ''' </summary>
    Private Sub ButtonUbicBorrar_Click(sender As Object, e As EventArgs) Handles ButtonUbicBorrar.Click

        If Not IsNothing(DGVUbicac.CurrentCell) Then

            If DGVUbicac.CurrentCell.Selected Then

                KeyBuscar = DGVUbicac("IdEPDetalleUbic", DGVUbicac.CurrentCell.RowIndex).Value

                ' The confirmation comes before the CantAnterior check, so the user may confirm
                ' and then still be refused.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                If DGVUbicac("CantAnterior", DGVUbicac.CurrentCell.RowIndex).Value <> 0 Then
                    MsgBox("Ubicación con Cantidad anterior. No se puede eliminar.")
                    Exit Sub
                End If

                Abre_Coneccion(False)

                Dim comm1 As New SqlCommand("TORVEREX_epdetalleubic_Eliminar", Conn)

                comm1.CommandType = CommandType.StoredProcedure

                Dim p1 As New SqlParameter("@IdEPDetalleUbic", SqlDbType.BigInt)
                p1.Value = DGVUbicac("IdEPDetalleUbic", DGVUbicac.CurrentCell.RowIndex).Value
                comm1.Parameters.Add(p1)

                Try
                    ' A failure is reported, but the connection is still closed and the form still
                    ' refreshed afterwards.
                    Dim registroa2 As SqlDataReader = comm1.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                Llena_Campos()

            Else

                MsgBox("Debe seleccionar un registro.")

            End If

        Else

            MsgBox("Debe seleccionar un registro.")

        End If

    End Sub

    Private Sub ButtonSelecMultiple_Click(sender As Object, e As EventArgs) Handles ButtonSelecMultiple.Click

        ' Only the exact types "Area" or "Partida" qualify, compared case-insensitively under
        ' Option Compare Text, and only with a non-zero analysis id.
        If (TxtTipoUbicacion.Text = "Area" Or TxtTipoUbicacion.Text = "Partida") And Val(TxtIdAnalisis.Text) <> 0 Then

            Dim f As New FormBUbicacionesMultEP

            ' The selector receives the area code, partida, resource id, det id, analysis id, the
            ' "E.Pago" source label, the header and detail ids, the factor and the price.
            VELTEVIK_LlaveActual = TxtCodigoArea.Text
            VELTEVIK_LlaveActual2 = TxtPartida.Text
            VELTEVIK_LlaveActual4 = Val(TxtIdDet.Text)
            VELTEVIK_LlaveActual3 = TxtIdRec.Text

            VELTEVIK_varnum3 = Val(TxtIdAnalisis.Text)
            VELTEVIK_varstr1 = "E.Pago"

            VELTEVIK_varnum1 = Val(TxtIdEPCabeza.Text)
            VELTEVIK_varnum2 = Val(TxtIdEPDetalle.Text)

            ' A non-numeric factor is replaced by 1 in the box itself before being passed on, so
            ' CDbl below receives numeric text.
            If Not IsNumeric(TxtFactor.Text) Then
                TxtFactor.Text = 1
            End If
            VELTEVIK_varnum4 = CDbl(TxtFactor.Text)

            VELTEVIK_varnum5 = CDbl(TxtPrecio.Text)

            VELTEVIK_AccionActual = "Seleccionar"

            f.ShowDialog()

            Llena_Campos()

        Else

            MsgBox("Recurso sin ubicaciones. Agregar avance con botones NUEVO o EDITAR")

        End If

    End Sub

    ''' <summary>
    ''' Replaces the avance, anterior and acum boxes with the server sums, or with zeros when no row
    ''' comes back, and then warns if the sums exceed the assignment. Unlike Chequea_CantAsignada it
    ''' only warns, and it compares absolute values for both quantity and total.
    ''' </summary>
    Private Sub Suma_Cantidades()

        Abre_Coneccion(False)

        Dim Comm As New SqlCommand
        Comm.CommandText = String.Format("exec TORVEREX_epdetalle_Suma " & Val(TxtIdEPDetalle.Text))

        Comm.Connection = Conn
        Dim RegistroA As SqlDataReader = Comm.ExecuteReader()
        Dim wcantasig As Double
        Dim wvalasig As Double

        If RegistroA.Read Then

            TxtCantAvance.Text = IIf(DBNull.Value.Equals(RegistroA("CantAvance")), 0, RegistroA("CantAvance"))
            TxtTotAvance.Text = IIf(DBNull.Value.Equals(RegistroA("TotAvance")), 0, RegistroA("TotAvance"))

            TxtCantAnterior.Text = IIf(DBNull.Value.Equals(RegistroA("CantAnterior")), 0, RegistroA("CantAnterior"))
            TxtTotAnterior.Text = IIf(DBNull.Value.Equals(RegistroA("TotAnterior")), 0, RegistroA("TotAnterior"))

            TxtCantAcum.Text = IIf(DBNull.Value.Equals(RegistroA("CantAcum")), 0, RegistroA("CantAcum"))
            TxtTotAcum.Text = IIf(DBNull.Value.Equals(RegistroA("TotAcum")), 0, RegistroA("TotAcum"))

            wcantasig = IIf(DBNull.Value.Equals(RegistroA("CantAsigna")), 0, RegistroA("CantAsigna"))
            wvalasig = IIf(DBNull.Value.Equals(RegistroA("TotAsigna")), 0, RegistroA("TotAsigna"))

            TxtCantAvance.Text = CDbl(TxtCantAvance.Text).ToString("N4")
            TxtTotAvance.Text = CDbl(TxtTotAvance.Text).ToString("N2")

            TxtCantAnterior.Text = CDbl(TxtCantAnterior.Text).ToString("N4")
            TxtTotAnterior.Text = CDbl(TxtTotAnterior.Text).ToString("N2")

            TxtCantAcum.Text = CDbl(TxtCantAcum.Text).ToString("N4")
            TxtTotAcum.Text = CDbl(TxtTotAcum.Text).ToString("N2")

        Else

            TxtCantAvance.Text = 0
            TxtTotAvance.Text = 0
            TxtCantAnterior.Text = 0
            TxtTotAnterior.Text = 0
            TxtCantAcum.Text = 0
            TxtTotAcum.Text = 0
            wcantasig = 0
            wvalasig = 0

        End If

        RegistroA.Close()

        Cierra_Coneccion()

        ' When the assigned quantity is zero or less, both checks are skipped, including the total
        ' check.
        If wcantasig <= 0 Then
            Exit Sub
        End If

        ' The check uses the reformatted 4-decimal text. With 100 assigned, a sum of -120 warns
        ' because |-120| > 100. Only the first limit exceeded is reported.
        If Math.Abs(CDbl(TxtCantAvance.Text)) > Math.Abs(wcantasig) Then
            MsgBox("ATENCION. Cantidad de avance :" & TxtCantAvance.Text & " supera a la cantidad asignada :" & wcantasig.ToString("N2"))
            Exit Sub
        End If

        If Math.Abs(CDbl(TxtTotAvance.Text)) > Math.Abs(wvalasig) Then
            MsgBox("ATENCION. Total de avance :" & TxtTotAvance.Text & " supera al total asignado :" & wvalasig.ToString("N2"))
            Exit Sub
        End If

    End Sub

    Private Sub ButtonImpInforme_Click(sender As Object, e As EventArgs) Handles ButtonImpInforme.Click

        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes

        ' Loads the report from the configured folder and points every table at the configured
        ' server and database before any parameter is set.
        myReportDocument.Load(VELTEVIK_RutaInformes & "\" & "Inf_ConsumosxUbic.rpt")
        myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim logon As New ConnectionInfo

        ' One ConnectionInfo object is reused, with identical values, for every table in the
        ' report.
        For Each table As CrystalDecisions.CrystalReports.Engine.Table In myReportDocument.Database.Tables

            logon.ServerName = VELTEVIK_Conn_ftp
            logon.DatabaseName = VELTEVIK_Conn_bdatos
            logon.UserID = VELTEVIK_Conn_usuario
            logon.Password = VELTEVIK_Conn_clave
            Dim tableLogin As TableLogOnInfo = table.LogOnInfo
            tableLogin.ConnectionInfo = logon
            table.ApplyLogOnInfo(tableLogin)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Rewriting Location makes each table read from the dbo schema of the configured
            ' database.
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name

        Next

        myReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReportDocument.SetParameterValue("@Obra", VELTEVIK_Obra)

        myReportDocument.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
        myReportDocument.SetParameterValue("@Partida", TxtPartida.Text)
        myReportDocument.SetParameterValue("@IdDet", Val(TxtIdDet.Text))
        myReportDocument.SetParameterValue("@IdRec", TxtIdRec.Text)
        myReportDocument.SetParameterValue("@IdAnalisis", Val(TxtIdAnalisis.Text))

        ' The fixed @Desde/@Hasta strings span a wide range, so the report is not narrowed by
        ' period.
        myReportDocument.SetParameterValue("@Desde", "01/01/2000")
        myReportDocument.SetParameterValue("@Hasta", "01/01/2050")

        f.CrystalReportViewer1.ReportSource = myReportDocument

        f.ShowDialog()


    End Sub

    ''' <summary>
    ''' Recomputes the derived boxes from the typed quantity. For example, 10 x 12.50 gives a total
    ''' of 125.00, and with an anterior of 4 the acum becomes 10 - 4 = 6.0000. TotAcum uses the
    ''' total computed just above it.
    ''' </summary>
    Private Sub TxtCantAvance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantAvance.LostFocus
        TxtTotAvance.Text = (CDbl(TxtCantAvance.Text) * CDbl(TxtPrecio.Text)).ToString("N2")
        TxtCantAcum.Text = (CDbl(TxtCantAvance.Text) - CDbl(TxtCantAnterior.Text)).ToString("N4")
        TxtTotAcum.Text = (CDbl(TxtTotAvance.Text) - CDbl(TxtTotAnterior.Text)).ToString("N2")

    End Sub

    Private Sub btncalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc.Click
        Try
            ' Starts the system calculator; any failure to launch shows a fixed message instead.
            Dim p As New Process()
            p.StartInfo.FileName = "calc.exe"
            p.StartInfo.Arguments = ""

            p.Start()
        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click

        Dim f As New FormAAyuda

        ' The form name is passed as the help key. This overwrites the shared
        ' VELTEVIK_LlaveActual, which this form reads only during Load. The help form opens
        ' modeless.
        VELTEVIK_LlaveActual = "FormEEPagoEdit"

        f.Show()

    End Sub

End Class
