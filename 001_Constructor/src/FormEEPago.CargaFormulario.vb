' Sets up the payment-statement edit form. On load it copies the shared current action and keys
' into the form, resets every field to its default, reads the administrative header through a
' stored procedure, lets Llena_Campos fill the rest, and then picks a button layout by mode.
' Defaults must be set before Llena_Campos runs so that loaded values overwrite them. Each
' activation refills the detail, and closing calls ClearMemory. Option Compare Text makes the
' string tests below case-insensitive, so "PERU" or "SI" also match.
Option Compare Text

Partial Public Class FormEEPago
    Inherits System.Windows.Forms.Form

    Private Sub FormEEPago_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, not only the first, so the detail is reloaded whenever the
        ' form regains focus.
        Llena_Detalle()
    End Sub
    Private Sub FormEEPago_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEEPago_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdEPCabeza.Text = VELTEVIK_LlaveActual
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual2
        TxtNroContrato.Text = VELTEVIK_LlaveActual3

        KeyBuscar = 0

        WModif_Detalle = True
        Inicia_campos()
        Llena_Campos()

        ' Val turns a blank or non-numeric key into 0, and a zero header key means a new record
        ' (mode 1, create); any other key opens mode 3, view.
        If Val(TxtIdEPCabeza.Text) = 0 Then
            Activa_Campos(1)
        Else
            Activa_Campos(3)
        End If

    End Sub

    Private Sub Inicia_campos()
        TxtNroEP.Text = 0
        DTPDesde.Value = VELTEVIK_Fecha
        DTPHasta.Value = VELTEVIK_Fecha
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")

        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1
        TxtNotas.Text = ""


        TxtSuma.Text = 0
        TxtDescuento.Text = 0
        TxtPorcRetencion.Text = 0
        TxtRetencion.Text = 0
        TxtAdelanto.Text = 0
        TxtNeto.Text = 0
        TxtIva.Text = 0
        TxtRetencionIva.Text = 0
        TxtTotalEP.Text = 0
        TxtAnticipo.Text = 0
        TxtTotalFacturado.Text = 0
        TxtTotalFactRetencion.Text = 0
        ' Capitalizes only the first letter, so "IVA" becomes "Iva"; an empty alias would make
        ' Substring(0, 1) throw.
        TxtTituloIva.Text = VELTEVIK_Alias_IVA.Substring(0, 1) + VELTEVIK_Alias_IVA.Substring(1).ToLower

        If VELTEVIK_Pais = "Peru" Then
            Label3.Visible = False
            TxtRetencionIva.Visible = False
        End If

        Abre_Coneccion(False)
        Dim comm As New SqlClient.SqlCommand
        ' Reads the admin header chosen by TxtIdEPAdmin; if no row comes back, xestadoaprob and
        ' wnombre keep their previous values.
        comm.CommandText = String.Format("exec TORVEREX_epadmincabeza_editar @IdEPAdmin")
        comm.Parameters.AddWithValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))
        comm.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = comm.ExecuteReader
        If dr.Read Then
            ' A DBNull column becomes an empty string.
            xestadoaprob = IIf(System.DBNull.Value.Equals(dr("ESTADOAPROBADO")) = True, "", dr("ESTADOAPROBADO"))
            wnombre = IIf(System.DBNull.Value.Equals(dr("NOMBRE")) = True, "", dr("NOMBRE"))
            ' Only a new statement takes the admin's currency and recalculates the exchange rate;
            ' an existing one keeps the currency Llena_Campos loads.
            If Val(TxtIdEPCabeza.Text) = 0 Then
                TxtMoneda.Text = IIf(System.DBNull.Value.Equals(dr("Moneda")) = True, "", dr("Moneda"))
                calcularcambio()
            End If
        End If
        dr.Close()
        Cierra_Coneccion()

        ' Any option value other than "Si" leaves the field editable.
        TxtRetencion.ReadOnly = IIf(Lee_Opciones("BloqRet") = "Si", True, False)
        TxtAdelanto.ReadOnly = IIf(Lee_Opciones("BloqAde") = "Si", True, False)

        ' This client check locks the advance field whatever the BloqAde option says.
        If VELTEVIK_Cliente = "MIRENOR" Then
            TxtAdelanto.ReadOnly = True
        End If

        Label1.Text = VELTEVIK_Alias_Estado_Pago + " Edición"
        Me.Text = VELTEVIK_Alias_Estado_Pago
    End Sub

    ''' <summary>
    ''' Mode 1 (create) opens the header, disables the resources grid and allows only saving and
    ''' currency help. Mode 2 (edit) opens everything, with some buttons gated by Valida_Usuario for
    ''' "F18" at levels 2, 3 or 4. Mode 3 (view) locks the header, and resources stay usable only
    ''' when the form was opened with action "Nuevo". Any other n changes only the approval button.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then 'Nuevo
            PanelCabeza.Enabled = True
            Panel1.Enabled = True
            PanelRecursos.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonFacturar.Enabled = False

            ButtonAyudaMoneda.Enabled = True

            DGVRecursos.Enabled = False

            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'Editar

            PanelCabeza.Enabled = True
            Panel1.Enabled = True
            PanelRecursos.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("F18", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("F18", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonFacturar.Enabled = Valida_Usuario("F18", 3)

            ButtonAyudaMoneda.Enabled = False

            LblAccion.Text = "Editando..."

            DGVRecursos.Enabled = True

        ElseIf n = 3 Then

            PanelCabeza.Enabled = False
            Panel1.Enabled = False
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("F18", 2)
            ButtonEditar.Enabled = Valida_Usuario("F18", 3)
            ButtonEliminar.Enabled = Valida_Usuario("F18", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("F18", 3)
            ButtonFacturar.Enabled = Valida_Usuario("F18", 2)

            ButtonAyudaMoneda.Enabled = False

            DGVRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            LblAccion.Text = "Vista"

        End If

        ' The approval button stays disabled while the approval state is still the first entry of
        ' aEstadoAprobado, which is the value Inicia_campos sets.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then


            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True

        End If

    End Sub

End Class
