' Loads a delimited text file into a DataTable, shows it in the DgImporta grid, and then passes
' each row to Grabar. The user picks a path, which ButtonAyudaUbicacion_Click puts in
' TxtUbicacion. Button1_Click parses the file into tableFichas and binds it through Binding, and
' ButtonImportar_Click then walks tableFichas row by row. Loading must therefore come first, and
' the import refuses to run while tableFichas is Nothing or has no rows. V turns each named column
' into a string for Grabar, and the import counts accepted rows and lists the Rut of each refused
' one.
Imports Newtonsoft.Json
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.VisualBasic.FileIO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEFichaImporta
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Grid columns declared Friend WithEvents, so other code in the project can reach them. Many
    ''' of their names match the column keys that ButtonImportar_Click reads through V.
    ''' </summary>
    Friend WithEvents FTermContrato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FContratoVig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FInicioContra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CertSueldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CertHono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CerHonSA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreAreaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartidaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoTrabajador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodAfp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodAfpPrevired As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIsapre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIsaprePrev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CAFP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodCaja As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodCajaPrev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AfiliadoVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcenPTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AfiliadoVoluntario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutPagadorSub As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PagadorSubsidio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoPlazoContrato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cresultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DerechoSegCesantia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CotVolInp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustTasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustNumPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AporSustHasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TramoAsigFam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MayorEdad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContratoAdicional As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentralizaGeneral As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TrabajadorJoven As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IngresoVacaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FhastaVacaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasCorridoVaca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasVacaCorre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasVacaTomados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoDiasVaca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EsContratoAdicional As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCargas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcIndiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcColecTraba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcColecEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcDepConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstitucionAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodIntsAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumContratoAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPagoAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVUFIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoAPVPorcIndiv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cgratificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estratero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidad2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents afpsc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codafpsc As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these Private fields, and without WithEvents no Handles clause can
    ''' attach to them. Both hold Nothing until code in the class assigns them, so any member that
    ''' reads them earlier fails with a NullReferenceException.
    ''' </summary>
    Dim Binding As BindingSource
    ''' <summary>
    ''' tableFichas and Binding are separate references. Assigning a new DataTable here changes
    ''' nothing a BindingSource already points at unless its DataSource is set again.
    ''' </summary>
    Dim tableFichas As DataTable
    ''' <summary>
    ''' Show is modeless, so this form stays usable and each click opens another help window.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        ' The shared key is assigned before Show, so any code that reads it while the help form
        ' loads sees this form's name.
        VELTEVIK_LlaveActual = "FormEFichaImporta"
        formulario.Show()
    End Sub

    Private Sub ButtonAyudaUbicacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbicacion.Click
        ' Clearing FileName keeps the dialog from preselecting the path chosen last time.
        ofdArchivo.FileName = ""
        ' Two filter entries, and the first one (csv and txt) is the one selected when the dialog
        ' opens.
        ofdArchivo.Filter = "Archivos de texto (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"
        ' On Cancel the existing text in TxtUbicacion is left as it was.
        If ofdArchivo.ShowDialog() = DialogResult.OK Then TxtUbicacion.Text = ofdArchivo.FileName
    End Sub

    ''' <summary>
    ''' Reads the file of TxtUbicacion: a first line of column names (those of the grid) and one
    ''' file per line, separated by ";" (or "," when the first line has no ";").
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' File.Exists returns False for an empty or malformed path rather than throwing, so this
        ' one check covers a blank TextBox too.
        If Not IO.File.Exists(TxtUbicacion.Text) Then
            MsgBox("Debe indicar la ubicacion del archivo.")
            Exit Sub
        End If
        ' The file is read on the UI thread, so Refresh forces the label to paint before the loop
        ' blocks the message pump.
        Label1.Visible = True
        Label1.Refresh()
        tableFichas = New DataTable
        Try
            ' Only the first line decides the separator. For example, "Rut;Nombre;Mes" gives ";"
            ' and "Rut,Nombre" gives ",". A header with neither character yields ",", so a
            ' semicolon file without one becomes a single column. IIf returns Object and is
            ' converted to String here. On an empty file First throws, and the Catch reports it.
            Dim Separador As String = IIf(IO.File.ReadLines(TxtUbicacion.Text).First().Contains(";"), ";", ",")
            ' Encoding.Default decodes by the machine's default encoding, so accented text reads
            ' correctly only when the file was saved in that same encoding.
            Using Lector As New TextFieldParser(TxtUbicacion.Text, System.Text.Encoding.Default)
                Lector.TextFieldType = FieldType.Delimited
                Lector.SetDelimiters(Separador)
                ' The first record becomes the column list, with names trimmed. A repeated name
                ' makes Columns.Add throw, which ends the load through the Catch.
                For Each Columna As String In Lector.ReadFields()
                    tableFichas.Columns.Add(Columna.Trim)
                Next
                While Not Lector.EndOfData
                    Dim Campos() As String = Lector.ReadFields()
                    Dim Fila As DataRow = tableFichas.NewRow()
                    ' Math.Min bounds the copy to whichever is shorter. For example, with 5
                    ' columns, a line of 7 fields drops the last 2, and a line of 3 fields leaves
                    ' columns 3 and 4 as DBNull.
                    For i As Integer = 0 To Math.Min(Campos.Length, tableFichas.Columns.Count) - 1
                        Fila(i) = Campos(i).Trim
                    Next
                    tableFichas.Rows.Add(Fila)
                End While
            End Using
        Catch ex As Exception
            ' The exception only shows a message, and execution continues to rebind whatever the
            ' table holds.
            MsgBox(ex.Message)
        End Try
        Label1.Visible = False
        Binding = New BindingSource
        Binding.DataSource = tableFichas
        ' With auto-generation off, file columns are not added to the grid as new columns, so only
        ' columns already defined in DgImporta are displayed. All file columns still stay in
        ' tableFichas.
        DgImporta.AutoGenerateColumns = False
        DgImporta.DataSource = Binding
        ' The Integer row count is converted implicitly to the label's text.
        lbltotReg.Text = tableFichas.Rows.Count
    End Sub

    ''' <summary>
    ''' Returns the cell as text, or "" when the file had no such column. A DBNull cell from a short
    ''' line also becomes "", because DBNull.ToString is empty. Grabar therefore cannot tell a
    ''' missing column from an empty value.
    ''' </summary>
    Private Function V(ByVal Fila As DataRow, ByVal Columna As String) As String
        If Not Fila.Table.Columns.Contains(Columna) Then Return ""
        Return Fila(Columna).ToString
    End Function

    ''' <summary>
    ''' Sends every file read through TORVEREX_ValidaImportaFichas and reports how many the
    ''' procedure took and which it refused.
    ''' </summary>
    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' Guards both cases: Button1 never clicked (Nothing) and a file that produced no data
        ' rows.
        If tableFichas Is Nothing OrElse tableFichas.Rows.Count = 0 Then
            MsgBox("Debe cargar el archivo primero.")
            Exit Sub
        End If
        ' A YesNo box can return only Yes or No, so any answer other than No proceeds.
        If MsgBox("¿ Importa " & tableFichas.Rows.Count & " fichas ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Importadas As Integer = 0
        Dim Rechazadas As String = ""
        ' Rows go to Grabar in file order, one call each. There is no Try here, so an exception
        ' from Grabar leaves the handler and skips the remaining rows, and rows already sent stay
        ' sent.
        For Each Fila As DataRow In tableFichas.Rows
                ' Every value is positional and a String, so this order has to match Grabar's
                ' parameter list exactly. The first two arguments are the shared client and
                ' company values, and the last is a literal "".
                Dim Resultado As String = Grabar(VELTEVIK_Cliente, VELTEVIK_Empresa, V(Fila, "IdFicha"), V(Fila, "NFicha"), V(Fila, "IdPer"), _
                    V(Fila, "Rut"), V(Fila, "Nombre"), V(Fila, "Mes"), V(Fila, "Ano"), V(Fila, "Apellido1"), V(Fila, "Apellido2"), _
                    V(Fila, "Nombres"), V(Fila, "FNacimiento"), V(Fila, "Nacionalidad"), V(Fila, "Estudios"), V(Fila, "ECivil"), V(Fila, "Sexo"), _
                    V(Fila, "SMilitar"), V(Fila, "Estado"), V(Fila, "FPago"), V(Fila, "ValeVista"), V(Fila, "Banco"), V(Fila, "Sucursal"), _
                    V(Fila, "NCuenta"), V(Fila, "AFP"), V(Fila, "PorcFondoAFP"), V(Fila, "PorcAdicAFP"), V(Fila, "CCotVolAFP"), _
                    V(Fila, "MonedaCotVolAFP"), V(Fila, "PorcCotVolAFP"), V(Fila, "CINP"), V(Fila, "PorcCotINP"), V(Fila, "CodExCaja"), _
                    V(Fila, "CodRegImpo"), V(Fila, "CIsapre"), V(Fila, "Isapre"), V(Fila, "PorcIsapre"), V(Fila, "PesosIsapre"), V(Fila, "UFIsapre"), _
                    V(Fila, "CLey18566"), V(Fila, "PorcLey18566"), V(Fila, "PesosLey18566"), V(Fila, "CCajaComp"), V(Fila, "CajaComp"), _
                    V(Fila, "Obra"), V(Fila, "Labor"), V(Fila, "Cargo1"), V(Fila, "Area"), V(Fila, "Partida"), V(Fila, "Recurso"), _
                    V(Fila, "TipoDeposito"), V(Fila, "Formapagorem"), V(Fila, "ValeVista1"), V(Fila, "TipoCuenta"), V(Fila, "CodINE"), _
                    V(Fila, "TipoMO"), V(Fila, "NumTarjeta"), V(Fila, "FichaPrivada"), V(Fila, "FIVaca"), V(Fila, "AnoOEmp"), V(Fila, "VacProg"), _
                    V(Fila, "DiasVaca"), V(Fila, "FIngreso"), V(Fila, "FTermContrato"), V(Fila, "FContratoVig"), V(Fila, "FInicioContra"), _
                    V(Fila, "CertSueldo"), V(Fila, "CertHono"), V(Fila, "CerHonSA"), V(Fila, "CAFP"), V(Fila, "NombreAreaAct"), _
                    V(Fila, "NombrePartidaAct"), V(Fila, "IdRec"), V(Fila, "TipoTrabajador"), V(Fila, "CodAfp"), V(Fila, "CodAfpPrevired"), _
                    V(Fila, "CodIsapre"), V(Fila, "CodIsaprePrev"), V(Fila, "CodCaja"), V(Fila, "CodCajaPrev"), V(Fila, "NombrePTP"), _
                    V(Fila, "PorcenPTP"), V(Fila, "AfiliadoVoluntario"), V(Fila, "NumFun"), V(Fila, "RutPagadorSub"), V(Fila, "PagadorSubsidio"), _
                    V(Fila, "TipoPlazoContrato"), V(Fila, "Cresultado"), V(Fila, "DerechoSegCesantia"), V(Fila, "CotVolInp"), _
                    V(Fila, "AporSustTasa"), V(Fila, "AporSustNumPer"), V(Fila, "AporSustDesde"), V(Fila, "AporSustHasta"), V(Fila, "TramoAsigFam"), _
                    V(Fila, "MayorEdad"), V(Fila, "ContratoAdicional"), V(Fila, "CentralizaGeneral"), V(Fila, "TrabajadorJoven"), _
                    V(Fila, "IngresoVacaciones"), V(Fila, "FhastaVacaciones"), V(Fila, "DiasCorridoVaca"), V(Fila, "DiasVacaCorre"), _
                    V(Fila, "DiasVacaTomados"), V(Fila, "SaldoDiasVaca"), V(Fila, "EsContratoAdicional"), V(Fila, "IdSucursal"), _
                    V(Fila, "TotalCargas"), V(Fila, "InstitucionAPVIndiv"), V(Fila, "CodsAPVIndiv"), V(Fila, "NumContratoAPVIndiv"), _
                    V(Fila, "FormaPagoAPVIndiv"), V(Fila, "MontoAPVIndiv"), V(Fila, "MontoAPVUFIndiv"), V(Fila, "MontoAPVPorcIndiv"), _
                    V(Fila, "InstitucionAPVColecTraba"), V(Fila, "CodsAPVColecTraba"), V(Fila, "NumContratoAPVColecTraba"), _
                    V(Fila, "FormaPagoAPVColecTraba"), V(Fila, "MontoAPVColecTraba"), V(Fila, "MontoAPVUFColecTraba"), _
                    V(Fila, "MontoAPVPorcColecTraba"), V(Fila, "InstitucionAPVColecEmp"), V(Fila, "CodsAPVColecEmp"), _
                    V(Fila, "NumContratoAPVColecEmp"), V(Fila, "FormaPagoAPVColecEmp"), V(Fila, "MontoAPVColecEmp"), V(Fila, "MontoAPVUFColecEmp"), _
                    V(Fila, "MontoAPVPorcColecEmp"), V(Fila, "InstitucionAPVDepConv"), V(Fila, "CodsAPVDepConv"), V(Fila, "NumContratoAPVDepConv"), _
                    V(Fila, "FormaPagoAPVDepConv"), V(Fila, "MontoAPVDepConv"), V(Fila, "MontoAPVUFDepConv"), V(Fila, "MontoAPVPorcDepConv"), _
                    V(Fila, "InstitucionAPVIndiv2"), V(Fila, "CodsAPVIndiv2"), V(Fila, "NumContratoAPVIndiv2"), V(Fila, "FormaPagoAPVIndiv2"), _
                    V(Fila, "MontoAPVIndiv2"), V(Fila, "MontoAPVUFIndiv2"), V(Fila, "MontoAPVPorcIndiv2"), V(Fila, "Cgratificacion"), _
                    V(Fila, "Estratero"), V(Fila, "unidad"), V(Fila, "factor"), V(Fila, "unidad2"), V(Fila, "afpsc"), V(Fila, "codafpsc"), "")
                ' Both an empty result and "No" count as refused, and any other text counts as
                ' imported. Or evaluates both comparisons, which is harmless for plain strings.
                If Resultado = "" Or Resultado = "No" Then
                    ' Each refused Rut is added with a leading space. For example, refusals for 11
                    ' and 22 give " 11 22". When the file has no Rut column, Rechazadas still
                    ' grows by " " per refusal.
                    Rechazadas = Rechazadas & " " & V(Fila, "Rut")
                Else
                    Importadas = Importadas + 1
                End If
        Next
        ' The list is shown only when Rechazadas is not "". For example, 3 imported and refusals
        ' of 11 and 22 show "Fichas importadas: 3" and then "No importadas: 11 22" on the next
        ' line. A refused row without a Rut still shows the second line, but with no values.
        MsgBox("Fichas importadas: " & Importadas & IIf(Rechazadas <> "", vbCrLf & "No importadas:" & Rechazadas, ""))
    End Sub

End Class
