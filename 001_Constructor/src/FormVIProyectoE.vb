<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVIProyectoE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtOtrosCostos As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label

    ''' <summary>
    ''' These are public fields, not properties, so any caller can change them while the form is
    ''' open and nothing on the form is notified of the change.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' This is typed Object, so it can hold a key of any type and starts as Nothing until a caller
    ''' sets it.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Long fields start at 0 until a caller assigns a value.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' This starts as Nothing, and Visual Basic's = operator treats Nothing and "" as equal, while
    ''' String methods called on it throw a NullReferenceException.
    ''' </summary>
    Public XIdTipodesde As String
    ''' <summary>
    ''' This starts as False unless a caller sets it before the form uses it.
    ''' </summary>
    Public ClienteConCamposEspeciales As Boolean

    ''' <summary>
    ''' The project's units (products) in the chosen order, as the project view screen lists them.
    ''' </summary>
    Private Sub LlenaGrillaContactos()
        Abre_Coneccion(False)
        Dim CMD As New SqlClient.SqlDataAdapter("TORVEREX_VIProyectoDet_Buscar @IdDocumento,@Orden,@TipoDesde", Conn)
        CMD.SelectCommand.Parameters.AddWithValue("@IdDocumento", Val(TxtIdDocumento.Text))
        CMD.SelectCommand.Parameters.AddWithValue("@Orden", ComboOrden.Text)
        CMD.SelectCommand.Parameters.AddWithValue("@TipoDesde", If(XIdTipodesde, ""))
        Dim DataTable1 As New DataTable
        Try
            CMD.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        DGVContactos.AutoGenerateColumns = False
        DGVContactos.DataSource = DataTable1
    End Sub

End Class
