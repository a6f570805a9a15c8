' Edits one reference row of an electronic sales document. Load copies the keys from the shared
' VELTEVIK_ globals into the form and fills the reference-type combo from
' ParamObtenerDocumentosDTE and the fixed reference-code list. Only when a reference id is present
' does it call Llena_Campos, which overwrites those defaults with the stored row.
' ButtonGrabar_Click validates the form, sends every field to one stored procedure and reads the
' reference and header ids back through output parameters. It then publishes the header id in
' VELTEVIK_LlaveActual2 and closes.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' One reference of an electronic sales document (table FEVentaDocRef). VELTEVIK_LlaveActual is the
''' reference id (0 for a new one) and VELTEVIK_LlaveActual2 the IdDTECabeza. When a credit or debit note
''' has no header yet (VELTEVIK_LlaveActual2 = 0), VELTEVIK_LlaveActual3 carries its document type: the save
''' creates the note's header from the referenced document and hands its id back in VELTEVIK_LlaveActual2.
''' </summary>
Public Class FormDTEVentaDocERefM
    Public MOD_AccionActual As String
    Public MOD_TipoDocNuevo As String

    Private Sub FormDTEVentaDocERefM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormDTEVentaDocERefM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val of the concatenated key turns Nothing or non-numeric text into 0, so a missing key
        ' opens the form for a new reference.
        TxtIdDteRef.Text = Val(VELTEVIK_LlaveActual & "")
        TxtIdDTECabeza.Text = Val(VELTEVIK_LlaveActual2 & "")
        MOD_TipoDocNuevo = VELTEVIK_LlaveActual3 & ""
        TxtIdDteRef.Enabled = False
        TxtIdDTECabeza.Enabled = False
        Try
            With ComboTpoDocRef
                .DataSource = ParamObtenerDocumentosDTE()
                .DisplayMember = "TipoDoc"
                .ValueMember = "CodigoDoc"
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Cleared after binding so no reference type is preselected; ButtonGrabar_Click refuses to
        ' save while SelectedIndex stays -1.
        ComboTpoDocRef.SelectedIndex = -1
        ComboCodRef.Items.Clear()
        ' Each item starts with its code followed by a space. Llena_Campos matches on that prefix
        ' and ButtonGrabar_Click splits on it, so new items must keep this format.
        ComboCodRef.Items.Add("1 Anula documento de referencia")
        ComboCodRef.Items.Add("2 Corrige texto del documento de referencia")
        ComboCodRef.Items.Add("3 Corrige montos")
        ComboCodRef.SelectedIndex = 0
        TxtFolioRef.Text = ""
        TxtRazonRef.Text = ""
        DtpFchRef.Value = VELTEVIK_Fecha
        ChkIndGlobal.Checked = False
        ' Only an existing reference is read back; a new one keeps the defaults set above.
        If Val(TxtIdDteRef.Text) <> 0 Then
            Llena_Campos()
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_FEventadocref_editar @IdDetalle", Conn)
        cmd.Parameters.AddWithValue("@IdDetalle", Val(TxtIdDteRef.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            ComboTpoDocRef.SelectedValue = Campo(dr, "tpodocref")
            TxtFolioRef.Text = Campo(dr, "folioref")
            If IsDate(Campo(dr, "fchref")) Then DtpFchRef.Value = CDate(Campo(dr, "fchref"))
            For i As Integer = 0 To ComboCodRef.Items.Count - 1
                ' Matching the code plus a space keeps a code such as 1 from matching an item that
                ' starts with 10. For example, codref 2 selects index 1. If no item matches, the
                ' index 0 set by Load stays.
                If ComboCodRef.Items(i).ToString.StartsWith(Campo(dr, "codref") & " ") Then ComboCodRef.SelectedIndex = i
            Next
            TxtRazonRef.Text = Campo(dr, "razonref")
            ' Only the string 1 checks the box; any other value, empty included, leaves it
            ' unchecked, which mirrors the 1 or empty text the save writes.
            ChkIndGlobal.Checked = (Campo(dr, "indglobal") = "1")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If ComboTpoDocRef.SelectedIndex < 0 Then
            MsgBox("Debe seleccionar Tipo de Documento de referencia.")
            Return
        End If
        If TxtFolioRef.Text.Trim = "" Then
            MsgBox("Debe ingresar Folio de referencia.")
            Return
        End If
        ' Takes the text before the first space, e.g. "3 Corrige montos" gives "3".
        Dim CodRef As String = Split(ComboCodRef.Text, " ")(0)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_FEventadocref_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdDetalle", SqlDbType.BigInt).Value = Val(TxtIdDteRef.Text)
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdDTECabeza", SqlDbType.BigInt).Value = Val(TxtIdDTECabeza.Text)
            cmd.Parameters.Add("@TipoDocNuevo", SqlDbType.VarChar, 10).Value = MOD_TipoDocNuevo
            cmd.Parameters.Add("@tpodocref", SqlDbType.VarChar, 10).Value = ComboTpoDocRef.SelectedValue.ToString
            cmd.Parameters.Add("@tpodocrefnombre", SqlDbType.VarChar, 50).Value = ComboTpoDocRef.Text
            cmd.Parameters.Add("@indglobal", SqlDbType.VarChar, 1).Value = IIf(ChkIndGlobal.Checked, "1", "")
            cmd.Parameters.Add("@folioref", SqlDbType.VarChar, 20).Value = TxtFolioRef.Text.Trim
            cmd.Parameters.Add("@fchref", SqlDbType.DateTime).Value = DtpFchRef.Value.Date
            cmd.Parameters.Add("@codref", SqlDbType.VarChar, 2).Value = CodRef
            ' Starting at Len(CodRef) + 2 skips the code and its space: for "3 Corrige montos" Mid
            ' starts at position 3 and yields "Corrige montos".
            cmd.Parameters.Add("@codrefnombre", SqlDbType.VarChar, 60).Value = Mid(ComboCodRef.Text, Len(CodRef) + 2)
            cmd.Parameters.Add("@razonref", SqlDbType.VarChar, 100).Value = TxtRazonRef.Text
            ' The header id comes back here, so a header created by the save reaches the form;
            ' @IdDetalleAct returns the reference id.
            Dim prmCab As SqlParameter = cmd.Parameters.Add("@IdDTECabezaAct", SqlDbType.BigInt)
            prmCab.Direction = ParameterDirection.Output
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdDetalleAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdDteRef.Text = prmAct.Value
            TxtIdDTECabeza.Text = prmCab.Value
            ' The caller picks up the header a new note got from this save.
            VELTEVIK_LlaveActual2 = Val(TxtIdDTECabeza.Text)
            Me.Close()
        Catch ex As Exception
            ' The connection is closed on failure as well, and the form stays open with its data.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
