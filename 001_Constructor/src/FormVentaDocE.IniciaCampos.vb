' Sets up the sales-document form for a new or shown document and sets which controls can be used.
' Inicia_campos2 loads the type chosen in ComboTipoDoc, shows or enables the amount fields
' according to that type's flags, and resets every field to its default. Activa_Campos(n) then
' enables panels and buttons for the current mode: 1 or 11 creating, 2 editing, 3 viewing. In
' editing mode it calls chequea_recursos, which asks the database whether the document already has
' detail rows. Option Compare Text makes every "=" string test here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    Private Sub Inicia_campos2()
        ' Limpia campos
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)


        ' The first two cases do nothing. Only an LGV type that is a guide acts here, by disabling
        ' the exchange-rate box.
        If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LV" Then

        ElseIf objTipoDoc.ZLibro.ToUpper = "LVO" Then

        ElseIf objTipoDoc.ZLibro.ToUpper = "LGV" And objTipoDoc.ZEsGuia.ToUpper = "SI" Then
            TxtCambio.Enabled = False
        End If


        ' These are the defaults. The type-specific branches below override them.
        LblNeto.Visible = True
        TxtNeto.Enabled = True

        LblExento.Visible = True
        TxtExento.Enabled = True

        LblEspecifico.Visible = True
        TxtEspecifico.Enabled = True

        LblIvaRet.Visible = False
        TxtIvaRet.Enabled = False

        LblIva.Visible = True
        LblIva.Text = "Iva"

        TxtNroDoc.Enabled = True
        ' Hiding the button here on each call means it stays visible only when the LVX branch
        ' shows it again.
        ButtonEditarNroDoc.Visible = False

        ' For an LVO type that is neither electronic nor a liquidation, only the net label stays
        ' visible, and every amount box is disabled.
        If objTipoDoc.ZLibro.ToUpper = "LVO" _
            And objTipoDoc.ZCDTE.ToUpper = "NO" _
            And objTipoDoc.ZEsLiquidacion.ToUpper = "NO" Then

            LblNeto.Visible = True
            TxtNeto.Enabled = False

            LblExento.Visible = False
            TxtExento.Enabled = False

            LblEspecifico.Visible = False
            TxtEspecifico.Enabled = False

            LblIvaRet.Visible = False
            TxtIvaRet.Enabled = False

            LblIva.Visible = False
            TxtIva.Enabled = False

            LblIva.Text = "Iva"

            If objTipoDoc.ZLibro.ToUpper = "LVO" And objTipoDoc.ZCDTE.ToUpper = "NO" And objTipoDoc.ZIva.ToUpper = "NO" And objTipoDoc.ZPais = "Todos" Then
                TxtNroDoc.Enabled = False
            End If

        ElseIf objTipoDoc.ZLibro.ToUpper = "LV" _
                And objTipoDoc.ZConRetencion.ToUpper = "SI" _
                And objTipoDoc.ZCDTE.ToUpper = "NO" Then

            ' For an LV type with withholding that is not electronic, the withheld-IVA field is
            ' added to the defaults.
            LblIvaRet.Visible = True
            TxtIvaRet.Visible = True
            TxtIvaRet.Enabled = True

        ElseIf objTipoDoc.ZLibro.ToUpper = "LVX" Then
            ' Nota Credito Electronica
            TxtNroDoc.Enabled = False
            ' For LVX the document number is not typed in. The edit button is offered instead.
            ButtonEditarNroDoc.Visible = True


        Else
            ' Unlike the defaults above, this branch also sets Visible on the amount boxes, not
            ' only Enabled.
            LblNeto.Visible = True
            TxtNeto.Enabled = True

            LblExento.Visible = True
            TxtExento.Enabled = True

            LblEspecifico.Visible = True
            TxtEspecifico.Enabled = True

            LblIvaRet.Visible = False
            TxtIvaRet.Enabled = False

            TxtNeto.Visible = True
            TxtNeto.Enabled = True
            TxtExento.Visible = True
            TxtExento.Enabled = True
            TxtEspecifico.Visible = True
            TxtEspecifico.Enabled = True

            TxtIvaRet.Visible = False
            TxtIvaRet.Enabled = False

        End If

        ' caso Liquidación Factura
        If objTipoDoc.ZIva.ToUpper = "NO" _
            And objTipoDoc.ZLibro.ToUpper = "LVO" _
            And objTipoDoc.ZCDTE.ToUpper = "NO" _
            And objTipoDoc.ZPais = "Todos" Then
            ' This also covers an LVO liquidation. That case skips the first branch and falls to
            ' Else, yet its number box still ends up disabled here.
            TxtNroDoc.Enabled = False

        End If


        ' The commission fields appear only for an LV liquidation type.
        If objTipoDoc.ZLibro.ToUpper = "LV" And objTipoDoc.ZEsLiquidacion.ToUpper = "SI" Then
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

        ' Integer values are converted to text on assignment, so this box shows "0".
        TxtNroDoc.Text = 0
        ' The site and the dates come from the VELTEVIK_ values, so a new document starts on that
        ' date with the same due date.
        TxtObra.Text = VELTEVIK_Obra
        TxtFEmision.Text = VELTEVIK_Fecha
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtTotalDoc.Text = 0

        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""

        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""

        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""


        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        ' The exchange rate starts at 1 to match TxtMoneda, which is set to VELTEVIK_Moneda further
        ' down. That later line overrides the blank given just above.
        TxtCambio.Text = 1
        ' Index 0 of each array is the initial state. Activa_Campos compares TxtEstadoAprobado
        ' against aEstadoAprobado(0) to decide whether ButtonAprobado can be used.
        TxtEstadoDoc.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        ' The default location is read from the option "UbicDoctoPredet".
        TxtUbicDocto.Text = Lee_Opciones("UbicDoctoPredet")

        ' RadioButton1 is the default choice. Buttons 4 to 6 start cleared and disabled.
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        RadioButton3.Checked = False

        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False

        RadioButton4.Enabled = False
        RadioButton5.Enabled = False
        RadioButton6.Enabled = False


        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtMoneda.Text = VELTEVIK_Moneda
        ' Because of Option Compare Text, "Si" here also matches "SI" or "si". In the guide case
        ' RadioButton3 keeps whatever visibility it already had, while the Else branch shows
        ' buttons 2 to 6.
        If objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then

            TxtDocCanc.Visible = True
            LblGuia.Visible = True

            RadioButton2.Visible = False
            RadioButton4.Visible = False
            RadioButton5.Visible = False
            RadioButton6.Visible = False
        Else
            TxtDocCanc.Visible = False
            LblGuia.Visible = False
            RadioButton2.Visible = True
            RadioButton3.Visible = True
            RadioButton4.Visible = True
            RadioButton5.Visible = True
            RadioButton6.Visible = True
        End If

        ' The resources grid allows only one whole row to be selected at a time.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False

    End Sub

    ''' <summary>
    ''' n selects the mode. 11 is like 1 but leaves ComboTipoDoc as it is. Any other value changes
    ''' only the text of ButtonLlenarOCMult at the end.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then
            ' n=1; nuevo
            ComboTipoDoc.Enabled = True
            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
            RadioButton3.Enabled = True

            PanelCabeza.Enabled = True
            PanelPagos.Enabled = False
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = False

            PanelPago.Enabled = False

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False

            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False

            LblAccion.Text = "Creando..."

        ElseIf n = 11 Then

            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
            RadioButton3.Enabled = True

            PanelCabeza.Enabled = True
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = False
            PanelPagos.Enabled = False
            PanelPago.Enabled = False

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False

            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then
            ' Once the document has detail rows, the type and the first three radio buttons are
            ' locked. Without rows they stay editable.
            If chequea_recursos() = True Then
                ComboTipoDoc.Enabled = False
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False
                RadioButton3.Enabled = False

            Else
                ComboTipoDoc.Enabled = True
                RadioButton1.Enabled = True
                RadioButton2.Enabled = True
                RadioButton3.Enabled = True

            End If

            PanelCabeza.Enabled = True
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = True
            PanelPagos.Enabled = True
            PanelPago.Enabled = True

            ButtonGrabar.Enabled = True

            ' Permissions come from Valida_Usuario with "V2": code 2 for Nuevo, 3 for Editar,
            ' Notas, Adjuntos and Enviar, and 4 for Eliminar. Editing mode always disables Editar.
            ButtonNuevo.Enabled = Valida_Usuario("V2", 2)
            ButtonEditar.Enabled = False

            ButtonEliminar.Enabled = Valida_Usuario("V2", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True

            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then
            ComboTipoDoc.Enabled = False
            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
            RadioButton3.Enabled = False

            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' In view mode, resources and payments stay editable only when MOD_AccionActual is
            ' "Nuevo". The header and totals stay locked.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelPagos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelPago.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("V2", 2)
            ButtonEditar.Enabled = Valida_Usuario("V2", 3)
            ButtonEliminar.Enabled = Valida_Usuario("V2", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = Valida_Usuario("V2", 3)
            ButtonAdjuntos.Enabled = Valida_Usuario("V2", 3)
            ButtonEnviar.Enabled = Valida_Usuario("V2", 3)
            LblAccion.Text = "Vista"


            ' ButtonAprobado is set only in view mode, and stays disabled while the approval state
            ' is still the initial entry.
            If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
                ButtonAprobado.Enabled = False
            Else
                ButtonAprobado.Enabled = True
            End If

        End If

        ' This runs for every n, so the label always follows RadioButton2.
        If RadioButton2.Checked = True Then
            ButtonLlenarOCMult.Text = "Sel. Mult. Guías V."
        Else
            ButtonLlenarOCMult.Text = "Sel. Mult. Notas V."

        End If
    End Sub

    ''' <summary>
    ''' With no As clause the function returns Object. Activa_Campos compares the result with True.
    ''' It yields True as soon as one row with the header id exists, and the Using block closes the
    ''' reader on both returns.
    ''' </summary>
    Private Function chequea_recursos()


        Call Abre_Coneccion(False)
        Dim cmd As New SqlCommand()
        ' String.Format has no placeholders here, so the query text stays as written. The id is
        ' sent as the parameter @idcabeza, taken from TxtIdCabeza.
        cmd.CommandText = String.Format("select  idrec from Ventadocdetalle where idcabeza=@idcabeza")
        cmd.Parameters.AddWithValue("@idcabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        Using dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read() Then
                Return True
            Else
                Return False
            End If
        End Using

    End Function

End Class
