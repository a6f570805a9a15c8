' Loads one budget record and its list of areas into the form, and sets which controls the user
' may use. On Load, shared values (the budget key, folder, current action and IVA label) are
' copied into the form. Inicia_campos then resets every field, and Llena_Campos fills them from
' the database when the key is nonzero. Activa_Campos finally picks create mode (1) for a new
' budget or view mode (3) for an existing one. Llena_Detalle reloads the areas grid after
' Llena_Campos and on every activation, reselecting the row whose IdArea equals KeyBuscar. Option
' Compare Text makes every string comparison here case-insensitive, so "si" matches "Si" and
' "nuevo" matches "Nuevo".
Option Compare Text
'----------------------------------------------------------------------------------------------------------------------------
'Class: FormEPresupuesto  - Tablas: obrapresup
'Creado: 06/10/14
'Descripcion: 
'Permite la Mantencion de Ppto? de Obras
'-----------------------------------------------------------------------------------------------------------------------------
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor

Partial Public Class FormEPresupuesto
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Load"

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the areas grid shows changes made in
    ''' other forms. On first display it also follows Load, so an existing budget's areas are
    ''' queried twice.
    ''' </summary>
    Private Sub FormEPresupuesto_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()
    End Sub

    Private Sub FormEPresupuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPresupuesto_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


        ' dsN must be loaded before Llena_Campos, because NParammBuscar reads the decimal-place
        ' settings for each total from it.
        dsN = NParamDT()
        Label32.Text = VELTEVIK_Alias_IVA
        MOD_AccionActual = VELTEVIK_AccionActual
        ' A key of 0 means no budget exists yet, and Load uses it to choose create mode instead of
        ' view mode.
        TxtIdPpto.Text = VELTEVIK_LlaveActual
        TxtCarpeta.Text = VELTEVIK_LlaveActual2
        ' With KeyBuscar at 0, Llena_Detalle skips repositioning the grid.
        KeyBuscar = 0

        Inicia_campos()
        Llena_Campos()
        ' TxtIdPpto.Text is converted to a number for this comparison, so it must hold numeric
        ' text at this point.
        If TxtIdPpto.Text <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
        Label13.Text = VELTEVIK_Presupuesto

    End Sub

    ''' <summary>
    ''' Sets the defaults for a new budget, including an exchange rate of 1 and zeroed totals. It
    ''' runs before Llena_Campos, so any value read from the record overwrites these defaults.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNroPpto.Text = 0
        DTPFecha.Value = VELTEVIK_Fecha
        TxtEstadoPresup.Text = aEstadoPresup(0)
        TxtNombrePpto.Text = ""
        TxtUbicacion.Text = ""
        TxtDescripcion.Text = ""
        TxtNotas.Text = ""
        TxtIdEjecuta.Text = 0 ' Long
        TxtUsuario.Text = ""
        TxtIdPer.Text = 0 ' Long
        TxtRut.Text = ""
        TxtNombrePer.Text = ""
        TxtIdContacto.Text = 0 ' Long
        TxtNombreContacto.Text = ""
        TxtMoneda2.Text = ""
        TxtCambio.Text = 1 'Decimal (28, 12)
        RadioButtonInc.Checked = False
        RadioButtonNoInc.Checked = True
        TxtSuma.Text = 0 'Decimal (38,12)
        TxtPorcImprevisto.Text = 0 'Decimal (38,12)
        TxtValImprevisto.Text = 0 'Decimal (38,12)
        TxtPorcGastoGral.Text = 0 'Decimal (38,12)
        TxtValGastoGral.Text = 0 'Decimal (38,12)
        TxtPorcUtilidad.Text = 0 'Decimal (38,12)
        TxtValUtilidad.Text = 0 'Decimal (38,12)
        TxtNeto.Text = 0 'Decimal (38,12)
        TxtIva.Text = 0 'Decimal (38,12)
        TxtRet65Iva.Text = 0 'Decimal (38,12)
        TxtTotal.Text = 0 'Decimal (38,12)
        TxtPorcIva.Text = 0 'Decimal (38,12)
        TxtPorcCredito.Text = 0 'Decimal (38,12)
        TxtValImprevistoPU.Text = 0 'Decimal (38,12)
        TxtValGastoGralPU.Text = 0 'Decimal (38,12)
        TxtValUtilidadPU.Text = 0 'Decimal (38,12)

        ' Items are appended, not replaced, so this method relies on running only once per form
        ' instance.
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0
        DGVAreas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVAreas.MultiSelect = False

        Llena_Categorias()
        Llena_Estado()
    End Sub

    ''' <summary>
    ''' The n argument selects the mode: 1 is creating, 2 is editing and 3 is viewing. Any other
    ''' value only updates the import button's visibility. Before setting the mode, it asks the
    ''' admin database whether this client may use btnImportaPresupuesto on this form.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        Abre_Coneccion_ADM()
        Dim Cmd = New SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_admin_UserOpcionesAdicionales_Permitir @Cliente,@Opcion,@Formulario")
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Opcion", btnImportaPresupuesto.Name)
        Cmd.Parameters.AddWithValue("@Formulario", "FormEPresupuesto")
        Cmd.Connection = Conn
        Dim dr As SqlDataReader = Cmd.ExecuteReader
        ' Only Codigo "1" shows the button. If the procedure returns no row, the button keeps
        ' whatever visibility it already had.
        If dr.Read Then
            If dr("Codigo").ToString = "1" Then
                btnImportaPresupuesto.Visible = True
            Else
                btnImportaPresupuesto.Visible = False
            End If
        End If
        dr.Close()
        Cierra_Coneccion()
        ' In create mode only the header can be edited. Areas, totals and every follow-up action
        ' stay disabled until the budget has been saved.
        If n = 1 Then
            TxtNroPpto.ReadOnly = False
            PanelCabeza.Enabled = True
            PanelAreas.Enabled = False
            ButtonUbicaciones.Enabled = False
            PanelTotales.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonInformes.Enabled = False
            ButtonRecursos.Enabled = False
            ButtonPartidas.Enabled = False
            btnImportaPresupuesto.Enabled = False
            LblAccion.Text = "Creando..."
            ButtonImportar.Enabled = False
            ButtonUtilidades.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonInformes.Enabled = False
            PanelFecha.Visible = False

        ElseIf n = 2 Then
            TxtNroPpto.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelAreas.Enabled = True
            PanelTotales.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonUbicaciones.Enabled = True
            ' The second argument to Valida_Usuario selects the permission checked: 2 guards Nuevo
            ' and Duplicar, 3 guards Editar, and 4 guards Eliminar.
            ButtonNuevo.Enabled = Valida_Usuario("C1", 2)
            ButtonEditar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("C1", 4)
            ButtonInformes.Enabled = True
            ButtonRecursos.Enabled = True
            ButtonPartidas.Enabled = True
            btnImportaPresupuesto.Enabled = True
            LblAccion.Text = "Editando..."
            ButtonImportar.Enabled = True
            ButtonUtilidades.Enabled = True
            ButtonDuplicar.Enabled = True
            ButtonInformes.Enabled = True
            PanelFecha.Visible = False

        ElseIf n = 3 Then
            TxtNroPpto.ReadOnly = True
            PanelCabeza.Enabled = False
            ' In view mode, areas can still be edited when the current action is "Nuevo", so areas
            ' can be added to a budget that was just created.
            PanelAreas.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelTotales.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("C1", 2)
            ButtonEditar.Enabled = Valida_Usuario("C1", 3)
            ButtonDuplicar.Enabled = Valida_Usuario("C1", 2)
            ButtonEliminar.Enabled = Valida_Usuario("C1", 4)
            ButtonInformes.Enabled = True
            ButtonUbicaciones.Enabled = False
            ButtonRecursos.Enabled = False
            ButtonPartidas.Enabled = False
            LblAccion.Text = "Vista"
            ButtonImportar.Enabled = False
            btnImportaPresupuesto.Enabled = False
            ButtonUtilidades.Enabled = False
            ' ButtonInformes ends up disabled in view mode, because this later assignment
            ' overrides the one above.
            ButtonInformes.Enabled = False
            PanelFecha.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Does nothing but refresh the grid when the key is 0. Otherwise it reads a single row through
    ''' TORVEREX_obrapresup_editar. Text and key columns that are null become "", and numeric
    ''' columns that are null become 0.
    ''' </summary>
    Private Sub Llena_Campos()
        If TxtIdPpto.Text <> 0 Then
            Abre_Coneccion(False)
            Dim Cmd = New SqlCommand
            Cmd.CommandText = String.Format("exec TORVEREX_obrapresup_editar @IdPpto")
            Cmd.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
            Cmd.Connection = Conn
            Dim dr As SqlDataReader = Cmd.ExecuteReader
            If dr.Read Then
                TxtNroPpto.Text = IIf(DBNull.Value.Equals(dr("NroPpto")) = True, "", dr("NroPpto"))
                ' A null date falls back to the text "01/01/1900", which is converted to a Date
                ' using the current culture.
                DTPFecha.Value = IIf(DBNull.Value.Equals(dr("Fecha")) = True, "01/01/1900", dr("Fecha"))
                TxtEstadoPresup.Text = IIf(DBNull.Value.Equals(dr("EstadoPresup")) = True, "", dr("EstadoPresup"))
                TxtNombrePpto.Text = IIf(DBNull.Value.Equals(dr("NombrePpto")) = True, "", dr("NombrePpto"))
                TxtUbicacion.Text = IIf(DBNull.Value.Equals(dr("Ubicacion")) = True, "", dr("Ubicacion"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(dr("Descripcion")) = True, "", dr("Descripcion"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(dr("Notas")) = True, "", dr("Notas"))
                TxtIdEjecuta.Text = IIf(DBNull.Value.Equals(dr("IdEjecuta")) = True, "", dr("IdEjecuta"))
                TxtUsuario.Text = IIf(DBNull.Value.Equals(dr("Usuario")) = True, "", dr("Usuario"))
                TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")) = True, "", dr("IdPer"))
                TxtRut.Text = IIf(DBNull.Value.Equals(dr("Rut")) = True, "", dr("Rut"))
                TxtNombrePer.Text = IIf(DBNull.Value.Equals(dr("NombrePer")) = True, "", dr("NombrePer"))
                TxtIdContacto.Text = IIf(DBNull.Value.Equals(dr("IdContacto")) = True, "", dr("IdContacto"))
                TxtNombreContacto.Text = IIf(DBNull.Value.Equals(dr("NombreContacto")) = True, "", dr("NombreContacto"))
                TxtMoneda2.Text = IIf(DBNull.Value.Equals(dr("Moneda2")) = True, "", dr("Moneda2"))
                TxtCambio.Text = IIf(DBNull.Value.Equals(dr("Cambio")) = True, "", dr("Cambio"))
                ComboVigente.Text = IIf(DBNull.Value.Equals(dr("Vigente")) = True, "", dr("Vigente"))
                ComboEstado.Text = IIf(DBNull.Value.Equals(dr("Estado")) = True, "", dr("Estado"))
                ComboCategoria.Text = IIf(DBNull.Value.Equals(dr("Categoria")) = True, "", dr("Categoria"))

                ' The include radio button is chosen only when ReparteNeto equals "Si". A null or
                ' any other value selects the not-included option.
                If IIf(DBNull.Value.Equals(dr("ReparteNeto")) = True, "", dr("ReparteNeto")) = "Si" Then
                    RadioButtonInc.Checked = True
                    RadioButtonNoInc.Checked = False
                Else
                    RadioButtonInc.Checked = False
                    RadioButtonNoInc.Checked = True
                End If
                TxtPorcIva.Text = IIf(DBNull.Value.Equals(dr("PorcIva")) = True, 0, dr("PorcIva"))
                TxtPorcCredito.Text = IIf(DBNull.Value.Equals(dr("PorcCredito")) = True, 0, dr("PorcCredito"))
                TxtCarpeta.Text = IIf(DBNull.Value.Equals(dr("Carpeta")) = True, "", dr("Carpeta"))
                ' The format string is "N" followed by the decimal count that NParammBuscar
                ' returns for the key. For example, 1234.5 with a count of 2 gives "N2", which
                ' shows as 1,234.50 under an English culture.
                TxtSuma.Text = CDbl(IIf(DBNull.Value.Equals(dr("Suma")) = True, 0, dr("Suma"))).ToString("N" & NParammBuscar("Can_ObraPresup_Suma", dsN).ToString)
                TxtPorcImprevisto.Text = CDbl(IIf(DBNull.Value.Equals(dr("PorcImprevisto")) = True, 0, dr("PorcImprevisto"))).ToString("N" & NParammBuscar("Can_ObraPresup_Imprevistos", dsN).ToString)
                TxtPorcGastoGral.Text = CDbl(IIf(DBNull.Value.Equals(dr("PorcGastoGral")) = True, 0, dr("PorcGastoGral"))).ToString("N" & NParammBuscar("Can_ObraPresup_GastosGenerales", dsN).ToString)
                TxtPorcUtilidad.Text = CDbl(IIf(DBNull.Value.Equals(dr("PorcUtilidad")) = True, 0, dr("PorcUtilidad"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_Utilidad", dsN).ToString)
                TxtNeto.Text = CDbl(IIf(DBNull.Value.Equals(dr("Neto")) = True, 0, dr("Neto"))).ToString("N" & NParammBuscar("Can_ObraPresup_Neto", dsN).ToString)
                TxtIva.Text = CDbl(IIf(DBNull.Value.Equals(dr("Iva")) = True, 0, dr("Iva"))).ToString("N" & NParammBuscar("Can_ObraPresup_Iva", dsN).ToString)
                TxtRet65Iva.Text = CDbl(IIf(DBNull.Value.Equals(dr("Ret65Iva")) = True, 0, dr("Ret65Iva"))).ToString("N" & NParammBuscar("Can_ObraPresup_Ret65Iva", dsN).ToString)
                TxtTotal.Text = CDbl(IIf(DBNull.Value.Equals(dr("Total")) = True, 0, dr("Total"))).ToString("N" & NParammBuscar("Can_ObraPresup_Total", dsN).ToString)
                Suma1()

            End If
            dr.Close()
            Cierra_Coneccion()
            ' Called only after the reader and connection are closed, because Llena_Detalle opens
            ' its own connection.
            Llena_Detalle()
        End If
        DGVAreas.Refresh()
    End Sub

    ''' <summary>
    ''' Fills DGVAreas with the areas of the budget in TxtIdPpto. The query also runs when the key
    ''' is 0.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim myDataAdapter As New SqlClient.SqlDataAdapter("exec TORVEREX_obrapresuparea_buscar @IdPpto", Conn)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
        Dim source = New BindingSource
        Dim dtAreas As New DataTable
        myDataAdapter.Fill(dtAreas)
        source.DataSource = dtAreas
        ' The grid is first bound straight to the DataTable, so no row is positioned unless
        ' KeyBuscar asks for one.
        DGVAreas.DataSource = source.DataSource

        Cierra_Coneccion()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when no area has that IdArea. The grid is then rebound to the
            ' BindingSource so its current row follows Position.
            Dim FilaN As Integer = source.Find("IdArea", KeyBuscar)
            source.Position = FilaN
            DGVAreas.DataSource = source
            ' Scrolling is skipped when the row was not found, because -1 is not a valid row
            ' index.
            If FilaN >= 0 Then
                DGVAreas.FirstDisplayedScrollingRowIndex = FilaN
            End If
        End If

        Cierra_Coneccion()

    End Sub

#End Region
 
End Class
