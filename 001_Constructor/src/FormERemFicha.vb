<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboTipoTrabajador As System.Windows.Forms.ComboBox
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents cboZona As System.Windows.Forms.ComboBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents cboVia As System.Windows.Forms.ComboBox
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents cboNacionalidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents cboTipoDocIdentidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents cboTipoActividad As System.Windows.Forms.ComboBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    ''' <summary>
    ''' This identifier contains a non-ASCII letter. VB accepts it, but the file must be saved in an
    ''' encoding that keeps that character. Every Handles clause or reference must use the same
    ''' character, not a plain o.
    ''' </summary>
    Friend WithEvents btnCalcularIndeminizaciòn As System.Windows.Forms.Button
    Friend WithEvents PanelIndemNormal As System.Windows.Forms.Panel
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents TxtValorIndemnizacion As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents txtAnosIndem As System.Windows.Forms.TextBox
    Friend WithEvents btnCacularVacaciones As System.Windows.Forms.Button
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents txtNL As System.Windows.Forms.TextBox
    Friend WithEvents CodVar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCondet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idcontrato2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empresa2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RemVarEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFicha1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Detalle1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodVar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ano1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCuota1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoTotal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFichaPago1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ComboCodINE is declared last but is an ordinary WithEvents Friend field like the rest;
    ''' declaration order does not affect tab order, layout or event wiring.
    ''' </summary>
    Friend WithEvents ComboCodINE As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These public fields are instance members, not Shared. Each open FormERemFicha keeps its own
    ''' copies, and a value set through one instance is not seen through another. No property wraps
    ''' them, so any caller can change them at any time without the form being notified. As a
    ''' String, MOD_AccionActual is Nothing until assigned, and calling a member such as Length on
    ''' it before then throws NullReferenceException.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared as Object, so it can carry a key of any type. Readers must convert it back to the
    ''' type that was stored, and a mismatched conversion fails at run time, not at compile time. It
    ''' is Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' KeyBuscar and KeyBuscar2 are Strings, unlike the Long keys below, so a numeric id kept here
    ''' is compared as text: "10" sorts before "9".
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Long fields start at 0 and can never be Nothing, so code reading KeyBuscarApv or
    ''' KeyBuscarPres sees the same 0 whether a key was never assigned or was explicitly set to 0.
    ''' </summary>
    Public KeyBuscarApv As Long
    Public KeyBuscarPres As Long

    ''' <summary>
    ''' XNficha is Long while Xidficha is String, so copying or comparing between them needs a
    ''' conversion. CLng on a String that is not a whole number, including an empty one, throws
    ''' InvalidCastException.
    ''' </summary>
    Public XNficha As Long
    Public Xidficha As String
    ''' <summary>
    ''' Xtipotrabajador is an Integer held on the form and is a separate value from whatever
    ''' ComboTipoTrabajador or cboTipoTrabajador currently shows. Changing either combo does not
    ''' update this field.
    ''' </summary>
    Public Xtipotrabajador As Integer
    Public KeyBuscar2 As String

    ''' <summary>
    ''' XMESES is Double while XDIAS, XDIAI, XDIAF and XANO are Integer, so moving a count from
    ''' XMESES into one of them is a narrowing conversion. CInt, like the implicit Double-to-Integer
    ''' conversion, rounds half to even: 2.5 becomes 2 and 3.5 becomes 4. A Double outside
    ''' -2,147,483,648 to 2,147,483,647 raises OverflowException rather than wrapping.
    ''' </summary>
    Public XMESES As Double
    Public XDIAS As Integer
    Public XDIAI As Integer
    Public XDIAF As Integer
    Public XANO As Integer

    ''' <summary>
    ''' iContSucursal and iContIdContacto are Long and start at 0. The vCont strings beside them
    ''' start as Nothing, so each needs its own check before a member call.
    ''' </summary>
    Public iContSucursal As Long
    Public iContIdContacto As Long
    Public vContContacto As String
    Public vContCargo As String
    Public vContFax As String
    Public vContVigente As String
    Public vContNotas As String

    ''' <summary>
    ''' IdFichaPago is Integer, while KeyBuscarApv and KeyBuscarPres are Long. Copying a Long key
    ''' above 2,147,483,647 into it raises OverflowException, so ids moved between these fields must
    ''' stay within Integer range.
    ''' </summary>
    Public IdFichaPago As Integer

    ''' <summary>
    ''' Binds Grilla to the rows of the procedure (Cliente, Empresa and the file's number) and, when
    ''' Llave is not 0, puts the grid on the row whose Campo holds it.
    ''' </summary>
    Private Sub Llena_Grilla(ByVal Grilla As DataGridView, ByVal Procedimiento As String, ByVal Campo As String, ByVal Llave As Long)
        Dim BS As New BindingSource
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter("exec " & Procedimiento & " @Cliente, @Empresa, @NFicha", Conn)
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
        Grilla.AutoGenerateColumns = False
        Grilla.DataSource = BS
        If Llave <> 0 And DT.Columns.Contains(Campo) Then
            Dim i As Integer = BS.Find(Campo, Llave)
            BS.Position = i
            If i >= 0 Then Grilla.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub

    Private Sub Llena_Detalle_GrillaCargas()
        Llena_Grilla(DVDcargas, "TORVEREX_RemCargas_Buscar", "IdCarga", 0)
    End Sub

    Private Sub Llena_Detalle_GrillaVaca()
        Llena_Grilla(DGVVaca, "TORVEREX_RemFichaVacaciones_Buscar", "IdVaca", 0)
    End Sub

    Private Sub Llena_GrillaAPV()
        Llena_Grilla(DGVApv, "TORVEREX_RemFichaApv_Buscar", "IdremApv", KeyBuscarApv)
    End Sub

    Private Sub BuscarContrato()
        Llena_Grilla(DGVContrato, "TORVEREX_RemContratoCabeza_Buscar", "IdContrato", 0)
    End Sub

    Private Sub BuscarPrestamos()
        Llena_Grilla(DGVPrestamos, "TORVEREX_RemPrestamos_Buscar", "ID", KeyBuscarPres)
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

    ''' <summary>
    ''' The settlement must exist before its document is built: a new one is generated (saved), an
    ''' existing one has its variables brought up to date.
    ''' </summary>
    Private Sub Generar()
        If Val(TxtidContratof.Text) = 0 Then
            grabarFiniquito()
        Else
            actualizavariablesfiniquito()
        End If
    End Sub

End Class
