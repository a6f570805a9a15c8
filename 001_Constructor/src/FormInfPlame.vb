' Builds pipe-separated PLAME text files, one file type per click, from stored-procedure results
' fetched through GetWsData. Load runs first and prepares everything generation needs: the output
' folder from the process variable RutaArchivoPLAME, the company RUC in prvRUC_Empresa, and the
' list of file types in cboArchivo. btnGenerar_Click hands the selected code to
' GeneraArchivoPLAME, which reads the folder from LinkLabelDirectorio and calls that code's
' generator. Each generator builds the path, asks before overwriting, creates the file, runs its
' query, and writes the rows, or hands the new file to Descarta_Archivo when the result carries
' the error marker. The chosen folder is held in two places, the label text and the environment
' variable, and LinkLabelDirectorio_LinkClicked updates both together.
Option Compare Text

Imports System.IO

''' <summary>
''' Form that writes one PLAME declaration file per selected type. Each generator asks the web
''' service for the company and the period in VELTEVIK_Fecha, then writes one pipe-separated line per
''' returned row. Option Compare Text makes the = and Select Case string comparisons in this file
''' case-insensitive.
''' </summary>
Public Class FormInfPlame
    ''' <summary>
    ''' Fallback folder. Load replaces it with this process's RutaArchivoPLAME value.
    ''' </summary>
    Private prvDirectorioDefault As String = "C:\"
    ''' <summary>
    ''' Placed between consecutive columns of every written line, with none before the first field
    ''' or after the last, so a row of n columns gives n-1 separators. Values are written without
    ''' escaping, so a returned value that contains this character shifts every later field by one.
    ''' </summary>
    Private prvSeparador As String = "|"
    ''' <summary>
    ''' Filled by ListarDatosEmpresa from the third column of the company lookup. Every generator
    ''' puts it into its file name, so the lookup in Load has to run before any file is generated.
    ''' If the lookup fails or returns no rows, the field keeps its initial value and the names are
    ''' built with that value.
    ''' </summary>
    Private prvRUC_Empresa As String = ""

    ''' <summary>
    ''' Runs before the form is first shown. It settles the output folder first and then loads the
    ''' RUC and the type list, so the form is ready to generate as soon as it appears.
    ''' </summary>
    Private Sub FormInfPlame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In Visual Basic, comparing a String to Nothing with = also matches an empty string, so
        ' an unset variable and an empty one both fall back to prvDirectorioDefault, which is
        ' still C:\ at this point.
        If Environment.GetEnvironmentVariable("RutaArchivoPLAME") = Nothing Then
            ' Sets the variable only in this process's environment. Other processes and later runs
            ' of the program do not see it.
            Environment.SetEnvironmentVariable("RutaArchivoPLAME", prvDirectorioDefault)
        End If
        ' Reads the variable back instead of keeping the default. A folder set earlier in the same
        ' process, for example through the link in an earlier instance of this form, therefore
        ' wins over C:\.
        prvDirectorioDefault = Environment.GetEnvironmentVariable("RutaArchivoPLAME")

        ' The label text is the folder that GeneraArchivoPLAME actually writes to. The environment
        ' variable only seeds the label here and seeds the folder dialog in getDirectorio.
        LinkLabelDirectorio.Text = prvDirectorioDefault

        ' Must come before any generation because every file name contains prvRUC_Empresa. On a
        ' service error it shows the message, and the form still opens with the RUC unchanged.
        ListarDatosEmpresa()
        ' Leaves the combo with no selection, so clicking btnGenerar before choosing a type shows
        ' the prompt instead of generating.
        ListarArchivosPlame()
    End Sub

    ''' <summary>
    ''' Lets the user change the output folder. The result of getDirectorio goes to both places that
    ''' hold the folder, so the dialog, the label and later instances of the form agree.
    ''' </summary>
    Private Sub LinkLabelDirectorio_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelDirectorio.LinkClicked
        Dim sDirectorio As String

        ' On cancel getDirectorio returns the current RutaArchivoPLAME folder, so cancelling
        ' keeps the latest pick.
        sDirectorio = getDirectorio()
        ' Stored in the process environment so that the next getDirectorio call, and any later
        ' Load of this form in the same process, start from this folder.
        Environment.SetEnvironmentVariable("RutaArchivoPLAME", sDirectorio)

        ' This assignment is what changes where files are written, because GeneraArchivoPLAME
        ' takes its folder from the label text and not from the environment variable.
        LinkLabelDirectorio.Text = sDirectorio
    End Sub

    ''' <summary>
    ''' Checks that a type is selected and starts generation for it. Generation runs synchronously
    ''' on the UI thread, including the service call, so the form does not respond until the
    ''' generator returns.
    ''' </summary>
    Private Sub btnGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerar.Click
        Dim objTipoArchivo As Object

        ' SelectedValue is the Codigo column of the chosen row, because ListarArchivosPlame sets
        ' ValueMember to it. With SelectedIndex at -1 it is Nothing.
        objTipoArchivo = cboArchivo.SelectedValue
        ' The comparison is late-bound on Object. In Visual Basic, Nothing compared with an empty
        ' string is equal, so an empty selection shows the prompt instead of calling the
        ' dispatcher with no code.
        If objTipoArchivo = String.Empty Then
            MsgBox("Seleccione el archivo a generar.")
        Else
            ' The Object is converted implicitly to the String parameter. For example, "E12"
            ' reaches GeneraArchivoPLAME_E12 through the Select Case.
            GeneraArchivoPLAME(objTipoArchivo)
        End If
    End Sub

    ''' <summary>
    ''' Fills cboArchivo with fifteen Codigo/Nombre pairs bound through a DataTable. Each Codigo
    ''' listed here has a matching Case in GeneraArchivoPLAME. A new code needs both a row here and
    ''' a Case there, or btnGenerar_Click accepts it and nothing is generated.
    ''' </summary>
    Private Sub ListarArchivosPlame()
        Dim dtTemp As New DataTable

        ' Called only from Load, while no DataSource is bound yet. WinForms does not allow Items
        ' to be changed directly once a DataSource is set.
        cboArchivo.Items.Clear()

        dtTemp.Columns.Add("Codigo", GetType(String))
        dtTemp.Columns.Add("Nombre", GetType(String))

        ' Row order sets the order shown in the combo. E30 is third even though its code sorts
        ' last.
        dtTemp.Rows.Add("E04", "Datos personales del trabajador, pensionista, personal en formación - modalidad formativa laboral y otros y personal de terceros")
        dtTemp.Rows.Add("E05", "Datos del trabajador")
        dtTemp.Rows.Add("E30", "Datos de cuenta de abono de remuneraciones")
        dtTemp.Rows.Add("E07", "Prestador de Servicios con Rentas de Cuarta categoría")
        dtTemp.Rows.Add("E12", "Trabajador: Otras Rentas de Quinta categoría")
        dtTemp.Rows.Add("E14", "Trabajador: Datos de la jornada laboral")
        dtTemp.Rows.Add("E15", "Trabajador: Días subsidiados y otros no laborados")
        dtTemp.Rows.Add("E19", "Pensionista: Detalle de los ingresos, tributos y descuentos")
        dtTemp.Rows.Add("E20", "Prestador de Servicios con Rentas de Cuarta categoría: Detalle de comprobantes")
        dtTemp.Rows.Add("E21", "Personal en Formación - modalidad formativa laboral y otros: Monto pagado")
        dtTemp.Rows.Add("E22", "Personal de terceros - SCTR ESSALUD")
        dtTemp.Rows.Add("E25", "Trabajador: Tasas SCTR-EsSalud y/o convenio IES")
        dtTemp.Rows.Add("E26", "Trabajador: Otras condiciones")
        dtTemp.Rows.Add("E27", "Pensionista: Otras condiciones")
        ' The Nombre text is what the user sees. Changing it does not affect generation, which
        ' depends only on Codigo.
        dtTemp.Rows.Add("E28", "Trabajador: Semanas contributivas (trabajadores pesqueros afiliados al REP)")

        ' Binding a DataSource selects the first row by default, which is why SelectedIndex is
        ' reset to -1 after the members are set.
        cboArchivo.DataSource = dtTemp
        ' With ValueMember set, SelectedValue returns the code, which btnGenerar_Click passes on.
        ' DisplayMember shows the long description.
        cboArchivo.ValueMember = "Codigo"
        cboArchivo.DisplayMember = "Nombre"
        ' Clears the automatic selection so the user must pick a type deliberately.
        cboArchivo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Asks the service for the company record of VELTEVIK_Cliente and VELTEVIK_Empresa and keeps
    ''' its RUC in prvRUC_Empresa. Only the first row is read; any further rows are ignored. There
    ''' is no Try in this method, so a conversion or indexing exception leaves it and Load.
    ''' </summary>
    Private Sub ListarDatosEmpresa()
        Dim lstParams As New List(Of Param)
        Dim sResult As String
        Dim dt As DataTable

        ' The same two identity parameters open every query in this form. The generators add year
        ' and month after them.
        lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
        lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))

        ' VELTEVIK_Cliente is passed twice: once as the @Cliente parameter and once as GetWsData's
        ' third argument.
        sResult = GetWsData("TORVEREX_BDatosEmpresa", lstParams, VELTEVIK_Cliente)

        dt = New DataTable
        ' Errors are detected by the marker text "Error : " inside the result. String.Contains is
        ' an ordinal, case-sensitive .NET method, so Option Compare Text does not apply to it, and
        ' a marker in different casing would not be caught.
        If Not sResult.Contains("Error : ") Then
            dt = Convert2DataTable(sResult)

            ' The RUC is the third column of the first row. A result with no rows leaves it
            ' empty.
            If dt.Rows.Count > 0 Then
                ' Item(2) needs at least three columns in the first row. With fewer, the DataRow
                ' indexer throws and the exception leaves this method. A DBNull value becomes an
                ' empty string through ToString.
                prvRUC_Empresa = dt.Rows(0).Item(2).ToString
            End If
        Else
            ' Shows the raw result text. The RUC keeps its previous value, and the form stays
            ' usable, with every file name built from that value.
            MsgBox(sResult)
        End If
    End Sub

#Region "Archivos PLAME"
    ''' <summary>
    ''' Checks that a folder is set, then calls the generator for the given code. A code that
    ''' matches no Case falls through the Select and returns without any message or file.
    ''' </summary>
    Private Sub GeneraArchivoPLAME(ByVal sTipoArchivoPLAME As String)
        ' Takes the folder from the label rather than the environment variable. The two match
        ' after Load and after each LinkLabelDirectorio_LinkClicked.
        Dim sDirectorio As String = LinkLabelDirectorio.Text

        ' This check also ensures that each generator receives a non-empty path, which their
        ' last-character test needs. With an empty path, Substring(Len - 1, 1) would be asked to
        ' start at -1 and would throw.
        If sDirectorio <> String.Empty Then
            ' Each Case passes the same folder to the generator of its code. Under Option Compare
            ' Text a lower-case code such as "e12" also matches.
            Select Case sTipoArchivoPLAME
                Case "E04" 'Datos personales del trabajador, pensionista, personal en formación - modalidad formativa laboral y otros y personal de terceros
                    GeneraArchivoPLAME_E04(sDirectorio)
                Case "E05" 'Datos del trabajador
                    GeneraArchivoPLAME_E05(sDirectorio)
                Case "E07" 'Prestador de Servicios con Rentas de Cuarta categoría
                    GeneraArchivoPLAME_E07(sDirectorio)
                Case "E12" 'Trabajador: Otras Rentas de Quinta categoría
                    GeneraArchivoPLAME_E12(sDirectorio)
                Case "E14" 'Trabajador: Datos de la jornada laboral
                    GeneraArchivoPLAME_E14(sDirectorio)
                Case "E15" 'Trabajador: Días subsidiados y otros no laborados
                    GeneraArchivoPLAME_E15(sDirectorio)
                Case "E19" 'Pensionista: Detalle de los ingresos, tributos y descuentos
                    GeneraArchivoPLAME_E19(sDirectorio)
                Case "E20" 'Prestador de Servicios con Rentas de Cuarta categoría: Detalle de comprobantes
                    GeneraArchivoPLAME_E20(sDirectorio)
                Case "E21" 'Personal en Formación - modalidad formativa laboral y otros: Monto pagado
                    GeneraArchivoPLAME_E21(sDirectorio)
                Case "E22" 'Personal de terceros - SCTR ESSALUD
                    GeneraArchivoPLAME_E22(sDirectorio)
                Case "E25" 'Trabajador: Tasas SCTR-EsSalud y/o convenio IES
                    GeneraArchivoPLAME_E25(sDirectorio)
                Case "E26" 'Trabajador: Otras condiciones
                    GeneraArchivoPLAME_E26(sDirectorio)
                Case "E27" 'Pensionista: Otras condiciones
                    GeneraArchivoPLAME_E27(sDirectorio)
                Case "E28" 'Trabajador: Semanas contributivas (trabajadores pesqueros afiliados al REP)
                    GeneraArchivoPLAME_E28(sDirectorio)
                Case "E30" 'Datos de cuenta de abono de remuneraciones
                    GeneraArchivoPLAME_E30(sDirectorio)
            End Select
        Else
            ' Shown only when the label text is empty. Load and the link handler both set the
            ' label from a folder value.
            MsgBox("Seleccione el Directorio donde se reguardará el archivo")
        End If
    End Sub

    'Datos personales del trabajador, pensionista, personal en formación - modalidad formativa laboral y otros y personal de terceros
    Private Sub GeneraArchivoPLAME_E04(ByVal sPath As String)
        ' Writes RP_<RUC>.ide from TORVEREX_PlameDatosPersonales_E4. Each result row must have at
        ' least 41 columns (indices 0 to 40). Fewer columns make Item throw, and the Catch below
        ' reports it.
        Dim lstParams As List(Of Param)
        ' Holds the raw service response, which is either data for Convert2DataTable or text with
        ' the error marker.
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        ' Stays Nothing until the FileStream is created. The Catch uses this to decide whether
        ' there is a stream to close.
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        ' Backslash placed between the folder and the file name. It is cleared when the folder
        ' already ends with one.
        Dim sSeparador As String = "\"

        ' One String per result column. The column index in each assignment below is also the
        ' field's position in the written line, so column 0 is field 1.
        Dim sComp_PerioInf, sComp_RucEmp, sComp_CodSuc, sComp_Nomb, sComp_ApePat, sComp_ApeMat, sComp_1Nomb, sComp_2Nomb,
            sComp_CodPais, sComp_FecNac, sComp_Sexo, sComp_EstCiv, sComp_PaisNac, sComp_TDoc, sComp_NumDoc, sComp_CDirec,
            sComp_NomVi, sComp_NroDir, sComp_Inte, sComp_Mzn, sComp_Lot, sComp_Km, sComp_Block, sComp_Etapa, sComp_CCP,
            sComp_TZona, sComp_NombZo, sComp_Sector, sComp_Distr, sComp_Prov, sComp_Depar, sComp_Descrip,
            sComp_Col32, sComp_Col33, sComp_Col34, sComp_Col35, sComp_Col36, sComp_Col37, sComp_Col38, sComp_Col39, sComp_Col40 As String

        ' VELTEVIK_Fecha sets the period sent to the service. In the dated file types it also sets the
        ' period in the file name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        ' The month has no leading zero here, for example "3" for March, and it is sent as @mes in
        ' that form. The dated file types pad it to two digits only for the file name.
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     RUC            Codigo Tipo
        sNombreArchivo = "RP_" & prvRUC_Empresa & ".ide"

        'SP como será llamado
        sNombreSP = "TORVEREX_PlameDatosPersonales_E4"

        ' Everything from building the path to the success message is inside one Try, so any
        ' failure ends in a message box and does not propagate to btnGenerar_Click.
        Try
            ' For example, folder C:\ ends with a backslash and gives C:\RP_<RUC>.ide, while
            ' folder C:\Salida does not and gives C:\Salida\RP_<RUC>.ide. Only a backslash is
            ' tested, so a folder ending in a forward slash still gets a backslash added.
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            ' The file name has a fixed RP_ prefix and the .ide extension around the RUC, with no
            ' period, so each run for the same company targets the same path.
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' Asks before replacing an existing file. Answering No returns before any stream is
            ' opened, so fsArchivo is still Nothing and the existing file is untouched.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    ' The old file is removed first because the stream below uses CreateNew, which
                    ' throws IOException when the file exists. If Delete fails, for example
                    ' because another program has the file open, the Catch shows that error.
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' A StreamWriter built over a stream without an encoding writes UTF-8 with no byte
            ' order mark, so accented letters in returned names take more than one byte each.
            ' Closing the writer also closes fsArchivo.
            sw = New StreamWriter(fsArchivo)
            ' The file was just created empty, so seeking to its end leaves the position at 0 and
            ' the lines are written from the start.
            sw.BaseStream.Seek(0, SeekOrigin.End)

            ' The file already exists on disk before the query runs. This is why an error result
            ' needs Descarta_Archivo to remove it again.
            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            ' Year and month are passed as strings with the type name "int". The Param objects
            ' carry that type name to GetWsData together with the value.
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' The procedure name is the only thing that differs between generators' calls. The
            ' four parameters are the same in all of them.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' On a service error no rows are written; the empty file is removed and the error
            ' text is shown.
            If Not sResult.Contains("Error : ") Then
                ' Columns are read by position, not by name. The procedure's column order must
                ' therefore match the field order of the file; renaming a column has no effect
                ' here, but reordering columns does.
                dtInfo = Convert2DataTable(sResult)

                ' An empty table writes no lines, but the file is kept and success is reported,
                ' leaving an empty RP_<RUC>.ide in the folder.
                For Each dRow As DataRow In dtInfo.Rows
                    ' IIf evaluates both branches and returns Object. DBNull becomes an empty
                    ' field. Any other value is converted to String implicitly using the current
                    ' culture, which decides how numbers and dates appear in the file.
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_RucEmp = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_CodSuc = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_Nomb = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    sComp_ApePat = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))
                    sComp_ApeMat = (IIf(DBNull.Value.Equals(dRow.Item(5)), "", dRow.Item(5)))
                    sComp_1Nomb = (IIf(DBNull.Value.Equals(dRow.Item(6)), "", dRow.Item(6)))
                    sComp_2Nomb = (IIf(DBNull.Value.Equals(dRow.Item(7)), "", dRow.Item(7)))
                    sComp_CodPais = (IIf(DBNull.Value.Equals(dRow.Item(8)), "", dRow.Item(8)))
                    sComp_FecNac = (IIf(DBNull.Value.Equals(dRow.Item(9)), "", dRow.Item(9)))
                    sComp_Sexo = (IIf(DBNull.Value.Equals(dRow.Item(10)), "", dRow.Item(10)))
                    sComp_EstCiv = (IIf(DBNull.Value.Equals(dRow.Item(11)), "", dRow.Item(11)))
                    sComp_PaisNac = (IIf(DBNull.Value.Equals(dRow.Item(12)), "", dRow.Item(12)))
                    sComp_TDoc = (IIf(DBNull.Value.Equals(dRow.Item(13)), "", dRow.Item(13)))
                    sComp_NumDoc = (IIf(DBNull.Value.Equals(dRow.Item(14)), "", dRow.Item(14)))
                    sComp_CDirec = (IIf(DBNull.Value.Equals(dRow.Item(15)), "", dRow.Item(15)))
                    sComp_NomVi = (IIf(DBNull.Value.Equals(dRow.Item(16)), "", dRow.Item(16)))
                    sComp_NroDir = (IIf(DBNull.Value.Equals(dRow.Item(17)), "", dRow.Item(17)))
                    sComp_Inte = (IIf(DBNull.Value.Equals(dRow.Item(18)), "", dRow.Item(18)))
                    sComp_Mzn = (IIf(DBNull.Value.Equals(dRow.Item(19)), "", dRow.Item(19)))
                    sComp_Lot = (IIf(DBNull.Value.Equals(dRow.Item(20)), "", dRow.Item(20)))
                    sComp_Km = (IIf(DBNull.Value.Equals(dRow.Item(21)), "", dRow.Item(21)))
                    sComp_Block = (IIf(DBNull.Value.Equals(dRow.Item(22)), "", dRow.Item(22)))
                    sComp_Etapa = (IIf(DBNull.Value.Equals(dRow.Item(23)), "", dRow.Item(23)))
                    sComp_CCP = (IIf(DBNull.Value.Equals(dRow.Item(24)), "", dRow.Item(24)))
                    sComp_TZona = (IIf(DBNull.Value.Equals(dRow.Item(25)), "", dRow.Item(25)))
                    sComp_NombZo = (IIf(DBNull.Value.Equals(dRow.Item(26)), "", dRow.Item(26)))
                    sComp_Sector = (IIf(DBNull.Value.Equals(dRow.Item(27)), "", dRow.Item(27)))
                    sComp_Distr = (IIf(DBNull.Value.Equals(dRow.Item(28)), "", dRow.Item(28)))
                    sComp_Prov = (IIf(DBNull.Value.Equals(dRow.Item(29)), "", dRow.Item(29)))
                    sComp_Depar = (IIf(DBNull.Value.Equals(dRow.Item(30)), "", dRow.Item(30)))
                    sComp_Descrip = (IIf(DBNull.Value.Equals(dRow.Item(31)), "", dRow.Item(31)))
                    sComp_Col32 = (IIf(DBNull.Value.Equals(dRow.Item(32)), "", dRow.Item(32)))
                    sComp_Col33 = (IIf(DBNull.Value.Equals(dRow.Item(33)), "", dRow.Item(33)))
                    sComp_Col34 = (IIf(DBNull.Value.Equals(dRow.Item(34)), "", dRow.Item(34)))
                    sComp_Col35 = (IIf(DBNull.Value.Equals(dRow.Item(35)), "", dRow.Item(35)))
                    sComp_Col36 = (IIf(DBNull.Value.Equals(dRow.Item(36)), "", dRow.Item(36)))
                    sComp_Col37 = (IIf(DBNull.Value.Equals(dRow.Item(37)), "", dRow.Item(37)))
                    sComp_Col38 = (IIf(DBNull.Value.Equals(dRow.Item(38)), "", dRow.Item(38)))
                    sComp_Col39 = (IIf(DBNull.Value.Equals(dRow.Item(39)), "", dRow.Item(39)))
                    ' Column 40 is the highest index read. The result may have more columns, and
                    ' any beyond 40 are ignored.
                    sComp_Col40 = (IIf(DBNull.Value.Equals(dRow.Item(40)), "", dRow.Item(40)))

                    ' Joins the 41 values in column order with prvSeparador, giving 40 separators
                    ' and none at the end. For example, a row whose first three columns are "a",
                    ' DBNull and "c" produces a line beginning "a||c|".
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_RucEmp & prvSeparador &
                                       sComp_CodSuc & prvSeparador &
                                       sComp_Nomb & prvSeparador &
                                       sComp_ApePat & prvSeparador &
                                       sComp_ApeMat & prvSeparador &
                                       sComp_1Nomb & prvSeparador &
                                       sComp_2Nomb & prvSeparador &
                                       sComp_CodPais & prvSeparador &
                                       sComp_FecNac & prvSeparador &
                                       sComp_Sexo & prvSeparador &
                                       sComp_EstCiv & prvSeparador &
                                       sComp_PaisNac & prvSeparador &
                                       sComp_TDoc & prvSeparador &
                                       sComp_NumDoc & prvSeparador &
                                       sComp_CDirec & prvSeparador &
                                       sComp_NomVi & prvSeparador &
                                       sComp_NroDir & prvSeparador &
                                       sComp_Inte & prvSeparador &
                                       sComp_Mzn & prvSeparador &
                                       sComp_Lot & prvSeparador &
                                       sComp_Km & prvSeparador &
                                       sComp_Block & prvSeparador &
                                       sComp_Etapa & prvSeparador &
                                       sComp_CCP & prvSeparador &
                                       sComp_TZona & prvSeparador &
                                       sComp_NombZo & prvSeparador &
                                       sComp_Sector & prvSeparador &
                                       sComp_Distr & prvSeparador &
                                       sComp_Prov & prvSeparador &
                                       sComp_Depar & prvSeparador &
                                       sComp_Descrip & prvSeparador &
                                       sComp_Col32 & prvSeparador &
                                       sComp_Col33 & prvSeparador &
                                       sComp_Col34 & prvSeparador &
                                       sComp_Col35 & prvSeparador &
                                       sComp_Col36 & prvSeparador &
                                       sComp_Col37 & prvSeparador &
                                       sComp_Col38 & prvSeparador &
                                       sComp_Col39 & prvSeparador &
                                       sComp_Col40

                    ' WriteLine ends each record with Environment.NewLine, which is a carriage
                    ' return and line feed on Windows. Rows are written in the table's order, one
                    ' line per row.
                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Passes the writer so Descarta_Archivo can close it, which releases the file
                ' before it is deleted.
                Descarta_Archivo(sw, sPathFinal, sResult)
                ' Leaves before the success message. The Catch is not entered, and the stream was
                ' already closed through the writer.
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            ' Closing the writer also closes the underlying FileStream. The extra Close on
            ' fsArchivo then has no further effect.
            sw.Close()
            fsArchivo.Close()

            ' Reached only after every row has been written and the file has been closed.
            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            ' Any failure lands here and is shown as a message box, and the file is released: a
            ' locked file, a missing column, a failed conversion or a failed call.
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            ' Shows the exception's own message, such as the out-of-range error raised by a
            ' missing column or the IOException from a locked file.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Datos del trabajador
    Private Sub GeneraArchivoPLAME_E05(ByVal sPath As String)
        ' Writes RP_<RUC>.tra from TORVEREX_E5_Datos_Trabajador. Each row needs at least 23 columns (0
        ' to 22). Like .ide, the name has no period, so a file from any earlier month in the
        ' folder triggers the prompt.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_TDocIden, sComp_NumDocIden, sComp_NumTraba, sComp_NumTelMov, sComp_DirEmail, sComp_TipPensio,
        sComp_DiscLAdL, sComp_DiscLAI, sComp_DiscMen, sComp_DesemPrimerEmpleo, sComp_IndObsequioPV, sComp_ConceExonerada, sComp_Sindicalizado,
        sComp_DNIEmpregador, sComp_InafectoRentaQuinta, sComp_SujetoPatriVehic, sComp_SujetoTrabHogar, sComp_HorasTrabHogar, sComp_MontoQuincenal,
        sComp_MontoAdicionNavidad, sComp_BaseCalRentaNeta, sComp_PeriodoVaca As String

        ' Period source as in GeneraArchivoPLAME_E04. The query receives year and month, while the
        ' file name below does not use them.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo        RUC            Codigo Tipo
        sNombreArchivo = "RP_" & prvRUC_Empresa & ".tra"

        'SP como será llamado
        sNombreSP = "TORVEREX_E5_Datos_Trabajador"

        ' As in GeneraArchivoPLAME_E04, everything that can fail is inside this Try, including the
        ' path test on sPath.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            ' Same join as in GeneraArchivoPLAME_E04. A folder ending in a backslash gets no extra
            ' one.
            sPathFinal = sPath & sSeparador & sNombreArchivo

            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    ' Removes the old .tra so CreateNew below can succeed. A file held open
                    ' elsewhere makes Delete throw into the Catch.
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' UTF-8 writer over the new, empty stream. Closing it also closes fsArchivo.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as every generator. Only the procedure name selects which data
            ' comes back.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' With an error result the empty .tra file is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                ' Columns are read by position, so the procedure's column order sets the order of
                ' the 23 fields.
                dtInfo = Convert2DataTable(sResult)

                For Each dRow As DataRow In dtInfo.Rows
                    ' Column 0 becomes the first field exactly as returned. Nothing here compares
                    ' it with VELTEVIK_Fecha or the period that was sent.
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_TDocIden = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_NumDocIden = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    sComp_NumTelMov = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))
                    sComp_DirEmail = (IIf(DBNull.Value.Equals(dRow.Item(5)), "", dRow.Item(5)))
                    sComp_TipPensio = (IIf(DBNull.Value.Equals(dRow.Item(6)), "", dRow.Item(6)))
                    sComp_DiscLAdL = (IIf(DBNull.Value.Equals(dRow.Item(7)), "", dRow.Item(7)))
                    sComp_DiscLAI = (IIf(DBNull.Value.Equals(dRow.Item(8)), "", dRow.Item(8)))
                    sComp_DiscMen = (IIf(DBNull.Value.Equals(dRow.Item(9)), "", dRow.Item(9)))
                    sComp_DesemPrimerEmpleo = (IIf(DBNull.Value.Equals(dRow.Item(10)), "", dRow.Item(10)))
                    sComp_IndObsequioPV = (IIf(DBNull.Value.Equals(dRow.Item(11)), "", dRow.Item(11)))
                    sComp_ConceExonerada = (IIf(DBNull.Value.Equals(dRow.Item(12)), "", dRow.Item(12)))
                    sComp_Sindicalizado = (IIf(DBNull.Value.Equals(dRow.Item(13)), "", dRow.Item(13)))
                    sComp_DNIEmpregador = (IIf(DBNull.Value.Equals(dRow.Item(14)), "", dRow.Item(14)))
                    sComp_InafectoRentaQuinta = (IIf(DBNull.Value.Equals(dRow.Item(15)), "", dRow.Item(15)))
                    sComp_SujetoPatriVehic = (IIf(DBNull.Value.Equals(dRow.Item(16)), "", dRow.Item(16)))
                    sComp_SujetoTrabHogar = (IIf(DBNull.Value.Equals(dRow.Item(17)), "", dRow.Item(17)))
                    sComp_HorasTrabHogar = (IIf(DBNull.Value.Equals(dRow.Item(18)), "", dRow.Item(18)))
                    sComp_MontoQuincenal = (IIf(DBNull.Value.Equals(dRow.Item(19)), "", dRow.Item(19)))
                    sComp_MontoAdicionNavidad = (IIf(DBNull.Value.Equals(dRow.Item(20)), "", dRow.Item(20)))
                    sComp_BaseCalRentaNeta = (IIf(DBNull.Value.Equals(dRow.Item(21)), "", dRow.Item(21)))
                    ' Index 22 is the last column read. Any extra columns in the result are not
                    ' written.
                    sComp_PeriodoVaca = (IIf(DBNull.Value.Equals(dRow.Item(22)), "", dRow.Item(22)))

                    ' Twenty-three fields joined with twenty-two separators. A DBNull anywhere
                    ' leaves two separators next to each other, and a DBNull in the last column
                    ' leaves the line ending in a separator.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_TDocIden & prvSeparador &
                                       sComp_NumDocIden & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_NumTelMov & prvSeparador &
                                       sComp_DirEmail & prvSeparador &
                                       sComp_TipPensio & prvSeparador &
                                       sComp_DiscLAdL & prvSeparador &
                                       sComp_DiscLAI & prvSeparador &
                                       sComp_DiscMen & prvSeparador &
                                       sComp_DesemPrimerEmpleo & prvSeparador &
                                       sComp_IndObsequioPV & prvSeparador &
                                       sComp_ConceExonerada & prvSeparador &
                                       sComp_Sindicalizado & prvSeparador &
                                       sComp_DNIEmpregador & prvSeparador &
                                       sComp_InafectoRentaQuinta & prvSeparador &
                                       sComp_SujetoPatriVehic & prvSeparador &
                                       sComp_SujetoTrabHogar & prvSeparador &
                                       sComp_HorasTrabHogar & prvSeparador &
                                       sComp_MontoQuincenal & prvSeparador &
                                       sComp_MontoAdicionNavidad & prvSeparador &
                                       sComp_BaseCalRentaNeta & prvSeparador &
                                       sComp_PeriodoVaca

                    ' Each returned row becomes exactly one line, in the table's row order, with
                    ' no grouping or removal of duplicates.
                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Deletes the just-created .tra and shows the service's error text. Because the
                ' old file was deleted before the query, an earlier .tra for this company is gone
                ' too when the user chose to overwrite.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            ' Reached only when every row has been written and the file has been closed.
            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            ' Any exception, including a missing column or a failed conversion, ends here with its
            ' own message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Prestador de Servicios con Rentas de Cuarta categoría
    Private Sub GeneraArchivoPLAME_E07(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.ps4 from TORVEREX_E7_PS_4ta, and each row needs 7 columns. Any
        ' exception here, including IOException from CreateNew or a missing column, is shown as a
        ' message and the file is released.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_TipDocIden, sComp_NumDocIden, sComp_ApePatPres, sComp_ApeMatPres, sComp_1NomPres, sComp_2NomPres As String

        ' Year as returned by Year.ToString. It is used both in @ano and, unchanged, in the file
        ' name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        ' For the file name below, the month is padded to two digits by prefixing "0" and keeping
        ' the last two characters: "3" becomes "0" & "3" = "03" and stays "03", while "12" becomes
        ' "012" and the last two give "12". The name is then 0601, the year, the padded month, the
        ' RUC and ".ps4".
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".ps4"

        'SP como será llamado
        sNombreSP = "TORVEREX_E7_PS_4ta"

        ' The Try starts before the path is built, as in the other generators, so even an unusable
        ' folder ends in the Catch.
        Try

        If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
            sSeparador = ""
        End If
        sPathFinal = sPath & sSeparador & sNombreArchivo

        ' Because the name carries year and month, the prompt appears only for a file of the same
        ' period and company already in this folder.
        If File.Exists(sPathFinal) Then
            If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' The existing file is removed only after the user agrees. The Exit Sub above
                ' leaves it untouched.
                File.Delete(sPathFinal)
            End If
        End If

        'Creamos el archivo
        fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        sw = New StreamWriter(fsArchivo)
        ' The position stays at 0 because the file was just created. Writing starts at the
        ' beginning.
        sw.BaseStream.Seek(0, SeekOrigin.End)

        lstParams = New List(Of Param)
        lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
        lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
        lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
        lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

        ' The service receives the unpadded month, for example "3", even though the file name uses
        ' "03".
        sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

        ' With an error result the empty file is removed and the error text is shown.
        If Not sResult.Contains("Error : ") Then
            ' Parsed only when the marker is absent. The table's column order must match the seven
            ' fields written below.
            dtInfo = Convert2DataTable(sResult)

            ' Each row must have columns 0 through 6; a shorter row throws at the first missing
            ' index and the Catch reports it.
            For Each dRow As DataRow In dtInfo.Rows
                sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                sComp_TipDocIden = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                sComp_NumDocIden = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                sComp_ApePatPres = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                sComp_ApeMatPres = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))
                sComp_1NomPres = (IIf(DBNull.Value.Equals(dRow.Item(5)), "", dRow.Item(5)))
                sComp_2NomPres = (IIf(DBNull.Value.Equals(dRow.Item(6)), "", dRow.Item(6)))

                ' Example: columns "p", "1", "n", "a", "b", "c" and DBNull give "p|1|n|a|b|c|".
                ' The null last column leaves a trailing separator with nothing after it.
                sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                   sComp_TipDocIden & prvSeparador &
                                   sComp_NumDocIden & prvSeparador &
                                   sComp_ApePatPres & prvSeparador &
                                   sComp_ApeMatPres & prvSeparador &
                                   sComp_1NomPres & prvSeparador &
                                   sComp_2NomPres

                ' One line per row in the table's order. An empty table still leaves the file in
                ' place and reports success.
                sw.WriteLine(sCadenaPrincipal)
            Next
        Else
            ' Removes the just-created .ps4 and shows the service's error text instead of the
            ' success message.
            Descarta_Archivo(sw, sPathFinal, sResult)
            Exit Sub
        End If

        'Flush the data through to the backing store.
        sw.Flush()
        sw.Close()
        ' Already closed through the writer. This call has no further effect.
        fsArchivo.Close()

        MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            ' fsArchivo is Nothing when the failure happened before the stream was created, for
            ' example during the path test or the Delete.
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Trabajador: Otras Rentas de Quinta categoría
    Private Sub GeneraArchivoPLAME_E12(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.or5 from TORVEREX_E12_Trab_Otras_Rta5ta. Each row needs at least
        ' 4 columns.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_MontoOtrasRemNet, sComp_MontoConceExoneradas As String

        ' Period values as in GeneraArchivoPLAME_E07: unpadded for the query, padded to two digits
        ' in the file name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".or5"

        'SP como será llamado
        sNombreSP = "TORVEREX_E12_Trab_Otras_Rta5ta"

        ' Everything from the path join onward is guarded. Any exception becomes a message box.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The name carries the period, so a file from another month in the same folder does
            ' not trigger this prompt.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' New UTF-8 writer over the freshly created .or5. Closing the writer also closes
            ' fsArchivo.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as the other generators. Only the procedure name differs.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' Nothing is written for an error result; the file is removed and the error shown.
            If Not sResult.Contains("Error : ") Then
                ' Parsed only when the result has no "Error : " marker.
                dtInfo = Convert2DataTable(sResult)

                ' Only indices 0 to 3 are read, so extra columns in the result are ignored, and a
                ' row with fewer than four columns throws into the Catch.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_MontoOtrasRemNet = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    ' Amount values pass through the implicit String conversion, so their decimal
                    ' separator follows the current culture unless the procedure already returns
                    ' text.
                    sComp_MontoConceExoneradas = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))

                    ' Four fields joined with three separators. For example, values "p", "7",
                    ' "10.50" and DBNull give "p|7|10.50|".
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_MontoOtrasRemNet & prvSeparador &
                                       sComp_MontoConceExoneradas

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Closes and deletes the just-created .or5, then shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            ' Reached only when the loop and the closes completed without an exception.
            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Trabajador: Datos de la jornada laboral
    Private Sub GeneraArchivoPLAME_E14(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.jor from TORVEREX_E14_Trab_JorLab. Each row needs at least 6
        ' columns. The date fields are written as converted, so their format depends on the type
        ' the result delivers.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_TTrabajador, sComp_FecInicioJorLab, sComp_FecCeseJorLab, sComp_HorasJorLab As String

        ' Same period handling as the other dated generators: unpadded in @ano and @mes, padded
        ' month in the name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".jor"

        'SP como será llamado
        sNombreSP = "TORVEREX_E14_Trab_JorLab"

        ' All file and service work below is covered by this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .jor of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' The writer encodes as UTF-8 and closes fsArchivo when it is closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters. The result decides the row count and the date format through
            ' the types it carries.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' The marker test decides between parsing the result and discarding the new .jor
            ' through Descarta_Archivo.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 through 5. A row missing any of them throws and
                ' no further rows are written.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_TTrabajador = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_FecInicioJorLab = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    ' A DBNull in column 4 becomes an empty field. For example, a row with no
                    ' value there writes nothing between the fourth and fifth separators.
                    sComp_FecCeseJorLab = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))
                    sComp_HorasJorLab = (IIf(DBNull.Value.Equals(dRow.Item(5)), "", dRow.Item(5)))

                    ' Six fields joined in column order with five separators between them.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_TTrabajador & prvSeparador &
                                       sComp_FecInicioJorLab & prvSeparador &
                                       sComp_FecCeseJorLab & prvSeparador &
                                       sComp_HorasJorLab

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Removes the new .jor and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            ' Shown only after every row has been written and the file has been closed.
            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Trabajador: Días subsidiados y otros no laborados
    Private Sub GeneraArchivoPLAME_E15(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.snl from TORVEREX_E15_Trab_DiaNoLabSub. Each row needs at least 4
        ' columns.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_CodigoConceptoPago, sComp_NumDiasSubsYOtros As String

        ' Year and month come from VELTEVIK_Fecha, as in every generator, so changing that value
        ' changes both the query period and the name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".snl"

        'SP como será llamado
        sNombreSP = "TORVEREX_E15_Trab_DiaNoLabSub"

        ' Everything from the path join onward is inside this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    ' Answering No leaves the existing .snl as it is and writes nothing.
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' UTF-8 writer over the new file. It releases fsArchivo when closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same parameters as the other generators. Only the procedure name differs.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .snl file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Rows are written as returned, without grouping or removing duplicates, so two
                ' identical rows give two identical lines.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_CodigoConceptoPago = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    ' Index 3 is the last column read. Any further columns are ignored.
                    sComp_NumDiasSubsYOtros = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))

                    ' Four fields joined with three separators and no trailing separator.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_CodigoConceptoPago & prvSeparador &
                                       sComp_NumDiasSubsYOtros

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Deletes the new .snl and shows the error text instead of the success message.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Pensionista: Detalle de los ingresos, tributos y descuentos
    Private Sub GeneraArchivoPLAME_E19(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.pen from TORVEREX_E19_Pens_ing. Each row needs at least 5
        ' columns. Amounts are written in whatever decimal format the implicit conversion yields.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_CodigoConceptoPagoPensionista, sComp_MontoConceptoPago, sComp_MontoTributosDescuentos As String

        ' Period as in the other dated generators. The padded month appears only in the name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".pen"

        'SP como será llamado
        sNombreSP = "TORVEREX_E19_Pens_ing"

        ' File creation, the query and the writing all run inside this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .pen of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' The writer encodes as UTF-8 and closes fsArchivo when it is closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters. Only the procedure name differs from the other generators.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .pen file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 through 4. Missing columns throw into the Catch.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_CodigoConceptoPagoPensionista = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_MontoConceptoPago = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    ' Column 4 is the last one read. A DBNull here ends the line with a separator.
                    sComp_MontoTributosDescuentos = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))

                    ' Five fields joined with four separators. For example, values "p", "1", "c",
                    ' "100" and "5" give "p|1|c|100|5".
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_CodigoConceptoPagoPensionista & prvSeparador &
                                       sComp_MontoConceptoPago & prvSeparador &
                                       sComp_MontoTributosDescuentos

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Removes the new .pen and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Prestador de Servicios con Rentas de Cuarta categoría: Detalle de comprobantes
    Private Sub GeneraArchivoPLAME_E20(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.4ta from TORVEREX_E20_PS4_Comp. Each row needs at least 11
        ' columns, and amounts are written as converted.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_TipDocIden, sComp_NumDocIdentPresSer, sComp_ApePatPrestSer, sComp_ApeMatPrestSer, sComp_1NomPrestSer, sComp_2NomPrestSer,
            sMontServicRealizado, sComp_Descrip, sComp_MontoRetenido, sComp_MontoRentaTercera As String

        ' Period as in the other dated generators, with the month padded to two digits for the
        ' name only.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".4ta"

        'SP como será llamado
        sNombreSP = "TORVEREX_E20_PS4_Comp"

        ' Every step from the path join to the closes is guarded here.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .4ta of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' UTF-8 writer over the new file. Closing it also closes fsArchivo.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as the other generators.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .4ta file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Columns 0 to 10 are read in order. Column 8 sits between two amount columns, and
                ' all eleven are written in column order, so the procedure's column order defines
                ' the field order of each .4ta line.
                For Each dRow As DataRow In dtInfo.Rows

                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_TipDocIden = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_NumDocIdentPresSer = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_ApePatPrestSer = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    sComp_ApeMatPrestSer = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))
                    sComp_1NomPrestSer = (IIf(DBNull.Value.Equals(dRow.Item(5)), "", dRow.Item(5)))
                    sComp_2NomPrestSer = (IIf(DBNull.Value.Equals(dRow.Item(6)), "", dRow.Item(6)))
                    ' This column goes through the same culture-dependent conversion as the other
                    ' amounts.
                    sMontServicRealizado = (IIf(DBNull.Value.Equals(dRow.Item(7)), "", dRow.Item(7)))
                    sComp_Descrip = (IIf(DBNull.Value.Equals(dRow.Item(8)), "", dRow.Item(8)))
                    sComp_MontoRetenido = (IIf(DBNull.Value.Equals(dRow.Item(9)), "", dRow.Item(9)))
                    sComp_MontoRentaTercera = (IIf(DBNull.Value.Equals(dRow.Item(10)), "", dRow.Item(10)))

                    ' Eleven fields joined with ten separators. A DBNull in any column leaves an
                    ' empty field between two separators.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_TipDocIden & prvSeparador &
                                       sComp_NumDocIdentPresSer & prvSeparador &
                                       sComp_ApePatPrestSer & prvSeparador &
                                       sComp_ApeMatPrestSer & prvSeparador &
                                       sComp_1NomPrestSer & prvSeparador &
                                       sComp_2NomPrestSer & prvSeparador &
                                       sMontServicRealizado & prvSeparador &
                                       sComp_Descrip & prvSeparador &
                                       sComp_MontoRetenido & prvSeparador &
                                       sComp_MontoRentaTercera

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Deletes the new .4ta and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Personal en Formación - modalidad formativa laboral y otros: Monto pagado
    Private Sub GeneraArchivoPLAME_E21(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.for from TORVEREX_E21_ModFor_pago. Each row needs at least 3
        ' columns.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumDocIdentPers, sComp_MontoPagado As String

        ' Period from VELTEVIK_Fecha, as in every generator.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".for"

        'SP como será llamado
        sNombreSP = "TORVEREX_E21_ModFor_pago"

        ' File creation, query and writing are all covered by this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .for of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' The writer encodes as UTF-8 and closes fsArchivo when it is closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters. Only the procedure name differs.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .for file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 to 2. Any extra columns are ignored.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumDocIdentPers = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_MontoPagado = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))

                    ' Three fields joined with two separators. For example, values "p", "d" and
                    ' "10.5" give "p|d|10.5".
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumDocIdentPers & prvSeparador &
                                       sComp_MontoPagado

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Removes the new .for and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Personal de terceros - SCTR ESSALUD
    Private Sub GeneraArchivoPLAME_E22(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.pte from TORVEREX_E22_PersTercSCTR. Each row needs at least 4
        ' columns. The second field holds a name as returned, so a "|" inside it would add a
        ' field.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_ApeNom_RazoSocial, sComp_TipDocIden, sComp_NumDocIdentTercer As String

        ' Period from VELTEVIK_Fecha. The padded month goes only into the name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".pte"

        'SP como será llamado
        sNombreSP = "TORVEREX_E22_PersTercSCTR"

        ' Everything that can fail below is inside this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .pte of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' UTF-8 writer over the new file. Closing it also closes fsArchivo.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as the other generators.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .pte file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 to 3. Rows are written in the table's order.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_ApeNom_RazoSocial = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_TipDocIden = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_NumDocIdentTercer = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))

                    ' Four fields joined with three separators. A DBNull in column 3 ends the line
                    ' with a separator.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_ApeNom_RazoSocial & prvSeparador &
                                       sComp_TipDocIden & prvSeparador &
                                       sComp_NumDocIdentTercer

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Deletes the new .pte and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Trabajador: Tasas SCTR - EsSalud y/o convenio IES
    Private Sub GeneraArchivoPLAME_E25(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.tas from TORVEREX_E25_Trab_SCTR_IES. Each row needs at least 4
        ' columns, and the rate is written as converted.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_SitEspTrabajador, sComp_TasaAccTrabajo As String

        ' Period from VELTEVIK_Fecha, as in every generator.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".tas"

        'SP como será llamado
        sNombreSP = "TORVEREX_E25_Trab_SCTR_IES"

        ' File creation, query and writing are all guarded by this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .tas of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' The writer encodes as UTF-8 and closes fsArchivo when it is closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters. Only the procedure name differs.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .tas file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 to 3. Any extra columns are ignored.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_SitEspTrabajador = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    ' The rate goes through the implicit conversion. For example, a decimal value
                    ' of 1.23 is written with a comma under a culture that uses comma decimals.
                    sComp_TasaAccTrabajo = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))

                    ' Four fields joined with three separators in column order.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_SitEspTrabajador & prvSeparador &
                                       sComp_TasaAccTrabajo

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Removes the new .tas and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Trabajador: Otras condiciones
    Private Sub GeneraArchivoPLAME_E26(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.toc from TORVEREX_E26_Trab_Otras_cond. Each row needs at least 6
        ' columns, and columns 4 and 5 are passed through as returned.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_CodigoCondicionTrabajador, sComp_ValorCondicionTrabajador, sComp_Col4, sComp_Col5 As String

        ' Period from VELTEVIK_Fecha. The month is padded only in the name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".toc"

        'SP como será llamado
        sNombreSP = "TORVEREX_E26_Trab_Otras_cond"

        ' Every step below, including the path test, is covered by this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .toc of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' UTF-8 writer over the new file. Closing it also closes fsArchivo.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as the other generators.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .toc file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must have six columns, indices 0 to 5.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_CodigoCondicionTrabajador = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_ValorCondicionTrabajador = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    ' Columns 4 and 5 must exist even when their values are null. A five-column
                    ' result throws at Item(5), and the Catch reports it.
                    sComp_Col4 = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))
                    sComp_Col5 = (IIf(DBNull.Value.Equals(dRow.Item(5)), "", dRow.Item(5)))

                    ' Six fields joined with five separators. Nulls in columns 4 and 5 end the
                    ' line with "||".
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_CodigoCondicionTrabajador & prvSeparador &
                                       sComp_ValorCondicionTrabajador & prvSeparador &
                                       sComp_Col4 & prvSeparador &
                                       sComp_Col5

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Deletes the new .toc and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Pensionista: Otras condiciones
    Private Sub GeneraArchivoPLAME_E27(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.poc from TORVEREX_E27_Pen_Otras_cond. Each row needs at least 3
        ' columns.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_CodigoCondicionPensi As String

        ' Period from VELTEVIK_Fecha, as in every generator.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".poc"

        'SP como será llamado
        sNombreSP = "TORVEREX_E27_Pen_Otras_cond"

        ' All file and service work below is inside this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .poc of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' The writer encodes as UTF-8 and closes fsArchivo when it is closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters. Only the procedure name differs.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .poc file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 to 2. Any extra columns are ignored.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_CodigoCondicionPensi = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))

                    ' Three fields joined with two separators and no trailing separator.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_CodigoCondicionPensi

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Removes the new .poc and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Trabajador: Semanas contributivas (trabajadores pesqueros afiliados al REP)
    Private Sub GeneraArchivoPLAME_E28(ByVal sPath As String)
        ' Writes 0601<year><MM><RUC>.sec from TORVEREX_E28_Semanas_Contrib. Each row needs at least 5
        ' columns.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PerioInf, sComp_NumTraba, sComp_CodPesTripu, sComp_CodPesMaestNavSuper, sComp_NumSeman As String

        ' Period from VELTEVIK_Fecha. The padded month appears only in the name.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     Periodo     Ruc empresa  Código de tipo de archivo
        sNombreArchivo = "0601" & sAnio & ("0" & sMes).Substring(Len("0" & sMes) - 2, 2) & prvRUC_Empresa & ".sec"

        'SP como será llamado
        sNombreSP = "TORVEREX_E28_Semanas_Contrib"

        ' File creation, query and writing are covered by this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' The prompt appears only for a .sec of the same period already in this folder.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' UTF-8 writer over the new file. Closing it also closes fsArchivo.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as the other generators.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .sec file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 to 4. Missing columns throw into the Catch.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PerioInf = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    sComp_NumTraba = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_CodPesTripu = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_CodPesMaestNavSuper = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    ' Index 4 is the last column read. A count returned as a number is written
                    ' through the implicit String conversion.
                    sComp_NumSeman = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))

                    ' Five fields joined with four separators in column order.
                    sCadenaPrincipal = sComp_PerioInf & prvSeparador &
                                       sComp_NumTraba & prvSeparador &
                                       sComp_CodPesTripu & prvSeparador &
                                       sComp_CodPesMaestNavSuper & prvSeparador &
                                       sComp_NumSeman

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Deletes the new .sec and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Datos de cuenta de abono de remuneraciones
    Private Sub GeneraArchivoPLAME_E30(ByVal sPath As String)
        ' Writes RP_<RUC>.cta from TORVEREX_E30_Cta_Abono_Rem. Each row needs at least 5 columns. The
        ' first field is copied from the result, not built here. The name has no period, as with
        ' .ide and .tra.
        Dim lstParams As List(Of Param)
        Dim sResult As String
        Dim dtInfo As New DataTable
        Dim sNombreArchivo, sPathFinal As String
        Dim fsArchivo As System.IO.FileStream
        Dim sw As System.IO.StreamWriter
        Dim sCadenaPrincipal, sAnio, sMes As String
        Dim sNombreSP As String
        Dim sSeparador As String = "\"

        Dim sComp_PrefArchiv, sComp_RucEmpleador, sComp_TDocIdentTraba, sComp_NumDocIdenTraba, sComp_TDocCtaAbon As String

        ' sAnio and sMes still feed @ano and @mes even though the .cta name, like .ide, does not
        ' use them.
        sAnio = VELTEVIK_Fecha.Year.ToString
        sMes = VELTEVIK_Fecha.Month.ToString

        'Formato del Nombre:
        'Res: Prefijo     RUC        Cod. tipo

        sNombreArchivo = "RP_" & prvRUC_Empresa & ".cta"

        'SP como será llamado
        sNombreSP = "TORVEREX_E30_Cta_Abono_Rem"

        ' Every step from the path join onward is inside this Try.
        Try
            If sPath.Substring(Len(sPath) - 1, 1) = "\" Then
                sSeparador = ""
            End If
            sPathFinal = sPath & sSeparador & sNombreArchivo

            ' With no period in the name, any earlier .cta for this company in the folder triggers
            ' the prompt.
            If File.Exists(sPathFinal) Then
                If MessageBox.Show("Ya se ha generado el archivo " & sNombreArchivo & vbCrLf & "¿Desea Sobreescribir el Archivo?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    File.Delete(sPathFinal)
                End If
            End If

            'Creamos el archivo
            fsArchivo = New System.IO.FileStream(sPathFinal, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' The writer encodes as UTF-8 and closes fsArchivo when it is closed.
            sw = New StreamWriter(fsArchivo)
            sw.BaseStream.Seek(0, SeekOrigin.End)

            lstParams = New List(Of Param)
            lstParams.Add(New Param("varchar", "@Cliente", VELTEVIK_Cliente, "Input"))
            lstParams.Add(New Param("varchar", "@Empresa", VELTEVIK_Empresa, "Input"))
            lstParams.Add(New Param("int", "@ano", sAnio, "Input"))
            lstParams.Add(New Param("int", "@mes ", sMes, "Input"))

            ' Same four parameters as the other generators.
            sResult = GetWsData(sNombreSP, lstParams, VELTEVIK_Cliente)

            ' An error result leaves no .cta file: it is removed and the error text is shown.
            If Not sResult.Contains("Error : ") Then
                dtInfo = Convert2DataTable(sResult)

                ' Each row must provide columns 0 to 4. Any extra columns are ignored.
                For Each dRow As DataRow In dtInfo.Rows
                    sComp_PrefArchiv = (IIf(DBNull.Value.Equals(dRow.Item(0)), "", dRow.Item(0)))
                    ' Column 1 is written as returned and is not compared with prvRUC_Empresa, so
                    ' the RUC in the file name and the one in the lines come from separate
                    ' queries.
                    sComp_RucEmpleador = (IIf(DBNull.Value.Equals(dRow.Item(1)), "", dRow.Item(1)))
                    sComp_TDocIdentTraba = (IIf(DBNull.Value.Equals(dRow.Item(2)), "", dRow.Item(2)))
                    sComp_NumDocIdenTraba = (IIf(DBNull.Value.Equals(dRow.Item(3)), "", dRow.Item(3)))
                    sComp_TDocCtaAbon = (IIf(DBNull.Value.Equals(dRow.Item(4)), "", dRow.Item(4)))

                    ' Five fields joined with four separators. A DBNull in column 4 ends the line
                    ' with a separator.
                    sCadenaPrincipal = sComp_PrefArchiv & prvSeparador &
                                       sComp_RucEmpleador & prvSeparador &
                                       sComp_TDocIdentTraba & prvSeparador &
                                       sComp_NumDocIdenTraba & prvSeparador &
                                       sComp_TDocCtaAbon

                    sw.WriteLine(sCadenaPrincipal)
                Next
            Else
                ' Removes the new .cta and shows the error text.
                Descarta_Archivo(sw, sPathFinal, sResult)
                Exit Sub
            End If

            'Flush the data through to the backing store.
            sw.Flush()
            sw.Close()
            fsArchivo.Close()

            MsgBox("Se ha generado el archivo " & sNombreArchivo & " correctamente.")
        Catch ex As Exception
            If fsArchivo IsNot Nothing Then fsArchivo.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Closes and removes the empty file of a generator whose query returned an error, and shows
    ''' that error.
    ''' </summary>
    Private Sub Descarta_Archivo(ByVal sw As StreamWriter, ByVal sPathFinal As String, ByVal sResult As String)
        ' Closing comes first because the FileStream was opened without delete sharing, and
        ' deleting a file that is still open would throw. Closing the writer also closes the
        ' caller's FileStream, so the caller needs no separate Close on this path.
        sw.Close()
        ' Removes the empty file so a failed query leaves nothing behind that the next run would
        ' offer to overwrite.
        File.Delete(sPathFinal)
        ' Shows the raw result text, including the "Error : " marker, as a critical message.
        MsgBox(sResult, MsgBoxStyle.Critical, "Error")
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the current RutaArchivoPLAME. On OK it returns the picked folder.
    ''' On any other result it returns the current RutaArchivoPLAME folder, keeping the latest
    ''' pick.
    ''' </summary>
    Private Function getDirectorio() As String
        ' A new dialog is created on each call, so nothing about the previous pick is kept in the
        ' dialog itself. The starting folder comes from the environment variable.
        Dim lfdbFolderBrowser As New FolderBrowserDialog
        Dim ldRet As DialogResult
        Dim sDirectorio As String

        lfdbFolderBrowser.Description = "Seleccione el Directorio donde se reguardará el archivo"
        ' Seeded from the environment variable, not from the label. Both hold the same folder
        ' after Load and after each pick.
        lfdbFolderBrowser.SelectedPath = Environment.GetEnvironmentVariable("RutaArchivoPLAME")
        ' ShowDialog blocks until the user closes the dialog. Its result alone decides which
        ' folder is returned.
        ldRet = lfdbFolderBrowser.ShowDialog
        If ldRet = Windows.Forms.DialogResult.OK Then
            ' The returned path is used as is. Generators add a backslash only when it does not
            ' already end with one, so a drive root such as C:\ and a plain folder both produce
            ' valid paths.
            sDirectorio = lfdbFolderBrowser.SelectedPath
            Return sDirectorio
        Else
            ' Covers Cancel and any other result that is not OK. The caller then stores this same
            ' value again, so the folder stays as it was.
            Return Environment.GetEnvironmentVariable("RutaArchivoPLAME")
        End If
    End Function
End Class
