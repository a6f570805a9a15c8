' Shows and edits the electronic-document mail settings (outgoing user, host, port and password,
' incoming POP host and port, TLS/SSL flag) together with the signing certificate's file name,
' password and dates. On load the fields are cleared, filled from
' ClaseFacturador.DTE_ObtenerConfiguracion and DTE_ObtenerCertFecha, then locked in view mode.
' Edit unlocks the panels, and Save checks the required fields, writes through
' DTE_ActualizarConfiguracion, reloads and relocks. Uploading a certificate asks for confirmation,
' a file and a password, replaces the certificate, then reloads the same way. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports System.IO

Public Class FormDTEOpciones


    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Public widctacont, widctacont1 As Long

    ''' <summary>
    ''' ClearMemory runs on every close, whatever the close reason.
    ''' </summary>
    Private Sub FormOpciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormOpciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Este procedimiento, se ejecuta siempre al hacer la selección del menú respectivo de la opción

        MOD_AccionActual = VELTEVIK_AccionActual


        ' Clearing comes first, so a key that fails partway through Llena_Campos leaves the later
        ' boxes blank rather than holding old text. The form then opens read-only.
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(3)
    End Sub

    Private Sub Inicia_campos()
        TxtCorreoSaliente.Clear()
        TxtSMTPSaliente.Clear()
        TxtPOPEntrante.Clear()
        txtpuertoentrante.Clear()
        txtpuertosaliente.Clear()
        Chk_ssl.Checked = False
        TxtClaveSaliente.Clear()
        txtfilecertificado.Clear()
        txtclavecertificado.Clear()
    End Sub

    ''' <summary>
    ''' 1 is create, 2 is edit and 3 is view. Any other value changes nothing. In modes 2 and 3 the
    ''' enabled button depends on what Valida_Usuario("A2", 3) returns.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            Panel1.Enabled = True
            Panel2.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            Panel1.Enabled = True
            Panel2.Enabled = True
            ButtonGrabar.Enabled = Valida_Usuario("A2", 3)
            ButtonEditar.Enabled = False
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            Panel1.Enabled = False
            Panel2.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEditar.Enabled = Valida_Usuario("A2", 3)
            LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' The two Try blocks are independent, so the certificate dates still load when the
    ''' configuration read fails, and the other way round. A missing key makes resp(key) Nothing,
    ''' and its ToString throws. The message is shown, and the fields after that key keep their
    ''' current text.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim resp As Hashtable = New Hashtable()
        Dim resp2 As Hashtable = New Hashtable()

        Try
            resp = ClaseFacturador.DTE_ObtenerConfiguracion()
            TxtCorreoSaliente.Text = resp("ESTADODTE_USER").ToString

            TxtSMTPSaliente.Text = resp("ESTADODTE_HOST").ToString
            txtpuertosaliente.Text = resp("ESTADODTE_PORT").ToString

            TxtPOPEntrante.Text = resp("ESTADODTE_HOST_POP").ToString
            txtpuertoentrante.Text = resp("ESTADODTE_PORT_POP").ToString

            ' IIf evaluates both branches, and the stored string is converted to Boolean, so only
            ' "True" or "False" loads. A missing key or any other text leaves the box unchecked
            ' and the remaining fields still load.
            Try
                Chk_ssl.Checked = IIf(resp("ESTADODTE_TLS/SSL").ToString <> "", resp("ESTADODTE_TLS/SSL").ToString, False)
            Catch exSsl As Exception
                Chk_ssl.Checked = False
            End Try

            TxtClaveSaliente.Text = resp("ESTADODTE_PASSWORD").ToString

            ' Only the file name is shown. For example, "certs\a.pfx" displays as "a.pfx".
            txtfilecertificado.Text = Path.GetFileName(resp("RUTA_CERTIFICADO").ToString).ToString
            txtclavecertificado.Text = resp("CLAVE_CERTIFICADO").ToString

        Catch ex As Exception
            MsgBox("No Es Posible Cargar Datos :" + ex.Message)
        End Try

        Try
            resp2 = ClaseFacturador.DTE_ObtenerCertFecha()
            txtemision.Text = resp2("Emision").ToString
            txtvencimiento.Text = resp2("Vencimiento").ToString
        Catch ex As Exception
            ' Clearing both dates on any failure keeps dates from an earlier load from being
            ' shown.
            txtemision.Clear()
            txtvencimiento.Clear()
        End Try

    End Sub

    Private Sub Grabar()
        Try
            ' CStr writes the checkbox as "True" or "False", the only texts the loading code turns
            ' back into a checked state. Certificate fields are not sent here and change only
            ' through btn_subircert. Ports go through as unchecked text.
            ClaseFacturador.DTE_ActualizarConfiguracion(TxtCorreoSaliente.Text, TxtSMTPSaliente.Text, txtpuertosaliente.Text, _
                                TxtPOPEntrante.Text, txtpuertoentrante.Text, CStr(Chk_ssl.Checked), TxtClaveSaliente.Text)

            ' Reloads only after a successful update, so a failed update keeps the user's edits.
            Llena_Campos()

            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        'Valida Campos Obligatorios
        Dim falta As Boolean = True
        ' Or does not short-circuit, so all five checks run. Text made only of spaces counts as
        ' empty. The password box is not required.
        If TxtCorreoSaliente.Text.Trim = "" Or _
        TxtSMTPSaliente.Text.Trim = "" Or _
        txtpuertosaliente.Text.Trim = "" Or _
        TxtPOPEntrante.Text.Trim = "" Or _
        txtpuertoentrante.Text.Trim = "" Then
            MsgBox("Debe Completar Datos")

        Else
            falta = False
        End If

        If falta = False Then
            Grabar()

        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        Activa_Campos(2)

    End Sub

    Private Sub btn_subircert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_subircert.Click
        If MsgBox("¿ Esta seguro de Subir Nuevo Certificado. Esta Accion Remplazara el certificado actual y puede afectar su Operacion?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Title = "Registrar Certificado Digital"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' The password is checked only after a file has been picked, so a blank password discards
        ' that choice.
        If txtclavecertificado.Text.Trim = "" Then
            MsgBox("Debe Especificar Clave de Certificado")
            Exit Sub

        ElseIf OpenFileDialog1.FileName <> "" Then


            Me.Cursor = Cursors.WaitCursor
            Try

                Dim rutainlcert As String = OpenFileDialog1.FileName.ToString()
                ' SafeFileName holds only the name, while the full path goes in as a separate
                ' argument.
                Dim nombreinclert As String = OpenFileDialog1.SafeFileName.ToString()

                ClaseFacturador.DTE_actualizarcertificado(nombreinclert, rutainlcert, txtclavecertificado.Text)

                ' Reloading after the upload refreshes the shown file name and the certificate
                ' dates.
                Llena_Campos()

                Activa_Campos(3)


            Catch ex As Exception
                MsgBox(ex.Message)

            Finally
                ' The Finally block restores the cursor even when the upload throws.
                Me.Cursor = Cursors.Default
            End Try
        Else
            MsgBox("No se especifico Certificado")
        End If

    End Sub

End Class
