' Sets up a document-editing form from shared values when it loads and releases memory when it
' closes. Load copies the current keys and document class into the form's module state and picks
' the document type. It then runs initialization, header filling and field filling in a fixed
' order before Cual_buscar sizes the form and runs a class-specific search. Four "Si" flags decide
' whether the alias boxes and their tax combos can be edited. Option Compare Text makes every
' string comparison here, including those flags and the class checks, ignore letter case.
Option Compare Text

Partial Public Class FormECompraDocEdit1M
    Inherits System.Windows.Forms.Form


    Private Sub FormECompraDocEdit_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormECompraDocEdit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraDocEdit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Label12.Visible = True
        MOD_AccionActual = "Seleccionar"
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        ' The third key is the document class that Cual_buscar tests later, so it must be set
        ' before that call.
        xclasedoc = VELTEVIK_LlaveActual3


        TxtIdDetalle.Text = VELTEVIK_LlaveActual


        xtipodoc = aTipoDoc(17)
        KeyBuscar = 0

        Inicia_campos()
        Inicia_Usuario()
        Chequea_Existencia_Cuentas()

        Llena_Cabeza()


        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()


        Cual_buscar()


        panelInafectos2.Visible = False

        PanelBodegaPartida.Visible = False


        If VELTEVIK_Visible_AliasDoc_Exento = "Si" Then
            AliasDoc_Exento1.Text = VELTEVIK_AliasDoc_Exento
            AliasDoc_Exento1.Enabled = True
        Else
            AliasDoc_Exento1.Text = VELTEVIK_AliasDoc_Exento
            AliasDoc_Exento1.Enabled = False
        End If

        ' Unlike the other three flags, a value other than "Si" hides this box instead of
        ' disabling it.
        If VELTEVIK_Visible_AliasDoc_Exento2 = "Si" Then
            AliasDoc_Exento2.Text = VELTEVIK_AliasDoc_Exento2
            AliasDoc_Exento2.Enabled = True
        Else
            AliasDoc_Exento2.Text = VELTEVIK_AliasDoc_Exento2
            AliasDoc_Exento2.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico = "Si" Then
            AliasDoc_Especifico1.Text = VELTEVIK_AliasDoc_Especifico
            AliasDoc_Especifico1.Enabled = True
            ComboConImpEspecifico.Enabled = True
        Else
            AliasDoc_Especifico1.Text = VELTEVIK_AliasDoc_Especifico
            AliasDoc_Especifico1.Enabled = False
            ComboConImpEspecifico.Enabled = False
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico2 = "Si" Then
            AliasDoc_Especifico2.Text = VELTEVIK_AliasDoc_Especifico2
            AliasDoc_Especifico2.Enabled = True
            ComboImpuesto2.Enabled = True
        Else
            AliasDoc_Especifico2.Text = VELTEVIK_AliasDoc_Especifico2
            AliasDoc_Especifico2.Enabled = False
            ComboImpuesto2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Tests the class against five entries of aClaseDoc in turn. The first match enlarges the form
    ''' to 1204 by 636 and runs its search, and any other class gets 655 by 650 with no search.
    ''' </summary>
    Private Sub Cual_buscar()
        If xclasedoc = aClaseDoc(1) Then
            Size = New Size(1204, 636)
            BuscarGuia()
            Exit Sub
        End If
        If xclasedoc = aClaseDoc(6) Then
            Size = New Size(1204, 636)
            BuscarMaq()
            Exit Sub
        End If
        If xclasedoc = aClaseDoc(2) Then
            Size = New Size(1204, 636)
            BuscarEp()
            Exit Sub
        End If
        If xclasedoc = aClaseDoc(4) Then
            Size = New Size(1204, 636)
            BuscarEpAde()
            Exit Sub
        End If
        If xclasedoc = aClaseDoc(5) Then
            Size = New Size(1204, 636)
            BuscarEpRet()
            Exit Sub
        End If

        Size = New Size(655, 650)

    End Sub

End Class
