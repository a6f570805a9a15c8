' Edits one EPAdelantos row that hangs off an EPAdmin record, with amounts, a currency and
' exchange rates. Load copies the keys and currency from the shared VELTEVIK_ globals into text
' boxes. It then fetches rates, loads the parent Neto as a ceiling, and reads the existing row
' when its key is nonzero. The fields parEmpresa, parDoc and CambioAMonedaEmp are filled by
' calcularcambio and read later by Button6_Click. Saving runs the checks in ButtonGrabar_Click,
' then Grabar writes through a stored procedure and closes the form.
Option Compare Text

Public Class FormEEPAdelantoEdit
    Public MOD_AccionActual As String
    Public wcambio As Long
    Public widper As Long
    Public wmoneda As String

    ''' <summary>
    ''' These three fields are declared without a type, so they hold Object; calcularcambio fills
    ''' them from its query and Button6_Click divides by parEmpresa.
    ''' </summary>
    Private parEmpresa = ""
    Private parDoc = ""
    Private CambioAMonedaEmp = ""

    Private Sub FormEEPAdelantoEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEEPAdelantoEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()

    End Sub

    Private Sub FormEEPAdelantoEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The keys and currency go into text boxes first because every later step, including
        ' calcularcambio, reads them from there.
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtIdEPAdelanto.Text = VELTEVIK_LlaveActual

        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual2

        TxtMoneda.Text = VELTEVIK_LlaveActual3

        ' Rates are computed for the picker's current date; Inicia_campos and Llena_Campos may
        ' change that date and recompute them through DTPFecha_ValueChanged.
        calcularcambio()

        Inicia_campos()

        Inicia_Usuario()

        ' TxtMontoAsignacion must be filled here before saving, because Chequea_MontoAsignado
        ' compares the running total against it.
        Llena_DatosContrato()

        Llena_Campos()

    End Sub

    Private Sub Inicia_campos()

        ' If Today differs from the picker's current value, DTPFecha_ValueChanged fires and
        ' calcularcambio runs again for today's date.
        DTPFecha.Value = Today
        TxtDescripcion.Text = ""
        TxtNeto.Text = 0
        LblImp2.Text = VELTEVIK_Alias_IVA
        ' TxtNetoImp starts at 0 so that the Calcula call at the end of Llena_Campos derives it
        ' from TxtNeto.
        TxtNetoImp.Text = 0

    End Sub

    Private Sub Llena_Campos()
        Dim Ds As New DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim Rec As SqlClient.SqlDataReader

        ' Val of a blank or non-numeric key gives 0, so a new record skips the read and only runs
        ' Calcula.
        If Not (Val(TxtIdEPAdelanto.Text) = 0) Then

            Abre_Coneccion(False)

            cmd = New SqlClient.SqlCommand

            cmd.CommandText = String.Format("exec TORVEREX_epadelantos_editar @IdEPAdelanto")
            cmd.Parameters.AddWithValue("@IdEPAdelanto", TxtIdEPAdelanto.Text)
            cmd.Connection = Conn
            Rec = cmd.ExecuteReader
            Dim Fecha As Object = Nothing
            If Rec.Read = True Then
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(Rec.Item("Descripcion")), "", Rec.Item("Descripcion"))
                ' The stored date is applied once the reader and connection are closed.
                Fecha = IIf(DBNull.Value.Equals(Rec.Item("Fecha")), "01/01/1900", Rec.Item("Fecha"))
                TxtNeto.Text = IIf(DBNull.Value.Equals(Rec.Item("Neto")), "", Rec.Item("Neto"))
                ' A missing Moneda becomes 0 and a missing Cambio becomes 0, which formats to zero
                ' at the next lines.
                TxtMoneda.Text = IIf(DBNull.Value.Equals(Rec.Item("Moneda")), 0, Rec.Item("Moneda"))
                TxtCambio.Text = IIf(DBNull.Value.Equals(Rec.Item("Cambio")), 0, Rec.Item("Cambio"))
                TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(Rec.Item("CambioAMonedaEmp")), "", Rec.Item("CambioAMonedaEmp"))

                ' The values are reformatted under the current culture, for example Neto 1234.5
                ' becomes "1,234.50" with N2 where the group separator is a comma, and rates get
                ' ten decimals.
                TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N10")
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            End If

            Rec.Close()

            Cierra_Coneccion()

            If Fecha IsNot Nothing Then
                ' Setting the date fires DTPFecha_ValueChanged, which reruns calcularcambio for
                ' the stored date. The stored Cambio and CambioAMonedaEmp are put back afterwards,
                ' so they overwrite the rates it loads.
                Dim Cambio As String = TxtCambio.Text
                Dim CambioEmp As String = TxtCambioAMonedaEmp.Text
                DTPFecha.Value = Fecha
                TxtCambio.Text = Cambio
                TxtCambioAMonedaEmp.Text = CambioEmp
            End If

        End If

        ' Calcula runs for both new and existing records; with TxtNetoImp at 0 it recomputes the
        ' tax-inclusive amount from TxtNeto.
        Calcula()

    End Sub

    ''' <summary>
    ''' Reads the parent's Neto into TxtMontoAsignacion; if no row comes back the box keeps its
    ''' previous text, and a null gives "", which ButtonGrabar_Click turns into 0.
    ''' </summary>
    Private Sub Llena_DatosContrato()
        Dim Ds As New DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim Rec As SqlClient.SqlDataReader

        Abre_Coneccion(False)
        cmd = New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_epadmincabeza_Editar @IdEPAdmin")
        cmd.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        cmd.Connection = Conn
        Rec = cmd.ExecuteReader
        If Rec.Read = True Then
            TxtMontoAsignacion.Text = IIf(DBNull.Value.Equals(Rec.Item("Neto")), "", Rec.Item("Neto"))
        End If
        Rec.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' Non-numeric amounts are forced to 0 before the limit check so the CDbl calls in
        ' Chequea_MontoAsignado do not fail on text.
        If Not IsNumeric(TxtMontoAsignacion.Text) Then
            TxtMontoAsignacion.Text = 0
        End If

        If Not IsNumeric(TxtNeto.Text) Then
            TxtNeto.Text = 0
        End If

        ' Example: other advances total 700, TxtNeto is 400 and the assignment is 1000, so 1100
        ' exceeds 1000 and the save stops here.
        If Not Chequea_MontoAsignado() Then
            MsgBox("Suma de Adelantos no puede ser mayor que el monto de la asignación.")
            Exit Sub
        End If

        If TxtDescripcion.Text = "" Then
            MsgBox("Debe agregar Descripcion.")
            Exit Sub
        End If

        If IsNumeric(TxtNeto.Text) Then

            If CDbl(TxtNeto.Text) = 0 Then
                MsgBox("Debe agregar Valoe Neto valido distinta de 0.")
                Exit Sub
            End If

        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If

        Grabar()

    End Sub

    Private Sub Grabar()
        Dim cmd As SqlClient.SqlCommand
        Dim Rec As SqlClient.SqlDataReader = Nothing
        Try

            Abre_Coneccion(False)

            cmd = New SqlClient.SqlCommand("TORVEREX_epadelantos_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim par_IdEPAdelanto As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdEPAdelanto", SqlDbType.BigInt)
            ' A new record sends 0 as its key.
            par_IdEPAdelanto.Value = Val(TxtIdEPAdelanto.Text)
            cmd.Parameters.Add(par_IdEPAdelanto)

            Dim par_IdEPAdmin As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdEPAdmin", SqlDbType.BigInt)
            par_IdEPAdmin.Value = Val(TxtIdEPAdmin.Text)
            cmd.Parameters.Add(par_IdEPAdmin)

            Dim par_Fecha As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            par_Fecha.Value = DTPFecha.Value
            cmd.Parameters.Add(par_Fecha)

            Dim par_Descripcion As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 50)
            par_Descripcion.Value = TxtDescripcion.Text
            cmd.Parameters.Add(par_Descripcion)

            Dim par_Neto As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Neto", SqlDbType.Money)
            par_Neto.Value = CDbl(TxtNeto.Text)
            cmd.Parameters.Add(par_Neto)

            Dim par_Moneda As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Moneda", SqlDbType.VarChar, 20)
            par_Moneda.Value = TxtMoneda.Text
            cmd.Parameters.Add(par_Moneda)

            Dim par_Cambio As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Cambio", SqlDbType.Money)
            ' If the rate panel was left open and TxtCambio is still blank, CDbl throws here and
            ' the Catch block reports it without saving.
            par_Cambio.Value = CDbl(TxtCambio.Text)
            cmd.Parameters.Add(par_Cambio)

            Dim par_TxtCambioAMonedaEmp As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
            ' @CambioAMonedaEmp is sent from TxtCambioAMonedaEmp.
            ' calcularcambio, Button6 or Llena_Campos must have filled it before saving.
            par_TxtCambioAMonedaEmp.Value = CDbl(TxtCambioAMonedaEmp.Text)
            cmd.Parameters.Add(par_TxtCambioAMonedaEmp)


            Dim par_IdEPAdelantoAct As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdEPAdelantoAct", SqlDbType.BigInt)
            par_IdEPAdelantoAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(par_IdEPAdelantoAct)

            ' With a SqlDataReader, output parameters are only filled once the reader is closed.
            ' That is why the reader is closed before the output value is read.
            Rec = cmd.ExecuteReader()

            Rec.Close()

            Cierra_Coneccion()

            ' The output key is read only after Rec.Close, as the comment above explains; closing
            ' the form then runs ClearMemory through FormClosing.
            TxtIdEPAdelanto.Text = par_IdEPAdelantoAct.Value

            Me.Close()

        Catch ex As Exception

            ' On any failure the reader and connection are released and the full exception text is
            ' shown; the form stays open with its entries.
            If Rec IsNot Nothing AndAlso Not Rec.IsClosed Then Rec.Close()
            Cierra_Coneccion()

            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub Inicia_Usuario()

        ' When Valida_Usuario returns False for these arguments only the save button is disabled,
        ' so the fields can still be viewed and edited.
        If Not Valida_Usuario("F18", 3) Then
            ButtonGrabar.Enabled = False
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormA As New FormAAyuda
        ' VELTEVIK_LlaveActual is overwritten with the form name before the help form opens.
        VELTEVIK_LlaveActual = "FormEEPAdelantoEdit"
        FormA.Show()
    End Sub

    Private Sub calcularcambio()
        Dim Rec As SqlClient.SqlDataReader
        Dim Cmand As SqlClient.SqlCommand

        ' With no currency, no query runs and TxtCambio is set to 1, leaving the other rate boxes
        ' unchanged.
        If TxtMoneda.Text <> "" Then

            Abre_Coneccion(False)

            Cmand = New SqlClient.SqlCommand
            Cmand.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha")
            Cmand.Parameters.AddWithValue("@Cliente", CStr(VELTEVIK_Cliente))
            Cmand.Parameters.AddWithValue("@Empresa", CStr(VELTEVIK_Empresa))
            Cmand.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' The date is sent as short-date text, so its format follows the current culture.
            Cmand.Parameters.AddWithValue("@Fecha", DTPFecha.Value.ToShortDateString().ToString())
            Cmand.Connection = Conn
            Rec = Cmand.ExecuteReader


            ' If no row comes back, the three fields keep the values from the previous call.
            If Rec.Read = True Then

                parEmpresa = IIf(DBNull.Value.Equals(Rec.Item("parEmpresa")), "", Rec.Item("parEmpresa"))
                parDoc = IIf(DBNull.Value.Equals(Rec.Item("parDoc")), "", Rec.Item("parDoc"))
                ' The column is read as CombioAMonedaEmp, and its text is stored in the
                ' CambioAMonedaEmp field.
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(Rec.Item("CombioAMonedaEmp")), "", Rec.Item("CombioAMonedaEmp"))

            End If

            Rec.Close()

            Cierra_Coneccion()

            ' A negative or blank value shows PanelParidadDoc so the user types the rate by hand.
            ' Otherwise the rates come from parDoc and CambioAMonedaEmp.
            If Convert.ToString(CambioAMonedaEmp) = "" OrElse Val(CambioAMonedaEmp) < 0 Then
                txtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                ' Example: parDoc 3.75 gives TxtCambio "3.75000000" and txtParidad "3.750000",
                ' with TxtCambioAMonedaEmp formatted to ten decimals.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                txtParidad.Text = CDbl(parDoc)
                txtParidad.Text = CDbl(txtParidad.Text).ToString("N6")
                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")

            End If

        Else
            TxtCambio.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Accepts the hand-typed rate from the panel: the company rate is the typed rate divided by
    ''' parEmpresa from the last calcularcambio call.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click

        If Not IsNumeric(txtParidad.Text) Then
            System.Windows.Forms.MessageBox.Show("Ingrese valores numéricos")
            Exit Sub
        End If
        ' Example: txtParidad 3.8 and parEmpresa 0.95 give TxtCambioAMonedaEmp "4.00000000", while
        ' TxtCambio takes 3.8 as "3.80000000".
        TxtCambioAMonedaEmp.Text = (CDbl(txtParidad.Text) / CDbl(parEmpresa)).ToString("N8")
        TxtCambio.Text = CDbl(txtParidad.Text).ToString("N8")
        PanelParidadDoc.Visible = False
    End Sub

    ''' <summary>
    ''' This also fires when code sets the date, in Inicia_campos and Llena_Campos, not only when
    ''' the user picks one.
    ''' </summary>
    Private Sub DTPFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFecha.ValueChanged
        calcularcambio()
    End Sub

    ''' <summary>
    ''' Returns False when the other advances of the same EPAdmin plus this one's TxtNeto exceed
    ''' TxtMontoAsignacion; a total exactly equal to the limit passes.
    ''' </summary>
    Private Function Chequea_MontoAsignado() As Boolean
        Dim Cmd As SqlClient.SqlCommand
        Dim Rec As SqlClient.SqlDataReader
        Dim LaSuma As Double = 0

        Abre_Coneccion(False)

        Cmd = New SqlClient.SqlCommand

        ' Excluding the current IdEPAdelanto keeps an edited record's old amount out of the sum,
        ' so only the on-screen amount counts for it.
        Cmd.CommandText = String.Format("Select Sum(Neto) Neto from EPAdelantos where IDEPAdmin=@IdEPAdmin" _
                          & " and IdEPAdelanto<>@IdEPAdelanto")
        Cmd.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Cmd.Parameters.AddWithValue("@IdEPAdelanto", TxtIdEPAdelanto.Text)

        Cmd.Connection = Conn

        Rec = Cmd.ExecuteReader

        If Rec.Read = True Then
            ' With no other advances Sum returns null, which is treated as 0, so the total is just
            ' TxtNeto.
            LaSuma = IIf(DBNull.Value.Equals(Rec.Item("Neto")), 0, Rec.Item("Neto")) + CDbl(TxtNeto.Text)
        End If

        Rec.Close()

        Cierra_Coneccion()

        If LaSuma > CDbl(TxtMontoAsignacion.Text) Then
            Return False
        End If

        Return True

    End Function

    Private Sub TxtNeto_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNeto.LostFocus
        ' Zeroing TxtNetoImp makes Calcula treat TxtNeto as the source and recompute the
        ' tax-inclusive amount.
        TxtNetoImp.Text = 0
        Calcula()
    End Sub

    Private Sub TxtNetoImp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetoImp.LostFocus
        ' A nonzero TxtNetoImp makes Calcula work backwards and overwrite TxtNeto.
        Calcula()
    End Sub

    Private Sub Calcula()
        ' A blank, non-numeric or zero TxtNetoImp means derive it from TxtNeto with mode 1;
        ' otherwise TxtNeto is derived from TxtNetoImp with mode 2.
        If Not IsNumeric(TxtNetoImp.Text) OrElse CDbl(TxtNetoImp.Text) = 0 Then
            TxtNetoImp.Text = MontoConIGV(TxtNeto.Text, 0, 1, 0)
        Else
            TxtNeto.Text = MontoConIGV(TxtNetoImp.Text, 0, 2, 0)
        End If
    End Sub

End Class
