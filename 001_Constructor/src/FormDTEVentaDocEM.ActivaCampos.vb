' Sets which controls of the venta document form can be used in each editing mode, and loads
' related data from SQL Server. Activa_Campos takes a mode number and enables or disables the
' header, panels, tabs and action buttons. Some buttons also depend on Valida_Usuario and, in mode
' 3, on the state in TxtEstadoDTE compared with aEstadoDTE. Buscar_direccionprincipal and
' chequea_recursos share one pattern: Abre_Coneccion, a parameterized command on Conn, closing the
' reader, then Cierra_Coneccion. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"

#End Region

#Region "FUNCIONES Y PROCEDIMIENTOS"

    ''' <summary>
    ''' Modes 1 and 2 open the header for entry, mode 3 locks it for a saved document, and mode 4 is
    ''' the state after printing. Any other n changes only btn_notaventa. Several controls are
    ''' assigned twice within one mode, and the later assignment is the one that stays.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboTipoDoc.Enabled = True
            PanelCabeza.Enabled = True
            TxtRut.Enabled = True
            btnayudamoneda.Enabled = True
            TxtCambio.Enabled = True
            PanelPagos.Enabled = False
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = False
            TabControl1.Enabled = False
            ButtonGrabar.Enabled = True
            btnEnviarSUNAT.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonNotas.Enabled = False
            ButtonEnviar.Enabled = False
            imprimirdte.Enabled = False
            btnenviardtemail.Enabled = False
            btn_dtevalidaver.Enabled = False
            btn_dtetimbrar.Enabled = False
            btn_verificasii.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonVerContab.Enabled = False
            ' Every mode-1 call puts the document type back to the first entry, which can raise
            ' the combo's SelectedIndexChanged event.
            ComboTipoDoc.SelectedIndex = 0
            ButtonAyudaPersona.Enabled = True
            btnayudadireccion.Enabled = True
        ElseIf n = 2 Then
            ' Delete and new are granted through Valida_Usuario with codes under N2 (4 and 2
            ' here), so they depend on the current user and not on the mode alone.
            ButtonEliminar.Enabled = Valida_Usuario("N2", 4)
            ComboTipoDoc.Enabled = True
            PanelCabeza.Enabled = True
            PanelPagos.Enabled = True
            PanelRecursos.Enabled = True
            PanelTotales.Enabled = True
            ButtonGrabar.Enabled = True
            btnEnviarSUNAT.Enabled = False
            ButtonEnviar.Enabled = True
            TabControl1.Enabled = True
            btn_dtevalidaver.Enabled = True
            btn_dtetimbrar.Enabled = True
            btn_verificasii.Enabled = False
            imprimirdte.Enabled = False
            btnenviardtemail.Enabled = False
            ButtonAyudaPersona.Enabled = True
            btnayudadireccion.Enabled = True
            TxtRut.Enabled = True
            btnayudamoneda.Enabled = True
            ' These assignments override the True values set a few lines above, so in mode 2
            ' timbrar, validaver and ButtonEnviar end up disabled.
            btn_dtetimbrar.Enabled = False
            btn_dtevalidaver.Enabled = False
            ButtonEnviar.Enabled = False
            btncesion.Enabled = False
            ButtonVerContab.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("N2", 2)
            ButtonAdjuntos.Enabled = True
            ButtonNotas.Enabled = True
            ButtonEditar.Enabled = False
            ' btnEnviarSUNAT was disabled earlier in this branch and is enabled again here, so it
            ' ends up enabled in mode 2.
            btnEnviarSUNAT.Enabled = True
        ElseIf n = 3 Then
            ComboTipoDoc.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' Tabs, resources and payments stay editable in mode 3 only while MOD_AccionActual is
            ' "Nuevo", and "NUEVO" also matches under Option Compare Text.
            TabControl1.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelPagos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("N2", 2)
            ButtonEditar.Enabled = Valida_Usuario("N2", 3)
            ButtonEnviar.Enabled = Valida_Usuario("N2", 3)
            ' Val reads the leading number of the text. An empty box or "0" gives 0 and lets an
            ' authorised user delete, while "15" or "15A" gives 15 and keeps ButtonEliminar
            ' disabled.
            If Val(TxtNroDoc.Text) = 0 Then
                ButtonEliminar.Enabled = Valida_Usuario("N2", 4)
            Else
                ButtonEliminar.Enabled = False
            End If

            ' The state branch compares TxtEstadoDTE with entries 0 to 4 of aEstadoDTE, and states
            ' 2 and 4 share one branch. After the branch, btn_dtetimbrar and btn_dtevalidaver are
            ' set to False, so only imprimirdte, btn_verificasii and btnenviardtemail keep the
            ' branch's values.
            If TxtEstadoDTE.Text = aEstadoDTE(0) Then
                imprimirdte.Enabled = False
                btn_dtevalidaver.Enabled = True
                btn_dtetimbrar.Enabled = True
                btn_verificasii.Enabled = False
                btnenviardtemail.Enabled = False
            ElseIf TxtEstadoDTE.Text = aEstadoDTE(1) Then
                imprimirdte.Enabled = True
                btn_dtevalidaver.Enabled = False
                btn_dtetimbrar.Enabled = False
                btn_verificasii.Enabled = True
                btnenviardtemail.Enabled = False
            ElseIf TxtEstadoDTE.Text = aEstadoDTE(2) Or _
                TxtEstadoDTE.Text = aEstadoDTE(4) Then
                imprimirdte.Enabled = True
                btn_dtevalidaver.Enabled = False
                btn_dtetimbrar.Enabled = False
                btn_verificasii.Enabled = False
                btnenviardtemail.Enabled = True
            ElseIf TxtEstadoDTE.Text = aEstadoDTE(3) Then
                imprimirdte.Enabled = True
                btn_dtevalidaver.Enabled = True
                btn_verificasii.Enabled = False
                btn_dtetimbrar.Enabled = True
                btnenviardtemail.Enabled = False
            Else
                ' When the text matches none of the listed states, btnenviardtemail is not
                ' assigned and keeps the value it had before this call.
                imprimirdte.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                btn_dtevalidaver.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                btn_verificasii.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                btn_dtetimbrar.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            End If

            ButtonAdjuntos.Enabled = True
            ButtonNotas.Enabled = True
            btn_dtetimbrar.Enabled = False
            btn_dtevalidaver.Enabled = False
            ButtonEnviar.Enabled = False
            btncesion.Enabled = False
            ButtonVerContab.Enabled = False
            ' VerificaCentralizacion runs after all the mode-3 assignments above, so nothing in
            ' this branch overwrites what it sets.
            VerificaCentralizacion()
        ElseIf n = 4 Then
            'Despues de Imprimir
            PanelCabeza.Enabled = False
            PanelPagos.Enabled = False
            PanelRecursos.Enabled = False
            PanelTotales.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEnviar.Enabled = False
            TabControl1.Enabled = False
            btn_dtevalidaver.Enabled = False
            btn_dtetimbrar.Enabled = False
            ' After printing, the header and the person and address lookups are locked, while
            ' verification, printing, mail, the accounting view and SUNAT sending stay available.
            btn_verificasii.Enabled = True
            imprimirdte.Enabled = True
            btnenviardtemail.Enabled = True
            ButtonAyudaPersona.Enabled = False
            btnayudadireccion.Enabled = False
            TxtRut.Enabled = False

            btnayudamoneda.Enabled = True
            btn_dtetimbrar.Enabled = False
            btn_dtevalidaver.Enabled = False
            ButtonEnviar.Enabled = False
            btncesion.Enabled = False
            ButtonVerContab.Enabled = True
            btnEnviarSUNAT.Enabled = True

        End If
        ' This check runs after every mode, including an unknown n. btn_notaventa is enabled only
        ' when the class text equals "Segun N.Venta", compared without regard to case.
        If ComboClaseDoc.Text = "Segun N.Venta" Then
            btn_notaventa.Enabled = True
        Else
            btn_notaventa.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the first row the stored procedure returns for the client, company and TxtIdPer into
    ''' the address boxes. If no row comes back, the boxes keep their current text.
    ''' </summary>
    Private Sub Buscar_direccionprincipal()
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        With Comando
            .CommandText = String.Format("exec TORVEREX_mpersucursalesprincipal_Buscar @Cliente, @Empresa, @IdPer")
            .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' TxtIdPer.Text goes in as a string parameter, so SQL Server converts it to the
            ' procedure's parameter type.
            .Parameters.AddWithValue("@IdPer", TxtIdPer.Text)
            .Connection = Conn
        End With
        Dim lee As SqlDataReader = Comando.ExecuteReader()

        If lee.Read Then
            ' Each column is checked for DBNull, so a null in the database becomes an empty string
            ' instead of a failed conversion. The Provincia column is shown in txtciudad.
            txtdireccion.Text = If(DBNull.Value.Equals(lee("Direccion")), "", lee("Direccion"))
            txtcomuna.Text = If(DBNull.Value.Equals(lee("Comuna")), "", lee("Comuna"))
            txtciudad.Text = If(DBNull.Value.Equals(lee("Provincia")), "", lee("Provincia"))
        End If
        lee.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' True when the header VELTEVIK_IdLibroCabeza has at least one detail line. The idrec value itself
    ''' is never read.
    ''' </summary>
    Private Function chequea_recursos()
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        With Comando
            .CommandText = String.Format("select  idrec from Ventadocdetalle where idcabeza=@IdCabeza")
            .Parameters.AddWithValue("@IdCabeza", VELTEVIK_IdLibroCabeza)
            .Connection = Conn
        End With
        Dim lee As SqlDataReader = Comando.ExecuteReader()

        ' Read is taken before Close because a closed reader cannot be read. One row is enough to
        ' answer, so the rest of the result set is ignored.
        Dim hayDetalle As Boolean = lee.Read
        lee.Close()
        Cierra_Coneccion()

        ' The function declares no return type, so callers receive this Boolean boxed as Object.
        If hayDetalle = True Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

#End Region

End Class
