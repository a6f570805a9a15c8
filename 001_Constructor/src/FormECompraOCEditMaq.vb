' Lets the user edit the billing conditions of one machinery line of a purchase order: minimum
' type, billing period, minimum quantity and five Si/No charge flags. On load it copies the detail
' and header keys from shared globals into text boxes, fills the combos with defaults, and then,
' if a detail key is present, overwrites those defaults with the row read through a stored
' procedure. Saving sends every field to a second stored procedure and closes the form only when
' that call succeeds. Inicia_campos must run before Llena_Campos so that stored values replace the
' defaults rather than the reverse.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Drawing.Printing
Public Class FormECompraOCEditMaq
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual when the form loads.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public wcambio, widocabeza, widper As Long
    Public wmoneda As String
    Public xcantmax As Double
    Public xcomprafp, xmodoOC As String
    Private Sub FormECompraOCEditMaq_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormECompraOCEditMaqt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the close that follows a successful save.
        ClearMemory()
    End Sub
    Private Sub FormECompraOCEditMaq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The text boxes hold the keys for the rest of the form: Llena_Campos reads the detail key
        ' and Grabar sends both keys.
        TxtIdODetalle.Text = VELTEVIK_LlaveActual
        TxtIdOCabeza.Text = VELTEVIK_LlaveActual2
        Inicia_campos()
        Llena_Campos()
    End Sub
    Private Sub Inicia_campos()
        TxtCantMinimo.Text = CStr(0)

        ComboPeriodoFac.Items.Clear()
        ComboPeriodoFac.Items.Add(aPeriodoFac(0))
        ComboPeriodoFac.Items.Add(aPeriodoFac(1))
        ComboPeriodoFac.Items.Add(aPeriodoFac(2))
        ' Index 2 selects the third of the three entries just added.
        ComboPeriodoFac.SelectedIndex = 2

        ComboTipoMinimo.Items.Clear()
        ComboTipoMinimo.Items.Add(aTipoMinimo(0))
        ComboTipoMinimo.Items.Add(aTipoMinimo(1))
        ComboTipoMinimo.Items.Add(aTipoMinimo(2))
        ComboTipoMinimo.SelectedIndex = 2

        ComboCCombustible.Items.Clear()
        ComboCCombustible.Items.Add("Si")
        ComboCCombustible.Items.Add("No")
        ' Each flag starts as "No", and Llena_Campos may replace it.
        ComboCCombustible.Text = "No"

        ComboCMovilizacion.Items.Clear()
        ComboCMovilizacion.Items.Add("Si")
        ComboCMovilizacion.Items.Add("No")
        ComboCMovilizacion.Text = "No"

        ComboCFlete.Items.Clear()
        ComboCFlete.Items.Add("Si")
        ComboCFlete.Items.Add("No")
        ComboCFlete.Text = "No"

        ComboCAlojamiento.Items.Clear()
        ComboCAlojamiento.Items.Add("Si")
        ComboCAlojamiento.Items.Add("No")
        ComboCAlojamiento.Text = "No"

        ComboCColacion.Items.Clear()
        ComboCColacion.Items.Add("Si")
        ComboCColacion.Items.Add("No")
        ComboCColacion.Text = "No"
    End Sub
    Private Sub Llena_Campos()
        Dim myCommand As SqlCommand
        Dim myreader As SqlDataReader
        Dim Ds As New DataSet
        ' Val yields 0 for an empty key or for text that does not begin with a number, so in that
        ' case no row is read and the defaults stay.
        If Val(TxtIdODetalle.Text) <> 0 Then
            Call Abre_Coneccion(False)
            myCommand = New SqlCommand
            myCommand.CommandText = "exec TORVEREX_compocdetMaq_editar @IdODetalle"
            myCommand.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = Val(TxtIdODetalle.Text)
            myCommand.Connection = Conn
            myreader = myCommand.ExecuteReader
            ' Only the first returned row is used; if no row comes back, the defaults remain.
            If myreader.Read Then
                ' A NULL column becomes an empty string, which blanks the combo instead of keeping
                ' its default.
                ComboTipoMinimo.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("TipoMinimo")), "", myreader.Item("TipoMinimo")))
                ComboPeriodoFac.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("PeriodoFac")), "", myreader.Item("PeriodoFac")))
                ComboCCombustible.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("CCombustible")), "", myreader.Item("CCombustible")))
                ComboCMovilizacion.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("CMovilizacion")), "", myreader.Item("CMovilizacion")))
                ComboCFlete.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("CFlete")), "", myreader.Item("CFlete")))
                ComboCAlojamiento.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("CAlojamiento")), "", myreader.Item("CAlojamiento")))
                ComboCColacion.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("CColacion")), "", myreader.Item("CColacion")))
                TxtCantMinimo.Text = CStr(IIf(System.DBNull.Value.Equals(myreader.Item("CantMinimo")), "", myreader.Item("CantMinimo")))
                ' Reformats the amount with two decimals and group separators, e.g. 1500 becomes
                ' "1,500.00" under an en-US culture.
                If IsNumeric(TxtCantMinimo.Text) Then
                    TxtCantMinimo.Text = CDbl(TxtCantMinimo.Text).ToString("N2")
                End If
            End If
            myreader.Close()
            Call Cierra_Coneccion()
        End If
    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub
    Private Sub Grabar()
        Try
            Call Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_compocdetMaq_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            Dim ParamIdODetalle As New SqlParameter("@IdODetalle", SqlDbType.BigInt)
            ' A new line with key 0 sends 0 as the detail id.
            ParamIdODetalle.Value = CDbl(Val(TxtIdODetalle.Text))
            CMD.Parameters.Add(ParamIdODetalle)
            Dim PamIdOCabeza As New SqlParameter("@idocabeza", SqlDbType.BigInt)
            PamIdOCabeza.Value = CDbl(Val(TxtIdOCabeza.Text))
            CMD.Parameters.Add(PamIdOCabeza)
            Dim ParamTipoMinimo As New SqlParameter("@TipoMinimo", SqlDbType.VarChar, 20)
            ParamTipoMinimo.Value = ComboTipoMinimo.Text
            CMD.Parameters.Add(ParamTipoMinimo)
            Dim ParamPeriodoFac As New SqlParameter("@PeriodoFac", SqlDbType.VarChar, 20)
            ParamPeriodoFac.Value = ComboPeriodoFac.Text
            CMD.Parameters.Add(ParamPeriodoFac)
            ' The length of 2 fits the "Si" and "No" values offered by the flag combos.
            Dim ParamCCombustible As New SqlParameter("@CCombustible", SqlDbType.VarChar, 2)
            ParamCCombustible.Value = ComboCCombustible.Text
            CMD.Parameters.Add(ParamCCombustible)
            Dim ParamCMovilizacion As New SqlParameter("@CMovilizacion", SqlDbType.VarChar, 2)
            ParamCMovilizacion.Value = ComboCMovilizacion.Text
            CMD.Parameters.Add(ParamCMovilizacion)
            Dim ParamCFlete As New SqlParameter("@CFlete", SqlDbType.VarChar, 2)
            ParamCFlete.Value = ComboCFlete.Text
            CMD.Parameters.Add(ParamCFlete)
            Dim ParamCAlojamiento As New SqlParameter("@CAlojamiento", SqlDbType.VarChar, 2)
            ParamCAlojamiento.Value = ComboCAlojamiento.Text
            CMD.Parameters.Add(ParamCAlojamiento)
            Dim ParamCColacion As New SqlParameter("@CColacion", SqlDbType.VarChar, 2)
            ParamCColacion.Value = ComboCColacion.Text
            CMD.Parameters.Add(ParamCColacion)
            Dim ParamCantMinimo As New SqlParameter("@CantMinimo", SqlDbType.Money)
            ' CDbl parses the text in the current culture, so "1,500.00" from Llena_Campos turns
            ' back into 1500. Empty or non-numeric text throws, and the Catch below handles it.
            ParamCantMinimo.Value = CDbl(TxtCantMinimo.Text)
            CMD.Parameters.Add(ParamCantMinimo)
            CMD.ExecuteReader()
            Call Cierra_Coneccion()
            ' The form closes only when every earlier step succeeded.
            Me.Close()
        Catch ex As Exception
            ' Shows the full exception text, and the form stays open so the user can correct the
            ' fields and save again.
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Dform As New FormAAyuda
        ' Replaces the shared key with this form's name before the help form opens. TxtIdODetalle
        ' still keeps the detail key it received at load.
        VELTEVIK_LlaveActual = "FormECompraOCEditMaq"
        Dform.Show()
    End Sub

End Class
