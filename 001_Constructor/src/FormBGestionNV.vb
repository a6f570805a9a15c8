' Loads a two-level report from the stored procedure TORVEREX_ReporteGestionNV, filtered by
' client, company, work site and a date range, and shows it in a hierarchical grid. The date
' pickers feed ObtenerRegistros, which is called once for level 0 and once for level 1;
' PROCESARNIVELES joins the two tables on NroNV and binds the result to Grilla1. Button1 opens a
' detail form chosen by the active row's TipoDoc and passes keys through shared globals. Option
' Compare Text makes the TipoDoc string checks in Button1_Click case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormBGestionNV
    Public MOD_AccionActual As String
    Public xiddash As String
    ''' <summary>
    ''' Declared without a type, so it is an Object.
    ''' </summary>
    Public MOD_LlaveActual
    Public KeyBuscar As Long
    Public XIdAvance As Long
    Public xtipo As String
    Private Sub FormBGestionNV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub
    Private Sub FormBGestionNV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual

        ' Inicia_campos sets the pickers to one year either side of VELTEVIK_Fecha, and the two
        ' Text assignments below then overwrite them with the range from Fechas_Retornar_Desde and
        ' Fechas_Retornar_Hasta.
        Inicia_campos()

        Dim Fecha = Fechas_Retornar_Desde()
        DTPFEmision.Text = Fecha.ToString()

        Dim Fecha2 = Fechas_Retornar_Hasta()
        DateTimePicker2.Text = Fecha2.ToString()

        Grilla1.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        ' This must run after the pickers are set, because ObtenerRegistros reads their values as
        ' the query range.
        Grilla1.DataSource = PROCESARNIVELES()


    End Sub
    Private Sub Inicia_campos()
        DTPFEmision.Value = VELTEVIK_Fecha.AddYears(-1)
        DateTimePicker2.Value = VELTEVIK_Fecha.AddYears(1)
    End Sub
    ''' <summary>
    ''' Only 1 and 3 have an effect; 2 and any other value leave PanelCabeza as it is.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
        ElseIf n = 2 Then
        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
        End If
    End Sub
    Private Function PROCESARNIVELES() As DataSet
        Dim DT1 As DataTable = New DataTable("Tabla1")
        Dim DT2 As DataTable = New DataTable("Tabla2")
        Dim DSGeneral As DataSet = New DataSet
        ' Level 0 returns the parent rows and level 1 the child rows, each from a separate call to
        ' the same procedure.
        DT1 = ObtenerRegistros(0)
        DT2 = ObtenerRegistros(1)

        DSGeneral.Tables.Add(DT1)
        DSGeneral.Tables.Add(DT2)

        'Crear y Agregar Relaciones
        Try
            ' Passing False creates no unique or foreign-key constraints, so repeated parent NroNV
            ' values or orphan child rows do not throw. If either table lacks NroNV, for example
            ' after a failed query, the error is shown and the DataSet is returned with no
            ' relation, so the grid gets two unlinked bands.
            DSGeneral.Relations.Add(
              "T1T2",
              DT1.Columns("NroNV"),
              DT2.Columns("NroNV"),
              False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return DSGeneral
    End Function
    Private Function ObtenerRegistros(ByVal nivel As Integer) As DataTable
        Dim DT As DataTable = New DataTable
        Cursor = Cursors.WaitCursor
        Using CMD As New SqlCommand
            Try

                ' Opens the shared Conn. On success it is left open for the caller; only the error
                ' path closes it.
                Abre_Coneccion(False)

                CMD.Connection = Conn
                CMD.CommandText = "TORVEREX_ReporteGestionNV"
                CMD.CommandType = CommandType.StoredProcedure
                CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
                CMD.Parameters.AddWithValue("@Obra", VELTEVIK_Obra).SqlDbType = SqlDbType.VarChar
                ' .Date drops the time part, so the whole day at each end is passed as a plain
                ' date.
                CMD.Parameters.AddWithValue("@Desde", DTPFEmision.Value.Date).SqlDbType = SqlDbType.Date
                CMD.Parameters.AddWithValue("@Hasta", DateTimePicker2.Value.Date).SqlDbType = SqlDbType.Date
                CMD.Parameters.AddWithValue("@Nivel", nivel).SqlDbType = SqlDbType.Int
                Dim DA As New SqlDataAdapter(CMD)
                DA.Fill(DT)

            Catch ex As Exception
                ' On any failure the table is still returned, empty or partly filled, so the
                ' callers never receive Nothing.
                Cursor = Cursors.Default
                MsgBox(ex.Message)
                Cierra_Coneccion()
            End Try
            Cursor = Cursors.Default
            Return DT
        End Using
    End Function
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
    End Sub

    ''' <summary>
    ''' Runs when the DataSet is bound. It formats the parent band and then, if there is one, the
    ''' child band, and finally fixes the column widths.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla1.InitializeLayout
        Dim col As Infragistics.Win.UltraWinGrid.ColumnEnumerator

        col = e.Layout.Bands(0).Columns.GetEnumerator()

        Do While col.MoveNext
            With col.Current


                'Aca cambia el formato del texto que son numeros
                If col.Current.DataType Is GetType(System.Int32) _
                       OrElse col.Current.DataType Is GetType(System.Double) _
                       OrElse col.Current.DataType Is GetType(System.Decimal) OrElse col.Current.DataType Is GetType(Int64) Then
                    ' Shows whole numbers with thousands separators and no decimals, so 1234567.8
                    ' displays as 1,234,568.
                    col.Current.Format = "#,##0"
                    col.Current.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                ' Keeps the on-screen column order the same as the order of the source columns.
                .Header.VisiblePosition = .Index


                'agrega la fila del filtro abajo de los titulos
                col.Current.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            End With
        Loop

        ' Returns early when no relation was made, so the width settings below are skipped.
        If e.Layout.Bands.Count < 2 Then Return

        col = e.Layout.Bands(1).Columns.GetEnumerator()
        Do While col.MoveNext
            With col.Current
                'Aca cambia el formato del texto que son numeros
                If col.Current.DataType Is GetType(System.Int32) _
                       OrElse col.Current.DataType Is GetType(System.Double) _
                       OrElse col.Current.DataType Is GetType(System.Decimal) OrElse col.Current.DataType Is GetType(Int64) Then
                    col.Current.Format = "#,##0"
                    col.Current.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                .Header.VisiblePosition = .Index


                'agrega la fila del filtro abajo de los titulos
                col.Current.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            End With

        Loop

        ' These indexes require at least 13 columns in band 0 and at least 10 in band 1; fewer
        ' columns would make the lookup fail.
        e.Layout.Bands(0).Columns(0).MinWidth = 50
        e.Layout.Bands(0).Columns(1).MinWidth = 100
        e.Layout.Bands(0).Columns(2).MinWidth = 100
        e.Layout.Bands(0).Columns(3).MinWidth = 200
        e.Layout.Bands(0).Columns(4).MinWidth = 200
        e.Layout.Bands(0).Columns(5).MinWidth = 70
        e.Layout.Bands(0).Columns(6).MinWidth = 70
        e.Layout.Bands(0).Columns(7).MinWidth = 70
        e.Layout.Bands(0).Columns(8).MinWidth = 70
        e.Layout.Bands(0).Columns(9).MinWidth = 70
        e.Layout.Bands(0).Columns(10).MinWidth = 70
        e.Layout.Bands(0).Columns(11).MinWidth = 70
        e.Layout.Bands(0).Columns(12).MinWidth = 70

        e.Layout.Bands(1).Columns(0).MinWidth = 50
        e.Layout.Bands(1).Columns(1).MinWidth = 100
        e.Layout.Bands(1).Columns(2).MinWidth = 100
        e.Layout.Bands(1).Columns(3).MinWidth = 100
        e.Layout.Bands(1).Columns(4).MinWidth = 100
        e.Layout.Bands(1).Columns(5).MinWidth = 70
        e.Layout.Bands(1).Columns(6).MinWidth = 70
        e.Layout.Bands(1).Columns(7).MinWidth = 70
        e.Layout.Bands(1).Columns(8).MinWidth = 70
        e.Layout.Bands(1).Columns(9).MinWidth = 70
        ' Columns 7 to 9 of the child band stay in the data but are hidden from view.
        e.Layout.Bands(1).Columns(7).Hidden = True
        e.Layout.Bands(1).Columns(9).Hidden = True
        e.Layout.Bands(1).Columns(8).Hidden = True
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub
    Private Sub ExportarExcel()
        ' Clearing the name first means a cancelled dialog leaves it empty, and nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.Filter = "Libro de Excel 97-2003" + "|*.xls" + "|" +
        "Libro de Excel" + "|*.xlsx"
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla1, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Re-runs both queries with the current pickers and replaces the grid's data, which fires
        ' the layout handler again.
        Grilla1.DataSource = PROCESARNIVELES()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' With no active row, or a row without these cells, the exception is swallowed by the
            ' empty Catch and no form opens.
            If Grilla1.ActiveRow.Cells("TipoDoc").Value = "Maquinaria" Then
                Dim verMovmaq As New FormEMaqConsumo
                'ENVIO PARAMETROS A ESTE FORMULARIO PARA LA BUSQUEDA DE LA COMPRA DOC.
                VELTEVIK_LlaveActual = Grilla1.ActiveRow.Cells("Id").Value
                ' Only the Maquinaria form receives the extra keys Razonsocial and Idm, and
                ' KeyBuscar comes from Idm rather than Id.
                VELTEVIK_LlaveActual2 = Grilla1.ActiveRow.Cells("Razonsocial").Value
                VELTEVIK_LlaveActual3 = Grilla1.ActiveRow.Cells("Idm").Value
                KeyBuscar = CLng(Grilla1.ActiveRow.Cells("Idm").Value)
                verMovmaq.ShowDialog()
                ' The dialog is disposed only after ShowDialog returns, when the user closes it.
                verMovmaq.Dispose()

            ElseIf Grilla1.ActiveRow.Cells("TipoDoc").Value = "Salida Bodega" Then
                Dim VERBODSAL As New FormEBodSalida
                VELTEVIK_LlaveActual = Grilla1.ActiveRow.Cells("Id").Value
                KeyBuscar = CLng(Grilla1.ActiveRow.Cells("Id").Value)
                VERBODSAL.ShowDialog()
                VERBODSAL.Dispose()
            Else
                Dim VERCOMPRADOC As New FormECompraDoc
                VELTEVIK_LlaveActual = Grilla1.ActiveRow.Cells("Id").Value
                KeyBuscar = CLng(Grilla1.ActiveRow.Cells("Id").Value)
                VERCOMPRADOC.ShowDialog()
                VERCOMPRADOC.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
