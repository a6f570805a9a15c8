Option Compare Text

Partial Public Class FormInfContCtasCorrP
    Inherits System.Windows.Forms.Form

    Private Sub FormInfContCtasCorrP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub


    Private Sub FormInfContCtasCorrP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Reads the shared VELTEVIK_ values once, so the caller must set them before the form loads; later
    ''' changes to them do not reach this form.
    ''' </summary>
    Private Sub FormInfContCtasCorrP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual5 = VELTEVIK_LlaveActual5
        TxtAno.Text = VELTEVIK_LlaveActual
        TxtMes.Text = VELTEVIK_LlaveActual2
        TxtRut.Text = VELTEVIK_LlaveActual3
        TxtCuenta.Text = VELTEVIK_LlaveActual4
        TxtNombreCuenta.Text = VELTEVIK_LlaveActual6
        widctacont = 0

        Carga_Cuenta()

        ' KeyBuscar is a String, so this stores "0".
        KeyBuscar = 0
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Todos")
        ComboTipo.Items.Add("Solo pendientes")
        ' Index 1 is "Solo pendientes", so only pending documents are listed unless the user
        ' changes it.
        ComboTipo.SelectedIndex = 1

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Fecha Emision")
        ComboOrden.Items.Add(VELTEVIK_NombreID & "/Nº Documento")
        ComboOrden.Items.Add(VELTEVIK_NombreID & "/Fecha")
        ComboOrden.Items.Add("Clasificador/Fecha")
        ' Index 1 is the VELTEVIK_NombreID/Nº Documento ordering; indices follow the Add order above.
        ComboOrden.SelectedIndex = 1


        ' The string is converted with the current culture; 01/01 reads as 1 January whether the
        ' culture puts day or month first, so the default range is always 2000 to 2030.
        DTPFechaInicio.Value = "01/01/2000"
        DTPFechaFin.Value = "01/01/2030"

        ' Option Compare Text makes this and the other action-string tests case-insensitive, so
        ' "lleno" or "BUSCAR" also match.
        If MOD_LlaveActual5 = "Lleno" Then
            Buscar()
        End If

        ' "BuscarconCResult" shows Label20 with the slow-analysis notice and "Buscar" shows
        ' Label12; any other action leaves both labels as designed.
        If MOD_AccionActual = "BuscarconCResult" Then
            Label12.Visible = False
            Label20.Visible = True
            LabelAviso.Text = " Este análisis de cuenta contiene la obra, el centro de resultado, los números de OC, y además todos los documentos que estan en tránsito a la contabilidad, se advierte que su análisis puede volverse lento, " & vbLf & _
                                       " de ser así utilice menú análisis de cuenta"

        Else
            If MOD_AccionActual = "Buscar" Then
                Label12.Visible = True
                Label20.Visible = False
            End If
        End If

        ' Only "Seleccionar" locks the header and offers the select button; every other action,
        ' including both search modes, keeps the filters editable.
        If MOD_AccionActual = "Seleccionar" Then
            PanelCabeza.Enabled = False
            ButtonSeleccionar.Visible = True
        Else
            PanelCabeza.Enabled = True
            ButtonSeleccionar.Visible = False
        End If


        Me.Cursor = Cursors.Default

        ' Keeps the first character and lowercases the rest, e.g. "RUT" becomes "Rut".
        ' VELTEVIK_NombreID needs at least one character, since Substring(0, 1) throws on an empty
        ' string.
        Label4.Text = VELTEVIK_NombreID.Substring(0, 1) & VELTEVIK_NombreID.Substring(1).ToLower

        ' Matched by DataPropertyName rather than column name, so the header follows whichever
        ' column is bound to the Rut field.
        For Each Columna As DataGridViewColumn In DGVBuscar.Columns
            If Columna.DataPropertyName = "Rut" Then
                Columna.HeaderText = VELTEVIK_NombreID.Substring(0, 1) & VELTEVIK_NombreID.Substring(1).ToLower
            End If
        Next

        Label4.Text = VELTEVIK_NombreID.Substring(0, 1) & VELTEVIK_NombreID.Substring(1).ToLower


    End Sub

End Class
