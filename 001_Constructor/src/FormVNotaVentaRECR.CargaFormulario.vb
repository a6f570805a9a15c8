' Loads one sales-order detail line into an edit form. The Load handler first reads the order
' header into form-level fields. It then resets every input and fills the inputs from the stored
' line. Last, it applies per-control access rules and an optional date-based quantity. The header
' is read before the reset because the reset copies the header freight into the freight box, and
' the reset runs before the line load so loaded values survive. Option Compare Text makes every
' string comparison here case-insensitive, so a client "LAMAR" matches "lamar".
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Partial Public Class FormVNotaVentaRECR
    Inherits System.Windows.Forms.Form

   Private Sub FormVNotaVentaRECR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
      ClearMemory()
   End Sub

   Private Sub FormVNotaVentaRECR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      MOD_AccionActual = VELTEVIK_AccionActual

      MOD_LlaveActual = VELTEVIK_LlaveActual

      widocabeza = VELTEVIK_LlaveActual2                'aqui coloco el id de la cabeza
      XdesdeUso = VELTEVIK_LlaveActual3
      ComboTipoUso.Text = VELTEVIK_LlaveActual8

      Llena_CamposCabeza()
      ' Llena_Campos takes the line id from this box, so it must be set before that call;
      ' Inicia_campos never touches it.
      TxtIdODetalle.Text = VELTEVIK_LlaveActual
      Inicia_campos()
      Llena_Campos()
      Inicia_camposB()

      'DATOS OPCIONALES?
      '------------------
      If VELTEVIK_Cliente = "lamar" Then
         ' Rooms are loaded only for this client, matching the room combo that Inicia_campos shows
         ' only for it.
         Llena_Habitaciones()
      End If

      '---------------------------------------------
      'EVALUO EL TEMA DE LOS ACCESOS/CONTROLES
      '---------------------------------------------
      Dim dtsFORM As DataSet = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, Me.Name)
      ' Access rules run after the fields are filled. The date rule still runs later and can
      ' disable the quantity box whatever the table says.
      VControl_Form(dtsFORM)
      CalcularFecha_Cantidad()

   End Sub

   ''' <summary>
   ''' Each row gives a control name, a type and three flags. Only rows typed "Control" whose name
   ''' matches a control somewhere on the form are applied, each flag through its own
   ''' VisualisarControl call.
   ''' </summary>
   Sub VControl_Form(ByVal dtsFormulario As DataSet)
      Dim Control As String
      Dim Obligatorio, Visible, Enabled As Boolean
      Dim Tipo As String

      For FILA As Integer = 0 To dtsFormulario.Tables(0).Rows.Count - 1
         Tipo = dtsFormulario.Tables(0).Rows(FILA).Item("Tipocontrol").ToString.Trim
         Control = dtsFormulario.Tables(0).Rows(FILA).Item("Control").ToString.Trim
         Obligatorio = dtsFormulario.Tables(0).Rows(FILA).Item("Obligatorio")
         Visible = dtsFormulario.Tables(0).Rows(FILA).Item("Visible")
         Enabled = dtsFormulario.Tables(0).Rows(FILA).Item("Enabled")

         Try
            ' Passing True searches nested containers, so controls inside panels are matched; when
            ' several share a name, only the first is used.
            Dim ctrl As Control() = Me.Controls.Find(Control, True)

            If ctrl.Length > 0 And Tipo = "Control" Then
               VisualisarControl(ctrl(0), Obligatorio, "Obligatorio")
               VisualisarControl(ctrl(0), Visible, "Visible")
               VisualisarControl(ctrl(0), Enabled, "Enabled")
            End If
         Catch ex As Exception

         End Try
      Next
   End Sub

   ''' <summary>
   ''' Resets inputs to blank or zero, shows one of the two panel and button pairs and rebuilds the
   ''' combos. Llena_Campos then overwrites these defaults when a stored line exists.
   ''' </summary>
   Private Sub Inicia_campos()
      ComboBoxHabitacion.Visible = False
      Label20.Visible = False
      ComboBoxHabitacion.Text = "a"
      ' Both branches enable the resource id and its help button, so new and edited lines behave
      ' alike here.
      If MOD_AccionActual <> "Editar" Then
         TxtIdRec.Enabled = True
         ButtonAyudaRecurso.Enabled = True
      Else
         'Es modificacion
         TxtIdRec.Enabled = True
         ButtonAyudaRecurso.Enabled = True
      End If

      If VELTEVIK_Cliente = "lamar" Then
         ComboBoxHabitacion.Visible = True
         Label20.Visible = True
      End If


      ' Any other value, including an empty one, gets the services layout.
      If XdesdeUso = "desdeRecursos" Then
         PanelRecursos1.Visible = True
         PanelRecursosS.Visible = False
         ButtonSeleccionar.Visible = True
         ButtonSeleccionarS.Visible = False
      Else                                'ESTE MOD SE USA PARA LOS SERVICIOS
         PanelRecursos1.Visible = False
         PanelRecursosS.Visible = True
         ButtonSeleccionar.Visible = False
         ButtonSeleccionarS.Visible = True

      End If


      TxtIdSDetalle.Text = 0
      TxtIdSCotDetalle.Text = 0

      TxtIdRec.Text = ""
      TxtNombre.Text = ""
      TxtUnidad.Text = ""
      TxtUniEmbalaje.Text = ""
      TxtFactor.Text = ""

      TxtCantidad.Text = 0
      TxtPrecioPesos.Text = 0
      TxtPrecio.Text = 0
      TxtDescDet.Text = 0
      TxtSubTot.Text = 0
      TxtCantCompra.Text = 0
      TxtTotalCompra.Text = 0
      TxtNotas.Text = ""

      ComboEstadoLinea.Text = aEstadoLinea(0)
      TxtCantMinima.Text = 0
      TxtPrecMinimo.Text = 0
      xcantmax = 0

      xcomprafp = "Si"

      DTPDesde.Value = VELTEVIK_Fecha
      DTPHasta.Value = VELTEVIK_Fecha
      DTPFFVcto.Value = VELTEVIK_Fecha

      ' xfletecab comes from Llena_CamposCabeza and is 0 when the header freight is null.
      txtValorFlete.Text = xfletecab

      ComboEstadoLinea.Items.Clear()
      ComboEstadoLinea.Items.Add(aEstadoLinea(0))
      ComboEstadoLinea.Items.Add(aEstadoLinea(1))
      ComboEstadoLinea.SelectedIndex = 0

      ComboTipoUso.Items.Add("")
      ComboTipoUso.Items.Add(aComboTipoUsoRec(0))
      ComboTipoUso.Items.Add(aComboTipoUsoRec(1))
      ComboTipoUso.Items.Add(aComboTipoUsoRec(0))

      ComboTipoUso.SelectedIndex = 0

      ComboVerRecursos.Items.Clear()
      ComboVerRecursos.Items.Add("Inventario")
      ComboVerRecursos.Items.Add("Matriz")
      ComboVerRecursos.SelectedIndex = 0

      ComboTipoUsoRec.Items.Add("")
      ComboTipoUsoRec.Items.Add(aComboTipoUsoRec(0))
      ComboTipoUsoRec.Items.Add(aComboTipoUsoRec(1))
      ' Index 0 is the blank entry, so index 2 selects aComboTipoUsoRec(1).
      ComboTipoUsoRec.SelectedIndex = 2

      LabelObra.Text = VELTEVIK_NombreCR.Trim

      LblImp2.Text = VELTEVIK_Alias_IVA
      LblImp3.Text = VELTEVIK_Alias_IVA
      TxtPrecioImp.Text = 0
      TxtSubTotalImp.Text = 0

   End Sub
   ''' <summary>
   ''' Val reads only a leading number, so an id of 0 or a non-numeric id loads nothing and the
   ''' defaults from Inicia_campos stay.
   ''' </summary>
   Private Sub Llena_Campos()
      Dim dsCampos As New DataSet
      Dim cmd As SqlCommand
      Dim dr As SqlDataReader

      If Val(TxtIdODetalle.Text) <> 0 Then
         Abre_Coneccion(False)
         cmd = New SqlCommand
         cmd.CommandText = "exec TORVEREX_Ventaocdetalle_editar @IdODetalle"
         cmd.Parameters.AddWithValue("@IdODetalle", TxtIdODetalle.Text)
         cmd.Connection = Conn
         dr = cmd.ExecuteReader()

         ' If no row comes back, every field keeps its reset default.
         If dr.Read Then

            TxtIdRec.Text = IIf(DBNull.Value.Equals(dr("IdRec")), "", dr("IdRec"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(dr("Unidad")), "", dr("Unidad"))
            TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(dr("UniEmbalaje")), "", dr("UniEmbalaje"))
            ' A null factor becomes "1", as Calcula makes a blank one.
            TxtFactor.Text = IIf(DBNull.Value.Equals(dr("Factor")), "1", dr("Factor"))

            ' A null quantity becomes 0 so the CDbl below can convert it. Other null numbers
            ' become empty and are skipped by the IsNumeric checks.
            TxtCantidad.Text = IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))
            TxtPrecioPesos.Text = IIf(DBNull.Value.Equals(dr("PrecioPesos")), "", dr("PrecioPesos"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(dr("Precio")), "", dr("Precio"))
            TxtDescDet.Text = IIf(DBNull.Value.Equals(dr("DescDet")), "", dr("DescDet"))
            TxtSubTot.Text = IIf(DBNull.Value.Equals(dr("SubTot")), "", dr("SubTot"))
            TxtCantCompra.Text = IIf(DBNull.Value.Equals(dr("CantCompra")), "", dr("CantCompra"))
            TxtTotalCompra.Text = IIf(DBNull.Value.Equals(dr("TotalCompra")), "", dr("TotalCompra"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(dr("Notas")), "", dr("Notas"))

            ComboEstadoLinea.Text = IIf(DBNull.Value.Equals(dr("EstadoLinea")), "", dr("EstadoLinea"))
            TxtIdSDetalle.Text = IIf(DBNull.Value.Equals(dr("IdSDetalle")), "", dr("IdSDetalle"))
            TxtIdSCotDetalle.Text = IIf(DBNull.Value.Equals(dr("IdSCotDetalle")), "", dr("IdSCotDetalle"))

            DTPHasta.Text = IIf(DBNull.Value.Equals(dr("hasta")), "", dr("hasta"))
            DTPDesde.Text = IIf(DBNull.Value.Equals(dr("desde")), "", dr("desde"))
            ComboBoxHabitacion.Text = IIf(DBNull.Value.Equals(dr("habitacion")), "", dr("habitacion"))
            ' Stores the loaded quantity rounded to two decimals, e.g. 7.456 becomes "7.46".
            xcantmax = CDbl(TxtCantidad.Text).ToString("N2")
            DTPFFVcto.Text = IIf(DBNull.Value.Equals(dr("Ffacturacion")), "", dr("Ffacturacion"))
            txtValorFlete.Text = IIf(DBNull.Value.Equals(dr("ValorFlete")), "0", dr("ValorFlete"))

            ' Quantities and totals get two decimals and prices four, e.g. a price of 12.5 shows
            ' as "12.5000".
            If IsNumeric(TxtCantidad.Text) Then TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            If IsNumeric(TxtPrecioPesos.Text) Then TxtPrecioPesos.Text = CDbl(TxtPrecioPesos.Text).ToString("N4")
            If IsNumeric(TxtPrecio.Text) Then TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N4")
            If IsNumeric(TxtDescDet.Text) Then TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N2")
            If IsNumeric(TxtSubTot.Text) Then TxtSubTot.Text = CDbl(TxtSubTot.Text).ToString("N2")
            If IsNumeric(TxtCantCompra.Text) Then TxtCantCompra.Text = CDbl(TxtCantCompra.Text).ToString("N2")
            If IsNumeric(TxtTotalCompra.Text) Then TxtTotalCompra.Text = CDbl(TxtTotalCompra.Text).ToString("N2")

            ' TxtCantMinima holds 0 from Inicia_campos, so this always recomputes it as quantity
            ' times factor, e.g. 5 × 12 = 60.00.
            If IsNumeric(TxtCantMinima.Text) Then TxtCantMinima.Text = (TxtCantidad.Text * TxtFactor.Text).ToString("N2")
            ' Price 120 with factor 12 gives a minimum price of 10.00; factor 0 gives 0, as in Calcula.
            If IsNumeric(TxtPrecMinimo.Text) Then TxtPrecMinimo.Text = If(CDbl(TxtFactor.Text) = 0, 0, TxtPrecio.Text / TxtFactor.Text).ToString("N2")

            If IsNumeric(txtValorFlete.Text) Then txtValorFlete.Text = CDbl(txtValorFlete.Text).ToString("N2")
            ' Line freight is quantity times per-unit freight, e.g. 3 × 2.50 = 7.50.
            If IsNumeric(txtValorFlete.Text) Then txtFlete.Text = (TxtCantidad.Text * txtValorFlete.Text).ToString("N2")

         End If
         ' The reader is closed before the shared connection, so the next method can open and use
         ' it.
         dr.Close()
         Cierra_Coneccion()
      End If
   End Sub
   ''' <summary>
   ''' Reads the order header for the current client, company and header id into form-level fields.
   ''' A Nothing client or company is sent as an empty string. If no row is found, the fields keep
   ''' their earlier values.
   ''' </summary>
   Private Sub Llena_CamposCabeza()
      Abre_Coneccion(False)
      Dim cmd As New SqlCommand
      cmd.CommandText = "exec TORVEREX_Ventaoccabeza_editar @Cliente, @Empresa, @IdCabeza"
      cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
      cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
      cmd.Parameters.AddWithValue("@IdCabeza", widocabeza)
      cmd.Connection = Conn
      Dim dr As SqlDataReader = cmd.ExecuteReader()
      If dr.Read Then
         widper = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
         wrut = IIf(DBNull.Value.Equals(dr("RUT")), "", dr("RUT"))
         wmoneda = IIf(DBNull.Value.Equals(dr("Moneda")), "", dr("Moneda"))
         wcambio = IIf(DBNull.Value.Equals(dr("Cambio")), "", dr("Cambio"))
         xmodoOC = IIf(DBNull.Value.Equals(dr("ModoOC")), "", dr("ModoOC"))
         ' A null header freight becomes 0 rather than empty, so the freight box set from it in
         ' Inicia_campos starts numeric.
         xfletecab = IIf(DBNull.Value.Equals(dr("flete")), 0, dr("flete"))

         LblMoneda.Text = wmoneda
      End If
      dr.Close()
      Cierra_Coneccion()
   End Sub
   ''' <summary>
   ''' When the company option is "Si", quantity becomes the whole days from Desde to Hasta and the
   ''' box is locked against editing.
   ''' </summary>
   Private Sub CalcularFecha_Cantidad()
      Try
         Dim cmd As SqlCommand
         Dim dr As SqlDataReader
         Dim CalCantxFecha As String = ""
         '--------------------------------------------
         'Lee los parametros de la empresa
         '---------------------------------------------
         Abre_Coneccion(False)
         cmd = New SqlCommand
         cmd.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
         cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
         cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
         ' The timeout is in seconds.
         cmd.CommandTimeout = 15000
         cmd.Connection = Conn
         dr = cmd.ExecuteReader()

         If dr.Read Then
            ' A null option, or no row at all, leaves the option off.
            CalCantxFecha = IIf(DBNull.Value.Equals(dr("CalCantxFecha")), "No", dr("CalCantxFecha"))
         End If

         If CalCantxFecha = "Si" Then
            ' Desde on the 1st and Hasta on the 4th gives 3; the same day gives 0; Hasta before
            ' Desde gives a negative count.
            TxtCantidad.Text = DateDiff("d", DTPDesde.Value, DTPHasta.Value)
            TxtCantidad.Enabled = False
         End If

         dr.Close()
         Cierra_Coneccion()

      Catch ex As Exception

      End Try
   End Sub

End Class
