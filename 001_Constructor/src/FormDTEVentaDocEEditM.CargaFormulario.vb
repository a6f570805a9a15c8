' Sets up a window for editing one item line (quantity, price, discount, subtotal, tax) of a sales
' document. On load it copies the caller's shared values into module variables, lays out the form,
' fills the choice lists, and then loads the record into the fields. Inicia_campos resets every
' input and then limits what can be edited, based on a reference code and, for Chile, on the
' document's status. Closing the window calls a shared memory cleanup.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Drawing.Printing

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors


Partial Public Class FormDTEVentaDocEEditM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every close of this form, whatever path closed it.
    ''' </summary>
    Private Sub FormECompraDocEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    ''' <summary>
    ''' Inicia_campos blanks the inputs and rebuilds most lists, so any value meant to survive must
    ''' be set after it, as Llena_Campos and the use-type line below are.
    ''' </summary>
    Private Sub FormECompraDocEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        TxtIdDetalle.Text = CStr(VELTEVIK_LlaveActual)
        XdesdeRecursos = CStr(VELTEVIK_LlaveActual4)
        ' Option Compare Text makes this and the other country checks case-insensitive. Guatemala
        ' always gets 5 currency decimals, whatever VELTEVIK_DecimalesMoneda says.
        If VELTEVIK_Pais = "Guatemala" Then wDecimalesMoneda = "5" Else wDecimalesMoneda = VELTEVIK_DecimalesMoneda '20230623
        ' wdidguia is set to "0" here and again inside Inicia_campos.
        wdidguia = "0"
        Calcula_Size()

        Llena_Cabeza()
        Inicia_camposB()
        Inicia_campos()
        Inicia_Usuario()

        Llena_Campos()
        ' This runs after the lists are filled, so the use type from VELTEVIK_LlaveActual8 replaces the
        ' blank default chosen in Inicia_campos.
        ComboTipoUso.Text = CStr(VELTEVIK_LlaveActual8)
        Panel2.Visible = False


    End Sub
    ''' <summary>
    ''' Numeric boxes receive 0, which becomes the text "0". Each fixed list is cleared before it is
    ''' filled, and its default is chosen by index, such as "No" for exempt and "NO" for free
    ''' operation.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtCantidad.Text = 0
        TxtPrecioMoneda.Text = 0
        TxtPrecio.Text = 0
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0
        TxtNotas.Text = ""

        '------------------------------------- Tipo Linea 20171118
        ComboLineaExenta.Items.Clear()
        ComboLineaExenta.Items.Add("No")
        ComboLineaExenta.Items.Add("Si")
        ComboLineaExenta.SelectedIndex = 0


        '------------------------------------- BIENES - SERVICIO
        ComboBienServ.Items.Clear()
        ComboBienServ.Items.Add("Bien")
        ComboBienServ.Items.Add("Servicio")
        ComboBienServ.SelectedIndex = 0

        '------------------------------------- Tipo Item GRAVADO - EXENTO SOLO PARA PERU
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Gravado")
        ComboTipo.Items.Add("Exonerado")
        ComboTipo.Items.Add("Inafecto")

        ComboTipo.SelectedIndex = 0


        '------------------------------------- ANTICIPO ITEM
        ComboAnticipoPe.Items.Clear()
        ComboAnticipoPe.Items.Add("Si")
        ComboAnticipoPe.Items.Add("No")
        ComboAnticipoPe.SelectedIndex = 1


        '------------------------------------- OperacionGratuita 20190122
        ComboOpeGr.Items.Clear()
        ComboOpeGr.Items.Add("SI")
        ComboOpeGr.Items.Add("NO")
        ComboOpeGr.SelectedIndex = 1

        '---------------------------------------------  TipoUso 20190617 recurso

        ComboTipoUso.Items.Add("")
        ComboTipoUso.Items.Add(aComboTipoUsoRec(0))
        ComboTipoUso.Items.Add(aComboTipoUsoRec(1))
        ComboTipoUso.SelectedIndex = 0

        '---------------------------------------------  TipoPrecio = IGV 20190927 recurso Peru 
        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
            ComboTipoPrecio.Items.Clear()
            ComboTipoPrecio.Items.Add("Con IGV")
            ComboTipoPrecio.Items.Add("Sin IGV")
            ComboTipoPrecio.SelectedIndex = 0
        Else
            ComboTipoPrecio.Items.Clear()
            ComboTipoPrecio.Items.Add("")
            ComboTipoPrecio.Visible = False
        End If


        wdidguia = "0"

        txtvalImp.Text = 0
        TxtCuentaContable.Text = ""
        TxtTotalCosto.Text = 0

        txtmtotal.Text = 0 : txtmtotal.Enabled = False
        '-------------------------------------  

        INICIA_SEGUNDOC(wtipodoc)   '20181115  Traer valor causal para editar valor
        If Val(WCODREF1) = 1 Or Val(WCODREF1) = 3 Then
            INICIA_SEGUNDOC(WTIPODOCREF1) '20181115  solo para anulado
        ElseIf Val(WCODREF1) = 2 Then
            TxtIdRec.Text = ""
            TxtIdRec.Enabled = False
            ComboLineaExenta.Enabled = False
            TxtCantidad.Enabled = False
            TxtPrecioMoneda.Enabled = False
            txtdescvalor.Enabled = False
            TxtDescDet.Enabled = False
            TxtSubTot.Enabled = False
            ComboImpuesto.Enabled = False
            txtvalImp.Enabled = False
            TxtNotas.Enabled = True
            TxtNombre.Enabled = True

            TxtNombre.Text = "CORRIGE DOCUMENTO"
            TxtNotas.Text = "Donde Dice: "
        End If

        ' Each panel is shown only while its matching checkbox is ticked.
        PanelImpEsp.Visible = IIf(CheckBoxImpEsp.Checked = True, True, False)
        panelEspec2.Visible = IIf(chkEspecifico.Checked = True, True, False)

        ' A nonzero widlibrocabeza always produces the centralized message, because the first two
        ' branches require it to be 0. Locking only disables saving and makes quantity, price and
        ' discount read-only. For example, widlibrocabeza 0 with status aEstadoDTE(3) leaves the
        ' line fully editable.
        If VELTEVIK_Pais = "CHILE" Then
            If westadodte = aEstadoDTE(1) Or westadodte = aEstadoDTE(2) _
                Or westadodte = aEstadoDTE(4) Or widlibrocabeza <> 0 Then
                If widlibrocabeza = 0 And westadodte = aEstadoDTE(1) Then
                    MsgBox("Documento En Espera Verificacion de SII. Acceso limitado a edicion.")
                ElseIf widlibrocabeza = 0 And (westadodte = aEstadoDTE(2) Or westadodte = aEstadoDTE(4)) Then
                    MsgBox("Documento Enviado al SII. Acceso limitado a edicion.")
                ElseIf widlibrocabeza <> 0 Then
                    MsgBox("Documento centralizado. Acceso limitado a edicion.")
                End If
                ButtonGrabar.Enabled = False
                TxtCantidad.ReadOnly = True
                TxtPrecioMoneda.ReadOnly = True
                TxtDescDet.ReadOnly = True
            End If
        End If

        ' Both tax labels show the configured VAT alias, and the tax-inclusive price and subtotal
        ' boxes start at zero.
        LblImp2.Text = VELTEVIK_Alias_IVA
        LblImp3.Text = VELTEVIK_Alias_IVA
        TxtPrecioMonedaImp.Text = 0
        TxtSubTotalImp.Text = 0


    End Sub


End Class
