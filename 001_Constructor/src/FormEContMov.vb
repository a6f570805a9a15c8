' Shows the lines of an accounting movement and works on them: it exports a grid to an Excel file,
' prints a cheque for the selected row of DGVCuentas, and opens the help form or the system
' calculator. Cheque printing takes one of two paths depending on the "ImpVoucherHojaContinua"
' option. One path is a Crystal report whose file name comes from the row's ArchivoImp column. The
' other draws the cheque directly on the page, using data from stored procedures. Both paths read
' the same inputs: the current row's IdMovtoDet, TxtIdMovto, txtpagador, Cb_formacheque and
' chkCruzado. Clicking a cell decides whether cheque printing is enabled for that row.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.Application
Imports Microsoft.Office.Interop.Excel.XlBorderWeight
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContMov
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is disposed only when called with disposing True; the base call
        ' always runs so the window handle is released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonInfProveedor As System.Windows.Forms.Button
    Friend WithEvents ButtonInfAnalisis As System.Windows.Forms.Button
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    ''' <summary>
    ''' This is the control handed to Exportador in ExportarExcel, so that export writes this grid
    ''' and not DGVCuentas.
    ''' </summary>
    Friend WithEvents Grilla As Grilla
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArchivoImp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cconciliacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboIFRS As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public xidmovtodet As Long
    Public booPeriodoVoucher As Boolean

    ''' <summary>
    ''' InitializeComponent must run before any handler touches the controls declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
  Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
    ExportarExcel()
  End Sub

  Private Sub ExportarExcel()
    ' Clearing the name first makes an empty FileName the signal that the dialog was cancelled;
    ' otherwise a previous path would be reused.
    SaveFile.FileName = ""
    SaveFile.ShowDialog()

    If SaveFile.FileName <> "" Then
      Try
        ' Export writes the grid's rows to the chosen file, and any failure (for example a locked
        ' file) is shown in a message box instead of propagating.
        Me.Exportador.Export(Me.Grilla, SaveFile.FileName)
        MsgBox("Exportacion completa")
      Catch ex As Exception
        MsgBox("Error al Esportar : " & ex.Message)
      End Try
    End If
  End Sub

  Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click
    Dim archivo As String
    ' This needs a current cell in DGVCuentas; a DBNull value turns into an empty string here and
    ' takes the message branch below.
    archivo = DGVCuentas("ArchivoImp", DGVCuentas.CurrentCell.RowIndex).Value.ToString()
    If archivo = "" Then
      MsgBox("Archivo NO definido. Especifique en Plan de cuentas.")
    Else
      Try
        ' Only the exact text "No" selects the Crystal report path; any other value prints by
        ' drawing directly through imprimir(False).
        If Lee_Opciones("ImpVoucherHojaContinua") = "No" Then

          Dim objRecibo As New CrystalDecisions.CrystalReports.Engine.ReportDocument
          Dim myForm As New FormInformes
          ' The ArchivoImp value is a file name relative to VELTEVIK_RutaInformes.
          objRecibo.Load(VELTEVIK_RutaInformes & "\" & archivo)
          objRecibo.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

          Dim ci As New CrystalDecisions.Shared.ConnectionInfo()
          Dim table As CrystalDecisions.CrystalReports.Engine.Table

          ' Each table's logon and location are overwritten so the report runs against the
          ' configured server and database, whatever it was designed against.
          For Each table In objRecibo.Database.Tables
            ci.ServerName = VELTEVIK_Conn_ftp
            ci.DatabaseName = VELTEVIK_Conn_bdatos
            ci.UserID = VELTEVIK_Conn_usuario
            ci.Password = VELTEVIK_Conn_clave

            Dim tli As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
            tli.ConnectionInfo = ci
            table.ApplyLogOnInfo(tli)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' For example, with VELTEVIK_Conn_bdatos "Conta" and a table named "Movto", the
            ' location becomes "Conta.dbo.Movto".
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
          Next
          ' These parameter names must match the ones defined inside the report file, or
          ' SetParameterValue throws and the message below is shown.
          objRecibo.SetParameterValue("@IdMovto", TxtIdMovto.Text)
          objRecibo.SetParameterValue("@IdMovtoDet", DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value)
          objRecibo.SetParameterValue("@NOMBREPAGADOR", txtpagador.Text)
          objRecibo.SetParameterValue("FormaCheque", Cb_formacheque.Text)
          objRecibo.SetParameterValue("Cruzar", chkCruzado.Checked)
          myForm.CrystalReportViewer1.ReportSource = objRecibo
          myForm.ShowDialog()

        Else
          imprimir(False)
        End If

      Catch ex As Exception
        ' Failures from loading the report, logging on or setting parameters all end here as a
        ' plain message.
        MsgBox(ex.Message)
      End Try
    End If
  End Sub

  ''' <summary>
  ''' The page content comes entirely from print_PrintPage; preview renders it in a dialog, while
  ''' False sends it straight to the default printer, which is the only mode used by
  ''' ButtonGrabarNro_Click.
  ''' </summary>
  Private Sub imprimir(esPreview As Boolean)
    Dim _pd As New Printing.PrintDocument
    _pd = New Printing.PrintDocument
    AddHandler _pd.PrintPage, AddressOf print_PrintPage
    If esPreview Then
      Dim _pdPreview As New PrintPreviewDialog
      _pdPreview.Document = _pd
      _pdPreview.Text = "Previsualizar documento"
      _pdPreview.ShowDialog()

    Else
      _pd.Print()
    End If

  End Sub

    ''' <summary>
    ''' Draws the cheque at fixed page coordinates, so leftMargin has no effect on where the text
    ''' lands. The connection is opened here and closed at the end of every call.
    ''' </summary>
    Private Sub print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'e.MarginBounds define la propiedad de desplazamiento, una propiedad de posicion
        'e.Graphics define una linea, una imagen, un punto, etc
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim myFont As New Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
        Dim fontHeight As Single = myFont.GetHeight(e.Graphics)

        Abre_Coneccion(False)
        Dim cmd2 As New SqlClient.SqlCommand
        ' Val turns a non-numeric id into 0, and single quotes in the payee are doubled so a name
        ' typed as A'B is sent as 'A''B'.
        cmd2.CommandText = String.Format("exec Rpt_Impresion_contmovtocabezacheque " & Val(TxtIdMovto.Text) & "," & DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value & ",'" & txtpagador.Text.Replace("'", "''") & "'")
        cmd2.Connection = Conn
        Dim dr2 As SqlClient.SqlDataReader
        dr2 = cmd2.ExecuteReader()

        If dr2.Read Then
            ' "N0" rounds the amount to whole units with group separators, so 1234567 prints as
            ' **1,234,567** under a culture that uses commas.
            e.Graphics.DrawString("**" & CDbl(dr2.Item("MONTOCHEQUE")).ToString("N0") & "**", myFont, Brushes.Black, 400, 5)
            e.Graphics.DrawString(CDate(dr2.Item("FechaDoc")).ToString("dd-MM-yyyy"), myFont, Brushes.Black, 400, 35)
            e.Graphics.DrawString(CStr(dr2.Item("RAZONCHEQUE")), myFont, Brushes.Black, 80, 70)

            ' The line at (500,77) is drawn for every cheque form except "Cheque al Portador".
            If Cb_formacheque.Text <> "Cheque al Portador" Then
                e.Graphics.DrawString("------------", myFont, Brushes.Black, 500, 77)
            End If
            Dim valorneto As Double
            valorneto = CDbl(dr2.Item("MONTOCHEQUE"))
            ' For a crossed cheque, thirteen "|  |" marks at x=60 step down by 12 from y=15 to
            ' y=159, forming two parallel vertical bars.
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

            ' The first reader is closed before cmd3 runs because a connection cannot execute a
            ' second command while a reader is still open on it.
            dr2.Close()

            Dim cmd3 As New SqlClient.SqlCommand
            ' Math.Round uses banker's rounding, so 1500.5 is sent as 1500 and 1501.5 as 1502; the
            ' words are printed for that rounded value.
            cmd3.CommandText = String.Format("exec TORVEREX_totalpalabras_Lee " & Math.Round(valorneto))
            cmd3.Connection = Conn
            Dim dr3 As SqlClient.SqlDataReader
            dr3 = cmd3.ExecuteReader()

            If dr3.Read Then
                e.Graphics.DrawString("**" & dr3.Item("TotalPalabras") & " Pesos.-", myFont, Brushes.Black, 80, 105)
            End If
            dr3.Close()

            ' The cheque always fits on a single page.
            e.HasMorePages = False
        End If
        ' This is where the reader is closed when no row came back, in which case nothing is
        ' printed and the page is left blank.
        dr2.Close()
        Cierra_Coneccion()
    End Sub

  ''' <summary>
  ''' Clearing the payee means the next cheque does not inherit the previous name.
  ''' </summary>
  Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
    PanelEditarNro.Visible = False
    txtpagador.Text = ""

  End Sub

    Private Sub DGVCuentas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCuentas.CellFormatting
        'Permite formatear los DataGrid
        Dim nombreCol = DGVCuentas.Columns(e.ColumnIndex).Name
        ' A conversion error is swallowed, so the cell keeps its raw value instead of raising the
        ' grid's DataError.
        Try
            If nombreCol = "Debe" Or nombreCol = "Haber" Then

                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    ' With VELTEVIK_DecimalesMoneda = 2, 1234.5 is shown as "1,234.50", using the
                    ' current culture's separators.
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    ' Setting FormattingApplied tells the grid that the string is final and needs
                    ' no further conversion.
                    e.FormattingApplied = True
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        ' The global key is set before Show so it already holds this form's name when the help
        ' form loads.
        VELTEVIK_LlaveActual = "FormEContMov"
        formulario.Show()
    End Sub

    ''' <summary>
    ''' Cheques print only from lines of accounts that are reconciled (cconciliacion "Si").
    ''' </summary>
    Private Sub DGVCuentas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCuentas.CellClick
        ' Without a current cell there is no row to inspect, so the button state is left
        ' unchanged.
        If IsNothing(DGVCuentas.CurrentCell) Then Exit Sub
        ' Appending "" turns a null or DBNull value into a string, so the comparison does not
        ' throw; only the exact text "Si" enables printing.
        If DGVCuentas.Item("cconciliacion", DGVCuentas.CurrentCell.RowIndex).Value & "" = "Si" Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
            ' The edit panel is hidden as well, so a cheque cannot continue to be prepared for a
            ' row that does not qualify.
            PanelEditarNro.Visible = False
        End If
    End Sub

    Private Sub btncalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc.Click
        Try
            Dim p As New Process()
            ' The file name is resolved through the system path; if the process cannot start, the
            ' catch below shows a message instead.
            p.StartInfo.FileName = "calc.exe"
            p.Start()
        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")
        End Try
    End Sub

End Class
