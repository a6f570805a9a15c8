' Edits a single accounting-movement line: existing lines are read from a stored procedure into
' the controls, account and person names are looked up on leaving a field or after a picker
' dialog, and a save sends every field to a stored procedure that returns the line id. Input comes
' from the VELTEVIK globals, which Load must read before any picker dialog overwrites them. Picker
' dialogs also return their choice through those globals. The Grabado flag decides whether
' FormClosing keeps the saved document type and number for the caller. Option Compare Text makes
' every string comparison here case-insensitive.
Option Compare Text

''' <summary>
''' Edits one line of an accounting movement (table ContMovtoDetalle). VELTEVIK_AccionActual is "Nuevo" or
''' "Editar", VELTEVIK_LlaveActual the IdMovtoDet (0 for a new line), VELTEVIK_LlaveActual2 the IdMovto of
''' the header and VELTEVIK_LlaveActual3 the movement date. After a save the line's document type and
''' number are handed back in VELTEVIK_varstr1 and VELTEVIK_varnum1.
''' </summary>
Public Class FormEContMovEdit
    Public MOD_AccionActual As String
    Public MOD_IdMovto As Long
    ' Book references of the line are kept as loaded; this screen does not change them.
    Private wIdLibroCabeza As Long
    Private wIdLibroRef As Long
    ''' <summary>
    ''' Set True only after a successful save; FormClosing reads it.
    ''' </summary>
    Private Grabado As Boolean

    Private Sub FormEContMovEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The pickers used here also write these globals; without a save the caller must read
        ' "nothing changed".
        If Not Grabado Then
            VELTEVIK_varstr1 = ""
            VELTEVIK_varnum1 = 0
        End If
        ClearMemory()
    End Sub

    Private Sub FormEContMovEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied now because the picker buttons later overwrite VELTEVIK_AccionActual and
        ' VELTEVIK_LlaveActual3.
        MOD_AccionActual = VELTEVIK_AccionActual
        Grabado = False
        ' Appending "" turns Nothing into an empty string, so Val yields 0, which marks a new
        ' line.
        TxtIdMovtoDet.Text = Val(VELTEVIK_LlaveActual & "")
        MOD_IdMovto = Val(VELTEVIK_LlaveActual2 & "")
        If VELTEVIK_NombreID & "" <> "" Then LblTxtRut.Text = VELTEVIK_NombreID
        If VELTEVIK_NombreCR & "" <> "" Then LblTxtCResultado.Text = VELTEVIK_NombreCR
        ' Runs before the date and row loading below so that loaded values replace these defaults.
        Inicia_campos()
        ' A value that is not a date leaves both pickers at their current values.
        If IsDate(VELTEVIK_LlaveActual3) Then
            DtpFechaDoc.Value = CDate(VELTEVIK_LlaveActual3)
            DtpFechaVence.Value = CDate(VELTEVIK_LlaveActual3)
        End If
        If Val(TxtIdMovtoDet.Text) <> 0 Then
            Llena_Campos()
        End If
    End Sub

    Private Sub Inicia_campos()
        ' Both ids are filled by code only: the line id by the save, the person id by
        ' Carga_Persona.
        TxtIdMovtoDet.Enabled = False
        TxtIdPer.Enabled = False
        TxtCuenta.Text = ""
        LblNombreCuenta.Text = ""
        TxtClasificador.Text = ""
        ' A new line starts with the caller's result-centre default.
        TxtCResultado.Text = VELTEVIK_CResultado & ""
        TxtRut.Text = ""
        TxtIdPer.Text = 0
        LblNombrePersona.Text = ""
        TxtTipoDoc.Text = ""
        TxtNroDoc.Text = 0
        TxtGlosa.Text = ""
        TxtDebe.Text = 0
        TxtHaber.Text = 0
        ' A new line sends 0 for both book references.
        wIdLibroCabeza = 0
        wIdLibroRef = 0
    End Sub

    ''' <summary>
    ''' When no row is found, the fields keep the Inicia_campos defaults, but the name lookups below
    ''' still run.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_contmovtodetalle_editar @IdMovtoDet", Conn)
        Cmd.Parameters.AddWithValue("@IdMovtoDet", Val(TxtIdMovtoDet.Text))
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If Dr.Read Then
            TxtCuenta.Text = Campo(Dr, "Cuenta")
            TxtClasificador.Text = Campo(Dr, "Clasificador")
            TxtCResultado.Text = Campo(Dr, "CResultado")
            TxtRut.Text = Campo(Dr, "Rut")
            TxtIdPer.Text = Val(Campo(Dr, "IdPer"))
            TxtTipoDoc.Text = Campo(Dr, "TipoDoc")
            TxtNroDoc.Text = Val(Campo(Dr, "NroDoc"))
            ' Unparseable dates keep the header date set in Load.
            If IsDate(Campo(Dr, "FechaDoc")) Then DtpFechaDoc.Value = CDate(Campo(Dr, "FechaDoc"))
            If IsDate(Campo(Dr, "FechaVence")) Then DtpFechaVence.Value = CDate(Campo(Dr, "FechaVence"))
            TxtGlosa.Text = Campo(Dr, "Glosa")
            TxtDebe.Text = Val(Campo(Dr, "Debe"))
            TxtHaber.Text = Val(Campo(Dr, "Haber"))
            wIdLibroCabeza = Val(Campo(Dr, "IdLibroCabeza"))
            wIdLibroRef = Val(Campo(Dr, "IdLibroRef"))
            If MOD_IdMovto = 0 Then MOD_IdMovto = Val(Campo(Dr, "IdMovto"))
        End If
        Dr.Close()
        Cierra_Coneccion()
        ' Run after Cierra_Coneccion because each lookup opens its own connection. Carga_Persona
        ' also replaces the loaded IdPer with the one found for the RUT, or 0 if the RUT is
        ' unknown.
        Carga_Cuenta()
        Carga_Persona()
    End Sub

    ''' <summary>
    ''' Shows the account name of the year of the movement date; returns False for an unknown account.
    ''' </summary>
    Private Function Carga_Cuenta() As Boolean
        ' Cleared first, so a failed lookup leaves the label blank.
        LblNombreCuenta.Text = ""
        ' An empty account returns False without a query, so a save is refused.
        If TxtCuenta.Text = "" Then Return False
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The plan is read for the year of the document date, so moving that date into another
        ' year can make the same code unknown.
        Cmd.Parameters.AddWithValue("@Ano", DtpFechaDoc.Value.Year)
        Cmd.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        Dim Existe As Boolean = Dr.Read
        If Existe Then LblNombreCuenta.Text = Campo(Dr, "Nombre")
        Dr.Close()
        Cierra_Coneccion()
        Return Existe
    End Function

    Private Sub Carga_Persona()
        LblNombrePersona.Text = ""
        ' With no RUT there is no person, so IdPer is forced to 0 without a query.
        If TxtRut.Text = "" Then
            TxtIdPer.Text = 0
            Return
        End If
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If Dr.Read Then
            TxtIdPer.Text = Dr.Item("IdPer")
            LblNombrePersona.Text = Campo(Dr, "RazonSocial")
        Else
            ' An unknown RUT stays in the box as typed but is saved with IdPer 0.
            TxtIdPer.Text = 0
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub TxtCuenta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.Leave
        Carga_Cuenta()
    End Sub

    Private Sub TxtRut_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.Leave
        Carga_Persona()
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim f As New FormBCuentasContables
        ' Cleared before the dialog, so a cancelled pick leaves TxtCuenta unchanged; the name is
        ' refreshed either way.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' This overwrites the caller's action, which Load has already copied into
        ' MOD_AccionActual.
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtCuenta.Text = VELTEVIK_varstr1
        Carga_Cuenta()
    End Sub

    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim f As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The current RUT is the dialog's starting key; Load has already read this global as the
        ' movement date.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtRut.Text = VELTEVIK_varstr1
        Carga_Persona()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Besides validating the account, this refreshes the account name label.
        If Not Carga_Cuenta() Then
            MsgBox("Cuenta No existe.")
            Return
        End If
        ' Non-numeric text counts as 0. With Debe 100 and Haber 0 the save goes on; with 100 and
        ' 50 it is rejected; a line with both at 0 is accepted.
        If CDbl(IIf(IsNumeric(TxtDebe.Text), TxtDebe.Text, 0)) <> 0 And CDbl(IIf(IsNumeric(TxtHaber.Text), TxtHaber.Text, 0)) <> 0 Then
            MsgBox("La linea lleva Debe o Haber, no ambos.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' A new line sends 0 here; the id the procedure returns in @IdMovtoDetAct is written
            ' back to TxtIdMovtoDet.
            Cmd.Parameters.Add("@IdMovtoDet", SqlDbType.BigInt).Value = Val(TxtIdMovtoDet.Text)
            Cmd.Parameters.Add("@idmovto", SqlDbType.BigInt).Value = MOD_IdMovto
            Cmd.Parameters.Add("@Cuenta", SqlDbType.VarChar, 20).Value = TxtCuenta.Text
            Cmd.Parameters.Add("@clasificador", SqlDbType.VarChar, 20).Value = TxtClasificador.Text
            Cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = TxtTipoDoc.Text
            Cmd.Parameters.Add("@nrodoc", SqlDbType.BigInt).Value = Val(TxtNroDoc.Text)
            Cmd.Parameters.Add("@fechadoc", SqlDbType.VarChar, 10).Value = DtpFechaDoc.Value.Date
            Cmd.Parameters.Add("@fechavence", SqlDbType.VarChar, 10).Value = DtpFechaVence.Value.Date
            Cmd.Parameters.Add("@idlibrocabeza", SqlDbType.BigInt).Value = wIdLibroCabeza
            Cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add("@rut", SqlDbType.VarChar, 30).Value = TxtRut.Text
            Cmd.Parameters.Add("@cresultado", SqlDbType.VarChar, 20).Value = TxtCResultado.Text
            Cmd.Parameters.Add("@glosa", SqlDbType.VarChar, 50).Value = TxtGlosa.Text
            Cmd.Parameters.Add("@debe", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtDebe.Text), TxtDebe.Text, 0))
            Cmd.Parameters.Add("@haber", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtHaber.Text), TxtHaber.Text, 0))
            Cmd.Parameters.Add("@IdLibroRef", SqlDbType.BigInt).Value = wIdLibroRef
            Dim PrmAct As SqlClient.SqlParameter = Cmd.Parameters.Add("@IdMovtoDetAct", SqlDbType.BigInt)
            PrmAct.Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The output parameter is filled once ExecuteNonQuery returns.
            TxtIdMovtoDet.Text = PrmAct.Value
            ' The callers that realign a line copy these two values into their grid.
            VELTEVIK_varstr1 = TxtTipoDoc.Text
            VELTEVIK_varnum1 = Val(TxtNroDoc.Text)
            ' Set before Close so that FormClosing keeps the values just handed back.
            Grabado = True
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open with Grabado still False, so closing later clears the
            ' returned values.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        ' Closing without a save makes FormClosing clear VELTEVIK_varstr1 and VELTEVIK_varnum1.
        Me.Close()
    End Sub
End Class
