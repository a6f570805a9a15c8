' Loads one saved record and its detail lines into this form for read-only viewing. Load sets
' flags, sets defaults in Inicia_campos, overwrites them from the database in Llena_Campos, then
' calls Activa_Campos(3). Activa_Campos must run after Llena_Campos because it reads the approval
' state that Llena_Campos loads. Llena_Campos and Llena_Detalle both use the shared connection
' Conn, opening it with Abre_Coneccion and releasing it with Cierra_Coneccion. Option Compare Text
' makes every "=" string test here case-insensitive, so "Si", "FP" and "PERU" also match other
' casings.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormEEPAsignacion
    Inherits System.Windows.Forms.Form

    Private Sub FormEEPAsignacion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEEPAsignacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Nothing here sets e.Cancel, so ClearMemory runs on every close request this handler
        ' sees.
        ClearMemory()
    End Sub

    Private Sub FormEEPAsignacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FlagInvitacion = False

        ' recupera informacion de la sesion
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The record key comes from session state. It decides whether Llena_Campos reads a header
        ' row.
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual

        KeyBuscar = 0
        WModif_Detalle = True
        ' Defaults come first so that a key of 0, or a key with no matching row, still leaves
        ' every field with a value.
        Inicia_campos()
        Llena_Campos()


        ' Mode 3 is view mode, so the form always opens read-only. Editing needs ButtonEditar,
        ' which depends on Valida_Usuario.
        Activa_Campos(3)
    End Sub


    Private Sub Inicia_campos()

        ' Totals and rates start as numbers so later numeric parsing of these boxes finds a value.
        TxtNroContrato.Text = 0
        TxtDescripcion.Text = ""

        TxtMoneda.Text = VELTEVIK_Moneda
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1

        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        TxtNeto.Text = 0
        TxtIva.Text = 0
        TxtRetencionIva.Text = 0
        TxtTotal.Text = 0
        TxtRetencionPorc.Text = 0
        TxtRetencionPorcMax.Text = 0
        TxtTotalRetencion.Text = 0

        widper = 0
        wRut = ""
        ' valores por defecto
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()

        'combo de estado de pago
        ComboModoEP.Items.Clear()
        ComboModoEP.Items.Add("SP-Según Ppto.")
        ComboModoEP.Items.Add("FP-Fuera de Ppto.")
        ' Index 0 makes "SP" the default mode, the same mode Llena_Campos picks for any stored
        ' value other than "FP".
        ComboModoEP.SelectedIndex = 0


        Label1.Text = VELTEVIK_Alias_Estado_Pago & " - Asignación Edición"
        Me.Text = VELTEVIK_Alias_Estado_Pago & " Asignación"
        ' Capitalises only the first letter of the alias, so "IVA" becomes "Iva".
        Label2.Text = VELTEVIK_Alias_IVA.Substring(0, 1) & VELTEVIK_Alias_IVA.Substring(1).ToLower

        'para la plantilla Peru
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            ' The VAT retention label and box are hidden, but their values are still set and
            ' loaded.
            Label3.Visible = False
            TxtRetencionIva.Visible = False

        End If

    End Sub


    ''' <summary>
    ''' n picks the mode: 1 for create, 2 for modify, 3 for view. Any other value changes only
    ''' ButtonAprobado. In every mode, ComboModoEP is locked when the SubContratosFP option equals
    ''' "Si".
    ''' </summary>
    Private Sub Activa_Campos(n As Integer)

        If n = 1 Then
            ' Crear
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            ' In create mode the resource panel stays disabled, and printing, notes, attachments
            ' and sending are off too.
            PanelRecursos.Enabled = False
            If Lee_Opciones("SubContratosFP") = "Si" Then
                ComboModoEP.Enabled = False
            Else
                ComboModoEP.Enabled = True
            End If
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False

            TxtRetencionPorc.Enabled = True
            TxtRetencionPorcMax.Enabled = True
            TxtTotalRetencion.Enabled = True
            ButtonAyudaMoneda.Enabled = True
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            ' Modificar
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True
            If Lee_Opciones("SubContratosFP") = "Si" Then
                ComboModoEP.Enabled = False
            Else
                ComboModoEP.Enabled = True
            End If
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True

            TxtRetencionPorc.Enabled = True
            TxtRetencionPorcMax.Enabled = True
            TxtTotalRetencion.Enabled = True
            ButtonAyudaMoneda.Enabled = True
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            ' Ver
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = False
            If Lee_Opciones("SubContratosFP") = "Si" Then
                ComboModoEP.Enabled = False
            Else
                ComboModoEP.Enabled = True
            End If
            ButtonGrabar.Enabled = False
            ' Editing and sending use the same permission check, so they are enabled or disabled
            ' together.
            ButtonEditar.Enabled = Valida_Usuario("F18", 3)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("F18", 3)

            TxtRetencionPorc.Enabled = False
            TxtRetencionPorcMax.Enabled = False
            TxtTotalRetencion.Enabled = False
            ButtonAyudaMoneda.Enabled = False
            LblAccion.Text = "Vista"
        End If

        ' ButtonAprobado is disabled only while the approval state equals the first entry of
        ' aEstadoAprobado. That entry is also the default set in Inicia_campos.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

    End Sub


    Private Sub Llena_Campos()
        Dim myreader As SqlDataReader
        Dim cmd As New SqlCommand

        ' This is cleared first, so it stays empty when there is no key or no matching row.
        VelteVik_DesdeParametros = ""
        ' The text is compared as a number, so a key of 0 skips the header read but still loads
        ' the detail grid.
        If TxtIdEPAdmin.Text <> 0 Then
            Abre_Coneccion(False)
            cmd.CommandText = String.Format("exec " & "TORVEREX_epadmincabeza_Editar @IdEPAdmin")
            cmd.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
            cmd.Connection = Conn
            myreader = cmd.ExecuteReader
            ' Only the first row is read. Each NULL column becomes "" and is replaced below.
            If myreader.Read() Then
                TxtNroContrato.Text = IIf(IsDBNull(myreader("NroContrato")) = True, "", myreader("NroContrato"))
                TxtDescripcion.Text = IIf(IsDBNull(myreader("Descripcion")) = True, "", myreader("Descripcion"))
                TxtMoneda.Text = IIf(IsDBNull(myreader("Moneda")) = True, "", myreader("Moneda"))
                TxtCambio.Text = IIf(IsDBNull(myreader("Cambio")) = True, "", myreader("Cambio"))
                TxtCambioAMonedaEmp.Text = IIf(IsDBNull(myreader("CambioAMonedaEmp")) = True, "", myreader("CambioAMonedaEmp"))

                TxtEstado.Text = IIf(IsDBNull(myreader("Estado")) = True, "", myreader("Estado"))
                TxtEstadoAprobado.Text = IIf(IsDBNull(myreader("EstadoAprobado")) = True, "", myreader("EstadoAprobado"))
                TxtNeto.Text = IIf(IsDBNull(myreader("Neto")) = True, "", myreader("Neto"))
                TxtIva.Text = IIf(IsDBNull(myreader("Iva")) = True, "", myreader("Iva"))
                TxtRetencionIva.Text = IIf(IsDBNull(myreader("RetencionIva")) = True, "", myreader("RetencionIva"))
                TxtTotal.Text = IIf(IsDBNull(myreader("Total")) = True, "", myreader("Total"))

                TxtRetencionPorc.Text = IIf(IsDBNull(myreader("RetencionPorc")) = True, "", myreader("RetencionPorc"))
                TxtRetencionPorcMax.Text = IIf(IsDBNull(myreader("RetencionPorcMax")) = True, "", myreader("RetencionPorcMax"))
                TxtTotalRetencion.Text = IIf(IsDBNull(myreader("TotalRetencion")) = True, "", myreader("TotalRetencion"))

                widper = IIf(IsDBNull(myreader("IdPer")) = True, "", myreader("IdPer"))
                ' A NULL issue date shows as 01/01/1900 instead of leaving the picker's previous
                ' value.
                FEmision.Value = IIf(IsDBNull(myreader("FEmision")) = True, "01/01/1900", myreader("FEmision"))

                ' Only the stored mode "FP" selects the out-of-budget entry. NULL and every other
                ' value fall back to "SP".
                If IIf(IsDBNull(myreader("Modo")) = True, "", myreader("Modo")) = "FP" Then
                    ComboModoEP.Text = "FP-Fuera de Ppto."
                Else
                    ComboModoEP.Text = "SP-Según Ppto."
                End If

                ' NULL or non-numeric rates become 1 and amounts become 0, so the CDbl calls below
                ' do not fail on "".
                If Not IsNumeric(TxtCambio.Text) Then TxtCambio.Text = 1
                If Not IsNumeric(TxtCambioAMonedaEmp.Text) Then TxtCambioAMonedaEmp.Text = 1

                If Not IsNumeric(TxtNeto.Text) Then TxtNeto.Text = 0
                If Not IsNumeric(TxtIva.Text) Then TxtIva.Text = 0
                If Not IsNumeric(TxtRetencionIva.Text) Then TxtRetencionIva.Text = 0
                If Not IsNumeric(TxtTotal.Text) Then TxtTotal.Text = 0

                If Not IsNumeric(TxtRetencionPorc.Text) Then TxtRetencionPorc.Text = 0
                If Not IsNumeric(TxtRetencionPorcMax.Text) Then TxtRetencionPorcMax.Text = 0
                If Not IsNumeric(TxtTotalRetencion.Text) Then TxtTotalRetencion.Text = 0

                ' Formatting follows the current culture and adds group separators. For example,
                ' 1234.5 becomes "1,234.50" with N2 under en-US, and a NULL rate becomes
                ' "1.000000" with N6.
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N6")
                TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
                TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
                TxtRetencionIva.Text = CDbl(TxtRetencionIva.Text).ToString("N2")
                TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")

                TxtRetencionPorc.Text = CDbl(TxtRetencionPorc.Text).ToString("N2")
                TxtRetencionPorcMax.Text = CDbl(TxtRetencionPorcMax.Text).ToString("N2")
                TxtTotalRetencion.Text = CDbl(TxtTotalRetencion.Text).ToString("N2")

                wRut = IIf(IsDBNull(myreader("Rut")) = True, "", myreader("Rut"))
                wnombre = IIf(IsDBNull(myreader("Nombre")) = True, "", myreader("Nombre"))

                ' With a NULL name, the fallback " Sr. Cliente " is upper-cased to " SR. CLIENTE
                ' ".
                VelteVik_DesdeParametros = UCase(IIf(IsDBNull(myreader("Nombre")) = True, " Sr. Cliente ", myreader("Nombre")))

            End If
            ' The reader is closed before the shared connection is released.
            myreader.Close()
            Cierra_Coneccion()

        End If

        ' This runs whether or not a header row was found.
        Llena_Detalle()


    End Sub


    Private Sub Llena_Detalle()

        Dim wcommand As String
        Abre_Coneccion(False)

        wcommand = "exec TORVEREX_epadmindetalle_buscar @IdEPAdmin"
        Dim da As New SqlDataAdapter(wcommand, Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Dim dt As New DataTable
        Dim bs As New BindingSource

        da.Fill(dt)
        bs.DataSource = dt

        ' The grid is bound to the DataTable itself, not to the BindingSource that wraps it.
        Grilla.DataSource = bs.DataSource
        Cierra_Coneccion()

        ' Reposiciona en la línea
        miFilaActiva = Nothing
        Dim miGrillaActiva As UltraWinGrid.UltraGridRow = Nothing
        Dim ugrpr As UltraWinGrid.RowEnumerator
        Dim ugr As UltraWinGrid.UltraGridRow
        If IdDetAntiguo <> 0 Then
            ugrpr = Grilla.Rows.GetEnumerator()
            ' The loop visits only the top-level rows. Every non-matching row is deselected, and
            ' if several rows match, the last one becomes the active row.
            While ugrpr.MoveNext() = True
                ugr = CType(ugrpr.Current(), UltraWinGrid.UltraGridRow)
                If ugr.Cells("IdEPAdminDet").Value = IdDetAntiguo Then
                    miGrillaActiva = ugr
                Else
                    ugr.Selected = False
                End If
            End While
            If Not IsNothing(miGrillaActiva) Then
                miFilaActiva = miGrillaActiva
                miGrillaActiva.Selected = True
                miGrillaActiva.Activated = True ' esto es como poner click en esa linea
                ' Scrolls so that the restored row is shown at the top of the grid.
                Grilla.ActiveRowScrollRegion.FirstRow = miGrillaActiva
            End If
        End If

        ' This runs after the rebinding, so the selection and row-selector settings apply whether
        ' or not a row was restored.
        Grilla.DisplayLayout.Override.SelectTypeRow = SelectType.Default
        Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True

    End Sub



End Class
