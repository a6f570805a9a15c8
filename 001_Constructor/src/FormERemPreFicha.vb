<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label106 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents DTPFecha1Cot As DateTimePicker
    Friend WithEvents Label27 As Label
    Friend WithEvents txtPais As TextBox
    ''' <summary>
    ''' Pais is a Label. The editable text box next to it is txtPais.
    ''' </summary>
    Friend WithEvents Pais As Label

    ''' <summary>
    ''' MOD_AccionActual has no initializer, so it holds Nothing until some code assigns it.
    ''' Anything that reads it has to handle that case before comparing it to an action value.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object so it can carry a key of any type. Readers must cast it back to the type
    ''' that was stored, and it is Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    ''' <summary>
    ''' KeyBuscarApv is a Long, while KeyBuscar and KeyBuscar2 are Strings, so the two kinds of
    ''' lookup key cannot be swapped without conversion. An unset KeyBuscarApv reads as 0.
    ''' </summary>
    Public KeyBuscarApv As Long
    ''' <summary>
    ''' XNficha is a Long and Xidficha is a String, so comparing or copying one into the other needs
    ''' an explicit conversion. Until assigned, they read as 0 and Nothing.
    ''' </summary>
    Public XNficha As Long
    Public Xidficha As String
    ''' <summary>
    ''' Xtipotrabajador starts at 0, so a 0 here cannot be told apart from a value that was never
    ''' set by looking at this field alone.
    ''' </summary>
    Public Xtipotrabajador As Integer
    Public KeyBuscar2 As String

    Private Sub Llena_GrillaAPV()
        Dim BS As New BindingSource
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_RemFichaApv_Buscar @Cliente, @Empresa, @NFicha", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@NFicha", TxtNficha.Text & "")
        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        DGVApv.AutoGenerateColumns = False
        DGVApv.DataSource = BS
        If KeyBuscarApv <> 0 And DT.Columns.Contains("IdremApv") Then
            Dim i As Integer = BS.Find("IdremApv", KeyBuscarApv)
            BS.Position = i
            If i >= 0 Then DGVApv.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub

    ''' <summary>
    ''' The company's active cost centres (centros de resultado) to assign the file to.
    ''' </summary>
    Private Sub Llena_Centroresultado()
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec TORVEREX_mcresultados_buscar @Cliente,@Empresa,'Si'", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        cb_cr.Items.Clear()
        If DT.Columns.Contains("CResultado") Then
            For Each Fila As DataRow In DT.Rows
                cb_cr.Items.Add(Fila("CResultado").ToString)
            Next
        End If
        cb_cr.Text = TxtCresultado.Text
    End Sub

    ''' <summary>
    ''' Number of family allowances (cargas) in force at the system date.
    ''' </summary>
    Private Sub Suma()
        Dim Total As Integer = 0
        For Each Fila As DataGridViewRow In DVDcargas.Rows
            If Fila.IsNewRow Then Continue For
            Dim Desde As Object = Fila.Cells("VigenciaDesde").Value
            Dim Hasta As Object = Fila.Cells("VigenciaHasta").Value
            If IsDate(Desde) AndAlso CDate(Desde) > VELTEVIK_Fecha Then Continue For
            If IsDate(Hasta) AndAlso CDate(Hasta) < VELTEVIK_Fecha Then Continue For
            Total = Total + 1
        Next
        TxtTotalCargas.Text = Total
    End Sub

    ''' <summary>
    ''' Days of vacation taken: the sum of the Dias of the vacation lines.
    ''' </summary>
    Private Sub SumaVacaciones()
        Dim Total As Double = 0
        For Each Fila As DataGridViewRow In DGVVaca.Rows
            If Fila.IsNewRow Then Continue For
            If IsNumeric(Fila.Cells("Dias").Value) Then Total = Total + CDbl(Fila.Cells("Dias").Value)
        Next
        TxtDiasVacaTomados.Text = Total
    End Sub

End Class
