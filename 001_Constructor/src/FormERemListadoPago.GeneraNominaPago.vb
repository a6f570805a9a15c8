' Builds a fixed-width bank payroll file from stored-procedure rows, fills the payroll-name combo,
' and shows a bank payment listing in the grid. GeneraNominaPagoBchile2 reads the form's filter
' controls and fetches rows. It then writes one header record built from the first row, plus one
' detail record per row, into a text file named from the payroll type and payment month, and opens
' that file. Llena_Nóminas supplies the names from which ComboBoxNomina's text is chosen, and
' buscarNBco later passes that text as @Nomina. Each fetch opens and closes the shared
' ModuloConstructor connection, and Option Compare Text makes = string comparisons here
' case-insensitive.
Option Compare Text
Imports System
Imports System.IO
Imports System.Text
Imports System.DBNull
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop

Partial Public Class FormERemListadoPago
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Produces the payment file in memory and writes it only after every row has passed
    ''' validation, so an Exit Sub on a bad row leaves no output file. Exit Sub inside the Try still
    ''' runs the Finally block, which closes the connection and restores the cursor.
    ''' </summary>
    Private Sub GeneraNominaPagoBchile2()
        Dim Tabla As New DataTable, ObjDoc As New DocusPrev
        Dim SQL As String
        Dim NombreArchivo As String

        If ComboTipoNomina.Text = "Sueldo" Then
            NombreArchivo = "REM-"
        Else
            NombreArchivo = "ANT-"
        End If
        ' Month is zero-padded to two digits: month 3 gives "003", and Right keeps "03". A
        ' "Sueldo" run therefore yields "REM-03" followed by the four-digit year. Any other
        ' payroll type uses the "ANT-" prefix.
        NombreArchivo = NombreArchivo & Strings.Right("00" & Month(DTPFechaPago.Value), 2) & Year(DTPFechaPago.Value)

        Dim Da As SqlDataAdapter
        Dim rutEmpresa, dvEmpresa, codTipoPagoNomina, idNomina, razonsocial, codProducto, fechaPago, totalCargo, numCuentaCargo, filler As String
        Dim tipoEmail, fechaVencimiento, obsGeneral, numReferenciaEmpresa, insImpresion, codTipoEndoso, filerTrabajador, canalDespacho, modalidadDesp, tipoDocBenef, numDocBenef, rutTrabajador, dvTrabajador, nombreBenef, numHabDestino As String
        Dim califInmovilizacionBenef, codBanco, numCuenta, codigoSucursal, oficinaDestino, valor, numeroMensaje, tipoDocumento, numDocumento, signo, corrImp, tipoMedioPago, indMedioPago, codValeVista, fechaVencimientoBenef As String
        Dim EncontrosHorasExtras As Boolean
        Dim estadoFiniquitado, ClienteAceptaAceptaValorCero As String

        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.ChkFiniquitados.Checked Then
                estadoFiniquitado = "Si"
            Else
                estadoFiniquitado = "No"
            End If

            Call ModuloConstructor.Abre_Coneccion(False)

            If ComboCResultado.SelectedValue = "Todos" Then
                SQL = "exec Rpt_Informe_RemNominaBCH @Cliente,@Empresa,@Ano,@Mes,@CodVar,'',@Banco,@FechaPago,'En Archivo','',1,@Finiquitados"
            Else
                SQL = "exec Rpt_Informe_RemNominaBCH @Cliente,@Empresa,@Ano,@Mes,@CodVar,@Resultado,@Banco,@FechaPago,'En Archivo','',1,@Finiquitados"
            End If

            Da = New SqlDataAdapter(SQL, ModuloConstructor.Conn)
            Da.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente)
            Da.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa)
            ' The year comes from the Txtano text box, while the month comes from VELTEVIK_Fecha,
            ' not from the payment date.
            Da.SelectCommand.Parameters.AddWithValue("@Ano", Txtano.Text)
            Da.SelectCommand.Parameters.AddWithValue("@Mes", Month(ModuloConstructor.VELTEVIK_Fecha))
            Da.SelectCommand.Parameters.AddWithValue("@CodVar", TxtCodVar.Text)
            Da.SelectCommand.Parameters.AddWithValue("@Resultado", ComboCResultado.Text())
            Da.SelectCommand.Parameters.AddWithValue("@Banco", ComboBanco.Text)
            Da.SelectCommand.Parameters.AddWithValue("@FechaPago", CStr(DTPFechaPago.Value))
            Da.SelectCommand.Parameters.AddWithValue("@Finiquitados", estadoFiniquitado)
            Da.Fill(Tabla)

            ModuloConstructor.Cierra_Coneccion()

            ' An empty result shows a message and exits before any file is touched.
            If Tabla.Rows.Count = 0 Then
                MessageBox.Show("No existen datos para generar Nomina de pago")
                Exit Sub
            End If

            ' Only this fixed-name file is removed here. The file actually written below uses
            ' NombreArchivo.
            If File.Exists(ModuloConstructor.VELTEVIK_RutaAuxiliares & "\Nomina_Banco.txt") Then My.Computer.FileSystem.DeleteFile(ModuloConstructor.VELTEVIK_RutaAuxiliares & "\Nomina_Banco.txt")

            ' Every header record starts with record type "01", and every detail record starts
            ' with "02".
            Dim txtArchivo As String = "01"

            Dim intDato As Integer = 0
            For Each row As DataRow In Tabla.Rows
                ' The header is emitted once, from the first row. Setting intDato to 1 keeps it
                ' from repeating. This branch also sets codTipoPagoNomina and idNomina, which
                ' every detail record reuses.
                If intDato = 0 Then
                    '//////////////////////////////////////////////////////ENCABEZADO
                    rutEmpresa = CStr(IIf(Equals(row("rutEmpresa"), System.DBNull.Value), "", row("rutEmpresa")))
                    dvEmpresa = CStr(IIf(Equals(row("dvEmpresa"), System.DBNull.Value), "", row("dvEmpresa")))


                    If rutEmpresa.Length = 0 Or CStr(dvEmpresa).Length = 0 Then
                        MessageBox.Show("Rut de empresa sin datos, archivo invalido")
                        Exit Sub
                    End If

                    ' Left-padding with zeros fixes the RUT at nine characters: "12345678" becomes
                    ' "012345678". Substring keeps only the first nine characters if the value is
                    ' longer.
                    txtArchivo &= rutEmpresa.PadLeft(9, "0").Substring(0, 9)
                    txtArchivo &= CStr(dvEmpresa).PadLeft(1, " ")

                    codTipoPagoNomina = txtCodConvenio.Text
                    txtArchivo &= codTipoPagoNomina.PadLeft(3, "0")

                    idNomina = txtidNomina.Text
                    txtArchivo &= idNomina.PadLeft(5, "0")

                    razonsocial = CStr(IIf(Equals(row("razonsocial"), System.DBNull.Value), "", row("razonsocial")))

                    ' The company name is space-padded or cut to exactly 25 characters and
                    ' uppercased.
                    txtArchivo &= razonsocial.PadRight(25, " ").Substring(0, 25).ToUpper()

                    codProducto = "01"
                    txtArchivo &= codProducto

                    fechaPago = "" & DTPFechaPago.Value.ToString("yyyyMMdd")
                    txtArchivo &= fechaPago

                    ' The header total is read from the first row only. A null total becomes "0",
                    ' so the field becomes thirteen zeros. For example, "150000" is written as
                    ' "0000000150000".
                    totalCargo = CStr(IIf(Equals(row("REG01_SumaTotal"), System.DBNull.Value), "0", row("REG01_SumaTotal")))
                    txtArchivo &= totalCargo.PadLeft(13, "0")

                    numCuentaCargo = Space(3)
                    txtArchivo &= numCuentaCargo

                    filler = Space(1)

                    ' If neither option is selected, nothing is appended, and the header line is
                    ' one character shorter than the layout.
                    If CboTipoEndoso.Text = "Endosable" Then
                        txtArchivo &= "E"
                    ElseIf CboTipoEndoso.Text = "Nominativo" Then
                        txtArchivo &= "N"
                    End If


                    ' A 324-space block fills the rest of the header before the closing "010101"
                    ' code.
                    txtArchivo &= Space(324)

                    tipoEmail = "010101"
                    txtArchivo &= tipoEmail

                    txtArchivo &= Environment.NewLine
                    intDato = 1
                End If

                txtArchivo &= "02"

                rutEmpresa = CStr(IIf(Equals(row("rutEmpresa"), System.DBNull.Value), "", row("rutEmpresa")))
                dvEmpresa = CStr(IIf(Equals(row("dvEmpresa"), System.DBNull.Value), "", row("dvEmpresa")))


                If rutEmpresa.Length = 0 Or CStr(dvEmpresa).Length = 0 Then
                    MessageBox.Show("Rut de empresa sin datos, archivo invalido")
                    Exit Sub
                End If

                txtArchivo &= rutEmpresa.PadLeft(9, "0").Substring(0, 9)
                txtArchivo &= CStr(dvEmpresa).PadLeft(1, " ")
                txtArchivo &= codTipoPagoNomina.PadLeft(3, "0")
                txtArchivo &= Space(2)
                txtArchivo &= idNomina.PadLeft(5, "0")

                tipoDocBenef = "01"

                ' Bank code "001" keeps document type "01", and every other bank gets "07". A null
                ' CodBanco converts to "" and so also gets "07".
                If Not (row("CodBanco").ToString() = "001") Then
                    tipoDocBenef = "07"
                End If
                txtArchivo &= tipoDocBenef.PadLeft(2, "0")


                rutTrabajador = CStr(IIf(Equals(row("rutTrabajador"), System.DBNull.Value), "", row("rutTrabajador")))
                dvTrabajador = CStr(IIf(Equals(row("dvTrabajador"), System.DBNull.Value), "", row("dvTrabajador")))

                If rutTrabajador.Length = 0 Or CStr(dvTrabajador).Length = 0 Then
                    MessageBox.Show("Rut de beneficiario invalido: " & rutTrabajador & " , archivo invalido")
                    Exit Sub
                End If

                ' Unlike the company RUT, the worker RUT is padded but not truncated. A value
                ' longer than nine characters widens the record.
                txtArchivo &= rutTrabajador.PadLeft(9, "0")
                txtArchivo &= CStr(dvTrabajador).PadLeft(1, " ")

                nombreBenef = CStr(IIf(Equals(row("nombreBenef"), System.DBNull.Value), "", row("nombreBenef")))


                If (nombreBenef.Length = 0) Then
                    MessageBox.Show("Nombre de beneficiario sin datos, archivo invalido")
                    Exit Sub
                End If

                ' The beneficiary name is forced to exactly 134 characters and uppercased. The
                ' address, commune and city below are cut to 35, 15 and 15 characters without case
                ' change.
                txtArchivo &= nombreBenef.PadRight(134, " ").Substring(0, 134).ToUpper()


                califInmovilizacionBenef = CStr(0)
                txtArchivo &= califInmovilizacionBenef


                ' Direccion
                Dim Direcc As String = CStr(IIf(Equals(row("Direccion"), System.DBNull.Value), "", row("Direccion")))
                If (Direcc.Length = 0) Then
                    MessageBox.Show("Direccion de beneficiario sin datos, archivo invalido")
                    Exit Sub
                End If
                txtArchivo &= Direcc.PadRight(35, " ").Substring(0, 35)

                ' Comuna
                Dim Comun As String = CStr(IIf(Equals(row("Comuna"), System.DBNull.Value), "", row("Comuna")))
                If (Comun.Length = 0) Then
                    MessageBox.Show("Comuna de beneficiario sin datos, archivo invalido")
                    Exit Sub
                End If
                txtArchivo &= Comun.PadRight(15, " ").Substring(0, 15)

                ' Ciudad
                Dim Ciud As String = CStr(IIf(Equals(row("Ciudad"), System.DBNull.Value), "", row("Ciudad")))
                If (Ciud.Length = 0) Then
                    MessageBox.Show("Ciudad de beneficiario sin datos, archivo invalido")
                    Exit Sub
                End If
                txtArchivo &= Ciud.PadRight(15, " ").Substring(0, 15)

                txtArchivo &= Space(7)

                ' The delivery channel maps "Meson" to "02", "Correo" to "03" and "Empresa" to
                ' "04". Any other text appends nothing, shortening the line by two characters.
                If cboMedioPago.Text = "Meson" Then
                    txtArchivo &= "02"
                ElseIf cboMedioPago.Text = "Correo" Then
                    txtArchivo &= "03"
                ElseIf cboMedioPago.Text = "Empresa" Then
                    txtArchivo &= "04"
                End If

                codBanco = CStr(IIf(Equals(row("codBanco"), System.DBNull.Value), "", row("codBanco")))
                txtArchivo &= codBanco.PadLeft(3, "0")

                numCuenta = CStr(IIf(Equals(row("numCuenta"), System.DBNull.Value), "", row("numCuenta")))
                ' The account number is right-padded with spaces to 22 characters. PadRight does
                ' not cut longer values.
                txtArchivo &= numCuenta.PadRight(22, " ")

                oficinaDestino = CStr(IIf(Equals(row("oficinaDestino"), System.DBNull.Value), "", row("oficinaDestino")))
                txtArchivo &= oficinaDestino.PadLeft(3, " ")

                valor = CStr(IIf(Equals(row("valor"), System.DBNull.Value), "0", row("valor")))
                ' The amount follows the same zero-padded 13-character rule as the header total. A
                ' null value becomes all zeros.
                txtArchivo &= valor.PadLeft(13, "0")

                Dim EliminoPrimerEspacio As String = txtDescrip.Text

                ' The same description text from txtDescrip is repeated in every detail record,
                ' space-padded to 45 characters.
                txtArchivo &= EliminoPrimerEspacio.PadRight(45, " ")

                numeroMensaje = CStr(IIf(Equals(row("numeroMensaje"), System.DBNull.Value), "", row("numeroMensaje")))
                txtArchivo &= numeroMensaje.PadLeft(4, "0")

                ' "Normal" writes "S" and "Acumulado" writes "N". Any other selection leaves the
                ' field out.
                If cboValeVista.Text = "Normal" Then
                    txtArchivo &= "S"
                ElseIf cboValeVista.Text = "Acumulado" Then
                    txtArchivo &= "N"
                End If

                tipoDocumento = CStr(IIf(Equals(row("tipoDocumento"), System.DBNull.Value), "", row("tipoDocumento")))
                txtArchivo &= tipoDocumento.PadRight(3, " ")

                numDocumento = CStr(IIf(Equals(row("numDocumento"), System.DBNull.Value), "", row("numDocumento")))
                txtArchivo &= numDocumento.PadRight(10, " ")

                signo = CStr(IIf(Equals(row("signo"), System.DBNull.Value), "", row("signo")))
                txtArchivo &= signo.PadLeft(1, " ")

                corrImp = CStr(IIf(Equals(row("corImpresion"), System.DBNull.Value), "", row("corImpresion")))
                ' The print sequence is padded on the right with zeros, so "12" becomes "120000".
                txtArchivo &= corrImp.PadRight(6, "0")

                ' Each detail record ends with a fixed "S" flag and 45 trailing spaces.
                txtArchivo &= "S"

                txtArchivo &= Space(45)
                txtArchivo &= Environment.NewLine
            Next

            ' Any earlier file with the same name is deleted first. The append flag in
            ' WriteAllText therefore still produces a fresh file, written in the system's default
            ' ANSI code page.
            If My.Computer.FileSystem.FileExists(ModuloConstructor.VELTEVIK_RutaAuxiliares & "\" & NombreArchivo & ".TXT") Then My.Computer.FileSystem.DeleteFile(ModuloConstructor.VELTEVIK_RutaAuxiliares & "\" & NombreArchivo & ".TXT")
            My.Computer.FileSystem.WriteAllText(ModuloConstructor.VELTEVIK_RutaAuxiliares & "\" & NombreArchivo & ".TXT", txtArchivo, True, System.Text.Encoding.Default)

            If txtArchivo <> "" Then
                ' The per-run inputs (agreement code, payroll id and description) are cleared
                ' after a successful write. The file is then opened with its associated
                ' application.
                txtCodConvenio.Text = "" : txtidNomina.Text = "" : txtDescrip.Text = ""
                MsgBox("Finalizo Generacion de Archivo. Ruta: " & ModuloConstructor.VELTEVIK_RutaAuxiliares & "\" & NombreArchivo & ".TXT")
                Process.Start(ModuloConstructor.VELTEVIK_RutaAuxiliares & "\" & NombreArchivo & ".TXT")
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed even when the fetch or file write throws.
            ModuloConstructor.Cierra_Coneccion()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads the payroll names from the glossary procedure with the fixed category 43. The names
    ''' are bound to ComboBoxNomina with a blank first entry.
    ''' </summary>
    Private Sub Llena_Nóminas()
        Dim Da As SqlDataAdapter
        Dim Sql As String

        Call ModuloConstructor.Abre_Coneccion(False)

        Dim Ds As New DataSet

        Sql = "exec TORVEREX_MGlosas_buscar @Cliente,@Empresa," & 43

        Da = New SqlDataAdapter(Sql, ModuloConstructor.Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa)
        Try
            ' The Finally block closes the connection even if Fill throws. The exception still
            ' propagates, because there is no Catch.
            Da.Fill(Ds, "nombre")
        Finally
            Call ModuloConstructor.Cierra_Coneccion()
        End Try

        ' Display and value use the same text: "valor" is a copy of "nombre" for every row.
        Ds.Tables("nombre").Columns.Add("valor", GetType(String))
        For Each Row As DataRow In Ds.Tables("nombre").Rows
            Row("valor") = Row("nombre")
        Next

        Dim RH As DataRow
        RH = Ds.Tables("nombre").NewRow()
        RH("nombre") = ""
        RH("valor") = ""
        ' Inserting the blank row at index 0 makes the combo's first choice empty.
        Ds.Tables("nombre").Rows.InsertAt(RH, 0)

        ' The display and value members are set before DataSource, so the binding applies them
        ' when the table is attached.
        ComboBoxNomina.DisplayMember = "nombre"
        ComboBoxNomina.ValueMember = "valor"
        ComboBoxNomina.DataSource = Ds.Tables("nombre")
    End Sub


    ''' <summary>
    ''' Shows the bank payment listing in the grid. Unlike the file generator, the year here comes
    ''' from VELTEVIK_Fecha, not from Txtano.
    ''' </summary>
    Private Sub buscarNBco()

        Dim SQL As String
        Me.Cursor = Cursors.WaitCursor
        Call ModuloConstructor.Abre_Coneccion(False)
        SQL = "exec Rpt_Informe_RemNominaBBVA_NomBanco @Cliente,@Empresa,@Ano,@Mes"

        SQL &= ",@CodVar"
        SQL &= ",@Resultado"
        SQL &= ",@Banco"
        SQL &= ",@FechaPago"
        ' The output mode is fixed to "En Pantalla", while the file generator uses "En Archivo".
        SQL &= ",'" & "En Pantalla" & "'"
        SQL &= ",@Nomina"


        Dim da As New SqlDataAdapter(SQL, ModuloConstructor.Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        da.SelectCommand.Parameters.AddWithValue("@Mes", CStr(Month(ModuloConstructor.VELTEVIK_Fecha)))
        da.SelectCommand.Parameters.AddWithValue("@CodVar", IIf(Me.TxtCodVar.Text.Trim <> "", Me.TxtCodVar.Text.Trim, ""))
        da.SelectCommand.Parameters.AddWithValue("@Resultado", IIf(Me.ComboCResultado.Text.Trim.Replace("Todos", "") <> "", Me.ComboCResultado.Text.Trim.Replace("Todos", ""), ""))
        da.SelectCommand.Parameters.AddWithValue("@Banco", IIf(Me.ComboBanco.Text.Trim <> "", Me.ComboBanco.Text.Trim, ""))
        ' The payment date is sent as the picker's displayed text. The file generator instead
        ' sends CStr of its Value.
        da.SelectCommand.Parameters.AddWithValue("@FechaPago", IIf(Me.DTPFechaPago.Text <> "", Me.DTPFechaPago.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nomina", ComboBoxNomina.Text)
        Dim fuentes As New BindingSource

        Dim Dt As New DataTable
        ' CommandTimeout is in seconds, so the listing query may run for about 83 minutes.
        da.SelectCommand.CommandTimeout = 5000
        Me.Cursor = Cursors.WaitCursor
        Try
            da.Fill(Dt)
            fuentes.DataSource = Dt
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try
        ' Closing happens after the Try block and runs on both success and the swallowed-error
        ' path.
        Call ModuloConstructor.Cierra_Coneccion()
        Grilla.DataSource = fuentes.DataSource
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Selection changes in this list trigger no action.
    ''' </summary>
    Private Sub ListBoxNominaGenerar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxNominaGenerar.SelectedIndexChanged

    End Sub
End Class
