' Edits one stored unit line and saves it back through the TORVEREX_VIProductoDet stored
' procedures, with xIdTipoDesde telling them which kind of document the line belongs to. On load
' the shared inputs are copied, the fields are reset, the project's price-editable flag is
' applied, the line is read and formatted, and the unit's discount cap is fetched into
' TopeDescProducto. The user can swap the unit through the help dialog, which returns its pick in
' the shared VELTEVIK_ variables, and leaving the price or discount recomputes the total. Saving
' checks the code and the cap, then calls Grabar, which closes the form. Option Compare Text makes
' string comparisons with = ignore case here.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edit screen for one unit line of a reservation, promise, deed or quote. Its inputs come through
''' the shared VELTEVIK_ variables that the caller sets before the form opens.
''' </summary>
Public Class FormVIProductosEEdit
    ''' <summary>
    ''' Holds the action passed in through VELTEVIK_AccionActual at load; ButtonAyudaProd writes it
    ''' back to the shared variable before opening the help dialog.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public xIdTipoDesde As String

    Private topedesc As Integer = 0
    ''' <summary>
    ''' Highest discount percent allowed for the current unit. 0 means no cap, because
    ''' ButtonGrabar_Click checks only when it is above 0. It is set by obtenertope on load and by
    ''' the help dialog when a new unit is picked.
    ''' </summary>
    Private TopeDescProducto As Double = 0

    Dim ErrorM As Integer = 0

    Private Sub FormVIProductosEEdit_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' ClearMemory runs on every close, including the one Grabar triggers after a save.
    ''' </summary>
    Private Sub FormVIProductosEEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The VELTEVIK_ values are copied into fields first because the help dialog later overwrites the
    ''' shared VELTEVIK_ variables.
    ''' </summary>
    Private Sub FormVIProductosEEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdClave.Text = VELTEVIK_LlaveActual2
        TxtIdClaveDet.Text = VELTEVIK_LlaveActual
        ' xIdTipoDesde must be set before Llena_Campos runs, since that method sends it as
        ' @Modulo.
        xIdTipoDesde = VELTEVIK_LlaveActual3
        ' Inicia_campos must run before Llena_Campos. It resets the cap, and the stored values and
        ' the cap of the stored line's unit then replace the defaults.
        Inicia_campos()
        Llena_Campos()
        LabelTit.Text = xIdTipoDesde
        Me.Text = xIdTipoDesde
    End Sub

    ''' <summary>
    ''' Defaults kept when no stored line is found: text fields blank, price, total and discount
    ''' "0", and no cap.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtCodProd.Text = ""
        TxtNombreProd.Text = ""
        TxtUniProd.Text = ""
        TxtPrecio.Text = 0
        TxtUbicacion.Text = ""
        TxtNotas.Text = ""
        txtTotal.Text = 0
        txtDesc.Text = 0
        txtTerreno.Clear()
        txtconstruido.Clear()
        TopeDescProducto = 0
    End Sub

    ''' <summary>
    ''' Sets whether the price can be typed in, from the precioEditable column of the project header
    ''' whose CodProy is VELTEVIK_Proyecto. When no header row is found, ReadOnly keeps whatever
    ''' value it already had.
    ''' </summary>
    Private Sub precioEditable()
        Dim ds As New DataSet, dr As DataRow, xEstado As String, Cmd As SqlClient.SqlCommand, tDr As SqlClient.SqlDataReader
        Abre_Coneccion(False)
        Cmd = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("SELECT precioEditable FROM VIProyectoCab WHERE  CodProy=@CodProy")
        ' A Nothing project code is sent as an empty string so AddWithValue always gets a value.
        Cmd.Parameters.AddWithValue("@CodProy", If(VELTEVIK_Proyecto, ""))
        Cmd.Connection = Conn
        tDr = Cmd.ExecuteReader
        If tDr.Read Then
            ' A NULL flag becomes the integer 0, which as a string is "0", not "Si", so the price
            ' turns read-only.
            Dim precioEdita As String = IIf(System.DBNull.Value.Equals(tDr.Item("precioEditable")), 0, tDr.Item("precioEditable"))
            ' Under Option Compare Text, "si" or "SI" also unlock the price.
            If precioEdita = "Si" Then
                TxtPrecio.ReadOnly = False
            Else
                TxtPrecio.ReadOnly = True
            End If
        End If
        tDr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Campos()
        Dim ds As New DataSet, dr As DataRow, xEstado As String, Cmd As SqlClient.SqlCommand, tDr As SqlClient.SqlDataReader
        ' precioEditable opens and closes its own connection, so it is called before this method
        ' opens one rather than while this method's reader is open.
        precioEditable()
        Abre_Coneccion(False)
        Cmd = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_VIProductoDet_Editar @Modulo, @IdClaveDet")
        Cmd.Parameters.AddWithValue("@Modulo", If(xIdTipoDesde, ""))
        ' Val turns a blank or non-numeric detail id into 0.
        Cmd.Parameters.AddWithValue("@IdClaveDet", Val(TxtIdClaveDet.Text))
        Cmd.Connection = Conn
        tDr = Cmd.ExecuteReader
        ' With no matching row the fields keep the defaults from Inicia_campos. A NULL column
        ' becomes an empty string, which the IsNumeric checks below then leave unformatted.
        If tDr.Read Then
            TxtCodProd.Text = IIf(System.DBNull.Value.Equals(tDr.Item("CodProd")), "", tDr.Item("CodProd"))
            TxtNombreProd.Text = IIf(System.DBNull.Value.Equals(tDr.Item("NombreProd")), "", tDr.Item("NombreProd"))
            TxtUniProd.Text = IIf(System.DBNull.Value.Equals(tDr.Item("UniProd")), "", tDr.Item("UniProd"))
            TxtPrecio.Text = IIf(System.DBNull.Value.Equals(tDr.Item("Precio")), "", tDr.Item("Precio"))
            TxtUbicacion.Text = IIf(System.DBNull.Value.Equals(tDr.Item("Ubicacion")), "", tDr.Item("Ubicacion"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(tDr.Item("Notas")), "", tDr.Item("Notas"))
            txtDesc.Text = IIf(System.DBNull.Value.Equals(tDr.Item("pdescuento")), "", tDr.Item("pdescuento"))
            txtTotal.Text = IIf(System.DBNull.Value.Equals(tDr.Item("total")), "", tDr.Item("total"))
            txtTerreno.Text = IIf(System.DBNull.Value.Equals(tDr.Item("MtTerreno")), "", tDr.Item("MtTerreno"))
            txtconstruido.Text = IIf(System.DBNull.Value.Equals(tDr.Item("MtConstruido")), "", tDr.Item("MtConstruido"))
        End If
        ' Numeric values are rewritten with two decimals and the current culture's group
        ' separators, so 1250.5 becomes "1,250.50" in a culture that groups with commas.
        If IsNumeric(TxtPrecio.Text) Then
            TxtPrecio.Text = CType(TxtPrecio.Text, Double).ToString("N2")
        End If
        If IsNumeric(txtDesc.Text) Then
            txtDesc.Text = CType(txtDesc.Text, Double).ToString("N2")
        End If
        If IsNumeric(txtTotal.Text) Then
            txtTotal.Text = CType(txtTotal.Text, Double).ToString("N2")
        End If
        If IsNumeric(txtTerreno.Text) Then
            txtTerreno.Text = CType(txtTerreno.Text, Double).ToString("N2")
        End If
        If IsNumeric(txtconstruido.Text) Then
            txtconstruido.Text = CType(txtconstruido.Text, Double).ToString("N2")
        End If
        tDr.Close()
        ' obtenertope opens its own connection, so it runs only after this reader and connection
        ' are closed; it also needs TxtCodProd already filled with the stored unit code.
        Cierra_Coneccion()
        ' The cap of the stored line's unit.
        obtenertope()
    End Sub

    ''' <summary>
    ''' Sends every field to TORVEREX_VIProductoDet_Grabar and closes the form when the call
    ''' returns. Any exception, such as CDbl failing on a blank price, discount or total, is shown
    ''' in a message box and leaves the form open with its values.
    ''' </summary>
    Private Sub Grabar()
        Try

            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_VIProductoDet_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim prmViModulo As New SqlClient.SqlParameter("@Modulo", SqlDbType.VarChar, 20)
            prmViModulo.Value = xIdTipoDesde
            Cmd.Parameters.Add(prmViModulo)

            Dim prmViIdClaveDet As New SqlClient.SqlParameter("@IdClaveDet", SqlDbType.BigInt)
            ' Val gives 0 for a blank or non-numeric id.
            prmViIdClaveDet.Value = Val(TxtIdClaveDet.Text)
            Cmd.Parameters.Add(prmViIdClaveDet)

            Dim prmViIdClave As New SqlClient.SqlParameter("@IdClave", SqlDbType.BigInt)
            prmViIdClave.Value = Val(TxtIdClave.Text)
            Cmd.Parameters.Add(prmViIdClave)

            Dim prmViCodProd As New SqlClient.SqlParameter("@CodProd", SqlDbType.VarChar, 10)
            prmViCodProd.Value = TxtCodProd.Text
            Cmd.Parameters.Add(prmViCodProd)

            Dim prmViNomProd As New SqlClient.SqlParameter("@NomProd", SqlDbType.VarChar, 100)
            prmViNomProd.Value = TxtNombreProd.Text
            Cmd.Parameters.Add(prmViNomProd)

            Dim prmViUniProd As New SqlClient.SqlParameter("@UniProd", SqlDbType.VarChar, 20)
            prmViUniProd.Value = TxtUniProd.Text
            Cmd.Parameters.Add(prmViUniProd)

            Dim prmViPrecio As New SqlClient.SqlParameter("@Precio", SqlDbType.Money)
            ' CDbl reads the N2 text with the current culture, so "95,000.00" goes in as 95000.
            prmViPrecio.Value = CDbl(TxtPrecio.Text)
            Cmd.Parameters.Add(prmViPrecio)

            Dim prmViUbicacion As New SqlClient.SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            prmViUbicacion.Value = TxtUbicacion.Text
            Cmd.Parameters.Add(prmViUbicacion)

            Dim prmViNotas As New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 200)
            prmViNotas.Value = TxtNotas.Text
            Cmd.Parameters.Add(prmViNotas)

            Dim prmPdescuento As New SqlClient.SqlParameter("@pdescuento", SqlDbType.Money)
            prmPdescuento.Value = CDbl(txtDesc.Text)
            Cmd.Parameters.Add(prmPdescuento)

            Dim prmTotal As New SqlClient.SqlParameter("@total", SqlDbType.Money)
            prmTotal.Value = CDbl(txtTotal.Text)
            Cmd.Parameters.Add(prmTotal)

            Dim prmTerreno As New SqlClient.SqlParameter("@terreno", SqlDbType.VarChar, 20)
            prmTerreno.Value = txtTerreno.Text
            Cmd.Parameters.Add(prmTerreno)

            Dim prmConstruido As New SqlClient.SqlParameter("@construido", SqlDbType.VarChar, 20)
            prmConstruido.Value = txtconstruido.Text
            Cmd.Parameters.Add(prmConstruido)

            Dim prmUsuario_ As New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
            prmUsuario_.Value = VELTEVIK_Usuario
            Cmd.Parameters.Add(prmUsuario_)

            Dim prmViError As New SqlClient.SqlParameter("@NroError", SqlDbType.Int)

            ' The error output is attached only for "Admin" and "Cotizacion", case ignored; for
            ' the other modules prmViError is never added to the command.
            If (xIdTipoDesde = "Admin") Then
                prmViError.Direction = ParameterDirection.Output
                'Add the Parameter to the Parameter collection of the Command Object 
                Cmd.Parameters.Add(prmViError)

            End If

            If (xIdTipoDesde = "Cotizacion") Then
                prmViError.Direction = ParameterDirection.Output
                'Add the Parameter to the Parameter collection of the Command Object 
                Cmd.Parameters.Add(prmViError)

            End If

            Cmd.ExecuteReader()
            Cierra_Coneccion()

            ' Where the parameter was not added its Value stays Nothing, which CType turns into 0,
            ' so no warning shows. Only 1 gets a message, and the form closes whatever the value.
            ErrorM = CType(prmViError.Value, Integer)
            If ErrorM = 1 Then
                MsgBox("Uno de los productos ya se encuentra en otro Admin.")
            End If
            Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saving goes ahead only with a unit code and, when the unit has a cap, a discount not above
    ''' it. With a cap of 5 and a discount of 7 the message shows, the discount becomes "5" and
    ''' nothing is saved until Save is pressed again.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        If TxtCodProd.Text = "" Then
            MsgBox("Codigo no valido.")
            Return
        End If

        If TopeDescProducto > 0 Then
            ' AndAlso keeps CDbl from running on a blank or non-numeric discount, so it skips this
            ' check instead of throwing, and Grabar then shows the conversion error.
            If IsNumeric(txtDesc.Text) AndAlso CDbl(txtDesc.Text) > TopeDescProducto Then
                MsgBox("Descuento mayor al tope permitido para el Producto")
                txtDesc.Text = TopeDescProducto
                Return
            End If
        End If

        Grabar()

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
    End Sub

    ''' <summary>
    ''' Opens FormVIProductosProyectoB as a picker. The VELTEVIK_ variables set below are its
    ''' inputs, and on return it leaves the chosen unit's values in the VELTEVIK_varstr and
    ''' VELTEVIK_varnum variables.
    ''' </summary>
    Private Sub ButtonAyudaProd_Click(sender As Object, e As EventArgs) Handles ButtonAyudaProd.Click
        Dim Ayuda As New FormVIProductosProyectoB
        VELTEVIK_AccionActual = MOD_AccionActual
        ' Passes the header id of this line to the picker.
        VELTEVIK_LlaveActual2 = TxtIdClave.Text
        VELTEVIK_LlaveActual3 = "No"
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual6 = ""
        ' Cleared so that an empty VELTEVIK_varstr2 after the dialog means no unit was picked.
        VELTEVIK_varstr2 = ""
        Ayuda.ShowDialog()
        If Not VELTEVIK_varstr2 = "" Then
            TxtCodProd.Text = VELTEVIK_varstr2
            TxtNombreProd.Text = VELTEVIK_varstr3
            TxtUniProd.Text = VELTEVIK_varstr4
            TxtPrecio.Text = VELTEVIK_varnum2
            TxtUbicacion.Text = VELTEVIK_varstr6
            txtTerreno.Text = VELTEVIK_varstr7
            txtconstruido.Text = VELTEVIK_varstr8
            ' VELTEVIK_varnum3 fills both the discount and the cap, so a newly picked unit starts
            ' at its highest allowed discount. NULL gives 0, which also turns the cap check off.
            txtDesc.Text = IIf(System.DBNull.Value.Equals(VELTEVIK_varnum3), 0, VELTEVIK_varnum3)
            TopeDescProducto = IIf(System.DBNull.Value.Equals(VELTEVIK_varnum3), 0, VELTEVIK_varnum3)
            ' Recomputes the total from the new price and discount, and rewrites the price in N2.
            Calculo()
        End If

    End Sub

    Private Sub modificarEstadoProducto()

        Dim campo As String = ""
        Dim xRequeridoerror As Integer = CInt((Val(TxtPrecio.Text) * Val(txtDesc.Text)) / 100)

        Try

            If xIdTipoDesde = "Reserva" Then
                campo = "@idReserva"
            ElseIf xIdTipoDesde = "Promesa" Then
                campo = "@idPromesa"
            ElseIf xIdTipoDesde = "Escritura" Then
                campo = "@idEscritura"
            End If

            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_VIProyectoDet_Modificar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim prmViIdproyecto As New SqlClient.SqlParameter("@idProyecto", SqlDbType.BigInt)
            prmViIdproyecto.Value = VELTEVIK_Proyecto
            Cmd.Parameters.Add(prmViIdproyecto)

            Dim prmViNombreProd As New SqlClient.SqlParameter("@NombreProducto", SqlDbType.VarChar, 100)
            prmViNombreProd.Value = TxtNombreProd.Text
            Cmd.Parameters.Add(prmViNombreProd)

            Dim prmViUnidad As New SqlClient.SqlParameter("@Unidad", SqlDbType.VarChar, 20)
            prmViUnidad.Value = TxtUniProd.Text
            Cmd.Parameters.Add(prmViUnidad)

            Dim prmViprecio As New SqlClient.SqlParameter("@Precio", SqlDbType.Money)
            prmViprecio.Value = Val(TxtPrecio.Text)
            Cmd.Parameters.Add(prmViprecio)

            Dim prmViubicacion As New SqlClient.SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            prmViubicacion.Value = TxtUbicacion.Text
            Cmd.Parameters.Add(prmViubicacion)

            Dim prmViidModulo As New SqlClient.SqlParameter(campo, SqlDbType.BigInt)
            prmViidModulo.Value = Val(VELTEVIK_LlaveActual2)
            Cmd.Parameters.Add(prmViidModulo)

            Dim prmViPdescuento As New SqlClient.SqlParameter("@pdescuento", SqlDbType.Money)
            prmViPdescuento.Value = Val(txtDesc.Text)
            Cmd.Parameters.Add(prmViPdescuento)

            Dim prmViTotal As New SqlClient.SqlParameter("@total", SqlDbType.Money)
            prmViTotal.Value = Val(txtTotal.Text)
            Cmd.Parameters.Add(prmViTotal)

            Cmd.ExecuteReader()
            Cierra_Coneccion()
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the discount or the price recomputes the total, so a typed change shows in txtTotal
    ''' before saving.
    ''' </summary>
    Private Sub txtDesc_Leave(sender As Object, e As EventArgs) Handles txtDesc.Leave
        Calculo()
    End Sub

    ''' <summary>
    ''' total = price - price * discount / 100. For example, 100000 with 5 gives 95000, shown as
    ''' "95,000.00". The discount keeps its decimals, as Grabar saves it. A blank or non-numeric
    ''' price or discount counts as 0.
    ''' </summary>
    Private Sub Calculo()
        ' A formatted price such as "100,000.00" converts back to 100000 in the current culture.
        ' For example, price 80000 and discount 2.5 give 80000 - 80000 * 2.5 / 100 = 78000, shown
        ' as "78,000.00".
        Dim precio As Double = IIf(IsNumeric(TxtPrecio.Text), TxtPrecio.Text, 0)
        Dim valortotal As Double = precio - (precio * IIf(IsNumeric(txtDesc.Text), txtDesc.Text, 0)) / 100
        txtTotal.Text = valortotal.ToString("N2")
        If IsNumeric(txtTotal.Text) Then
            txtTotal.Text = CType(txtTotal.Text, Double).ToString("N2")
        End If
        ' The price is rewritten in N2 as well, so one typed as "80000" shows as "80,000.00" after
        ' leaving the field.
        If IsNumeric(TxtPrecio.Text) Then
            TxtPrecio.Text = CType(TxtPrecio.Text, Double).ToString("N2")
        End If
    End Sub

    ''' <summary>
    ''' Reads the discount cap for the unit code in TxtCodProd within project VELTEVIK_Proyecto. If
    ''' no row matches, TopeDescProducto keeps its previous value, which is 0 on the load path
    ''' because Inicia_campos reset it.
    ''' </summary>
    Private Sub obtenertope()
        Dim Cmd As SqlClient.SqlCommand, tDr As SqlClient.SqlDataReader
        Abre_Coneccion(False)
        Cmd = New SqlClient.SqlCommand
        ' The cap is the Descuento of the project's unit whose code is in TxtCodProd.
        Cmd.CommandText = String.Format("SELECT TOP 1 d.Descuento FROM VIProyectoDet d  INNER JOIN VIProyectoCab c on d.IdProy = c.IdDocumento WHERE CodProy=@CodProy AND d.CodProd=@CodProd")
        Cmd.Parameters.AddWithValue("@CodProy", If(VELTEVIK_Proyecto, ""))
        Cmd.Parameters.AddWithValue("@CodProd", TxtCodProd.Text)
        Cmd.Connection = Conn
        tDr = Cmd.ExecuteReader
        If tDr.Read Then
            ' A NULL Descuento becomes 0, which means no cap.
            TopeDescProducto = IIf(System.DBNull.Value.Equals(tDr.Item("Descuento")), 0, tDr.Item("Descuento"))
        End If
        tDr.Close()
        Cierra_Coneccion()

    End Sub

    Private Sub TxtPrecio_Leave(sender As Object, e As EventArgs) Handles TxtPrecio.Leave
        Calculo()
    End Sub
End Class
