' Edits one percentage-based remuneration line that belongs to a payroll download. On load it
' reads its keys from the shared VELTEVIK_ variables, clears the fields, fetches the row when an
' id was passed, and sets the controls for view or create mode. Only the percentage can be typed
' in, and typing it recalculates both subtotals from the sums the caller passed. Saving sends
' every field with the id as an input/output parameter and then switches to view mode. Deleting
' asks for confirmation and closes the form. Each database step runs on Conn between
' Abre_Coneccion and Cierra_Coneccion.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemuneraLlssEdit

    Public MOD_AccionActual As String
    Private xIdRemun As Long
    ''' <summary>
    ''' Set once on load and never reloaded. They are the bases for the percentage in
    ''' TxtPorcentaje_TextChanged.
    ''' </summary>
    Private xSumaProy, xSumaReal As Double

    Private Sub FormERemuneraLlssEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemuneraLlssEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller's keys are read before the fields are cleared and loaded.
        ' Slot 1 is the row, slot 2 its payroll download, slots 3 and 4 the projected and real sums the
        ' percentage applies to.
        TxtIdRemunLlss.Text = Val(VELTEVIK_LlaveActual & "")
        xIdRemun = Val(VELTEVIK_LlaveActual2 & "")
        xSumaProy = Val(VELTEVIK_LlaveActual3 & "")
        xSumaReal = Val(VELTEVIK_LlaveActual4 & "")
        ' Clearing comes first so that fields stay blank when no id is given or no row is found.
        Inicia_campos()
        Llena_Campos()
        ' A record passed in opens read-only; none opens in create mode.
        If Val(TxtIdRemunLlss.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtNombreRec.Text = ""
        TxtPorcentaje.Text = ""
        TxtSubTotalProy.Text = ""
        TxtSubTotalReal.Text = ""
    End Sub

    ''' <summary>
    ''' 1 new, 2 edit, 3 view.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' The id, the name and both subtotals are always disabled. The subtotals change only
        ' through the percentage handler.
        TxtIdRemunLlss.Enabled = False
        TxtNombreRec.Enabled = False
        TxtPorcentaje.Enabled = (n <> 3)
        TxtSubTotalProy.Enabled = False
        TxtSubTotalReal.Enabled = False
        ' Saving is possible in create and edit modes. Delete and New are available whenever a
        ' record is shown.
        ButtonGrabar.Enabled = (n <> 3)
        ButtonNuevo.Enabled = (n <> 1)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n <> 1)
        If n = 1 Then
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            LblAccion.Text = "Editando..."
        Else
            LblAccion.Text = "Vista"
        End If
    End Sub

    Private Sub Llena_Campos()
        ' With id 0 there is nothing to read, and the fields keep the blanks set by Inicia_campos.
        If Val(TxtIdRemunLlss.Text) = 0 Then Exit Sub
        Dim CMD As SqlCommand
        Dim Reader As SqlDataReader
        Abre_Coneccion(False)
        CMD = New SqlCommand
        CMD.CommandText = "exec TORVEREX_remunLlss_Editar @Cliente, @Empresa, @IdRemunLlss"
        CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        CMD.Parameters.AddWithValue("@IdRemunLlss", Val(TxtIdRemunLlss.Text))
        CMD.Connection = Conn
        Reader = CMD.ExecuteReader()
        If Reader.Read Then
            ' Null text columns become an empty string and null numeric columns become "0", so the
            ' later numeric checks see a number.
            TxtNombreRec.Text = IIf(DBNull.Value.Equals(Reader("NombreRec")), "", Reader("NombreRec")).ToString.Trim
            TxtPorcentaje.Text = IIf(DBNull.Value.Equals(Reader("Porcentaje")), "0", Reader("Porcentaje")).ToString.Trim
            TxtSubTotalProy.Text = IIf(DBNull.Value.Equals(Reader("SubTotalProy")), "0", Reader("SubTotalProy")).ToString.Trim
            TxtSubTotalReal.Text = IIf(DBNull.Value.Equals(Reader("SubTotalReal")), "0", Reader("SubTotalReal")).ToString.Trim
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Saves the record; a new one gets its IdRemunLlss back from the procedure.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_remunLlss_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            Dim ParId As New SqlParameter("@IdRemunLlss", SqlDbType.BigInt)
            ParId.Direction = ParameterDirection.InputOutput
            ' Val turns an empty id into 0, which is what a new record sends.
            ParId.Value = Val(TxtIdRemunLlss.Text)
            CMD.Parameters.Add(ParId)
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@IdRemun", xIdRemun)
            CMD.Parameters.AddWithValue("@NombreRec", TxtNombreRec.Text)
            ' A non-numeric percentage or subtotal is saved as 0. For example, "abc" becomes 0.
            CMD.Parameters.AddWithValue("@Porcentaje", CDbl(IIf(IsNumeric(TxtPorcentaje.Text), TxtPorcentaje.Text, 0)))
            CMD.Parameters.AddWithValue("@SubTotalProy", CDbl(IIf(IsNumeric(TxtSubTotalProy.Text), TxtSubTotalProy.Text, 0)))
            CMD.Parameters.AddWithValue("@SubTotalReal", CDbl(IIf(IsNumeric(TxtSubTotalReal.Text), TxtSubTotalReal.Text, 0)))
            CMD.ExecuteNonQuery()
            ' The output value is written back, so a second save sends the returned id instead of
            ' 0.
            TxtIdRemunLlss.Text = ParId.Value.ToString
            Cierra_Coneccion()
            ' A successful save locks the form back into view mode.
            Activa_Campos(3)
        Catch ex As Exception
            ' On failure the connection is closed and the full exception text is shown. The form
            ' keeps its current mode.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Eliminar()
        ' Only an explicit No cancels the delete, and Yes goes ahead.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_remunLlss_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@IdRemunLlss", Val(TxtIdRemunLlss.Text))
            CMD.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The record shown no longer exists.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Clearing the id makes the next Grabar send 0.
        TxtIdRemunLlss.Text = ""
        Inicia_campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Edit mode unlocks the percentage and the save button and keeps the same id.
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    ''' <summary>
    ''' The totals follow the percentage of the download's sums.
    ''' </summary>
    Private Sub TxtPorcentaje_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcentaje.TextChanged
        ' The Focused guard limits recalculation to typing by the user. Text set by Llena_Campos
        ' or Inicia_campos does not overwrite the stored subtotals.
        If Not TxtPorcentaje.Focused Then Exit Sub
        ' Example: with xSumaProy 1,500,000 and a percentage of 7.25, the result is 1,500,000 ×
        ' 7.25 / 100 = 108,750. Non-numeric text gives 0.
        TxtSubTotalProy.Text = Math.Round(xSumaProy * CDbl(IIf(IsNumeric(TxtPorcentaje.Text), TxtPorcentaje.Text, 0)) / 100, 2)
        TxtSubTotalReal.Text = Math.Round(xSumaReal * CDbl(IIf(IsNumeric(TxtPorcentaje.Text), TxtPorcentaje.Text, 0)) / 100, 2)
    End Sub

End Class
