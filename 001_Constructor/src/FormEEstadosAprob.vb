' Displays and records up to four sequential approvals for one document, identified by the type
' and number read from shared VELTEVIK_ variables at load. Loading clears the boxes, reads the
' stored user/date pairs with a stored procedure, and enables approve and reject only when the
' current user holds the next undated slot. Each action button edits the date boxes, writes all
' four pairs back through Aprobar, and stops there if wgrabo_ok is False. Otherwise it sets the
' resulting status in VELTEVIK_varstr1 and closes, and the closing handler then sends the header
' update. Chequea_Estado decides from the filled slots whether the chain is complete, then calls
' either NotificarAprobacion or Envia_Email_Aprobadores.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEEstadosAprob

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Only the exact value "Si" (in any case, given Option Compare Text) lets Activa_Boton enable
    ''' approve and reject; any other value leaves the document read-only here.
    ''' </summary>
    Public xmodifica As String
    ''' <summary>
    ''' The approve paths set this to "Si". When the chain is still incomplete, Chequea_Estado calls
    ''' Envia_Email_Aprobadores once and then resets it to "No".
    ''' </summary>
    Public wbt_aprob As String
    Public wult_resp As String
    ''' <summary>
    ''' Passed unchanged to NotificarAprobacion as its text argument once the chain is complete.
    ''' </summary>
    Public xtextoEmail As String
    Public FlagInvitacion As Boolean
    ''' <summary>
    ''' Aprobar sets this False on entry and True only after the procedure call returns. Every
    ''' caller exits without closing when it is False, so a failed write leaves the form open with
    ''' the edited boxes.
    ''' </summary>
    Private wgrabo_ok As Boolean

    ''' <summary>
    ''' Closing always pushes the document header status, whichever button closed the form and even
    ''' when none did. The action buttons therefore only set VELTEVIK_varstr1 and close; the header
    ''' update happens here.
    ''' </summary>
    Private Sub FormEEstadosAprob_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
        ' Actualiza_Estado catches its own exceptions and does not set e.Cancel, so a failed
        ' header update shows a message but never stops the form from closing.
        Actualiza_Estado()
    End Sub
    Private Sub FormEEstadosAprob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caller passes the document key through the shared VELTEVIK_ variables, so these must be
        ' set before the form is shown.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' This type text is compared later against literals such as "Inic.Partida",
        ' "S.Cotizacion", "O.Compra" and "S.Recursos".
        TxtTipoDoc.Text = VELTEVIK_LlaveActual
        ' Every use passes this through Val, so "12abc" becomes 12 and empty or non-numeric text
        ' becomes 0.
        TxtNroDoc.Text = VELTEVIK_LlaveActual2
        TxtNroDocObra.Text = VELTEVIK_LlaveActual3
        xmodifica = VELTEVIK_LlaveActual4
        xtextoEmail = VELTEVIK_LlaveActual5

        ' Inicia_campos must run first: it can replace VELTEVIK_Obra, and the master-approver check
        ' below depends on VELTEVIK_Obra.
        Inicia_campos()
        Llena_Campos()

        If Chequea_AprobMaestro(VELTEVIK_Usuario, VELTEVIK_Obra) = False Then
            ButtonAprobMaestro.Enabled = False
        Else
            ButtonAprobMaestro.Enabled = True
        End If

    End Sub
    Private Sub Inicia_campos()
        TxtUsuario1.Text = "" : TxtUsuario2.Text = "" : TxtUsuario3.Text = "" : TxtUsuario4.Text = ""
        TxtFecha1.Text = "" : TxtFecha2.Text = "" : TxtFecha3.Text = "" : TxtFecha4.Text = ""
        wbt_aprob = "" : wult_resp = ""

        ' Option Compare Text makes every string "=" in this file case-insensitive, including the
        ' comparisons of user names with VELTEVIK_Usuario.
        If TxtTipoDoc.Text = "Inic.Partida" Then
            ' Inic.Partida is the only type shown here that exposes the partial-approval button.
            ButtonAprobar1Part.Visible = True
        Else
            ButtonAprobar1Part.Visible = False
        End If
        ' For this type or S.Recursos, BUSCA_OBRA looks up the obra from the document and
        ' overwrites the shared VELTEVIK_Obra. That value later feeds the master check, the
        ' notifications and the header update.
        If TxtTipoDoc.Text = aTipoDocAprobadores(17) Or TxtTipoDoc.Text = "S.Recursos" Then
            VELTEVIK_Obra = BUSCA_OBRA(TxtTipoDoc.Text, TxtNroDoc.Text)
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)

        Dim mycomm As New SqlClient.SqlCommand
        ' String.Format with no arguments returns the text unchanged. The four values go in as
        ' named parameters.
        mycomm.CommandText = String.Format("exec TORVEREX_mestadosaprob_buscar @cliente, @empresa, @tipodoc, @nrodoc")
        mycomm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        mycomm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        mycomm.Parameters.AddWithValue("@tipodoc", TxtTipoDoc.Text)
        mycomm.Parameters.AddWithValue("@nrodoc", Val(TxtNroDoc.Text))
        mycomm.Connection = Conn

        Dim mydr As SqlDataReader = mycomm.ExecuteReader

        ' Only the first row is read. With no row, the boxes keep the empty values from
        ' Inicia_campos, so Activa_Boton sees no approvers.
        If mydr.Read Then
            ' IIf evaluates both branches, and DBNull is mapped to "" so an empty slot reads as
            ' blank text.
            TxtUsuario1.Text = IIf(Equals(mydr.Item("Usuario1"), DBNull.Value) = True, "", mydr.Item("Usuario1"))
            TxtUsuario2.Text = IIf(Equals(mydr.Item("Usuario2"), DBNull.Value) = True, "", mydr.Item("Usuario2"))
            TxtUsuario3.Text = IIf(Equals(mydr.Item("Usuario3"), DBNull.Value) = True, "", mydr.Item("Usuario3"))
            TxtUsuario4.Text = IIf(Equals(mydr.Item("Usuario4"), DBNull.Value) = True, "", mydr.Item("Usuario4"))

            TxtFecha1.Text = IIf(Equals(mydr.Item("Fecha1"), DBNull.Value) = True, "", mydr.Item("Fecha1"))
            TxtFecha2.Text = IIf(Equals(mydr.Item("Fecha2"), DBNull.Value) = True, "", mydr.Item("Fecha2"))
            TxtFecha3.Text = IIf(Equals(mydr.Item("Fecha3"), DBNull.Value) = True, "", mydr.Item("Fecha3"))
            TxtFecha4.Text = IIf(Equals(mydr.Item("Fecha4"), DBNull.Value) = True, "", mydr.Item("Fecha4"))
        End If
        mydr.Close()

        Cierra_Coneccion()

        ' Must run after the boxes are filled, because its decision is based entirely on their
        ' contents.
        Activa_Boton()
    End Sub
    Private Sub Actualiza_Estado()
        Try

            Abre_Coneccion(False)
            Dim cmmComp As New SqlCommand("TORVEREX_compoccabeza_Actualiza_Estado", Conn)
            cmmComp.CommandType = CommandType.StoredProcedure
            Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : prmCliente.Value = VELTEVIK_Cliente : cmmComp.Parameters.Add(prmCliente)
            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : prmEmpresa.Value = VELTEVIK_Empresa : cmmComp.Parameters.Add(prmEmpresa)
            ' Both numbers go through Val, so an empty TxtNroDocObra is sent as 0.
            Dim prmIdOCabeza As New SqlParameter("@idocabeza", SqlDbType.BigInt) : prmIdOCabeza.Value = Val(TxtNroDoc.Text) : cmmComp.Parameters.Add(prmIdOCabeza)
            Dim prmobra As New SqlParameter("@obra", SqlDbType.VarChar, 10) : prmobra.Value = VELTEVIK_Obra : cmmComp.Parameters.Add(prmobra)
            Dim prmNroOCObra As New SqlParameter("@NroOCObra", SqlDbType.BigInt) : prmNroOCObra.Value = Val(TxtNroDocObra.Text) : cmmComp.Parameters.Add(prmNroOCObra)

            cmmComp.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception
            ' The full exception text is shown and the error is not rethrown.
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub Activa_Boton()
        ' ct_usu_ap counts consecutive filled user slots from slot 1, and any gap stops the count.
        ' For example, users in slots 1 and 3 only give 1. ct_usu_ok is the highest dated slot
        ' among those counted.
        Dim ct_usu_ap As Integer = 0
        Dim ct_usu_ok As Integer = 0

        If xmodifica = "Si" Then
            If TxtUsuario1.Text <> "" Then
                ct_usu_ap = 1
                If TxtFecha1.Text <> "" Then
                    ct_usu_ok = 1
                End If

                If TxtUsuario2.Text <> "" Then
                    ct_usu_ap = 2
                    If TxtFecha2.Text <> "" Then
                        ct_usu_ok = 2
                    End If

                    If TxtUsuario3.Text <> "" Then
                        ct_usu_ap = 3
                        If TxtFecha3.Text <> "" Then
                            ct_usu_ok = 3
                        End If

                        If TxtUsuario4.Text <> "" Then
                            ct_usu_ap = 4
                            If TxtFecha4.Text <> "" Then
                                ct_usu_ok = 4
                            End If

                        End If
                    End If
                End If
            End If

            ' And binds tighter than Or, so the first term is (ap = 0 And ok = 0). Buttons enable
            ' when no approvers exist, or when the current user sits in slot k+1 where ok = k.
            ' Example: users A, B, C with only Fecha1 set gives ok = 1, so only B gets enabled
            ' buttons.
            If ct_usu_ap = 0 And ct_usu_ok = 0 Or (TxtUsuario1.Text = VELTEVIK_Usuario And ct_usu_ok = 0) Or (TxtUsuario2.Text = VELTEVIK_Usuario And ct_usu_ok = 1) Or (TxtUsuario3.Text = VELTEVIK_Usuario And ct_usu_ok = 2) Or (TxtUsuario4.Text = VELTEVIK_Usuario And ct_usu_ok = 3) Then
                ButtonAprobar.Enabled = True
                ButtonAprobar1Part.Enabled = True
                ButtonRechazar.Enabled = True
            Else
                ButtonAprobar.Enabled = False
                ButtonAprobar1Part.Enabled = False
                ButtonRechazar.Enabled = False
            End If

        Else
            ' ButtonDesaprobar is never switched here, and ButtonAprobMaestro is set only on load.
            ButtonAprobar.Enabled = False
            ButtonAprobar1Part.Enabled = False
            ButtonRechazar.Enabled = False
        End If
    End Sub
    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click

        ' The first matching branch wins. With slot 1 empty there is no chain, so nothing is
        ' dated, yet the write and Chequea_Estado still run and find ap = 0.
        If TxtUsuario1.Text = "" Then
            TxtFecha1.Text = ""
        ElseIf TxtUsuario1.Text = VELTEVIK_Usuario And TxtFecha1.Text = "" Then
            ' FormatDateTime with 2 is DateFormat.ShortDate, so the text follows the regional
            ' settings and must fit the 10-character @fecha parameters.
            TxtFecha1.Text = (FormatDateTime(Now, 2))
        ElseIf TxtUsuario2.Text = VELTEVIK_Usuario And TxtFecha2.Text = "" Then
            TxtFecha2.Text = (FormatDateTime(Now, 2))
        ElseIf TxtUsuario3.Text = VELTEVIK_Usuario And TxtFecha3.Text = "" Then
            TxtFecha3.Text = (FormatDateTime(Now, 2))
        ElseIf TxtUsuario4.Text = VELTEVIK_Usuario And TxtFecha4.Text = "" Then
            TxtFecha4.Text = (FormatDateTime(Now, 2))
        Else
            ' Reached when the current user has no undated slot, for example when their date is
            ' already set or the name does not match.
            MsgBox("No se puede Aprobar")
            Exit Sub
        End If

        wbt_aprob = "Si"
        Aprobar()
        If Not wgrabo_ok Then Exit Sub
        ' Chequea_Estado needs the boxes as just written, because it recounts slots from them to
        ' pick the status and notification.
        Chequea_Estado(1)

        ' These portal writes run after every successful approval of these types, whether or not
        ' the chain is now complete.
        If TxtTipoDoc.Text = "S.Cotizacion" And TxtNroDoc.Text <> "" Then
            GRABAR_PORTALPROVEEDORES_SC(TxtNroDoc.Text)
        End If
        If TxtTipoDoc.Text = "O.Compra" And TxtNroDoc.Text <> "" Then
            GRABAR_PORTALPROVEEDORES_OC(TxtNroDoc.Text)
        End If

        Me.Close()
    End Sub
    Private Sub ButtonDesaprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesaprobar.Click
        If (MsgBox("Al desaprobar eliminara todas las aprobaciones de este documento. ¿ Continuar ?", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
            ' Users stay in place and only the dates are cleared. Chequea_Estado is not called, so
            ' no notification is sent.
            TxtFecha1.Text = ""
            TxtFecha2.Text = ""
            TxtFecha3.Text = ""
            TxtFecha4.Text = ""
            Aprobar()
            If Not wgrabo_ok Then Exit Sub
            ' The status is set only after a successful write; the header update follows in
            ' FormClosing.
            VELTEVIK_varstr1 = aEstadoAprobado(1)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Writes all four user/date pairs exactly as the boxes show them. An empty date means that
    ''' slot has not approved. Errors are shown and not rethrown; wgrabo_ok tells callers whether
    ''' the write succeeded.
    ''' </summary>
    Private Sub Aprobar()

        ' Reset first so a stale True from an earlier call cannot let a failed write look
        ' successful.
        wgrabo_ok = False
        Try

            Abre_Coneccion(False)
            Dim cmmComp As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
            cmmComp.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 5000 allows the procedure well over an hour.
            cmmComp.CommandTimeout = 5000

            Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : prmCliente.Value = VELTEVIK_Cliente : cmmComp.Parameters.Add(prmCliente)
            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : prmEmpresa.Value = VELTEVIK_Empresa : cmmComp.Parameters.Add(prmEmpresa)
            ' The sizes bound what is sent: 20 characters for type and users, 10 for dates.
            Dim prmtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20) : prmtipodoc.Value = TxtTipoDoc.Text : cmmComp.Parameters.Add(prmtipodoc)
            Dim prmnrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt) : prmnrodoc.Value = Val(TxtNroDoc.Text) : cmmComp.Parameters.Add(prmnrodoc)

            Dim prmusuario1 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20) : prmusuario1.Value = TxtUsuario1.Text : cmmComp.Parameters.Add(prmusuario1)
            Dim prmusuario2 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20) : prmusuario2.Value = TxtUsuario2.Text : cmmComp.Parameters.Add(prmusuario2)
            Dim prmusuario3 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20) : prmusuario3.Value = TxtUsuario3.Text : cmmComp.Parameters.Add(prmusuario3)
            Dim prmusuario4 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20) : prmusuario4.Value = TxtUsuario4.Text : cmmComp.Parameters.Add(prmusuario4)

            Dim prmfecha1 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10) : prmfecha1.Value = TxtFecha1.Text : cmmComp.Parameters.Add(prmfecha1)
            Dim prmfecha2 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10) : prmfecha2.Value = TxtFecha2.Text : cmmComp.Parameters.Add(prmfecha2)
            Dim prmfecha3 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10) : prmfecha3.Value = TxtFecha3.Text : cmmComp.Parameters.Add(prmfecha3)
            Dim prmfecha4 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10) : prmfecha4.Value = TxtFecha4.Text : cmmComp.Parameters.Add(prmfecha4)

            cmmComp.ExecuteReader()
            Cierra_Coneccion()
            wgrabo_ok = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub Chequea_Estado(ByVal n As Integer)
        ' Counting follows the same rule as Activa_Boton: consecutive filled user slots and the
        ' highest dated one.
        Dim ct_usu_ap As Integer
        Dim ct_usu_ok As Integer
        Dim wnumuser As String = ""

        ct_usu_ap = 0
        ct_usu_ok = 0
        If TxtUsuario1.Text <> "" Then
            ct_usu_ap = 1
            If TxtFecha1.Text <> "" Then
                ct_usu_ok = 1
            End If

            If TxtUsuario2.Text <> "" Then
                ct_usu_ap = 2
                wnumuser = TxtUsuario2.Text
                If TxtFecha2.Text <> "" Then
                    ct_usu_ok = 2
                End If

                If TxtUsuario3.Text <> "" Then
                    ct_usu_ap = 3
                    wnumuser = TxtUsuario3.Text
                    If TxtFecha3.Text <> "" Then
                        ct_usu_ok = 3
                    End If

                    If TxtUsuario4.Text <> "" Then
                        ct_usu_ap = 4
                        wnumuser = TxtUsuario4.Text
                        If TxtFecha4.Text <> "" Then
                            ct_usu_ok = 4
                        End If

                    End If
                End If
            End If
        End If

        ' The chain counts as complete when there are no approvers or the last counted slot is
        ' dated. Example: users A and B with only Fecha2 set gives ap = 2 with Fecha2 present, so
        ' the document is treated as approved.
        If ct_usu_ap = 0 Or (ct_usu_ap = 1 And TxtFecha1.Text <> "") Or (ct_usu_ap = 2 And TxtFecha2.Text <> "") Or (ct_usu_ap = 3 And TxtFecha3.Text <> "") Or (ct_usu_ap = 4 And TxtFecha4.Text <> "") Then

            '===================================================
            '==Notifica por mail a quien corresponda ===========
            '===================================================
            If n = 1 Or ct_usu_ap <> 0 Then
                ' Every caller shown passes n = 1, so this branch always runs whenever the chain
                ' is complete.
                VELTEVIK_varstr1 = aEstadoAprobado(2)
                Dim wtipodocinv As String = convertirtipodoc(TxtTipoDoc.Text)


                NotificarAprobacion(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, wtipodocinv, TxtNroDocObra.Text, xtextoEmail, Val(TxtNroDoc.Text))

            End If

        Else

            ' While incomplete, an existing rejected or partial status already in VELTEVIK_varstr1
            ' is kept; any other value becomes aEstadoAprobado(1).
            If VELTEVIK_varstr1 = aEstadoAprobado(3) Then
                '=========================================================================================
                '== Se mantiene el estado rechazoado . SE reseteo por error de Funcion Aprob.Maestro ====
                '=========================================================================================
                VELTEVIK_varstr1 = aEstadoAprobado(3)

            ElseIf VELTEVIK_varstr1 = aEstadoAprobado1Part(3) Then
                VELTEVIK_varstr1 = aEstadoAprobado1Part(3)

            Else
                VELTEVIK_varstr1 = aEstadoAprobado(1)

            End If

            ' The wbt_aprob check means the approver email goes out at most once per approve
            ' action.
            If wbt_aprob = "Si" Then
                Envia_Email_Aprobadores(VELTEVIK_Obra, TxtTipoDoc.Text, TxtTipoDoc.Text, TxtNroDocObra.Text, Val(TxtNroDoc.Text))
                wbt_aprob = "No"
            End If

        End If
    End Sub
    Private Sub ButtonRechazar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRechazar.Click
        If (MsgBox("Al rechazar eliminara todas las aprobaciones de este documento. ¿ Continuar ?", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
            ' As with Desaprobar, users stay and only the dates are cleared, before the write and
            ' the rejected status.
            TxtFecha1.Text = ""
            TxtFecha2.Text = ""
            TxtFecha3.Text = ""
            TxtFecha4.Text = ""
            Aprobar()
            If Not wgrabo_ok Then Exit Sub

            VELTEVIK_varstr1 = aEstadoAprobado(3)
            ' Notification errors are swallowed so the form still closes with the rejected status
            ' already set.
            Try
                Dim wtipodocinv As String = ""
                wtipodocinv = convertirtipodoc(TxtTipoDoc.Text)
                NotificarRechazo(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, wtipodocinv, TxtTipoDoc.Text, TxtNroDocObra.Text, TxtNroDoc.Text)

            Catch ex As Exception
            End Try
            Me.Close()
        End If
    End Sub
    Private Sub ButtonAprobar1Part_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar1Part.Click
        ' Slot selection matches ButtonAprobar, but Chequea_Estado is not called afterwards. The
        ' status becomes aEstadoAprobado1Part(3) directly, with no notification and no portal
        ' write.
        If TxtUsuario1.Text = "" Then
            TxtFecha1.Text = ""
        ElseIf TxtUsuario1.Text = VELTEVIK_Usuario And TxtFecha1.Text = "" Then
            TxtFecha1.Text = (FormatDateTime(Now, 2))
        ElseIf TxtUsuario2.Text = VELTEVIK_Usuario And TxtFecha2.Text = "" Then
            TxtFecha2.Text = (FormatDateTime(Now, 2))
        ElseIf TxtUsuario3.Text = VELTEVIK_Usuario And TxtFecha3.Text = "" Then
            TxtFecha3.Text = (FormatDateTime(Now, 2))
        ElseIf TxtUsuario4.Text = VELTEVIK_Usuario And TxtFecha4.Text = "" Then
            TxtFecha4.Text = (FormatDateTime(Now, 2))
        Else
            MsgBox("No se puede Aprobar")
            Exit Sub
        End If


        Aprobar()
        If Not wgrabo_ok Then Exit Sub

        VELTEVIK_varstr1 = aEstadoAprobado1Part(3)

        Me.Close()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form takes its key through the shared VELTEVIK_LlaveActual, so it is set before
        ' Show. The form opens modeless.
        VELTEVIK_LlaveActual = "FormEEstadosAprob"
        f.Show()
    End Sub
    Private Sub ButtonAprobMaestro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobMaestro.Click
        ' Checked again on click, not only at load, because VELTEVIK_Obra is shared and may have
        ' changed.
        If Not Chequea_AprobMaestro(VELTEVIK_Usuario, VELTEVIK_Obra) Then
            MsgBox("Usted no es Aprobador maestro de esta Obra. No puede continuar.")
            Exit Sub
        End If
        If MsgBox("Atención. Esta opción reemplazará los aprobadores actuales por el maestro y aprobará el documento. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        'aprueba y cierra
        TxtUsuario1.Text = VELTEVIK_Usuario : TxtUsuario2.Text = "" : TxtUsuario3.Text = "" : TxtUsuario4.Text = ""
        ' This becomes a single dated approver in slot 1, so Chequea_Estado finds ap = 1 with
        ' Fecha1 set and marks the document approved. A short date is used so it fits the
        ' 10-character @fecha1 parameter.
        TxtFecha1.Text = (FormatDateTime(Now, 2)) : TxtFecha2.Text = "" : TxtFecha3.Text = "" : TxtFecha4.Text = ""
        wbt_aprob = "Si"

        Aprobar()
        If Not wgrabo_ok Then Exit Sub
        ' Because slot 1 is dated, this always takes the complete branch and sends the approval
        ' notification.
        Chequea_Estado(1)

        Me.Close()

    End Sub
End Class
