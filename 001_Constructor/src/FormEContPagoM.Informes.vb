' Handles the buttons of the voucher form. They open a cheque-printing panel with a payer name
' looked up from the voucher's other lines, export the grid, start the system calculator,
' duplicate the voucher, and open linked documents, supplier records and Crystal Reports. Most
' handlers first require that DGVCuentas has a current cell that is also selected, then read
' columns of that row such as IdMovtoDet, IdPer, Cuenta, Rut or TipoDoc. Other forms get their key
' through shared VELTEVIK_ variables, which are set just before ShowDialog. Database work runs
' between Abre_Coneccion and Cierra_Coneccion on the shared Conn.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security.Cryptography
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.Windows.Forms.ListBox
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Constants
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class FormEContPagoM
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Opens the cheque panel for the selected line. The cheque fields are reset first, so a previous
  ''' cheque's payer, form or crossing never carries over. If there is no current cell, the handler
  ''' does nothing and shows no message.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    txtpagador.Text = ""
    Cb_formacheque.SelectedIndex = 0
    chkCruzado.Checked = False
    If Not IsNothing(DGVCuentas.CurrentCell) Then
      If DGVCuentas.CurrentCell.Selected = True Then
        ' Vouchers with more than 10 grid rows are refused before the panel is shown. For example,
        ' 11 rows give the message and leave PanelEditarNro hidden.
        If DGVCuentas.Rows.Count > 10 Then
          MsgBox("Comprobante Contable no puede tener mas de 10 Lineas para Impresion de Cheque")
          Exit Sub

        End If
        PanelEditarNro.Visible = True
        Dim Cmd2 As New SqlClient.SqlCommand
        Dim Drd As SqlClient.SqlDataReader

        Abre_Coneccion(False)
        ' Excludes the selected detail line by its IdMovtoDet, so the payer comes from another
        ' line of the same voucher whose IdPer has a row in mpersonas. Val turns a non-numeric box
        ' or cell into 0.
        Cmd2.CommandText = String.Format("Select c.RazonSocial from contmovtodetalle a inner join mpersonas c on a.IdPer = c.IdPer  where a.Idmovto = " & Val(TxtIdMovto.Text) & " and a.IdmovtoDet <> " & Val(DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value.ToString()) & "")

        Cmd2.Connection = Conn
        Drd = Cmd2.ExecuteReader
        ' Only the first row the reader returns is used. With no matching line the payer box stays
        ' blank.
        If Drd.Read = True Then
          txtpagador.Text = Drd.Item("RazonSocial").ToString
        Else
          txtpagador.Text = ""
        End If
        Drd.Close()
        Cierra_Coneccion()

      Else
        MsgBox("Debe seleccionar un registro.")
      End If

    End If
  End Sub


  Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
    ExportarExcel()
  End Sub

  Private Sub ExportarExcel()
    ' The name is cleared before the dialog opens, so cancelling leaves it empty and the export
    ' below is skipped.
    SaveFile.FileName = ""
    SaveFile.ShowDialog()

    If SaveFile.FileName <> "" Then
      Try
        ' Writes the contents of Grilla to the chosen file through Exportador. Any failure is
        ' reported in a message box and is not rethrown.
        Me.Exportador.Export(Me.Grilla, SaveFile.FileName)
        MsgBox("Exportacion completa")
      Catch ex As Exception
        MsgBox("Error al Esportar : " & ex.Message)
      End Try
    End If
  End Sub

  Private Sub ButtonCalculadora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalculadora.Click

    Try
      Dim proceso As New Process()
      With proceso
        .StartInfo.FileName = "calc.exe"
        .StartInfo.Arguments = ""
        .Start()
      End With

    Catch ex As Exception
      MsgBox("No es Posible abrir Calculadora del Sistema Operativo")

    End Try


  End Sub

  ''' <summary>
  ''' Copies the open voucher into a new one. It refuses when the period is closed or when the
  ''' voucher was entered automatically, which is the aTipoDigitacion(1) value.
  ''' </summary>
  Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click

    If booPeriodoLVoucher = True Then
      MsgBox("Periodo Cerrado.")
      Exit Sub
    End If

    If TxtTipoDigitacion.Text = aTipoDigitacion(1) Then
      MsgBox("Digitacion Automatica. No se puede Duplicar.")
      Exit Sub
    End If

    If MsgBox("¿ Esta seguro de Duplicar Registro ?", vbYesNo) = vbNo Then Exit Sub

    ' Keeps the current Id before the box is zeroed. It is the only remaining copy of the source
    ' voucher's key and is passed as @IdMovtoant.
    Dim IdMovtoHave As Long = Val(TxtIdMovto.Text)

    ' Id, number, state and entry type are reset before Grabar runs. TxtIdMovto is read again
    ' afterwards, so the procedure receives whatever Id Grabar leaves in that box as @IdMovto.
    TxtIdMovto.Text = 0
    TxtNroMovto.Text = 0

    TxtEstadoCont.Text = aEstadoCont(0)
    TxtTipoDigitacion.Text = aTipoDigitacion(0)

    ' Grabar sits outside the Try, so its exceptions are not caught by the handler below.
    Grabar()
    Try
      Abre_Coneccion(False)

      Dim cmd As SqlCommand = _
         New SqlCommand("TORVEREX_contmovtocabeza_Duplicar", Conn)
      cmd.CommandType = CommandType.StoredProcedure

      Dim prmNewIdMovto As _
         New SqlParameter("@IdMovto", SqlDbType.BigInt)
      prmNewIdMovto.Value = Val(TxtIdMovto.Text)
      cmd.Parameters.Add(prmNewIdMovto)

      Dim prmIdMovtoHave As _
         New SqlParameter("@IdMovtoant", SqlDbType.BigInt)
      prmIdMovtoHave.Value = IdMovtoHave
      cmd.Parameters.Add(prmIdMovtoHave)

      Dim dr As SqlDataReader
      dr = cmd.ExecuteReader()

      Cierra_Coneccion()

      ' Runs after the connection is closed, followed by the audit note and the field reload, all
      ' for the Id now in TxtIdMovto.
      Chequea_Total()

      ' For example, the note text becomes "Crea " plus the movement type from the combo, then
      ' "Nº" and the voucher number.
      Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Crea", "Crea " & ComboTipoMovto.Text & " " & "Nº" & TxtNroMovto.Text)

      Llena_Campos()

    Catch ex As Exception

      MsgBox(ex.ToString)

    End Try

  End Sub

  ''' <summary>
  ''' Picks the auxiliary book for the selected line from its TipoDoc value. Branches are tested in
  ''' order and the first match wins. For example, aTipoDoc(14) gives "Honorarios" and aTipoDoc(41)
  ''' gives "Otras compras".
  ''' </summary>
  Private Sub ButtonVerDoctos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerDoctos.Click
    Dim Enlace As String

    If Not IsNothing(DGVCuentas.CurrentCell) Then
      If DGVCuentas.CurrentCell.Selected = True Then

        Enlace = ""


        ' Indices that appear in no branch, such as 17, 18, 28 to 31, 38 and 43, fall through to
        ' the "no register" message and exit.
        If DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(0) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(1) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(2) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(3) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(4) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(5) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(6) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(7) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(8) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(9) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(10) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(11) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(39) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(40) _
       Then
          Enlace = "Compras"

        ElseIf DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(41) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(12) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(13) _
      Then
          Enlace = "Otras compras"

        ElseIf DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(14) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(15) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(16) _
       Then
          Enlace = "Honorarios"

        ElseIf DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(19) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(20) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(21) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(22) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(23) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(24) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(25) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(26) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(27) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(32) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(33) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(34) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(35) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(36) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(37) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(42) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(44) _
        Or DGVCuentas("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(45) _
        Then
          Enlace = "Ventas"

        Else
          MsgBox("Documento no tiene registro en Libros Auxiliares.")
          Exit Sub

        End If

        ' The action is set before the IdLibroCabeza check, so it stays "Editar" even when that
        ' check exits.
        VELTEVIK_AccionActual = "Editar"

        If Val(DGVCuentas("IdLibroCabeza", DGVCuentas.CurrentCell.RowIndex).Value.ToString()) = 0 Then
          MsgBox("Documento No Disponible")
          Exit Sub
        End If

        ' FormEContDoc2 receives three values before it opens: the book header Id in
        ' VELTEVIK_LlaveActual, the detail Id in KeyBuscar and the book name in
        ' VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = DGVCuentas("IdLibroCabeza", DGVCuentas.CurrentCell.RowIndex).Value.ToString()
        KeyBuscar = DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value

        Dim Form2 As New FormEContDoc2
        VELTEVIK_LlaveActual2 = Enlace
        Form2.ShowDialog()

      End If
    End If
  End Sub

  Private Sub ButtonInfAnalisis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfAnalisis.Click


    ' Builds the account-analysis report for the selected line's account and Rut. It shows only
    ' pending items for the year of VELTEVIK_Fecha.
    If Not IsNothing(DGVCuentas.CurrentCell) Then
      If DGVCuentas.CurrentCell.Selected = True Then

        Dim objRecibo As New ReportDocument
        Dim myForm As New FormInformes

        ' Only these two pickers are compared here. The report itself gets the fixed strings set
        ' for @FechaInicio and @FechaFin below.
        If DTPFechaInicio.Value > DTPFechaFin.Value Then
          MessageBox.Show("La Fecha de Inicio no puede ser mayor a la Fecha de Fin", "Analisis de Cuentas", MessageBoxButtons.OK, MessageBoxIcon.Error)
          Exit Sub
        End If


        Dim Informe_Pais As String
        Dim Informe As String

        Informe_Pais = VELTEVIK_Pais
        ' Both spellings of Peru select the same report. Under Option Compare Text the case of
        ' VELTEVIK_Pais does not matter.
        Select Case Informe_Pais

          Case "Peru", "Perú"
            ' Report names start with a backslash, so VELTEVIK_RutaInformes is expected without a
            ' trailing one.
            Informe = "\Inf_AnalisisCuenta_PE.rpt"
          Case "Mexico"
            Informe = "\Inf_AnalisisCuenta_MX.rpt"
          Case Else
            Informe = "\Inf_AnalisisCuenta.rpt"
        End Select

        objRecibo.Load(VELTEVIK_RutaInformes & Informe)
        objRecibo.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim ci As New ConnectionInfo()
        Dim table As CrystalDecisions.CrystalReports.Engine.Table

        ' Every table gets the same server, database and credentials, and its Location is
        ' rewritten to database.dbo.table. This makes the report read from the configured database
        ' rather than the one stored in the .rpt file.
        For Each table In objRecibo.Database.Tables
          ci.ServerName = VELTEVIK_Conn_ftp
          ci.DatabaseName = VELTEVIK_Conn_bdatos
          ci.UserID = VELTEVIK_Conn_usuario
          ci.Password = VELTEVIK_Conn_clave

          Dim tli As TableLogOnInfo = table.LogOnInfo
          tli.ConnectionInfo = ci
          table.ApplyLogOnInfo(tli)
          ' The password is assigned again on the applied LogOnInfo after ApplyLogOnInfo has run.
          table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
          table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        objRecibo.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        objRecibo.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ' Only the year of VELTEVIK_Fecha is passed. @Mes is 0, and the classifier, second account
        ' and result filters are empty.
        objRecibo.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        objRecibo.SetParameterValue("@Cuenta", DGVCuentas("Cuenta", DGVCuentas.CurrentCell.RowIndex).Value.ToString.Trim)
        objRecibo.SetParameterValue("@Tipo", "Solo pendientes")
        objRecibo.SetParameterValue("@Clasificador", "")
        objRecibo.SetParameterValue("@Rut", DGVCuentas("Rut", DGVCuentas.CurrentCell.RowIndex).Value.ToString.Trim)
        objRecibo.SetParameterValue("@Orden", "Fecha Emision")
        objRecibo.SetParameterValue("@Mes", 0)
        objRecibo.SetParameterValue("@Cuenta1", "")
        objRecibo.SetParameterValue("@FechaInicio", "01/01/2000")
        objRecibo.SetParameterValue("@FechaFin", "01/01/2050")
        objRecibo.SetParameterValue("@CResultado", "")
        objRecibo.SetParameterValue("@NroDoc", 0)

        myForm.CrystalReportViewer1.ReportSource = objRecibo
        myForm.ShowDialog()
        ' Runs after the modal viewer closes, releasing the report once the user has finished with
        ' it.
        objRecibo.Close()
        objRecibo.Dispose()

      Else
        MsgBox("Debe seleccionar un registro.")
      End If

    Else
      ' Reached when the grid has no current cell at all. The message is the same as for an
      ' unselected cell.
      MsgBox("Debe seleccionar un registro.")
    End If

  End Sub

  ''' <summary>
  ''' Opens the supplier form for the selected line's person. A missing or non-numeric IdPer gives 0
  ''' and stops the handler with a message.
  ''' </summary>
  Private Sub ButtonInfProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfProveedor.Click

    If Not IsNothing(DGVCuentas.CurrentCell) Then
      If DGVCuentas.CurrentCell.Selected = True Then
        If Val(DGVCuentas("IdPer", DGVCuentas.CurrentCell.RowIndex).Value.ToString()) = 0 Then
          MsgBox("No existen datos de Proveedor")
          Exit Sub
        End If
        Dim FormGrabarNro As New FormEPersonasProv
        ' The raw cell value is passed through the shared key that FormEPersonasProv opens with.
        VELTEVIK_LlaveActual = DGVCuentas("IdPer", DGVCuentas.CurrentCell.RowIndex).Value
        FormGrabarNro.ShowDialog()
      Else
        MsgBox("Debe seleccionar un registro.")
      End If

    Else
      MsgBox("Debe seleccionar un registro.")
    End If

  End Sub

  ''' <summary>
  ''' Prints the cheque for the selected line using the report file named in that line's ArchivoImp
  ''' column. An empty name stops with a message pointing to the chart of accounts.
  ''' </summary>
  Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click
    Dim archivo As String
    archivo = DGVCuentas("ArchivoImp", DGVCuentas.CurrentCell.RowIndex).Value.ToString()
    If archivo = "" Then
      MsgBox("Archivo NO definido. Especifique en Plan de cuentas.")
    Else
      Try
        ' Under Option Compare Text, "no" in any case selects the Crystal report path. Any other
        ' option value prints through imprimir without a preview.
        If Lee_Opciones("ImpVoucherHojaContinua") = "No" Then

          Dim objRecibo As New ReportDocument
          Dim myForm As New FormInformes
          ' The file name from the grid is joined to the reports folder with a backslash, for
          ' example VELTEVIK_RutaInformes plus "\" plus "cheque.rpt".
          objRecibo.Load(VELTEVIK_RutaInformes & "\" & archivo)
          objRecibo.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

          Dim ci As New ConnectionInfo()
          Dim table As CrystalDecisions.CrystalReports.Engine.Table

          ' Same per-table logon as the analysis report, so the cheque report also reads from the
          ' configured database.
          For Each table In objRecibo.Database.Tables
            ci.ServerName = VELTEVIK_Conn_ftp
            ci.DatabaseName = VELTEVIK_Conn_bdatos
            ci.UserID = VELTEVIK_Conn_usuario
            ci.Password = VELTEVIK_Conn_clave

            Dim tli As TableLogOnInfo = table.LogOnInfo
            tli.ConnectionInfo = ci
            table.ApplyLogOnInfo(tli)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
          Next
          ' @IdMovto is passed as the box text. FormaCheque and Cruzar have no @ prefix, so their
          ' names must match the report's parameters exactly as written.
          objRecibo.SetParameterValue("@IdMovto", TxtIdMovto.Text)
          objRecibo.SetParameterValue("@IdMovtoDet", DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value)
          objRecibo.SetParameterValue("@NOMBREPAGADOR", txtpagador.Text)
          objRecibo.SetParameterValue("FormaCheque", Cb_formacheque.Text)
          objRecibo.SetParameterValue("Cruzar", chkCruzado.Checked)
          myForm.CrystalReportViewer1.ReportSource = objRecibo
          myForm.ShowDialog()
          objRecibo.Close()
          objRecibo.Dispose()

        Else
          imprimir(False)
        End If

      Catch ex As Exception
        MsgBox(ex.Message)
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Hides the cheque panel and clears the payer. The cheque form and crossing are reset the next
  ''' time the panel is opened.
  ''' </summary>
  Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
    PanelEditarNro.Visible = False
    txtpagador.Text = ""

  End Sub

  ''' <summary>
  ''' Page content comes from print_PrintPage. True shows a preview dialog, and false sends the
  ''' document straight to the printer.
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


End Class
