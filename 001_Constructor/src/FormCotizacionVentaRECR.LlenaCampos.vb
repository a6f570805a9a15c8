' Drives a quote-detail editing form: it resets inputs to defaults, switches controls between
' edit, normal and read-only modes, loads one detail row and one header row through stored
' procedures, validates before saving, and fills three cascading class list boxes. Every query
' runs on the shared Conn, opened by Abre_Coneccion and closed by Cierra_Coneccion. Option Compare
' Text makes the string comparisons here case-insensitive, so "SI" matches "Si". Llena_Campos
' reads TxtCambio, so that box must hold a number before it runs. Llena_ClaseN2 and Llena_ClaseN3
' each need a selection in the list box one level up.
Option Compare Text

Imports System.String

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid.ExcelExport


Partial Public Class FormCotizacionVentaRECR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the detail row that Llena_Campos copies into txtCotDetalle. A value whose Val is 0,
    ''' such as Nothing (which becomes "") or "abc", makes Llena_Campos return without querying.
    ''' </summary>
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' Blanks or zeroes the inputs, adds the fixed combo choices and selects defaults, then fills
    ''' the lookup combos through the Llena_ calls.
    ''' </summary>
    Private Sub Inicia_campos()
        If MOD_AccionActual <> "Editar" Then
            TxtIdRec.Enabled = True
            ButtonAyudaRecurso.Enabled = True
        Else
            TxtIdRec.Enabled = True
            ButtonAyudaRecurso.Enabled = True
        End If

        ButtonOrigen.Enabled = False

        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtCantidad.Text = 0
        TxtNotas.Text = ""

        VELTEVIK_LlaveActual6 = 0
        VELTEVIK_LlaveActual5 = 0
        VELTEVIK_LlaveActual4 = 0

        TxtCantidad.Text = 0
        TxtPrecio.Text = 0

        TxtDescDet.Text = 0
        TxtSubTot.Text = 0

        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtCantidad.Text = 0

        CheckSeñalInfor.Checked = False
        chckcrearrec.Checked = False

        TxtAncho.Text = 0
        TxtAlto.Text = 0
        TxtDiametro.Text = 0

        TxtPrecio.Text = 0
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0

        TxtNotas.Text = ""
        ComboTipo.Text = ""

        TxtCosto.Text = 0

        TxtCostoMoneda.Text = 0
        TxtPorcMargen1.Text = 0
        TxtMargen1.Text = 0
        TxtPorcMargen2.Text = 0
        TxtMargen2.Text = 0

        xcantmax = 0
        xcomprafp = "Si"

        ' Items are appended rather than replaced. Index 1 is "Si" because the blank entry sits at
        ' index 0.
        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 1

        ComboTipo.Items.Add("")
        ComboTipo.Items.Add("Suministro 3ro")
        ComboTipo.Items.Add("Cotización")
        ComboTipo.Items.Add("Presupuesto")
        ComboTipo.SelectedItem = ""

        CHKVendible.Checked = True

        ' The lookup combos are filled first and their Text is cleared afterwards, so each keeps
        ' its list but shows no selection.
        Llena_Tratamiento()
        Llena_Armado()
        Llena_Color()
        Llena_Espesor()
        Llena_TipoSeñal()
        ComboTratamiento.Text = ""
        ComboEspesor.Text = ""
        ComboArmado.Text = ""
        ComboColor.Text = ""
        ComboTipoSeñal.Text = ""
        PanelSeñalInf.Visible = False
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub

    ''' <summary>
    ''' Mode 1 is data entry: inputs and Grabar on, Nuevo and Editar off. Mode 2 also enables Nuevo.
    ''' Mode 3 is read-only: inputs and Grabar off, Nuevo and Editar on. Any other n leaves every
    ''' control as it was.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ' INGRESO DATOS - GRABAR 
            Panel1.Enabled = True
            PanelRecursosS.Enabled = True
            PictureBox1.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
        ElseIf n = 2 Then
            ' NORMAL
            Panel1.Enabled = True
            PanelRecursosS.Enabled = True
            PictureBox1.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = True
            ButtonEditar.Enabled = False
        ElseIf n = 3 Then
            Panel1.Enabled = False
            PanelRecursosS.Enabled = False
            PictureBox1.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = True
            ButtonEditar.Enabled = True
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim dt As New DataSet
        Dim Comando As SqlClient.SqlCommand
        Dim Lector As SqlClient.SqlDataReader = Nothing

        txtCotDetalle.Text = MOD_LlaveActual

        ' Returns before the connection is opened, so an invalid key touches no database state.
        ' Val reads leading digits, so "12abc" still loads row 12.
        If Val(txtCotDetalle.Text) = 0 Then Exit Sub

        Abre_Coneccion(False)
        ' Lector starts as Nothing so that the Finally can close the reader and connection even
        ' when the command fails before ExecuteReader returns.
        Try

        Comando = New SqlClient.SqlCommand
        ' The format string has no placeholders and is returned unchanged. The key travels only as
        ' the @IdCotDetalle parameter.
        Comando.CommandText = String.Format("exec TORVEREX_VentaCotizacionDetalle_editar @IdCotDetalle")
        Comando.Parameters.AddWithValue("@IdCotDetalle", txtCotDetalle.Text)
        Comando.Connection = Conn

        Lector = Comando.ExecuteReader
        If Lector.Read Then
            CheckSeñalInfor.Checked = (Lector("señalInformativa").ToString = "Si")
            ' IIf evaluates both arms and then picks one. Numeric defaults such as 0 land in Text
            ' as "0".
            ComboTipo.Text = IIf(DBNull.Value.Equals(Lector("tipo")), "", Lector("tipo"))
            TxtIdRec.Text = IIf(DBNull.Value.Equals(Lector("IdRec")), 0, Lector("IdRec"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(Lector("Nombre")), "", Lector("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(Lector("Unidad")), 0, Lector("Unidad"))
            TxtCantidad.Text = IIf(DBNull.Value.Equals(Lector("Cantidad")), 0, Lector("Cantidad"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(Lector("Precio")), 0, Lector("Precio"))
            TxtDescDet.Text = IIf(DBNull.Value.Equals(Lector("DescDet")), 0, Lector("DescDet"))
            TxtSubTot.Text = IIf(DBNull.Value.Equals(Lector("SubTot")), 0, Lector("SubTot"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(Lector("Notas")), "", Lector("Notas"))
            TxtCosto.Text = IIf(DBNull.Value.Equals(Lector("Costo")), 0, Lector("Costo"))
            TxtPorcMargen1.Text = IIf(DBNull.Value.Equals(Lector("porcmargen1")), 0, Lector("porcmargen1"))
            TxtMargen1.Text = IIf(DBNull.Value.Equals(Lector("margen1")), 0, Lector("margen1"))
            TxtPorcMargen2.Text = IIf(DBNull.Value.Equals(Lector("porcmargen2")), 0, Lector("porcmargen2"))
            TxtMargen2.Text = IIf(DBNull.Value.Equals(Lector("margen2")), 0, Lector("margen2"))

            ' The sign panel and its fields are filled only when the flag reads "Si". Otherwise
            ' the panel is hidden and chckcrearrec is cleared, and Ancho, Alto and Diametro keep
            ' whatever they held before (zeros after Inicia_campos).
            If IIf(DBNull.Value.Equals(Lector("SeñalInformativa")), "No", Lector("SeñalInformativa")) = "Si" Then
                CheckSeñalInfor.Checked = True
                PanelSeñalInf.Visible = True
                TxtAncho.Text = IIf(DBNull.Value.Equals(Lector("Ancho")), "", Lector("Ancho"))
                TxtAlto.Text = IIf(DBNull.Value.Equals(Lector("Alto")), "", Lector("Alto"))
                TxtDiametro.Text = IIf(DBNull.Value.Equals(Lector("diametro")), "", Lector("diametro"))
                ComboTratamiento.Text = IIf(DBNull.Value.Equals(Lector("tratamiento")), "", Lector("tratamiento"))
                ComboEspesor.Text = IIf(DBNull.Value.Equals(Lector("espesor")), "", Lector("espesor"))
                ComboArmado.Text = IIf(DBNull.Value.Equals(Lector("armado")), "", Lector("armado"))
                ComboColor.Text = IIf(DBNull.Value.Equals(Lector("color")), "", Lector("color"))
                ComboTipoSeñal.Text = IIf(DBNull.Value.Equals(Lector("tiposeñal")), "", Lector("tiposeñal"))
            Else
                CheckSeñalInfor.Checked = False
                PanelSeñalInf.Visible = False
                chckcrearrec.Checked = False
            End If
        End If

        ' N2 keeps two decimals with the current culture's group separator. Under en-US, 1234.5
        ' shows as "1,234.50". The IsNumeric guard leaves blank or text values untouched.
        If IsNumeric(TxtCantidad.Text) Then TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
        If IsNumeric(TxtAncho.Text) Then TxtAncho.Text = CDbl(TxtAncho.Text).ToString("N2")
        If IsNumeric(TxtAlto.Text) Then TxtAlto.Text = CDbl(TxtAlto.Text).ToString("N2")
        If IsNumeric(TxtDiametro.Text) Then TxtDiametro.Text = CDbl(TxtDiametro.Text).ToString("N2")
        ' The converted cost is taken before the cost is rounded by N0 below. Both boxes must
        ' hold numbers here, or CDbl throws.
        TxtCostoMoneda.Text = (CDbl(TxtCosto.Text) * CDbl(TxtCambio.Text)).ToString("N0")
        ' Worked case: Costo 10.4 and Cambio 800 give 8320, shown as "8,320" in TxtCostoMoneda,
        ' and TxtCosto then shows "10".
        If IsNumeric(TxtCosto.Text) Then TxtCosto.Text = CDbl(TxtCosto.Text).ToString("N0")
        If IsNumeric(TxtPrecio.Text) Then TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N0")
        If IsNumeric(TxtDescDet.Text) Then TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N0")
        If IsNumeric(TxtSubTot.Text) Then TxtSubTot.Text = CDbl(TxtSubTot.Text).ToString("N0")

        ' Percentages keep two decimals, while the margin amounts, like the prices above, are
        ' shown as whole numbers.
        If IsNumeric(TxtPorcMargen1.Text) Then TxtPorcMargen1.Text = CDbl(TxtPorcMargen1.Text).ToString("N2")
        If IsNumeric(TxtMargen1.Text) Then TxtMargen1.Text = CDbl(TxtMargen1.Text).ToString("N0")
        If IsNumeric(TxtPorcMargen2.Text) Then TxtPorcMargen2.Text = CDbl(TxtPorcMargen2.Text).ToString("N2")
        If IsNumeric(TxtMargen2.Text) Then TxtMargen2.Text = CDbl(TxtMargen2.Text).ToString("N0")

        ' Both calls run inside the Try, so the reader and connection are still closed if either
        ' of them throws.
        nombrePresupAreaPartida()
        BuscarRecursoSeñalInfo()
        Finally
        If Lector IsNot Nothing Then Lector.Close()
        Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the header row for the current client, company and widcotcabeza. Its IdPer, RUT,
    ''' Moneda and Cambio go into widper, wrut, wmoneda and wcambio, with DBNull mapped to "", and
    ''' then calcularcambio runs. If no row comes back, those fields keep their earlier values.
    ''' </summary>
    Private Sub Llena_CamposCabeza()

        Abre_Coneccion(False)

        Dim Comando As New SqlClient.SqlCommand
        Dim Lector As SqlClient.SqlDataReader
        Comando.CommandText = String.Format("exec TORVEREX_VentaCotizacioncabeza_Editar @Cliente, @Empresa, @IdCotCabeza")
        ' Appending "" turns a Nothing value into "", so AddWithValue always receives a string.
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Comando.Parameters.AddWithValue("@IdCotCabeza", widcotcabeza)
        Comando.Connection = Conn
        Lector = Comando.ExecuteReader
        If Lector.Read Then
            widper = IIf(DBNull.Value.Equals(Lector("IdPer")), "", Lector("IdPer"))
            wrut = IIf(DBNull.Value.Equals(Lector("RUT")), "", Lector("RUT"))
            wmoneda = IIf(DBNull.Value.Equals(Lector("Moneda")), "", Lector("Moneda"))
            wcambio = IIf(DBNull.Value.Equals(Lector("Cambio")), "", Lector("Cambio"))
            ' A currency stored as "Peso" is shown as "Pesos"; any other value is shown as stored.
            ' The comparison ignores case, so "PESO" also maps.
            LblMoneda.Text = IIf(wmoneda = "Peso", "Pesos", wmoneda)
            calcularcambio()
        End If
        Lector.Close()

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a message and returns without
    ''' saving: code and name present, then quantity numeric and non-zero, then price numeric and
    ''' non-zero, then the subtotal after Calcula. Only then does it call GrabarRecursoSeñalInfo,
    ''' BuscarRecursoSeñalInfo and Grabar, in that order.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If

        If IsNumeric(TxtCantidad.Text) Then
            ' Comparing the text with 0 converts it to Double, so "0.00" also counts as zero and
            ' is rejected.
            If TxtCantidad.Text = 0 Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If

        If IsNumeric(TxtPrecio.Text) Then
            If TxtPrecio.Text = 0 Then
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If

        ' The subtotal test below reads TxtSubTot after Calcula has run, so it checks whatever
        ' Calcula leaves there, not the loaded value.
        Calcula()

        If IsNumeric(TxtSubTot.Text) Then
            If TxtSubTot.Text = 0 Then
                MsgBox("Subtotal debe ser distinto de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Debe agregar Subtotal valido.")
            Exit Sub
        End If

        ' A checked chckcrearrec forces "Crear" whatever MOD_AccionActual holds. Otherwise the
        ' current action is passed through.
        If chckcrearrec.Checked = True Then
            GrabarRecursoSeñalInfo("Crear")
        Else
            GrabarRecursoSeñalInfo(MOD_AccionActual)
        End If

        BuscarRecursoSeñalInfo()
        Grabar()
    End Sub

    Private Sub Llena_ClaseN1()
        ' LLENA BUSCADOR DE CLASE NIVEL 1
        Dim str_sql As String
        Dim data As New DataSet
        Dim Sda As SqlClient.SqlDataAdapter

        str_sql = "exec TORVEREX_MRecclases_LlenaClaseN1 @Cliente, @Empresa"

        Abre_Coneccion(False)

        Sda = New SqlClient.SqlDataAdapter(str_sql, Conn)
        Sda.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Sda.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Sda.Fill(data, "Clase")

        ListBClaseN1.DataSource = data.Tables("Clase")
        ListBClaseN1.DisplayMember = "Nombre"
        ListBClaseN1.ValueMember = "Clase"

        Cierra_Coneccion()

    End Sub

    Private Sub Llena_ClaseN2()
        ' LLENA BUSCADOR DE CLASE NIVEL 2
        Dim str_sql As String
        Dim data As New DataSet
        Dim Sda As SqlClient.SqlDataAdapter

        str_sql = "exec TORVEREX_Mrecclases_LlenaClaseN2 @Clase, @Cliente, @Empresa"

        Abre_Coneccion(False)

        Sda = New SqlClient.SqlDataAdapter(str_sql, Conn)
        ' SelectedValue is Nothing when no row is selected, and ToString then throws, so a level-1
        ' selection is required before this runs.
        Sda.SelectCommand.Parameters.AddWithValue("@Clase", ListBClaseN1.SelectedValue.ToString)
        Sda.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Sda.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Sda.Fill(data, "clase")
        ' The table was filled as "clase" but is read as "Clase". DataSet table lookup falls back
        ' to a case-insensitive match when only one table fits, so the binding still finds it.
        ListBClaseN2.DataSource = data.Tables("Clase")
        ListBClaseN2.DisplayMember = "Nombre"
        ListBClaseN2.ValueMember = "Clase"
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Same pattern one level down: ListBClaseN2 must have a selection, and its Clase value filters
    ''' level 3.
    ''' </summary>
    Private Sub Llena_ClaseN3()
        ' LLENA BUSCADOR DE CLASE NIVEL 3
        Dim str_sql As String
        Dim data As New DataSet
        Dim Sda As SqlClient.SqlDataAdapter

        str_sql = "exec TORVEREX_MRecclases_LlenaClaseN3 @Clase, @Cliente, @Empresa"

        Abre_Coneccion(False)

        Sda = New SqlClient.SqlDataAdapter(str_sql, Conn)
        Sda.SelectCommand.Parameters.AddWithValue("@Clase", ListBClaseN2.SelectedValue.ToString)
        Sda.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Sda.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Sda.Fill(data, "clase")
        ListBClaseN3.DataSource = data.Tables("Clase")
        ListBClaseN3.DisplayMember = "Nombre"
        ListBClaseN3.ValueMember = "Clase"
        Cierra_Coneccion()

    End Sub

End Class
