' Loads one accounting voucher (header and detail lines) into this form, sets which controls are
' usable, and stops the form from closing while the voucher is unbalanced. On load, Inicia_Campos
' writes defaults, then Llena_Campos overwrites them from the header row and calls Llena_Detalle
' to bind the detail lines to DGVCuentas and Grilla. Activa_Campos then picks create or view mode
' from the voucher id. Many values are shared globals (VELTEVIK_*, MOD_*, KeyBuscar, Conn) set or
' read outside these methods. Option Compare Text makes every string "=" in this file
' case-insensitive.
Option Compare Text


Partial Public Class FormEContMov
    Inherits System.Windows.Forms.Form

#Region "Activated"

    Private Sub FormEContMov_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

#End Region

#Region "FormClosing"

    ''' <summary>
    ''' When the "ValidaVoucherDesc" option is on, the form can only close if the grid's Debe and
    ''' Haber columns add up to the same amount; otherwise ClearMemory runs and the form closes.
    ''' </summary>
    Private Sub FormEContMov_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim wdebe As Decimal
        Dim whaber As Decimal

        '06.08.2012 Se bloquea el traspaso de vouchers Si estan descuadrados no deja pasar a contmovtodetalle

        Dim StrValida As String
        StrValida = Lee_Opciones("ValidaVoucherDesc")
        ' Option Compare Text makes this comparison case-insensitive, so " si " or "SI" also turns
        ' the check on once trimmed.
        If StrValida.Trim = "Si" Then

            For Each fila As DataGridViewRow In DGVCuentas.Rows
                ' DBNull cells count as zero, so debe rows 100 and 50 against haber rows 150 and
                ' null give 150 = 150 and the form may close.
                wdebe += CDec(IIf(DBNull.Value.Equals(fila.Cells("Debe").Value), 0, fila.Cells("Debe").Value))
                whaber += CDec(IIf(DBNull.Value.Equals(fila.Cells("Haber").Value), 0, fila.Cells("Haber").Value))
            Next

            If (wdebe <> whaber) Then
                MessageBox.Show("Voucher Descuadrado, corregir para salir", "Valida Voucher", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Cancelling keeps the form open and skips ClearMemory, so the user must rebalance
                ' the voucher first.
                e.Cancel = True
            Else
                Call ClearMemory()
            End If
        Else
            Call ClearMemory()
        End If

    End Sub

#End Region

#Region "Load"

    Private Sub FormEContMov_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The Rut column header takes its caption from VELTEVIK_NombreID.
        DGVCuentas.Columns("Rut").HeaderText = VELTEVIK_NombreID

        'Almacena parametros originales de inicio
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The voucher id text keys both queries in Llena_Campos and Llena_Detalle and decides
        ' below between create mode and view mode.
        TxtIdMovto.Text = VELTEVIK_LlaveActual
        '30.09.2007
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2


        'Inicia status de deteccion de cambios de codigo de texto
        KeyBuscar = 0

        'YA  HAY MODIFICACION EN EL DETALLE DEL CONTMOVTO
        WModif_Detalle = True

        'Inicializar Controles de datos
        Call Inicia_Campos()

        'Carga informacion de cabeza
        Call Llena_Campos()


        'Activa segun corresponda
        'Inicia Fecha de trabajo
        DTPFechaInicio.Value = Today
        ' The end date defaults to ten years after today, giving a wide default range.
        DTPFechaFin.Value = DateAdd(DateInterval.Year, 10, Today)

        ' Val returns 0 for empty or non-numeric text, so a missing id means create mode (1),
        ' while "125" gives 125 and opens view mode (3).
        If Val(TxtIdMovto.Text) <> 0 Then
            Call Activa_Campos(3)
        Else
            'Fue llamado para crear
            Call Activa_Campos(1)
        End If

        'Control de accesos segun tipo usuario
        If Not Valida_Usuario("H1", 1) Then
            ' This runs after Activa_Campos, so a user without H1 level 1 loses Editar even where
            ' view mode had enabled it.
            ButtonEditar.Enabled = False
        End If

        'Validar si el periodo del XXX no está bloqueado
        If PeriodoLVoucher(TxtMes.Text, TxtAno.Text) = True Then
            ' TxtMes and TxtAno hold the loaded voucher's period, or the month and year of
            ' VELTEVIK_Fecha when no header row was found.
            booPeriodoVoucher = True
        Else
            ' booPeriodoVoucher records whether PeriodoLVoucher returned True for the shown month
            ' and year.
            booPeriodoVoucher = False
        End If

    End Sub

    ''' <summary>
    ''' Defaults here remain on screen whenever Llena_Campos finds no header row for the id.
    ''' </summary>
    Private Sub Inicia_Campos()

        ComboTipoMovto.Text = ""
        TxtNroMovto.Text = 0
        DTPFecha.Value = VELTEVIK_Fecha
        TxtMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtGlosa.Text = ""

        ' Status and typing-type fields start at the first entry of their global arrays.
        TxtEstadoCont.Text = aEstadoCont(0)
        TxtTipoDigitacion.Text = aTipoDigitacion(0)

        TxtTotalDebe.Text = 0
        TxtTotalHaber.Text = 0
        TxtTotalDiferencia.Text = 0

        '15-01-2008 llena el combo box (no se ingresan datos directamente desde el cto)
        ComboTipoMovto.Items.Clear()
        ComboTipoMovto.Items.Add(aTipoMovto(0))
        ComboTipoMovto.Items.Add(aTipoMovto(1))
        ComboTipoMovto.Items.Add(aTipoMovto(2))
        ComboTipoMovto.Items.Add(aTipoMovto(3))

        ' Selecting index 1 replaces the empty Text set above with the second movement type. A
        ' loaded header row later overwrites it.
        ComboTipoMovto.SelectedIndex = 1

        '18-03-2010 llena el combo box (no se ingresa texto directamente desde el cto) 
        Cb_formacheque.Items.Clear()
        Cb_formacheque.Items.Add(FormaCheque(0))
        Cb_formacheque.Items.Add(FormaCheque(1))
        Cb_formacheque.Items.Add(FormaCheque(2))
        ' The fourth option is offered only for one VELTEVIK_Empresa value.
        If VELTEVIK_Empresa = "RALNEDOR" Then Cb_formacheque.Items.Add(FormaCheque(3))

        ' Cheque format defaults to the first option. IFRS defaults to "Si" below.
        Cb_formacheque.SelectedIndex = 0

        'Deshabilita boton de inserta linea en grilla
        Button1.Enabled = False

        'Selecciona toda la filla del DataGridView
        DGVCuentas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Only one whole row can be selected at a time in the detail grid.
        DGVCuentas.MultiSelect = False

        cboIFRS.Items.Clear()
        cboIFRS.Items.Add("Si")
        cboIFRS.Items.Add("No")
        cboIFRS.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Mode 1 is creating, 2 is editing lines and 3 is viewing. Any other value leaves every
    ''' control as it was.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then
            'Edicion en Cabeza
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            ' While the header is being created, the detail-line panel stays disabled and only
            ' Grabar is available.
            PanelCuentas.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ComboTipoMovto.Enabled = True
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            'Edicion en lineas
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelCuentas.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("H1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("H1", 4)
            ButtonImprimir.Enabled = True
            ButtonDuplicar.Enabled = Valida_Usuario("H1", 2)
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ComboTipoMovto.Enabled = False
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            'Viendo
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' Lines stay editable in view mode only when the stored action is "Nuevo", compared
            ' case-insensitively.
            PanelCuentas.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("H1", 2)
            ButtonEditar.Enabled = Valida_Usuario("H1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("H1", 4)
            ButtonImprimir.Enabled = True
            ButtonDuplicar.Enabled = Valida_Usuario("H1", 2)
            ButtonNotas.Enabled = Valida_Usuario("H1", 3)
            ButtonAdjuntos.Enabled = Valida_Usuario("H1", 3)
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            LblAccion.Text = "Vista"
        End If

    End Sub

    ''' <summary>
    ''' Reads the voucher header through a stored procedure keyed by client, company and id, then
    ''' totals and loads the detail lines.
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        cmd.CommandText = String.Format("exec TORVEREX_contmovtocabeza_editar @Cliente,@Empresa,@IdMovto")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdMovto", TxtIdMovto.Text)
        cmd.Connection = Conn

        dr = cmd.ExecuteReader()

        ' With no matching row, every field keeps the default that Inicia_Campos wrote.
        If dr.Read() Then

            ComboTipoMovto.Text = IIf(DBNull.Value.Equals(dr("TipoMovto")), "", dr("TipoMovto"))
            TxtNroMovto.Text = IIf(DBNull.Value.Equals(dr("NroMovto")), "0", dr("NroMovto"))
            ' A null date becomes a 1900 date string, which is converted to a Date when assigned.
            DTPFecha.Value = IIf(DBNull.Value.Equals(dr("Fecha")), "01/01/1900", dr("Fecha"))
            TxtMes.Text = IIf(DBNull.Value.Equals(dr("Mes")), "0", dr("Mes"))
            TxtAno.Text = IIf(DBNull.Value.Equals(dr("Ano")), "0", dr("Ano"))
            TxtGlosa.Text = IIf(DBNull.Value.Equals(dr("Glosa")), "", dr("Glosa"))
            TxtEstadoCont.Text = IIf(DBNull.Value.Equals(dr("EstadoCont")), "", dr("EstadoCont"))
            TxtTipoDigitacion.Text = IIf(DBNull.Value.Equals(dr("TipoDigitacion")), "", dr("TipoDigitacion"))

            TxtTotalDebe.Text = IIf(DBNull.Value.Equals(dr("TotalDebe")), "0", dr("TotalDebe"))
            TxtTotalHaber.Text = IIf(DBNull.Value.Equals(dr("TotalHaber")), "0", dr("TotalHaber"))
            cboIFRS.Text = IIf(DBNull.Value.Equals(dr("IFRS")), "", dr("IFRS"))

            TxtTotalDebe.Text = CDbl(TxtTotalDebe.Text).ToString("N2")
            TxtTotalHaber.Text = CDbl(TxtTotalHaber.Text).ToString("N2")
            ' The difference re-parses the two formatted totals and subtracts them, so debe 1200
            ' and haber 1000 show 200.00 in the current culture's N2 format.
            TxtTotalDiferencia.Text = (CDbl(TxtTotalDebe.Text).ToString("N2") - CDbl(TxtTotalHaber.Text).ToString("N2")).ToString("N2")

        End If

        ' Reader and connection are closed before Chequea_Total and Llena_Detalle, which opens its
        ' own connection.
        dr.Close()
        Cierra_Coneccion()

        '29.08.2007 para forzar a chequear Estado Contable de Cuenta 
        Chequea_Total()

        ' Chequea_Total runs again at the end of Llena_Detalle, once the detail lines are bound.
        Call Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Fills a DataTable with the voucher's detail lines and shows it in both grids. When KeyBuscar
    ''' is set, it also scrolls to that line.
    ''' </summary>
    Private Sub Llena_Detalle()

        Try
            Abre_Coneccion(False)
            Dim DataAdapter As New System.Data.SqlClient.SqlDataAdapter("exec TORVEREX_contmovtodetalle_buscar @Cliente,@Empresa,@IdMovto,@Ano", Conn)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@IdMovto", TxtIdMovto.Text)
            ' The detail year comes from VELTEVIK_Fecha, not from the voucher's TxtAno.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            Dim MyBindingSource As New System.Windows.Forms.BindingSource
            Dim MiTabla As New DataTable

            DataAdapter.Fill(MiTabla)

            MyBindingSource.DataSource = MiTabla

            ' The binding source's DataSource is the DataTable itself, so both grids share one
            ' table and edits made in one appear in the other.
            DGVCuentas.DataSource = MyBindingSource.DataSource
            Grilla.DataSource = MyBindingSource.DataSource
            Cierra_Coneccion()

            ' Si se requiere preguntar por el siguiente registro dentro de la tabla o Grilla
            If KeyBuscar <> 0 Then
                Dim PosEnGrilla As Integer

                ' Find returns -1 when no row has IdMovtoDet equal to KeyBuscar, and Load sets
                ' KeyBuscar to 0 so this search is skipped there.
                PosEnGrilla = MyBindingSource.Find("IdMovtoDet", KeyBuscar)
                MyBindingSource.Position = PosEnGrilla
                ' Rebinding DGVCuentas to the binding source makes the chosen Position its current
                ' row.
                DGVCuentas.DataSource = MyBindingSource
                '18.07.2006
                If Not PosEnGrilla < 0 Then
                    ' The scroll is skipped for -1 because a negative row index would be rejected.
                    DGVCuentas.FirstDisplayedScrollingRowIndex = PosEnGrilla
                End If
            End If

        Catch ex As Exception
            ' Any error is shown as full exception text, and Chequea_Total still runs afterwards.
            MsgBox(ex.ToString)
        End Try

        Call Chequea_Total()

    End Sub

#End Region

End Class
