' Records the logged-in user's approval of the selected grid row for three document kinds:
' quotation requests, purchase documents and payment statements. Each method finds which of the
' row's four approver slots holds the current user and writes today's short date into that slot's
' date cell. It then sends the row's four users and four dates, with a document-type string, to
' one shared approval stored procedure and reruns the matching search. After that it updates the
' header status and emails the approvers. All three read the grid DGVBuscar and the session values
' VELTEVIK_Cliente, VELTEVIK_Empresa and VELTEVIK_Usuario, and Option Compare Text makes every
' string "=" comparison here ignore letter case.
Option Compare Text

Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient


Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Approves the selected quotation request, using "S.Cotizacion" as the document type in every
    ''' call, and is the only one of the three methods that also runs the portal step.
    ''' </summary>
    Private Sub Aprobar_SC()

        ' The method does nothing unless a current cell exists and is selected, so a click outside
        ' a row gives no message at all.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                ' The slots are checked in order 1 to 4, and only the first one that matches is
                ' dated. Under Option Compare Text, a grid value of "JPEREZ" matches a user
                ' "jperez". A user listed in slots 2 and 4 gets only Fecha2 stamped.
                If DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    ' The date is written as text in the machine's short date format, and that
                    ' text is what @fecha1 to @fecha4 later carry as VarChar(10).
                    DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    ' A user who is in none of the four slots stops here, before any database
                    ' call, header change or email.
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Exit Sub
                End If

                Dim nrodoc As Long
                ' The id, number and work code are read before the Try so that the calls after the
                ' search reload use the values of the row the user approved.
                nrodoc = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Dim nrocompra As String
                nrocompra = DGVBuscar("NroCotObra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim vcodobra As String
                vcodobra = DGVBuscar("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString


                Try
                    Abre_Coneccion(False)
                    ' All three methods call this same stored procedure; only @tipodoc and @nrodoc
                    ' differ between them.
                    Dim cmd As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' CommandTimeout is in seconds, so 5000 allows the procedure to run for more
                    ' than an hour before a timeout exception reaches the Catch.
                    cmd.CommandTimeout = 5000

                    Dim param01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    param01.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(param01)

                    Dim param02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    param02.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(param02)

                    Dim param03 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' This literal must match the type string passed to Cambia_Estado_CabezaForm1
                    ' and Envia_Email_Aprobadores below, because all three calls describe the same
                    ' approval.
                    param03.Value = "S.Cotizacion"
                    cmd.Parameters.Add(param03)

                    Dim param04 As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ' The same grid cell as nrodoc is read again, before the reload, so both hold
                    ' the same id.
                    param04.Value = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param04)

                    ' All four user slots are passed unchanged, so the procedure receives the full
                    ' approver list and not just the current user.
                    Dim param10 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    param10.Value = DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param10)

                    Dim param11 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    param11.Value = DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param11)

                    Dim param12 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    param12.Value = DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param12)

                    Dim param13 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    param13.Value = DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param13)

                    ' Of the four dates, only the slot matched above holds the new date; the other
                    ' three carry whatever the grid already showed.
                    Dim param20 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    param20.Value = DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param20)

                    Dim param21 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    param21.Value = DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param21)

                    Dim param22 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    param22.Value = DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param22)

                    Dim param23 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    param23.Value = DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param23)

                    Dim dr As SqlDataReader
                    dr = cmd.ExecuteReader
                    Cierra_Coneccion()
                    ' The search is rerun after Cierra_Coneccion, so the grid may now show
                    ' different rows, which is why the row values were saved into variables
                    ' earlier.
                    Buscar_sc()

                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                    Exit Sub

                End Try

                ' Runs only after the save succeeded. A failed save is shown in a message box and
                ' the method stops before the status change, email and portal steps.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, vcodobra, "S.Cotizacion", nrodoc, aEstadoAprobado(2), "S.Cotizacion", nrocompra)
                ' The same type string is passed for both type arguments here, while
                ' Aprobar_DocComp passes its computed approval type in both places.
                Envia_Email_Aprobadores(vcodobra, "S.Cotizacion", "S.Cotizacion", nrocompra, nrodoc)
                ' The numeric id is converted to text for the portal call; the other two methods
                ' have no equivalent step.
                GRABAR_PORTALPROVEEDORES_SC(CStr(nrodoc))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Approves a purchase document. Unlike the other two methods, the approval type sent to the
    ''' procedure is not fixed but is chosen from properties of the row's document type.
    ''' </summary>
    Private Sub Aprobar_DocComp()
        ' Starts empty and always receives one of the aTipoDocAprobadores entries below, because
        ' the final Else catches every remaining case.
        Dim vTipodocAprobar As String = ""

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                Dim tipodoc As String = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value

                ' Fills objTipoDoc from the parameter table for this document type, so the branch
                ' below tests that type's operation, book and guide fields.
                SetATipoDoc(dtParDoc, tipodoc, objTipoDoc)

                ' And binds tighter than Or, so the test is (ZOperacion "R" and ZLibro "LC") or
                ' ZLibro "LCX". For example, ZLibro "LCX" takes entry 4 with any operation, while
                ' ZLibro "LC" with operation "P" matches no branch and falls to entry 3.
                If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCX" Then
                    vTipodocAprobar = aTipoDocAprobadores(4)
                ElseIf objTipoDoc.ZLibro = "LCO" Then
                    vTipodocAprobar = aTipoDocAprobadores(5)
                ElseIf objTipoDoc.ZLibro = "LH" Then
                    vTipodocAprobar = aTipoDocAprobadores(6)
                ElseIf objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
                    ' ZLibro "LCG" takes entry 13 only when ZEsGuia is "Si"; otherwise it also
                    ' ends at entry 3.
                    vTipodocAprobar = aTipoDocAprobadores(13)
                Else
                    vTipodocAprobar = aTipoDocAprobadores(3)
                End If

                ' Uses the same first-match slot rule as Aprobar_SC, and the type lookup above has
                ' already run before a non-approver is turned away.
                If DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Exit Sub
                End If

                Dim nrodoc As Long
                ' Purchase documents use the IdCabeza and NroDoc columns where quotation requests
                ' use IdSCotCabeza and NroCotObra.
                nrodoc = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Dim nrocompra As String
                nrocompra = DGVBuscar("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim vcodobra As String
                vcodobra = DGVBuscar("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString


                Try
                    Abre_Coneccion(False)
                    Dim cmd As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 5000

                    Dim param01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    param01.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(param01)

                    Dim param02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    param02.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(param02)

                    Dim param03 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' The computed approval type is sent, so the procedure sees the same type that
                    ' the status change and the email below receive.
                    param03.Value = vTipodocAprobar
                    cmd.Parameters.Add(param03)

                    Dim param04 As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    param04.Value = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param04)

                    Dim param10 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    param10.Value = DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param10)

                    Dim param11 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    param11.Value = DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param11)

                    Dim param12 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    param12.Value = DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param12)

                    Dim param13 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    param13.Value = DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param13)

                    Dim param20 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    param20.Value = DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param20)

                    Dim param21 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    param21.Value = DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param21)

                    Dim param22 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    param22.Value = DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param22)

                    Dim param23 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    param23.Value = DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param23)

                    Dim dr As SqlDataReader
                    dr = cmd.ExecuteReader
                    Cierra_Coneccion()
                    ' Reloads the purchase-document search instead of the quotation search.
                    Buscar_CompDoc()


                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                    Exit Sub

                End Try
                ' The header status call receives "Doc.Compra" as its first type and
                ' vTipodocAprobar as its second, and this method has no portal step.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, vcodobra, "Doc.Compra", nrodoc, aEstadoAprobado(2), vTipodocAprobar, nrocompra)
                Envia_Email_Aprobadores(vcodobra, vTipodocAprobar, vTipodocAprobar, nrocompra, nrodoc)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Approves a payment statement, using "Estado de Pago" as its type. Its status and email calls
    ''' use variants that take an extra free-text description or message.
    ''' </summary>
    Private Sub Aprobar_EP()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                If DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Exit Sub
                End If

                Dim nrodoc As Long
                ' Payment statements are keyed by IdEpcabeza, and their visible number comes from
                ' NroEP.
                nrodoc = DGVBuscar("IdEpcabeza", DGVBuscar.CurrentCell.RowIndex).Value

                Dim contrato As Long
                Dim nrocompra As String
                nrocompra = DGVBuscar("NroEP", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim vcodobra As String
                vcodobra = DGVBuscar("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                ' The contract number is read as text and converted to Long on assignment, and the
                ' result is used only in the email message.
                contrato = (DGVBuscar("nrocontrato", DGVBuscar.CurrentCell.RowIndex).Value.ToString)

                Try
                    Abre_Coneccion(False)
                    Dim cmd As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 5000

                    Dim param01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    param01.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(param01)

                    Dim param02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    param02.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(param02)

                    Dim param03 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' This fixed type matches the string passed to both Cambia_Estado_CabezaForm2
                    ' and Envia_Email_Aprobadores1 below.
                    param03.Value = "Estado de Pago"
                    cmd.Parameters.Add(param03)

                    Dim param04 As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    param04.Value = DGVBuscar("IdEpcabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param04)

                    Dim param10 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    param10.Value = DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param10)

                    Dim param11 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    param11.Value = DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param11)

                    Dim param12 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    param12.Value = DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param12)

                    Dim param13 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    param13.Value = DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param13)

                    Dim param20 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    param20.Value = DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param20)

                    Dim param21 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    param21.Value = DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param21)

                    Dim param22 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    param22.Value = DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param22)

                    Dim param23 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    param23.Value = DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(param23)

                    Dim dr As SqlDataReader
                    dr = cmd.ExecuteReader
                    Cierra_Coneccion()
                    ' Reloads the payment-statement search before the status change and the email.
                    Buscar_Ep()


                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                    Exit Sub

                End Try

                ' The extra last argument is a description built from the grid's NroContrato and
                ' Nombre cells, read at this point after Buscar_Ep has run.
                Cambia_Estado_CabezaForm2(VELTEVIK_Cliente, VELTEVIK_Empresa, vcodobra, "Estado de Pago", nrodoc, aEstadoAprobado(2), "Estado de Pago", nrocompra, " Contrato N°" & DGVBuscar("NroContrato", DGVBuscar.CurrentCell.RowIndex).Value & " , Proveedor:" + DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value)
                ' The reminder text is assembled here from the statement number, the contract, the
                ' work code and the company, and the email call receives it ready-made.
                Envia_Email_Aprobadores1(vcodobra, "Estado de Pago", nrodoc, "Recuerde aprobar Estado de Pago N°" & nrocompra & " del contrato N°" & contrato & " de la obra " & vcodobra & ", empresa " & VELTEVIK_Empresa)
            End If
        End If

    End Sub

End Class
