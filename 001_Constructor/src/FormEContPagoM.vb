' Part of a Windows Forms payment voucher form, it checks payments and prints cheques using stored
' procedures on the shared connection Conn. Each query opens Conn with Abre_Coneccion and closes
' it with Cierra_Coneccion, and client, company and user come from the VELTEVIK_ globals.
' BuscarAtribMovUsuario must run before BuscarAtrib, because BuscarAtrib only reads the table that
' BuscarAtribMovUsuario fills. Valida_Pago first calls Carga_Cuenta to decide whether the account
' in TxtCuenta needs a balance check at all. The print handler draws a cheque for the selected
' detail row, and two CellFormatting handlers show amount columns with the configured number of
' decimals.
Imports Newtonsoft.Json
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports System.Windows.Forms
Imports System.Windows.Forms.Clipboard
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports Utilidades

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContPagoM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtpagador As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSalirNro As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarNro As System.Windows.Forms.Button
    Friend WithEvents LblConvMoneda As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents cboIFRS As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Sel1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cconciliacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArchivoImp As System.Windows.Forms.DataGridViewTextBoxColumn

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public widctacont As Int64
    Public widctacont1 As Int64
    Public KeyBuscar As String
    Public WModif_Detalle As Boolean
    Public xidmovtodet As Int64
    Public xidmovto As Int64
    Public booPeriodoLVoucher As Boolean
    ''' <summary>
    ''' Holds the current user's row of movement-type attributes, with one column per movement type.
    ''' It is set by BuscarAtribMovUsuario and read only through row 0 by BuscarAtrib.
    ''' </summary>
    Private dtUsuarios As DataTable

    Private Sub BuscarAtribMovUsuario()
        Try
            Dim com As New SqlCommand
            ' A new table is made before the query, so a failed load leaves an empty table rather
            ' than stale rows; BuscarAtrib then returns False for every type.
            dtUsuarios = New DataTable
            Abre_Coneccion(False)
            With com
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_ContTipoMovtoAtrib_Editar"
                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario).SqlDbType = SqlDbType.VarChar
            End With
            Dim DA As New SqlDataAdapter(com)
            DA.Fill(dtUsuarios)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        ' Runs after the Try block, so the connection is closed even when the query or the fill
        ' throws.
        Cierra_Coneccion()
    End Sub

    Private Function BuscarAtrib(ByVal TipoMovto As String) As Boolean
        Dim Buscar As Boolean
        Try
            ' The column is picked by the movement type's name. A missing column, a DBNull value
            ' or an empty table throws, and the empty Catch lets the function return its default,
            ' False.
            Buscar = CBool(dtUsuarios.Rows(0)(TipoMovto))
            Return Buscar
        Catch

        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the account, looked up in the chart for the year of VELTEVIK_Fecha, has
    ''' cdocumento exactly "Si". An empty account number returns False without querying.
    ''' </summary>
    Private Function Carga_Cuenta(ByVal cuenta As String) As Boolean
        Carga_Cuenta = False
        If cuenta <> "" Then
            Abre_Coneccion(False)
            Dim Coman_Linea As New SqlClient.SqlCommand
            Dim dtreaderr As SqlClient.SqlDataReader

            ' The year is built into the command text as a literal number, while client, company
            ' and account are passed as parameters.
            Coman_Linea.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa," & Year(VELTEVIK_Fecha) & ",@Cuenta")
            Coman_Linea.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Coman_Linea.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Coman_Linea.Parameters.AddWithValue("@Cuenta", cuenta)
            Coman_Linea.Connection = Conn
            dtreaderr = Coman_Linea.ExecuteReader
            If dtreaderr.Read Then
                ' A DBNull cdocumento is mapped to an empty string, so it compares unequal to "Si"
                ' and leaves the result False.
                If IIf(DBNull.Value.Equals(dtreaderr.Item("cdocumento")), "", dtreaderr.Item("cdocumento").ToString) = "Si" Then
                    Carga_Cuenta = True
                End If
            Else
                Carga_Cuenta = False
            End If
            dtreaderr.Close()
            Cierra_Coneccion()
        End If
    End Function

    Private Function Valida_Pago(ByVal TipoDoc As String, ByVal NroDoc As String, ByVal Rut As String, ByVal IdMovtoDet As String, ByVal Fecha As String) As Boolean
        Try
            ' Accounts that are not under document control skip the balance check and are accepted
            ' at once.
            If Not Carga_Cuenta(TxtCuenta.Text) Then
                Valida_Pago = True
                Exit Function
            End If

            ' The ValidaVouchers option sets how strict the check is. "Total" blocks a document
            ' with no balance, "Parcial" asks the user, and any other value accepts it.
            Dim ValidaVou As String = Lee_Opciones("ValidaVouchers")
            Abre_Coneccion(False)

            Dim Coman_Linea As New SqlClient.SqlCommand
            Dim dtreaderr As SqlClient.SqlDataReader

            ' NroDoc and IdMovtoDet go through Val, so "12A" is sent as 12 and non-numeric text as
            ' 0. Fecha is parsed as a date only to take its year.
            Coman_Linea.CommandText = String.Format("exec TORVEREX_contmovtodetalle_ChequeaSaldo @Cliente,@Empresa,@Cuenta,@TipoDoc," & Val(NroDoc) & ",@Rut," & Val(IdMovtoDet) & "," & Year(Fecha))
            Coman_Linea.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Coman_Linea.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Coman_Linea.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            Coman_Linea.Parameters.AddWithValue("@TipoDoc", TipoDoc)
            Coman_Linea.Parameters.AddWithValue("@Rut", Rut)
            Coman_Linea.Connection = Conn
            dtreaderr = Coman_Linea.ExecuteReader
            Dim saldo As Double
            If dtreaderr.Read Then
                ' A message containing "bloqueado para pago" always rejects the payment, whatever
                ' the ValidaVouchers option.
                If Not dtreaderr.Item("Mensaje").ToString.Contains("bloqueado para pago") Then
                    If DBNull.Value.Equals(dtreaderr.Item("Mensaje")) Then
                        ' A DBNull balance counts as zero, so a document with no stored balance is
                        ' treated as fully paid.
                        saldo = IIf(DBNull.Value.Equals(dtreaderr.Item("saldo")), 0, dtreaderr.Item("Saldo"))
                        If ValidaVou = "Total" And saldo = 0 Then
                            MsgBox("Documento Sin Saldo pendiente. No puede continuar")
                            Valida_Pago = False
                        ElseIf ValidaVou = "Parcial" And saldo = 0 Then
                            If (MsgBox("Documento Sin Saldo pendiente. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                                Valida_Pago = False
                            Else
                                Valida_Pago = True
                            End If
                        Else
                            Valida_Pago = True
                        End If
                    Else
                        ' "Documento no existe" or an empty message is accepted, so documents
                        ' unknown to the procedure can still be paid.
                        If (dtreaderr.Item("Mensaje").Equals("Documento no existe") Or dtreaderr.Item("Mensaje") = "") Then
                            Valida_Pago = True
                        Else
                            If ValidaVou = "Total" Then
                                MsgBox(dtreaderr.Item("Mensaje").ToString, MsgBoxStyle.Information, "")
                                Valida_Pago = False
                            ElseIf ValidaVou = "Parcial" And saldo = 0 Then
                                If (MsgBox("Documento no existe. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                                    Valida_Pago = False
                                Else
                                    Valida_Pago = True
                                End If
                            Else
                                Valida_Pago = True
                            End If
                        End If
                    End If
                Else
                    MsgBox(dtreaderr.Item("Mensaje"), MsgBoxStyle.Critical, "No se puede pagar")
                    Valida_Pago = False
                End If
            End If
            ' If the procedure returns no row, no branch sets the result and the function returns
            ' False; any exception also ends in False.
            dtreaderr.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Prints one cheque for the detail row holding the grid's current cell. A current cell must
    ''' exist in DGVCuentas when printing starts.
    ''' </summary>
    Private Sub print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'e.MarginBounds define la propiedad de desplazamiento, una propiedad de posicion
        'e.Graphics define una linea, una imagen, un punto, etc
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim myFont As New Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
        Dim fontHeight As Single = myFont.GetHeight(e.Graphics)

        Abre_Coneccion(False)
        Dim cmd2 As New SqlClient.SqlCommand
        ' Single quotes in the payer name are doubled, so the name stays inside the SQL string
        ' literal.
        cmd2.CommandText = String.Format("exec Rpt_Impresion_contmovtocabezacheque " & Val(TxtIdMovto.Text) & "," & DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value & ",'" & txtpagador.Text.Replace("'", "''") & "'")
        cmd2.Connection = Conn
        Dim dr2 As SqlClient.SqlDataReader
        dr2 = cmd2.ExecuteReader()

        If dr2.Read Then
            ' N0 prints the amount with thousands separators and no decimals, framed by asterisks.
            e.Graphics.DrawString("**" & CDbl(dr2.Item("MONTOCHEQUE")).ToString("N0") & "**", myFont, Brushes.Black, 400, 5)
            e.Graphics.DrawString(CDate(dr2.Item("FechaDoc")).ToString("dd-MM-yyyy"), myFont, Brushes.Black, 400, 35)
            e.Graphics.DrawString(CStr(dr2.Item("RAZONCHEQUE")), myFont, Brushes.Black, 80, 70)

            ' For any cheque form other than "Cheque al Portador", a dash segment is drawn at x
            ' 500, near the payee line at y 70.
            If Cb_formacheque.Text <> "Cheque al Portador" Then
                e.Graphics.DrawString("------------", myFont, Brushes.Black, 500, 77)
            End If
            Dim valorneto As Double
            valorneto = CDbl(dr2.Item("MONTOCHEQUE"))
            ' A crossed cheque gets thirteen "|  |" marks at x 60, every 12 units from y 15 to y
            ' 159, forming two parallel bars down the left edge.
            If chkCruzado.Checked Then

                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 15)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 27)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 39)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 51)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 63)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 75)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 87)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 99)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 111)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 123)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 135)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 147)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 159)

            End If

            ' The first reader must be closed before cmd3 runs, since a SqlConnection allows only
            ' one open reader by default.
            dr2.Close()

            Dim cmd3 As New SqlClient.SqlCommand
            ' Math.Round rounds halves away from zero, as the figure does, so 1234.5 is sent as
            ' 1235 and 1235.5 as 1236. The words come from this rounded value.
            cmd3.CommandText = String.Format("exec TORVEREX_totalpalabras_Lee " & Math.Round(valorneto, MidpointRounding.AwayFromZero))
            cmd3.Connection = Conn
            Dim dr3 As SqlClient.SqlDataReader
            dr3 = cmd3.ExecuteReader()

            If dr3.Read Then
                ' The amount in words is printed below the payee line and followed by " Pesos.-".
                e.Graphics.DrawString("**" & dr3.Item("TotalPalabras") & " Pesos.-", myFont, Brushes.Black, 80, 105)
            End If
            dr3.Close()

            ' The whole cheque fits on one page, so printing stops after this page.
            e.HasMorePages = False
        End If
        ' Closing an already-closed reader does nothing, so this line also covers the case where
        ' the first query returned no row.
        dr2.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting  'Permite formatear los DataGrid
        Dim nombreCol = DGVBuscar.Columns(e.ColumnIndex).Name
        Try
            ' Only the debit and credit amount columns and their totals are formatted; all other
            ' columns keep their default display.
            If nombreCol = "Debe1" Or nombreCol = "Haber1" Or nombreCol = "TotalDebe" Or nombreCol = "TotalHaber" Then
                ' A DBNull value turns into an empty string, so both tests fail and the cell is
                ' left as is. A non-null empty string passes the first test, CDbl then throws, and
                ' the empty Catch leaves the cell unformatted.
                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVCuentas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCuentas.CellFormatting
        'Permite formatear los DataGrid
        Dim nombreCol = DGVCuentas.Columns(e.ColumnIndex).Name
        ' Any conversion error is swallowed, so a bad value shows unformatted instead of raising a
        ' grid error.
        Try
            If nombreCol = "Debe" Or nombreCol = "Haber" Then

                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    ' With VELTEVIK_DecimalesMoneda = 2, 1234.5 is shown as "1,234.50", using the
                    ' current culture's separators.
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    ' Setting FormattingApplied stops the grid from formatting the value again
                    ' after this handler returns.
                    e.FormattingApplied = True
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
