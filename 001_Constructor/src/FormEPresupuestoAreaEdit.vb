' Edits one budget area record. On load it copies the shared keys, resets the fields, disables
' saving for users who fail the permission check, and, when the area key is nonzero, reads the
' stored row, formatting amounts with decimal counts looked up in dsN. Pricing is recomputed by
' Calcula whenever the quantity or the taxed unit price loses focus, so the net and taxed values
' stay in step. Saving checks the code, calls the save procedure, writes back the returned id,
' reorders the budget's areas and closes the form. Option Compare Text makes string comparisons
' such as "Editar" and the location-type checks ignore case.
Option Compare Text
Public Class FormEPresupuestoAreaEdit
    ''' <summary>
    ''' Copied action; "Editar" makes the area code read-only, which also makes VERIF_CODIGO skip
    ''' its check.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Area id; zero means a new area, and Llena_Campos then loads nothing.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Parent budget id, passed to the validate, check, save, reorder and location procedures.
    ''' </summary>
    Public MOD_LlaveActual2 As Object

    ''' <summary>
    ''' Location type as last loaded or saved; ButtonUbicaciones compares it with the combo to
    ''' detect an unsaved change.
    ''' </summary>
    Public xtipoubicacion As String
    Public NumDec As Integer
    ''' <summary>
    ''' Decimal-place settings, searched by key through NParammBuscar when amounts are formatted.
    ''' </summary>
    Public dsN As DataTable = New DataTable

    Private Sub FormEPresupuestoAreaEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormEPresupuestoAreaEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEPresupuestoAreaEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be filled before Llena_Campos and Calcula format any amount.
        dsN = NParamDT()

        ' The VELTEVIK_ keys are copied because the unit lookup and help screens overwrite
        ' VELTEVIK_LlaveActual and VELTEVIK_AccionActual while this form is open.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        TxtIdArea.Text = VELTEVIK_LlaveActual
        ToolTip1.SetToolTip(TxtCodigoArea, "Cree un Código de Máximo 10 caracteres que identifique el Área lo más claramente posible, ejemplo Area:Instalación de faena, use I.Faena")
        ToolTip1.SetToolTip(TxtItem, "Campo Referencial utilizado para indicar en Número del Captulo en El presupuesto, ejemplo 1.0 para Instalación de Faenas")

        ' Order matters: Inicia_campos blanks every field, so Llena_Campos must run after it or
        ' the loaded values would be wiped.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub
    Private Sub Inicia_campos()
        If MOD_AccionActual = "Editar" Then
            TxtCodigoArea.ReadOnly = True
        Else
            TxtCodigoArea.ReadOnly = False
        End If
        TxtCodigoArea.Text = ""
        TxtItem.Text = ""
        TxtNombreArea.Text = ""
        TxtUnidad.Text = ""
        ' Numeric fields start at zero so the first Calcula can convert them without failing.
        TxtCantidad.Text = 0
        TxtVUnitario.Text = 0
        TxtTotal.Text = 0
        ' The default order comes from the shared VELTEVIK_varnum1 value.
        TxtOrden.Text = VELTEVIK_varnum1
        TxtGrupoUbic.Text = ""
        xtipoubicacion = ""
        ' The combo offers a blank entry plus two aTipoUbicacion values, with the blank one
        ' selected.
        ComboTipoUbicacion.Items.Clear()
        ComboTipoUbicacion.Items.Add("")
        ComboTipoUbicacion.Items.Add(aTipoUbicacion(0))
        ComboTipoUbicacion.Items.Add(aTipoUbicacion(1))
        ComboTipoUbicacion.SelectedIndex = 0
        Activa_Ubicaciones()

        LblImp2.Text = VELTEVIK_Alias_IVA
        LblImp3.Text = VELTEVIK_Alias_IVA
        ' A zero taxed unit price makes the first Calcula derive it from the net price.
        TxtVUnitarioImp.Text = 0
        TxtTotalImp.Text = 0
    End Sub
    Private Sub Llena_Campos()
        ' For a new area only the reset fields and Calcula apply.
        If MOD_LlaveActual <> 0 Then
            Dim Cmd As New SqlClient.SqlCommand
            Dim DRs As SqlClient.SqlDataReader
            Abre_Coneccion(False)
            Cmd.CommandText = String.Format("exec TORVEREX_obrapresuparea_editar " & MOD_LlaveActual)
            Cmd.Connection = Conn
            DRs = Cmd.ExecuteReader
            If DRs.Read Then
                TxtIdArea.Text = MOD_LlaveActual
                ' Null columns become empty text, and null amounts become zero.
                TxtCodigoArea.Text = IIf(DBNull.Value.Equals(DRs.Item("CodigoArea")) = True, "", DRs.Item("CodigoArea"))
                TxtItem.Text = IIf(DBNull.Value.Equals(DRs.Item("Item")) = True, "", DRs.Item("Item"))
                TxtNombreArea.Text = IIf(DBNull.Value.Equals(DRs.Item("NombreArea")) = True, "", DRs.Item("NombreArea"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(DRs.Item("Unidad")) = True, "", DRs.Item("Unidad"))
                TxtOrden.Text = IIf(DBNull.Value.Equals(DRs.Item("Orden")) = True, "", DRs.Item("Orden"))
                ComboTipoUbicacion.Text = IIf(DBNull.Value.Equals(DRs.Item("TipoUbicacion")) = True, "", DRs.Item("TipoUbicacion"))
                TxtGrupoUbic.Text = IIf(DBNull.Value.Equals(DRs.Item("GrupoUbic")) = True, "", DRs.Item("GrupoUbic"))
                ' The loaded type becomes the baseline for detecting unsaved changes.
                xtipoubicacion = ComboTipoUbicacion.Text
                ' With Can_ObraPresupArea_Cantidad set to 2, the format is "N2", so 1234.5 is
                ' shown as 1,234.50 in the current culture.
                TxtCantidad.Text = CDec(IIf(DBNull.Value.Equals(DRs.Item("Cantidad")) = True, 0, DRs.Item("Cantidad"))).ToString("N" & NParammBuscar("Can_ObraPresupArea_Cantidad", dsN).ToString())
                TxtVUnitario.Text = CDec(IIf(DBNull.Value.Equals(DRs.Item("VUnitario")) = True, 0, DRs.Item("VUnitario"))).ToString("N" & NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString())
                TxtTotal.Text = CDec(IIf(DBNull.Value.Equals(DRs.Item("Total")) = True, 0, DRs.Item("Total"))).ToString("N" & NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString())
            End If
            DRs.Close()
            Cierra_Coneccion()
        End If
        ' Fills the taxed fields and recomputes the total from the quantity and unit price.
        Calcula()
    End Sub
    Private Function Valida_CodigoArea() As Boolean
        Dim Cmd As New SqlClient.SqlCommand
        Dim DRs As SqlClient.SqlDataReader
        Dim xestado As Boolean
        Abre_Coneccion(False)

        ' Passes the budget id, the current area id (Val gives 0 for an empty box) and the code.
        Cmd.CommandText = String.Format("exec TORVEREX_obrapresuparea_Validar " & MOD_LlaveActual2 & "," & Val(TxtIdArea.Text) & ",@CodigoArea")
        Cmd.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
        Cmd.Connection = Conn
        DRs = Cmd.ExecuteReader
        ' Any returned row means the code conflicts, so the result is False; no row means the code
        ' may be used.
        If DRs.Read Then
            xestado = False
        Else
            xestado = True
        End If
        DRs.Close()
        Cierra_Coneccion()
        Return xestado
    End Function
    Private Sub Grabar()
        'VERIFICA QUE NO ESTE EN USO
        If Valida_CodigoArea() = False Then
            MsgBox("Codigo de Area ya existe. No puede continuar.")
            Exit Sub
        End If
        ' A location group is kept only when a location type is chosen.
        If ComboTipoUbicacion.Text = "" And TxtGrupoUbic.Text <> "" Then
            TxtGrupoUbic.Text = ""
        End If
        Try
            ' Non-numeric boxes are replaced with 0 so the CDec conversions below do not throw.
            If Not IsNumeric(TxtCantidad.Text) Then TxtCantidad.Text = 0
            If Not IsNumeric(TxtVUnitario.Text) Then TxtVUnitario.Text = 0
            If Not IsNumeric(TxtTotal.Text) Then TxtTotal.Text = 0
            If Not IsNumeric(TxtOrden.Text) Then TxtOrden.Text = 0

            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_obrapresuparea_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param1 = New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            param1.Value = MOD_LlaveActual2
            cmd.Parameters.Add(param1)
            Dim param2 = New SqlClient.SqlParameter("@idarea", SqlDbType.BigInt)
            param2.Value = Val(TxtIdArea.Text)
            cmd.Parameters.Add(param2)
            Dim param3 = New SqlClient.SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            param3.Value = TxtCodigoArea.Text
            cmd.Parameters.Add(param3)
            Dim param4 = New SqlClient.SqlParameter("@Item", SqlDbType.VarChar, 20)
            param4.Value = TxtItem.Text
            cmd.Parameters.Add(param4)
            Dim param5 = New SqlClient.SqlParameter("@nombrearea", SqlDbType.VarChar, 50)
            param5.Value = TxtNombreArea.Text
            cmd.Parameters.Add(param5)
            Dim param6 = New SqlClient.SqlParameter("@unidad", SqlDbType.VarChar, 20)
            param6.Value = TxtUnidad.Text
            cmd.Parameters.Add(param6)
            ' Every decimal parameter uses precision 18 and scale 5, including the order.
            Dim param7 = New SqlClient.SqlParameter("@cantidad", SqlDbType.Decimal)
            param7.Precision = 18
            param7.Scale = 5
            param7.Value = CDec(TxtCantidad.Text)
            cmd.Parameters.Add(param7)
            Dim param8 = New SqlClient.SqlParameter("@vunitario", SqlDbType.Decimal)
            param8.Precision = 18
            param8.Scale = 5
            param8.Value = CDec(TxtVUnitario.Text)
            cmd.Parameters.Add(param8)
            Dim param9 = New SqlClient.SqlParameter("@total", SqlDbType.Decimal)
            param9.Precision = 18
            param9.Scale = 5
            param9.Value = CDec(TxtTotal.Text)
            cmd.Parameters.Add(param9)
            Dim param10 = New SqlClient.SqlParameter("@orden", SqlDbType.Decimal)
            param10.Precision = 18
            param10.Scale = 5
            param10.Value = CDec(TxtOrden.Text)
            cmd.Parameters.Add(param10)
            Dim param11 = New SqlClient.SqlParameter("@tipoubicacion", SqlDbType.VarChar, 10)
            param11.Value = ComboTipoUbicacion.Text
            cmd.Parameters.Add(param11)
            Dim param12 = New SqlClient.SqlParameter("@grupoubic", SqlDbType.VarChar, 10)
            param12.Value = TxtGrupoUbic.Text
            cmd.Parameters.Add(param12)

            ' Returns the id of the saved area, new or existing. It is written back to TxtIdArea
            ' and passed to the caller in VELTEVIK_varnum2.
            Dim param13 = New SqlClient.SqlParameter("@IdAreaAct", SqlDbType.BigInt)
            param13.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param13)

            ' The output parameter can be read only after the procedure has run.
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdArea.Text = param13.Value
            ' The saved type becomes the new baseline, so ButtonUbicaciones sees no pending
            ' change.
            xtipoubicacion = ComboTipoUbicacion.Text
            Reordena()

            VELTEVIK_varnum2 = TxtIdArea.Text
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' VERIF_CODIGO runs first and returns True for an empty code when the code is editable, so
        ' a new area with no code gets this message rather than the empty-code one.
        If VERIF_CODIGO() = True Then
            MsgBox("Codigo de Area No valido. No debe ser subcadena de otro codigo.")
            Exit Sub
        End If
        If TxtCodigoArea.Text = "" Then
            MsgBox("Debe especificar Codigo de Area.")
            Exit Sub
        End If
        ' InStr returns the position of the first space, and any nonzero position counts as True.
        If (InStr(TxtCodigoArea.Text, " ")) Then
            MsgBox("Codigo de Area No puede contener espacios en blanco.")
            Exit Sub
        End If

        Grabar()

    End Sub

    Private Function VERIF_CODIGO() As Boolean
        Dim xestado As Boolean
        Dim CMd As SqlClient.SqlCommand
        Dim DRs As SqlClient.SqlDataReader
        Dim ds As New DataSet

        ' In edit mode the code cannot change, so it is not checked.
        If TxtCodigoArea.ReadOnly = True Then
            Return False
        End If

        If TxtCodigoArea.Text <> "" Then
            Abre_Coneccion(False)

            CMd = New SqlClient.SqlCommand

            ' Asks the check procedure about the code within the budget; any returned row makes
            ' the result True, which the caller rejects.
            CMd.CommandText = String.Format("exec TORVEREX_obrapresuparea_ChequeoCodigo " & MOD_LlaveActual2 & ",@CodigoArea")
            CMd.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            CMd.Connection = Conn
            DRs = CMd.ExecuteReader
            If DRs.Read Then
                xestado = True
            Else
                xestado = False
            End If

            DRs.Close()
            Cierra_Coneccion()
        Else
            ' An empty code is reported as invalid.
            xestado = True
        End If
        Return xestado
    End Function
    Private Sub Inicia_Usuario()
        'Se pregunta por permisos a la opcion "Presupuesto" para ver si se quitan botones
        If Valida_Usuario("C1", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub
    Private Sub Reordena()
        Try
            Abre_Coneccion(False)

            Dim CMds As New SqlClient.SqlCommand
            ' Reorders all areas of the budget after a save; errors are shown here, and Grabar
            ' still goes on to close the form.
            CMds.CommandText = String.Format("exec TORVEREX_obrapresuparea_Reordena " & MOD_LlaveActual2)
            CMds.Connection = Conn
            CMds.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        ' Zeroing the taxed price makes Calcula derive it again from the net price instead of
        ' overwriting the net price.
        TxtVUnitarioImp.Text = 0
        Calcula()
    End Sub
    Private Sub TxtVUnitarioImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVUnitarioImp.LostFocus
        ' A nonzero taxed price makes Calcula derive the net price from it.
        Calcula()
    End Sub

    Private Sub Calcula()
        Try
            ' A zero taxed price is computed from the net price with mode 1; otherwise the net
            ' price is computed back from the taxed price with mode 2. For example, quantity 3 and
            ' net price 100 give a total of 300, and the taxed total is MontoConIGV applied to
            ' 300.
            If CDbl(TxtVUnitarioImp.Text) = 0 Then
                TxtVUnitarioImp.Text = MontoConIGV(TxtVUnitario.Text, 0, 1, 0)
            Else
                TxtVUnitario.Text = MontoConIGV(TxtVUnitarioImp.Text, 0, 2, 0)
            End If
            TxtTotal.Text = (CDec(TxtCantidad.Text) * CDec(TxtVUnitario.Text)).ToString("N" & NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString())
            TxtTotalImp.Text = CDec(MontoConIGV(TxtTotal.Text, 0, 1, 0)).ToString("N" & NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonUbicaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicaciones.Click
        ' A changed location type must be saved first; if validation or the save fails, the
        ' baseline still differs and the dialog is not opened.
        If xtipoubicacion <> ComboTipoUbicacion.Text Then
            If MsgBox("Debe grabar los cambios antes de continuar. ¿ Grabar los cambios ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            ButtonGrabar_Click(sender, e)
            If xtipoubicacion <> ComboTipoUbicacion.Text Then Exit Sub
        End If

        Dim fUbicac As New FormEPresupuestoUbicaciones
        ' Passes the dialog the budget id, area code, quantity and location group through shared
        ' variables.
        VELTEVIK_varnum1 = MOD_LlaveActual2
        VELTEVIK_varstr1 = TxtCodigoArea.Text
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum3 = 0
        VELTEVIK_varnum2 = TxtCantidad.Text
        VELTEVIK_varstr3 = TxtGrupoUbic.Text
        fUbicac.ShowDialog()
        ' Fields are reloaded from the database after the dialog closes.
        Llena_Campos()
    End Sub

    Private Sub ComboTipoUbicacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoUbicacion.TextChanged
        Activa_Ubicaciones()
    End Sub

    ''' <summary>
    ''' The locations button is enabled only when the budget lookup returns a row and the combo
    ''' equals aTipoUbicacion(0).
    ''' </summary>
    Private Sub Activa_Ubicaciones()
        Dim Cmd As New SqlClient.SqlCommand
        Dim DRs As SqlClient.SqlDataReader
        Abre_Coneccion(False)

        Cmd.CommandText = String.Format("exec TORVEREX_mobras_BuscarPptoAsignado " & MOD_LlaveActual2)
        Cmd.Connection = Conn
        DRs = Cmd.ExecuteReader
        If DRs.Read Then
            If ComboTipoUbicacion.Text = aTipoUbicacion(0) Then
                ButtonUbicaciones.Enabled = True
            Else
                ButtonUbicaciones.Enabled = False
            End If
        Else
            ButtonUbicaciones.Enabled = False
        End If

        DRs.Close()
        Cierra_Coneccion()
    End Sub


    Private Sub ButtonAyudaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad.Click
        Dim fbuscaGlosas As New FormBGlosas
        ' VELTEVIK_varstr1 is cleared first, so if the lookup leaves it unset, the unit becomes empty.
        VELTEVIK_varstr1 = ""
        ' The lookup opens with key 1 in "Seleccionar" mode and returns its choice in
        ' VELTEVIK_varstr1.
        VELTEVIK_LlaveActual = 1
        VELTEVIK_AccionActual = "Seleccionar"
        fbuscaGlosas.ShowDialog()
        TxtUnidad.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim fAyuda As New FormAAyuda

        ' The help form gets this form's name through the shared key and is shown modelessly, so
        ' this form stays usable.
        VELTEVIK_LlaveActual = "FormEPresupuestoAreaEdit"
        fAyuda.Show()
    End Sub
End Class
