' Shows and saves one person's customer credit terms: payment form, customer and insurance type,
' insurance date and state, assigned credit line, due days, seller, available credit and overdue
' days. On load it takes the person id and rut from shared globals, resets the fields, applies the
' user's edit permission and reads the stored record. It then recomputes available credit and
' overdue days from an accounting query. Lookup buttons open a shared glossary dialog and exchange
' the chosen value through global variables. Saving checks the fields, sends every value to a
' stored procedure and closes the form once that call succeeds.
Option Compare Text
Option Explicit On
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Public Class FormEPersonaCreditoCliente
    Public mod_rut As String

    Private Sub FormEPersonasProv_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormEPersonasProv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    ''' <summary>
    ''' The order matters: idper and mod_rut must be set before the two queries that use them, and
    ''' the resets in Inicia_campos must run before Llena_Campos fills the stored values.
    ''' Llena_Credito_Disp runs last because it reads the credit line and due days that Llena_Campos
    ''' loaded.
    ''' </summary>
    Private Sub FormEPersonasProv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        idper.Text = VELTEVIK_LlaveActual2
        mod_rut = VELTEVIK_LlaveActual3
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
        Llena_Credito_Disp()
    End Sub

    ''' <summary>
    ''' Gives every field a default, so a person with no stored credit row shows empty texts and
    ''' zeros.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtFormaPago.Text = ""
        TxtDiaVcto.Text = 0
        TxtVendedor.Text = ""
        ' One permission check decides whether the payment form, due days and seller boxes and the
        ' three lookup buttons named here can be used.
        Dim edita As Boolean = Valida_Usuario("B1", 3)
        TxtFormaPago.Enabled = edita
        TxtDiaVcto.Enabled = edita
        TxtVendedor.Enabled = edita

        ButtonAyudaBanco.Enabled = edita
        ButtonAyudaFPago.Enabled = edita
        ButtonAyudaOPago.Enabled = edita

        ' Numeric defaults of 0 keep the later CDbl and Val conversions working when no row is
        ' loaded.
        TxtCrDisponible.Text = 0
        TxtDiasMora.Text = 0
        txtLineaCrAsignada.Text = 0
        TxtDiaVcto.Text = 0
    End Sub

    ''' <summary>
    ''' Reads the stored credit record for idper through a stored procedure. Only the first row is
    ''' used. If none comes back, the fields keep the defaults from Inicia_campos.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim rs As DataSet
        Dim Sql As String
        Dim Comm As SqlCommand
        Dim Reader As SqlDataReader
        rs = New DataSet
        Abre_Coneccion()


        Comm = New SqlCommand

        Comm.CommandText = "exec TORVEREX_mpersonasCredito_Editar @idper"
        Comm.Parameters.AddWithValue("@idper", idper.Text)

        Comm.Connection = Conn
        Try
            Reader = Comm.ExecuteReader
            If Reader.Read Then
                ' Null text columns become "" and null numeric columns become "0", so the numeric
                ' conversions below never see an empty string.
                TxtFormaPago.Text = IIf(DBNull.Value.Equals(Reader("FormaDePago")), "", Reader("FormaDePago"))
                TxtTipoCliente.Text = IIf(DBNull.Value.Equals(Reader("TipoCliente")), "", Reader("TipoCliente"))
                TxtTipoSeguro.Text = IIf(DBNull.Value.Equals(Reader("TipoSeguro")), "", Reader("TipoSeguro"))

                ' A null insurance date leaves the date picker at its current value.
                If Not DBNull.Value.Equals(Reader("FEchaSeguro")) Then
                    DTPDesde.Value = Reader("FEchaSeguro")
                End If
                txtEstadoSeguro.Text = IIf(DBNull.Value.Equals(Reader("EstadoSeguro")), "", Reader("EstadoSeguro"))
                txtLineaCrAsignada.Text = IIf(DBNull.Value.Equals(Reader("LinCRAsignada")), "0", Reader("LinCRAsignada"))
                TxtDiaVcto.Text = IIf(DBNull.Value.Equals(Reader("DiasVcto")), "0", Reader("DiasVcto"))
                TxtVendedor.Text = IIf(DBNull.Value.Equals(Reader("vendedor")), "", Reader("vendedor"))

                TxtCrDisponible.Text = IIf(DBNull.Value.Equals(Reader("CreditoDisponible")), "0", Reader("CreditoDisponible"))
                TxtDiasMora.Text = IIf(DBNull.Value.Equals(Reader("DiasMora")), "0", Reader("DiasMora"))
                ' Val keeps only a leading number, so "30" stays 30 and text that does not start
                ' with a digit becomes 0.
                TxtDiaVcto.Text = Val(TxtDiaVcto.Text)
                TxtDiasMora.Text = Val(TxtDiasMora.Text)

                ' Amounts are shown with group separators and no decimals, for example 1500000
                ' becomes "1,500,000" where the culture uses commas. Grabar turns them back into
                ' numbers with CDbl.
                txtLineaCrAsignada.Text = CDbl(txtLineaCrAsignada.Text).ToString("N0")

                TxtCrDisponible.Text = CDbl(TxtCrDisponible.Text).ToString("N0")

            End If
        Finally
            ' Reader is still Nothing if ExecuteReader threw. The Finally block closes the
            ' connection in either case and lets the exception go on to the caller.
            If Reader IsNot Nothing Then Reader.Close()

            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Sends all field values to the save procedure as typed parameters, so the text boxes must
    ''' already hold convertible values. ButtonGrabar_Click checks that first.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion()
            'Grabo encabezado
            Dim Comm As New SqlCommand("TORVEREX_mpersonas_GrabarCrdito", Conn)
            Comm.CommandType = CommandType.StoredProcedure
            '@idper bigint ,@formapago varchar(40),@tipoCliente varchar(15),@tipoSeguro varchar (15) ,@fechaSeguro date ,@estadoSeguro varchar(10)

            Dim ParProducto1 As New SqlParameter("@idper", SqlDbType.BigInt)
            ' The text is converted to bigint when the command runs, so a non-numeric id fails
            ' there and lands in the Catch.
            ParProducto1.Value = idper.Text
            Comm.Parameters.Add(ParProducto1)

            Dim ParProducto1a As New SqlParameter("@formapago", SqlDbType.VarChar, 40)
            ParProducto1a.Value = TxtFormaPago.Text
            Comm.Parameters.Add(ParProducto1a)

            Dim ParProducto1b As New SqlParameter("@tipoCliente", SqlDbType.VarChar, 15)
            ParProducto1b.Value = TxtTipoCliente.Text
            Comm.Parameters.Add(ParProducto1b)

            Dim ParProducto1c As New SqlParameter("@tipoSeguro", SqlDbType.VarChar, 15)
            ParProducto1c.Value = TxtTipoSeguro.Text
            Comm.Parameters.Add(ParProducto1c)

            Dim ParProducto1d As New SqlParameter("@fechaSeguro", SqlDbType.Date)
            ParProducto1d.Value = DTPDesde.Value
            Comm.Parameters.Add(ParProducto1d)

            Dim ParProducto1e As New SqlParameter("@estadoSeguro", SqlDbType.VarChar, 10)
            ParProducto1e.Value = txtEstadoSeguro.Text
            Comm.Parameters.Add(ParProducto1e)

            Dim ParProducto1j As New SqlParameter("@lineaCredAsig", SqlDbType.Money)
            ' CDbl reads the formatted display text back into a number, for example "1,500,000"
            ' gives 1500000.
            ParProducto1j.Value = CDbl(txtLineaCrAsignada.Text)
            Comm.Parameters.Add(ParProducto1j)

            Dim ParProducto1i As New SqlParameter("@diasVecto", SqlDbType.Int)
            ParProducto1i.Value = Val(TxtDiaVcto.Text)
            Comm.Parameters.Add(ParProducto1i)

            Dim ParProducto1h As New SqlParameter("@vendedor", SqlDbType.VarChar, 40)
            ParProducto1h.Value = TxtVendedor.Text
            Comm.Parameters.Add(ParProducto1h)

            Dim ParProducto1f As New SqlParameter("@creditoDisp", SqlDbType.Money)
            ParProducto1f.Value = CDbl(TxtCrDisponible.Text)
            Comm.Parameters.Add(ParProducto1f)

            Dim ParProducto1g As New SqlParameter("@diasMora", SqlDbType.Int)
            ParProducto1g.Value = Val(TxtDiasMora.Text)
            Comm.Parameters.Add(ParProducto1g)

            Dim Reader As SqlDataReader
            ' The connection closes and the form closes only when the procedure call did not
            ' throw.
            Reader = Comm.ExecuteReader
            Cierra_Coneccion()
            Me.Close()

        Catch ex As System.Exception
            ' The full exception text is shown. The form stays open, so the user can correct
            ' values and save again.
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Each check runs on its own and shows its own message. An empty seller and an empty insurance
    ''' state together give two messages and no save.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        Dim camposOK As Boolean = True

        If TxtFormaPago.Text = "" Then
            MsgBox("Seleccione forma de pago.")
            camposOK = False
        End If

        If TxtTipoCliente.Text = "" Then
            MsgBox("Seleccione tipo cliente.")
            camposOK = False
        End If

        If TxtTipoSeguro.Text = "" Then
            MsgBox("Seleccione tipo seguro.")
            camposOK = False
        End If

        If txtEstadoSeguro.Text = "" Then
            MsgBox("Seleccione estado de seguro.")
            camposOK = False
        End If

        If txtLineaCrAsignada.Text = "" Then
            MsgBox("Seleccione linea de credito asignada.")
            camposOK = False
        End If

        If TxtDiaVcto.Text = "" Then
            MsgBox("Seleccione dias vencimiento.")
            camposOK = False
        End If


        If TxtVendedor.Text = "" Then
            MsgBox("Seleccione vendedor.")
            camposOK = False
        End If

        If TxtCrDisponible.Text = "" Then
            MsgBox("Seleccione credito disponible.")
            camposOK = False
        End If

        If TxtDiasMora.Text = "" Then
            MsgBox("Seleccione dia de mora.")
            camposOK = False
        End If

        ' The amounts must also be numeric, because Grabar converts them with CDbl.
        If Not IsNumeric(TxtCrDisponible.Text) Then
            MsgBox("cantidad de credito es invalido.")
            camposOK = False
        End If

        If Not IsNumeric(txtLineaCrAsignada.Text) Then
            MsgBox("cantidad de linea de credito es invalida.")
            camposOK = False
        End If

        If camposOK = True Then
            ' A saved form closes; one that failed keeps what was typed.
            Grabar()
        End If

    End Sub



    ''' <summary>
    ''' Every lookup button follows the same pattern. It clears VELTEVIK_varstr1, sets the glossary
    ''' key and the "Seleccionar" action in the globals, then copies the result back. If the dialog
    ''' leaves VELTEVIK_varstr1 unset, the field becomes empty instead of keeping a stale value from
    ''' an earlier lookup.
    ''' </summary>
    Private Sub ButtonAyudaFPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFPago.Click
        Dim formulario As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the dialog closes, so the global is read only after the
        ' selection is made.
        formulario.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaOPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaOPago.Click
        Dim formulario As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 54
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' Fills the customer type field.
        TxtTipoCliente.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBanco.Click
        Dim formulario As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 58
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' Fills the insurance type field.
        TxtTipoSeguro.Text = VELTEVIK_varstr1
    End Sub


    ''' <summary>
    ''' Uses the same permission check as Inicia_campos. Without it, the loaded values can be viewed
    ''' but not saved.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If Valida_Usuario("B1", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub TxtRutRLegal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        ' The help form opens modeless and is keyed by this string through the shared global.
        VELTEVIK_LlaveActual = "FormEPersonasProv"
        formulario.Show()
    End Sub

    Private Sub ButtonAyudaEstadoSeguro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEstadoSeguro.Click
        Dim formulario As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 56
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' Fills the insurance state field.
        txtEstadoSeguro.Text = VELTEVIK_varstr1
    End Sub

    Private Sub buttonVendedor_Click(sender As Object, e As EventArgs) Handles buttonVendedor.Click
        Dim formulario As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 57
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' Fills the seller field.
        TxtVendedor.Text = VELTEVIK_varstr1
    End Sub
    ''' <summary>
    ''' Asks accounting for the person's credit position in the current company and year. It reads
    ''' the first row and recomputes available credit from the assigned line. It also fills due days
    ''' and overdue days and then reformats the amounts.
    ''' </summary>
    Private Sub Llena_Credito_Disp()
        Dim rs As DataSet
        Dim Sql As String
        Dim Comm As SqlCommand
        Dim Reader As SqlDataReader
        Dim Haber As Double = 0
        Dim Debe As Double = 0
        Dim Fechavenc As Date = CDate("01/01/1900")
        Dim TipoDoc As String = ""
        Dim NroDoc As Long = 0
        Dim Vencimiento As Long = 0
        Dim DiasMora As Long = 0

        rs = New DataSet
        Abre_Coneccion()

        Comm = New SqlCommand

        Comm.CommandText = "exec TORVEREX_contAnalisisCuenta_CreditoCliente @cliente,@empresa,@anio,@rut"
        ' Appending "" sends Nothing globals as empty strings, and only the year of VELTEVIK_Fecha
        ' is passed.
        Comm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Comm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Comm.Parameters.AddWithValue("@anio", Year(VELTEVIK_Fecha))
        Comm.Parameters.AddWithValue("@rut", mod_rut & "")

        Comm.Connection = Conn
        Reader = Comm.ExecuteReader
        If Reader.Read Then
            ' The local Haber holds the net of the Haber and Debe columns, and the local Debe
            ' holds DocSinCont. Null columns count as 0.
            Haber = (IIf(DBNull.Value.Equals(Reader("Haber")), 0, Reader("Haber"))) - (IIf(DBNull.Value.Equals(Reader("Debe")), 0, Reader("Debe")))
            Debe = IIf(DBNull.Value.Equals(Reader("DocSinCont")), 0, Reader("DocSinCont"))

            Fechavenc = IIf(DBNull.Value.Equals(Reader("FechaVenc")), "01/01/1900", Reader("FechaVenc"))
            TipoDoc = IIf(DBNull.Value.Equals(Reader("TipoDoc")), "", Reader("TipoDoc"))
            NroDoc = IIf(DBNull.Value.Equals(Reader("NroDoc")), 0, Reader("NroDoc"))
            Vencimiento = IIf(DBNull.Value.Equals(Reader("DiasVcto")), 0, Reader("DiasVcto"))
            DiasMora = IIf(DBNull.Value.Equals(Reader("Diasmora")), 0, Reader("Diasmora"))
        End If
        Reader.Close()
        Cierra_Coneccion()
        ' Available credit is the assigned line minus DocSinCont plus the net balance. For
        ' example, a line of 1,000,000 with DocSinCont 200,000, Haber 500,000 and Debe 450,000
        ' gives 1,000,000 − 200,000 + 50,000 = 850,000.
        TxtCrDisponible.Text = (txtLineaCrAsignada.Text) - Debe + Haber

        ' This replaces the overdue days loaded by Llena_Campos. If no row comes back, they become
        ' 0. Due days come from accounting only when no stored value was loaded.
        If Val(TxtDiaVcto.Text) = 0 Then TxtDiaVcto.Text = Vencimiento
        TxtDiasMora.Text = DiasMora


        ' Both amounts are formatted again, because the lines above replaced the available credit
        ' with an unformatted number.
        txtLineaCrAsignada.Text = CDbl(txtLineaCrAsignada.Text).ToString("N0")
        TxtCrDisponible.Text = CDbl(TxtCrDisponible.Text).ToString("N0")

    End Sub

End Class
